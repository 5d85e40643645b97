''' <summary>
''' The registers 1921 (adjustment of a sub-apuração of ICMS), 1922 (its process or document) and
''' 1923 (the documents of the adjustment) of the EFD ICMS/IPI, kept in the tables R1921, R1922 and
''' R1923 of the SPED database, for the screen frmR1921. The key of 1921 is inbox, period,
''' IND_APUR_ICMS, DT_INI, DT_FIN and COD_AJ_APUR; 1922 adds PROCESSO; 1923 adds COD_PART, COD_MOD,
''' SER, SUB, NUM_DOC and COD_ITEM.
''' </summary>
Public Class R1921
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDb.OleDbDataAdapter
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    Dim CaixaEntrada As String = ""

#Region "Campos do Registro"
    Public REG As String = ""
    Public IND_APUR_ICMS As String = ""
    Public DT_INI As String = ""
    Public DT_FIN As String = ""
    Public COD_AJ_APUR As String = ""
    Public DESCR_COMPL_AJ As String = ""
    Public VL_AJ_APUR As String = ""
    Public NUM_DA As String = ""
    Public NUM_PROC As String = ""
    Public IND_PROC As String = ""
    Public PROCESSO As String = ""
    Public TXT_COMPL As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public SER As String = ""
    Public oSUB As String = ""
    Public NUM_DOC As String = ""
    Public DT_DOC As String = ""
    Public COD_ITEM As String = ""
    Public VL_AJ_ITEM As String = ""
    ''' <summary>The typed value as a decimal parameter, read as SQLDecimal reads it; empty gives NULL.</summary>
    Private Function ValorDecimal(ByVal Valor As String) As Object
        Dim Texto As String = Funcoes.SQLDecimal(Valor)
        If Texto = "NULL" Then Return DBNull.Value
        Return Decimal.Parse(Texto, Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region
#Region "Campos de Controle"
    Public MES As String = ""
    Public ANO As String = ""
#End Region

    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
    End Sub

#Region "Chaves"
    ''' <summary>The WHERE of the 1921 key; ChaveR1921 binds its values in the same order.</summary>
    Private Function WhereR1921() As String
        Return " where CaixaEntrada = ? AND ANO=? AND MES=? AND IND_APUR_ICMS=? AND DT_INI=? AND DT_FIN=? AND COD_AJ_APUR=?"
    End Function
    Private Sub ChaveR1921()
        cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
        cmd.Parameters.AddWithValue("@ANO", ANO)
        cmd.Parameters.AddWithValue("@MES", MES)
        cmd.Parameters.AddWithValue("@IND_APUR_ICMS", IND_APUR_ICMS)
        cmd.Parameters.AddWithValue("@DT_INI", Format(CDate(DT_INI), "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@DT_FIN", Format(CDate(DT_FIN), "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@COD_AJ_APUR", COD_AJ_APUR)
    End Sub
    Private Function WhereR1923() As String
        Return WhereR1921() & " AND COD_PART=? AND COD_MOD=? AND SER=? AND SUB=? AND NUM_DOC=? AND COD_ITEM=?"
    End Function
    Private Sub ChaveR1923()
        ChaveR1921()
        cmd.Parameters.AddWithValue("@COD_PART", COD_PART)
        cmd.Parameters.AddWithValue("@COD_MOD", COD_MOD)
        cmd.Parameters.AddWithValue("@SER", SER)
        cmd.Parameters.AddWithValue("@SUB", oSUB)
        cmd.Parameters.AddWithValue("@NUM_DOC", NUM_DOC)
        cmd.Parameters.AddWithValue("@COD_ITEM", COD_ITEM)
    End Sub
#End Region

    ''' <summary>
    ''' Runs the command built in SQL/cmd; errors are shown to the user and give False.
    ''' </summary>
    Private Function Executa() As Boolean
        Executa = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Executa = True
    End Function

    ''' <summary>
    ''' Reads the row of the command built in SQL/cmd into the fields through Carrega; True when
    ''' the query runs (with or without a row).
    ''' </summary>
    Private Function Seleciona(ByVal Carrega As Action(Of OleDb.OleDbDataReader)) As Boolean
        Seleciona = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then Carrega(RS)
            RS.Close()
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Seleciona = True
    End Function

    ''' <summary>
    ''' Binds the grid to the rows of the command built in SQL/cmd for the inbox and period.
    ''' </summary>
    Private Sub PopulaGrid(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = SQL & " where CaixaEntrada = ? and Ano = ? and Mes = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("@Ano", _Ano)
            cmd.Parameters.AddWithValue("@Mes", _Mes)
            dtAdapter.SelectCommand = cmd
            If DataSet.Tables.Contains("Tabela") Then DataSet.Tables("Tabela").Clear()
            dtAdapter.Fill(DataSet, "Tabela")
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

#Region "Operações do Registro R1921"
    Public Function SelectRegistroR1921() As Boolean
        SQL = "SELECT * FROM R1921 (nolock)" & WhereR1921()
        cmd.Parameters.Clear()
        ChaveR1921()
        Return Seleciona(Sub(Linha)
                             DESCR_COMPL_AJ = Linha.Item("DESCR_COMPL_AJ").ToString.Trim
                             VL_AJ_APUR = Linha.Item("VL_AJ_APUR").ToString.Trim
                         End Sub)
    End Function
    Public Function IncluirRegistroR1921() As Boolean
        SQL = "INSERT INTO R1921 (CaixaEntrada, ANO, MES, IND_APUR_ICMS, DT_INI, DT_FIN, COD_AJ_APUR, REG, DESCR_COMPL_AJ, VL_AJ_APUR)"
        SQL = SQL & " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        cmd.Parameters.Clear()
        ChaveR1921()
        cmd.Parameters.AddWithValue("@REG", REG)
        cmd.Parameters.AddWithValue("@DESCR_COMPL_AJ", DESCR_COMPL_AJ)
        cmd.Parameters.AddWithValue("@VL_AJ_APUR", ValorDecimal(VL_AJ_APUR))
        Return Executa()
    End Function
    Public Function AlterarRegistroR1921() As Boolean
        SQL = "UPDATE R1921 SET DESCR_COMPL_AJ=?, VL_AJ_APUR=?" & WhereR1921()
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@DESCR_COMPL_AJ", DESCR_COMPL_AJ)
        cmd.Parameters.AddWithValue("@VL_AJ_APUR", ValorDecimal(VL_AJ_APUR))
        ChaveR1921()
        Return Executa()
    End Function
    ''' <summary>Deletes the 1921 adjustment together with its 1922 and 1923 children.</summary>
    Public Function ExcluirRegistroR1921() As Boolean
        For Each Tabela As String In New String() {"R1923", "R1922", "R1921"}
            SQL = "DELETE " & Tabela & WhereR1921()
            cmd.Parameters.Clear()
            ChaveR1921()
            If Executa() = False Then Return False
        Next
        Return True
    End Function
    Public Sub PopulaGridR1921(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)
        SQL = "SELECT IND_APUR_ICMS, COD_AJ_APUR, DESCR_COMPL_AJ, VL_AJ_APUR FROM R1921 (nolock)"
        PopulaGrid(dgv, _Mes, _Ano)
    End Sub
#End Region

#Region "Operações do Registro R1922"
    Public Function SelectRegistroR1922() As Boolean
        SQL = "SELECT * FROM R1922 (nolock)" & WhereR1921() & " AND PROCESSO=?"
        cmd.Parameters.Clear()
        ChaveR1921()
        cmd.Parameters.AddWithValue("@PROCESSO", PROCESSO)
        Return Seleciona(Sub(Linha)
                             NUM_DA = Linha.Item("NUM_DA").ToString.Trim
                             NUM_PROC = Linha.Item("NUM_PROC").ToString.Trim
                             IND_PROC = Linha.Item("IND_PROC").ToString.Trim
                             PROCESSO = Linha.Item("PROCESSO").ToString.Trim
                             TXT_COMPL = Linha.Item("TXT_COMPL").ToString.Trim
                         End Sub)
    End Function
    Public Function IncluirRegistroR1922() As Boolean
        SQL = "INSERT INTO R1922 (CaixaEntrada, ANO, MES, IND_APUR_ICMS, DT_INI, DT_FIN, COD_AJ_APUR, REG, NUM_DA, NUM_PROC, IND_PROC, PROCESSO, TXT_COMPL)"
        SQL = SQL & " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        cmd.Parameters.Clear()
        ChaveR1921()
        cmd.Parameters.AddWithValue("@REG", REG)
        cmd.Parameters.AddWithValue("@NUM_DA", NUM_DA)
        cmd.Parameters.AddWithValue("@NUM_PROC", NUM_PROC)
        cmd.Parameters.AddWithValue("@IND_PROC", IND_PROC)
        cmd.Parameters.AddWithValue("@PROCESSO", PROCESSO)
        cmd.Parameters.AddWithValue("@TXT_COMPL", TXT_COMPL)
        Return Executa()
    End Function
    Public Function AlterarRegistroR1922() As Boolean
        SQL = "UPDATE R1922 SET NUM_DA=?, NUM_PROC=?, IND_PROC=?, TXT_COMPL=?" & WhereR1921() & " AND PROCESSO=?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@NUM_DA", NUM_DA)
        cmd.Parameters.AddWithValue("@NUM_PROC", NUM_PROC)
        cmd.Parameters.AddWithValue("@IND_PROC", IND_PROC)
        cmd.Parameters.AddWithValue("@TXT_COMPL", TXT_COMPL)
        ChaveR1921()
        cmd.Parameters.AddWithValue("@PROCESSO", PROCESSO)
        Return Executa()
    End Function
    Public Function ExcluirRegistroR1922() As Boolean
        SQL = "DELETE R1922" & WhereR1921() & " AND PROCESSO=?"
        cmd.Parameters.Clear()
        ChaveR1921()
        cmd.Parameters.AddWithValue("@PROCESSO", PROCESSO)
        Return Executa()
    End Function
    Public Sub PopulaGridR1922(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)
        SQL = "SELECT NUM_DA, NUM_PROC, PROCESSO FROM R1922 (nolock)"
        PopulaGrid(dgv, _Mes, _Ano)
    End Sub
