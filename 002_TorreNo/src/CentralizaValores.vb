' Serves the centralized ICMS settlement screen for the year and month given to the constructor.
' It lists the entry boxes flagged ApuracaoCentralizada = 'S', shows their E110 balances and
' selected E111 adjustments in grids, and saves or deletes each box's transfer row in
' RFDCentralizaValores. All methods share one connection, command and SQL field per instance, and
' each closes the connection in its Finally. Before calling AddICMSSaldoCredor, AddICMSRecolher or
' ExcluirLancamentos, the caller must set the public fields they read.
Imports System.Data
Imports System.Data.OleDb
Imports RaldaTor
Imports TORROREXFuncoes

Public Class CentralizaValores

#Region "COMANDOS PARA ACESSAR A DATABASE"

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private objTran As OleDbTransaction
    Private RS As OleDbDataReader
    Private DataSet As New DataSet
    Private dtAdapter As New OleDbDataAdapter
    Private SQL As String
    ''' <summary>
    ''' Inputs for the save and delete methods: CaixaEntradaSalvar picks the box row, Usuario is
    ''' stored with the change, and the two amounts go through SQLDecimal into SLD_CREDOR_TRANSF or
    ''' SLD_DEVEDOR_TRANSF.
    ''' </summary>
    Public CaixaEntradaSalvar As String = ""
    Public Usuario As String = ""
    Public SLD_CREDOR_TRANSPORTAR As String = ""
    Public VL_ICMS_RECOLHER As String = ""
    Private CaixaEntrada As String = ""
    ''' <summary>
    ''' Period kept as strings; the grid queries convert them with CInt, while the save and delete
    ''' statements quote them with aspas.
    ''' </summary>
    Private ANO As String = ""
    Private MES As String = ""

#End Region

    ''' <summary>
    ''' Only binds the command to a connection built from Diversos.ConnectionStringDB; nothing is
    ''' opened until a method runs.
    ''' </summary>
    Public Sub New(ByVal _Ano As String, ByVal _Mes As String, ByVal _CaixaEntrada As String)
        DB.ConnectionString = Diversos.ConnectionStringDB
        cmd.Connection = DB
        ANO = _Ano
        MES = _Mes
        CaixaEntrada = _CaixaEntrada
    End Sub

    ''' <summary>
    ''' Returns True only if every centralized box has a non-blank UF and RegimeTributario and all
    ''' of them share the pair read from the first row.
    ''' </summary>
    Public Function PesquisaCaixaEntrada(ByRef ComboBox As ToolStripComboBox) As Boolean
        PesquisaCaixaEntrada = False

        Dim RegimeTributario As String = ""
        Dim UF As String = ""

        ' Opened before the Try, but the Finally still closes it on every path inside, including
        ' both early Exit Function returns.
        If DB.State = ConnectionState.Closed Then
            DB.Open()
        End If

        Try
            SQL = "SELECT distinct Identificacao, Nome, RegimeTributario, UF, IE FROM RFDCaixaEntrada Where ApuracaoCentralizada = 'S'"
            cmd.CommandText = SQL
            ' The combo is cleared and given its blank first entry before reading, so an early
            ' return leaves the entries added before the offending row.
            ComboBox.Items.Clear()
            ComboBox.Items.Add("")
            RS = cmd.ExecuteReader

            While RS.Read

                If RS("UF").ToString.Trim = "" Or RS("RegimeTributario").ToString.Trim = "" Then
                    RS.Close()
                    Exit Function
                End If

                ' The first row fixes the reference pair. Example: rows (SP, Normal), (SP,
                ' Normal), (RJ, Normal) return False at the third row, with the blank entry and
                ' two boxes already in the combo.
                If UF = "" Then
                    UF = RS("UF")
                    RegimeTributario = RS("RegimeTributario")
                End If

                If UF <> RS("UF") Or RegimeTributario <> RS("RegimeTributario") Then
                    RS.Close()
                    Exit Function
                End If

                ComboBox.Items.Add(RS("Identificacao") & " - " & RS("Nome") & " - " & RS("IE").ToString.Trim)

            End While

            RS.Close()

            PesquisaCaixaEntrada = True

        Catch ex As Exception
            ' Only the message is kept; the original exception type is not passed on.
            Throw New Exception(ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        Return PesquisaCaixaEntrada

    End Function

    ''' <summary>
    ''' The left join keeps boxes that have no saved RFDCentralizaValores row for the period; their
    ''' Usuario and DataAlteracao come back null. Each call binds the grid to a new DataSet.
    ''' </summary>
    Public Sub CarregaGridValores(ByRef dgv As DataGridView)

        Try

            Dim DS As New DataSet

            dgv.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Amounts are converted to char(20) in SQL, so the grid receives them as text.
            SQL = "SELECT" & vbTab & "C.Identificacao, c.Nome, CentralizaValores, VL_ICMS_RECOLHER = convert(char(20), VL_ICMS_RECOLHER), SLD_DEVEDOR_TRANSF = convert(char(20), SLD_DEVEDOR_TRANSF), VL_SLD_CREDOR_TRANSPORTAR = convert(char(20), VL_SLD_CREDOR_TRANSPORTAR), SLD_CREDOR_TRANSF = convert(char(20), SLD_CREDOR_TRANSF), v.Usuario, v.DataAlteracao"
            SQL = SQL & " FROM" & vbTab & "RFDCAIXAENTRADA C, E110 e "
            SQL = SQL & " LEFT JOIN RFDCentralizaValores V ON (" & vbTab & "v.Ano = e.Ano"
            SQL = SQL & " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                AND" & vbTab & "v.Mes = e.Mes"
            SQL = SQL & "                                       AND" & vbTab & "v.CaixaEntrada = e.CaixaEntrada)"
            SQL = SQL & " WHERE e.CaixaEntrada = C.Identificacao"
            ' CInt runs while the SQL is built, so a non-numeric ANO or MES fails before the query
            ' and comes out of the generic catch labeled as a database error.
            SQL = SQL & " AND" & vbTab & "e.ano = " & CInt(Me.ANO)
            SQL = SQL & " AND" & vbTab & "e.mes = " & CInt(Me.MES)
            SQL = SQL & " AND" & vbTab & "c.ApuracaoCentralizada = 'S'"
            SQL = SQL & " ORDER BY CentralizaValores asc, VL_SLD_CREDOR_TRANSPORTAR asc, Nome Asc"

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd

            dtAdapter.Fill(DS, "DtValores")

            dgv.DataSource = DS
            dgv.DataMember = "DtValores"

        Catch ex As OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)

        Catch ex As Exception
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Lists the period's E111 rows for centralized boxes, limited to the four COD_AJ_APUR codes in
    ''' the filter, with amounts as char(20) text and ordered by box.
    ''' </summary>
    Public Sub CarregaAjustes(ByRef dgv As DataGridView)

        Try

            Dim DS As New DataSet

            dgv.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT" & vbTab & "CaixaEntrada, c.Nome, e.INSCR_EST, e.COD_AJ_APUR, e.DESCR_COMPL_AJ, VL_AJ_APUR = convert(char(20), e.VL_AJ_APUR) "
            SQL = SQL & " FROM" & vbTab & "E111 e, RFDCAIXAENTRADA C"
            SQL = SQL & " WHERE" & vbTab & "e.CaixaEntrada = C.Identificacao"
            SQL = SQL & " AND" & vbTab & vbTab & "e.COD_AJ_APUR IN ('SP020729', 'SP000219', 'SP000218', 'SP020730')"
            SQL = SQL & " AND" & vbTab & vbTab & "e.ano = " & CInt(Me.ANO)
            SQL = SQL & " AND" & vbTab & vbTab & "e.mes = " & CInt(Me.MES)
            SQL = SQL & " AND" & vbTab & "c.ApuracaoCentralizada = 'S'"
            SQL = SQL & " ORDER BY CAIXAENTRADA"

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd

            dtAdapter.Fill(DS, "DtValores")

            dgv.DataSource = DS
            dgv.DataMember = "DtValores"

        Catch ex As OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)

        Catch ex As Exception
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the period row of CaixaEntradaSalvar with a credit transfer taken from
    ''' SLD_CREDOR_TRANSPORTAR. The delete removes any debit transfer saved for the same period,
    ''' and if the insert fails the delete is rolled back.
    ''' </summary>
    Public Function AddICMSSaldoCredor() As Boolean

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The delete and the insert run in one transaction. The command must carry it because
            ' ADO.NET rejects commands on a connection with a pending transaction that do not
            ' reference it.
            objTran = DB.BeginTransaction()
            Me.cmd.Transaction = objTran

            Me.SQL = " DELETE FROM RFDCentralizaValores "
            Me.SQL = Me.SQL & " WHERE CaixaEntrada = " & Me.Funcoes.aspas(Me.CaixaEntradaSalvar)
            Me.SQL = Me.SQL & " AND Ano = " & Me.Funcoes.aspas(Me.ANO)
            Me.SQL = Me.SQL & " AND Mes = " & Me.Funcoes.aspas(Me.MES)

            Me.cmd.CommandText = Me.SQL

            Me.cmd.ExecuteNonQuery()

            Me.SQL = " INSERT INTO RFDCentralizaValores ("
            Me.SQL = Me.SQL & " Ano, "
            Me.SQL = Me.SQL & " Mes,"
            Me.SQL = Me.SQL & " CaixaEntrada,"
            Me.SQL = Me.SQL & " SLD_CREDOR_TRANSF,"
            Me.SQL = Me.SQL & " Usuario,"
            Me.SQL = Me.SQL & " DataAlteracao "
            Me.SQL = Me.SQL & " ) VALUES ("
            Me.SQL = Me.SQL & Me.Funcoes.aspas(Me.ANO) & ","
            Me.SQL = Me.SQL & Me.Funcoes.aspas(Me.MES) & ","
            Me.SQL = Me.SQL & Me.Funcoes.aspas(Me.CaixaEntradaSalvar) & ","
            Me.SQL = Me.SQL & Me.Funcoes.SQLDecimal(Me.SLD_CREDOR_TRANSPORTAR) & ","
            Me.SQL = Me.SQL & Me.Funcoes.aspas(Me.Usuario) & ","
            Me.SQL = Me.SQL & " GetDate())"

            Me.cmd.CommandText = Me.SQL

            Me.cmd.ExecuteNonQuery()

            ' True is set only after the commit; every failure throws instead of returning False.
            objTran.Commit()
            AddICMSSaldoCredor = True

        Catch ex As OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)

        Catch ex As Exception
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)

        Finally
            ' After Commit the transaction's Connection is Nothing, so this rollback runs only
            ' when an exception stopped the method before the commit. Clearing cmd.Transaction
            ' keeps later calls on this instance from reusing a finished transaction.
            If objTran IsNot Nothing AndAlso objTran.Connection IsNot Nothing Then objTran.Rollback()
            Me.cmd.Transaction = Nothing
            objTran = Nothing
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Function

    ''' <summary>
    ''' Uses the same delete-then-insert transaction as AddICMSSaldoCredor but stores
    ''' VL_ICMS_RECOLHER as SLD_DEVEDOR_TRANSF. The delete removes any credit transfer saved for
    ''' this box and period, and a failed insert brings it back through the rollback.
    ''' </summary>
    Public Function AddICMSRecolher() As Boolean

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            objTran = DB.BeginTransaction()
            Me.cmd.Transaction = objTran

            Me.SQL = " DELETE FROM RFDCentralizaValores "
            Me.SQL = Me.SQL & " WHERE CaixaEntrada = " & Me.Funcoes.aspas(Me.CaixaEntradaSalvar)
            Me.SQL = Me.SQL & " AND Ano = " & Me.Funcoes.aspas(Me.ANO)
            Me.SQL = Me.SQL & " AND Mes = " & Me.Funcoes.aspas(Me.MES)

            Me.cmd.CommandText = Me.SQL

            Me.cmd.ExecuteNonQuery()

            Me.SQL = " INSERT INTO RFDCentralizaValores ("
            Me.SQL = Me.SQL & " Ano, "
            Me.SQL = Me.SQL & " Mes,"
            Me.SQL = Me.SQL & " CaixaEntrada,"
            Me.SQL = Me.SQL & " SLD_DEVEDOR_TRANSF,"
            Me.SQL = Me.SQL & " Usuario,"
            Me.SQL = Me.SQL & " DataAlteracao "
            Me.SQL = Me.SQL & " ) VALUES ("
            Me.SQL = Me.SQL & Me.Funcoes.aspas(Me.ANO) & ","
            Me.SQL = Me.SQL & Me.Funcoes.aspas(Me.MES) & ","
            Me.SQL = Me.SQL & Me.Funcoes.aspas(Me.CaixaEntradaSalvar) & ","
            Me.SQL = Me.SQL & Me.Funcoes.SQLDecimal(Me.VL_ICMS_RECOLHER) & ","
            Me.SQL = Me.SQL & Me.Funcoes.aspas(Me.Usuario) & ","
            Me.SQL = Me.SQL & " GetDate())"

            Me.cmd.CommandText = Me.SQL

            Me.cmd.ExecuteNonQuery()

            objTran.Commit()
            AddICMSRecolher = True

        Catch ex As OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)

        Catch ex As Exception
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)

        Finally
            If objTran IsNot Nothing AndAlso objTran.Connection IsNot Nothing Then objTran.Rollback()
            Me.cmd.Transaction = Nothing
            objTran = Nothing
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Function

    ''' <summary>
    ''' Deletes the box's row for the period, whether credit or debit, with one statement and no
    ''' transaction.
    ''' </summary>
    Public Function ExcluirLancamentos() As Boolean

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            Me.SQL = " DELETE FROM RFDCentralizaValores "
            Me.SQL = Me.SQL & " WHERE CaixaEntrada = " & Me.Funcoes.aspas(Me.CaixaEntradaSalvar)
            Me.SQL = Me.SQL & " AND Ano = " & Me.Funcoes.aspas(Me.ANO)
            Me.SQL = Me.SQL & " AND Mes = " & Me.Funcoes.aspas(Me.MES)

            Me.cmd.CommandText = Me.SQL

            Me.cmd.ExecuteNonQuery()

        Catch ex As OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)

        Catch ex As Exception
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Function

End Class