#End Region

#Region "Operações do Registro R1923"
    Public Function SelectRegistroR1923() As Boolean
        SQL = "SELECT * FROM R1923 (nolock)" & WhereR1923()
        cmd.Parameters.Clear()
        ChaveR1923()
        Return Seleciona(Sub(Linha)
                             COD_PART = Linha.Item("COD_PART").ToString.Trim
                             COD_MOD = Linha.Item("COD_MOD").ToString.Trim
                             SER = Linha.Item("SER").ToString.Trim
                             oSUB = Linha.Item("SUB").ToString.Trim
                             NUM_DOC = Linha.Item("NUM_DOC").ToString.Trim
                             DT_DOC = Linha.Item("DT_DOC").ToString.Trim
                             COD_ITEM = Linha.Item("COD_ITEM").ToString.Trim
                             VL_AJ_ITEM = Linha.Item("VL_AJ_ITEM").ToString.Trim
                         End Sub)
    End Function
    Public Function IncluirRegistroR1923() As Boolean
        SQL = "INSERT INTO R1923 (CaixaEntrada, ANO, MES, IND_APUR_ICMS, DT_INI, DT_FIN, COD_AJ_APUR, COD_PART, COD_MOD, SER, SUB, NUM_DOC, COD_ITEM, REG, DT_DOC, VL_AJ_ITEM)"
        SQL = SQL & " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        cmd.Parameters.Clear()
        ChaveR1923()
        cmd.Parameters.AddWithValue("@REG", REG)
        cmd.Parameters.AddWithValue("@DT_DOC", Format(CDate(DT_DOC), "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@VL_AJ_ITEM", ValorDecimal(VL_AJ_ITEM))
        Return Executa()
    End Function
    Public Function AlterarRegistroR1923() As Boolean
        SQL = "UPDATE R1923 SET DT_DOC=?, VL_AJ_ITEM=?" & WhereR1923()
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@DT_DOC", Format(CDate(DT_DOC), "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@VL_AJ_ITEM", ValorDecimal(VL_AJ_ITEM))
        ChaveR1923()
        Return Executa()
    End Function
    Public Function ExcluirRegistroR1923() As Boolean
        SQL = "DELETE R1923" & WhereR1923()
        cmd.Parameters.Clear()
        ChaveR1923()
        Return Executa()
    End Function
    Public Sub PopulaGridR1923(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)
        SQL = "SELECT COD_PART, COD_MOD, SER, SUB, NUM_DOC, COD_ITEM, DT_DOC, VL_AJ_ITEM FROM R1923 (nolock)"
        PopulaGrid(dgv, _Mes, _Ano)
    End Sub
#End Region
End Class
