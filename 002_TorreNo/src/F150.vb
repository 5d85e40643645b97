' Keeps one row of the F150 table in public string fields and moves it to and from an OLE DB
' database, plus a grid view of all rows for a box, year and month. The caller sets the key fields
' (CaixaEntrada from the constructor, ANO, MES, NAT_BC_CRED, CST_PIS, CST_COFINS) and then calls
' the select, insert, update or delete method. Each of these reuses the shared connection, command
' and SQL string, opens the connection if closed and closes it in Finally. Select copies the found
' columns back into the fields, while insert and update read them. Any exception is shown in a
' message box and the method returns False.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Public Class F150

    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' Shared by every method; each opens it only when closed and closes it again in Finally, so no
    ''' call leaves it open.
    ''' </summary>
    Dim DB As New OleDbConnection
    ''' <summary>
    ''' Reused by every call; its parameters are cleared before each new SQL is built, and since OLE
    ''' DB binds "?" placeholders by position, parameters must be added in the same order as the "?"
    ''' marks appear.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    ''' <summary>
    ''' Filled only by PopulaGridF150 and bound to the grid, so it stays alive while the grid shows
    ''' it.
    ''' </summary>
    Dim DataSet As New DataSet
    Dim dtAdapter As New System.Data.OleDb.OleDbDataAdapter
    Dim RS As OleDbDataReader
    Dim SQL As String
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    Dim CaixaEntrada As String = ""
    ''' <summary>
    ''' Set from the first eight characters of CaixaEntrada and written only by the insert.
    ''' </summary>
    Dim CaixaEntradaMatriz As String = ""

    ''' <summary>
    ''' Values are held as text; numeric columns are turned into SQL text by Funcoes.SQLDecimal,
    ''' text columns are passed as parameters.
    ''' </summary>
    Public REG As String = ""
    Public NAT_BC_CRED As String = ""
    Public VL_TOT_EST As String = ""
    Public EST_IMP As String = ""
    Public VL_BC_EST As String = ""
    Public VL_BC_MEN_EST As String = ""
    Public CST_PIS As String = ""
    Public ALIQ_PIS As String = ""
    Public VL_CRED_PIS As String = ""
    Public CST_COFINS As String = ""
    Public ALIQ_COFINS As String = ""
    Public VL_CRED_COFINS As String = ""
    Public DESC_EST As String = ""
    Public COD_CTA As String = ""
    Public CodCred As String = ""
    ''' <summary>
    ''' MES and ANO go through Val in select, insert, update and delete, so "03" becomes 3 and a
    ''' non-numeric or empty value becomes 0.
    ''' </summary>
    Public MES As String = ""
    Public ANO As String = ""
    
    '......................................................................................................................
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        '...................................................................................................................
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        ' Mid takes characters 1 to 8, for example "1234567890" gives "12345678"; a shorter value
        ' is kept whole.
        CaixaEntradaMatriz = Mid(_CaixaEntrada, 1, 8)

        ' The SPED connection string is preferred; only when it is empty does the centralizer
        ' string replace it.
        DB.ConnectionString = ConnectionStringSPED
        If ConnectionStringSPED.Length = 0 Then DB.ConnectionString = ConnectionStringCENTRALIZADOR
        cmd.Connection = DB
        '...................................................................................................................
    End Sub

    Private Sub AdicionaParametro(ByVal Valor As String)
        ' Names come out as @p0, @p1 and so on from the current count; they are labels only, since
        ' binding is positional. A Nothing value is stored as an empty string.
        cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, If(Valor, ""))
    End Sub

    ''' <summary>
    ''' Returns True when a row matches the five key values, and then overwrites every field, key
    ''' fields included, with the trimmed database values; with no match the fields keep what the
    ''' caller set. Errors end in Exit Function, which returns the default False after Finally runs.
    ''' </summary>
    Public Function SelectRegistroF150() As Boolean
        '......................................................................................................................
        Dim RegistroExistente As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            'MONTA CONDICAO COPM CAMPOS DA PRIMARY KEY
            cmd.Parameters.Clear()
            ' (nolock) is a SQL Server table hint that reads without waiting on locks.
            SQL = "SELECT * FROM F150 (nolock)"
            SQL += " WHERE CaixaEntrada = ?"
            AdicionaParametro(CaixaEntrada)
            ' ANO and MES are written into the SQL text as numbers, not as parameters, so they
            ' take no parameter slot; ANO "2023" becomes 2023 and an empty MES becomes 0.
            SQL += " AND ANO=" & Val(ANO)
            SQL += " AND MES=" & Val(MES)
            SQL += " AND NAT_BC_CRED=?"
            AdicionaParametro(NAT_BC_CRED)
            SQL += " AND CST_PIS=?"
            AdicionaParametro(CST_PIS)
            SQL += " AND CST_COFINS=?"
            AdicionaParametro(CST_COFINS)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Only the first row is read; the five key columns are expected to identify a single
            ' row.
            If RS.Read Then
                RegistroExistente = True
                ' A DBNull column turns into an empty string through ToString.
                NAT_BC_CRED = RS("NAT_BC_CRED").ToString.Trim
                VL_TOT_EST = RS("VL_TOT_EST").ToString.Trim
                EST_IMP = RS("EST_IMP").ToString.Trim
                VL_BC_EST = RS("VL_BC_EST").ToString.Trim
                VL_BC_MEN_EST = RS("VL_BC_MEN_EST").ToString.Trim
                CST_PIS = RS("CST_PIS").ToString.Trim
                ALIQ_PIS = RS("ALIQ_PIS").ToString.Trim
                VL_CRED_PIS = RS("VL_CRED_PIS").ToString.Trim
                CST_COFINS = RS("CST_COFINS").ToString.Trim
                ALIQ_COFINS = RS("ALIQ_COFINS").ToString.Trim
                VL_CRED_COFINS = RS("VL_CRED_COFINS").ToString.Trim
                DESC_EST = RS("DESC_EST").ToString.Trim
                COD_CTA = RS("COD_CTA").ToString.Trim
                CodCred = RS("CodCred").ToString.Trim
            End If
            ' Closed here as well as in Finally; the state checks there make the second close
            ' harmless.
            RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch OLEDBex As OleDbException
            MsgBox("Erro No Banco de Dados: " & OLEDBex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        Return RegistroExistente

        '......................................................................................................................
    End Function
    ''' <summary>
    ''' Returns True once ExecuteNonQuery finishes without an exception; any failure shows a message
    ''' and returns False.
    ''' </summary>
    Public Function IncluirRegistroF150() As Boolean
        '.....................................................................................................................
        Dim SQLRegistroIncluido As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            'MONTA INSERT
            SQL = "INSERT INTO F150("
            SQL += "CaixaEntrada,"
            SQL += "CaixaEntradaMatriz,"
            SQL += "ANO,"
            SQL += "MES,"
            SQL += "NAT_BC_CRED,"
            SQL += "VL_TOT_EST,"
            SQL += "EST_IMP,"
            SQL += "VL_BC_EST,"
            SQL += "VL_BC_MEN_EST,"
            SQL += "CST_PIS,"
            SQL += "ALIQ_PIS,"
            SQL += "VL_CRED_PIS,"
            SQL += "CST_COFINS,"
            SQL += "ALIQ_COFINS,"
            SQL += "VL_CRED_COFINS,"
            SQL += "DESC_EST,"
            SQL += "COD_CTA,"
            SQL += "CodCred"
            SQL += ") VALUES ("
            ' Cleared before the first "?" is written so the eight parameters below line up with
            ' the eight placeholders: CaixaEntrada, CaixaEntradaMatriz, NAT_BC_CRED, CST_PIS,
            ' CST_COFINS, DESC_EST, COD_CTA, CodCred.
            cmd.Parameters.Clear()
            SQL += "?,"
            AdicionaParametro(CaixaEntrada)
            SQL += "?,"
            AdicionaParametro(CaixaEntradaMatriz)
            SQL += Val(ANO) & ","
            SQL += Val(MES) & ","
            SQL += "?,"
            AdicionaParametro(NAT_BC_CRED)
            ' Decimal columns are inlined as text produced by Funcoes.SQLDecimal, so their format
            ' depends on that function.
            SQL += Funcoes.SQLDecimal(VL_TOT_EST) & ","
            SQL += Funcoes.SQLDecimal(EST_IMP) & ","
            SQL += Funcoes.SQLDecimal(VL_BC_EST) & ","
            SQL += Funcoes.SQLDecimal(VL_BC_MEN_EST) & ","
            SQL += "?,"
            AdicionaParametro(CST_PIS)
            SQL += Funcoes.SQLDecimal(ALIQ_PIS) & ","
            SQL += Funcoes.SQLDecimal(VL_CRED_PIS) & ","
            SQL += "?,"
            AdicionaParametro(CST_COFINS)
            SQL += Funcoes.SQLDecimal(ALIQ_COFINS) & ","
            SQL += Funcoes.SQLDecimal(VL_CRED_COFINS) & ","
            SQL += "?,"
            AdicionaParametro(DESC_EST)
            SQL += "?,"
            AdicionaParametro(COD_CTA)
            SQL += "?"
            AdicionaParametro(CodCred)
            SQL += ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            SQLRegistroIncluido = True
            ' Exit Try jumps past the Catch blocks to Finally, which closes the connection before
            ' the Return.
            Exit Try

        Catch OLEDBex As OleDbException
            MsgBox("Erro No Banco de Dados: " & OLEDBex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()


        End Try
        Return SQLRegistroIncluido
        '......................................................................................................................
    End Function
    ''' <summary>
    ''' Rewrites the non-key columns of the row found by the same five-part key as the select.
    ''' NAT_BC_CRED, CST_PIS and CST_COFINS are set to the same values the WHERE matches on, so the
    ''' key columns never change here. Changing a key means deleting and inserting. Returns True
    ''' whenever no exception occurs, even if no row matched.
    ''' </summary>
    Public Function AlterarRegistroF150() As Boolean
        '.....................................................................................................................
        Dim SQLRegistroAlterado As Boolean = False
        '......................................................................................................................
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()
            '......................................................................................................................
            'MONTAR UPLATE
            '......................................................................................................................
            cmd.Parameters.Clear()
            ' Ten parameters follow in order: six for the SET list, then CaixaEntrada,
            ' NAT_BC_CRED, CST_PIS and CST_COFINS for the WHERE.
            SQL = "UPDATE F150"
            SQL += " SET"
            SQL += " NAT_BC_CRED=?,"
            AdicionaParametro(NAT_BC_CRED)
            SQL += " VL_TOT_EST=" & Funcoes.SQLDecimal(VL_TOT_EST) & ","
            SQL += " EST_IMP=" & Funcoes.SQLDecimal(EST_IMP) & ","
            SQL += " VL_BC_EST=" & Funcoes.SQLDecimal(VL_BC_EST) & ","
            SQL += " VL_BC_MEN_EST=" & Funcoes.SQLDecimal(VL_BC_MEN_EST) & ","
            SQL += " CST_PIS=?,"
            AdicionaParametro(CST_PIS)
            SQL += " ALIQ_PIS=" & Funcoes.SQLDecimal(ALIQ_PIS) & ","
            SQL += " VL_CRED_PIS=" & Funcoes.SQLDecimal(VL_CRED_PIS) & ","
            SQL += " CST_COFINS=?,"
            AdicionaParametro(CST_COFINS)
            SQL += " ALIQ_COFINS=" & Funcoes.SQLDecimal(ALIQ_COFINS) & ","
            SQL += " VL_CRED_COFINS=" & Funcoes.SQLDecimal(VL_CRED_COFINS) & ","
            SQL += " DESC_EST=?,"
            AdicionaParametro(DESC_EST)
            SQL += " COD_CTA=?,"
            AdicionaParametro(COD_CTA)
            SQL += " CodCred=?"
            AdicionaParametro(CodCred)
            SQL += " WHERE CaixaEntrada = ?"
            AdicionaParametro(CaixaEntrada)
            ' As in the select, ANO and MES are inlined through Val and add no parameter.
            SQL += " AND ANO=" & Val(ANO)
            SQL += " AND MES=" & Val(MES)
            SQL += " AND NAT_BC_CRED=?"
            AdicionaParametro(NAT_BC_CRED)
            SQL += " AND CST_PIS=?"
            AdicionaParametro(CST_PIS)
            SQL += " AND CST_COFINS=?"
            AdicionaParametro(CST_COFINS)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            SQLRegistroAlterado = True
            Exit Try
        Catch OLEDBex As OleDbException
            MsgBox("Erro No Banco de Dados: " & OLEDBex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return SQLRegistroAlterado
        '......................................................................................................................
    End Function
    ''' <summary>
    ''' Deletes the rows matching the five-part key. It returns True when no exception is raised,
    ''' whether or not any row was removed.
    ''' </summary>
    Public Function ExcluirRegistroF150() As Boolean
        '......................................................................................................................
        Dim SQLRegistroExcluido As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            '......................................................................................................................
            'MONTAR DELETE
            '......................................................................................................................
            cmd.Parameters.Clear()
            ' Built with the same key and parameter order as the select, so a row found by
            ' SelectRegistroF150 is the one removed.
            SQL = "DELETE F150"
            SQL += " WHERE CaixaEntrada = ?"
            AdicionaParametro(CaixaEntrada)
            SQL += " AND ANO=" & Val(ANO)
            SQL += " AND MES=" & Val(MES)
            SQL += " AND NAT_BC_CRED=?"
            AdicionaParametro(NAT_BC_CRED)
            SQL += " AND CST_PIS=?"
            AdicionaParametro(CST_PIS)
            SQL += " AND CST_COFINS=?"
            AdicionaParametro(CST_COFINS)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            SQLRegistroExcluido = True
            Exit Try
        Catch OLEDBex As OleDbException
            MsgBox("Erro No Banco de Dados: " & OLEDBex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return SQLRegistroExcluido
        '......................................................................................................................
    End Function
    ''' <summary>
    ''' Shows every row for the current CaixaEntrada, ANO and MES in the grid. Errors are only
    ''' reported, and the grid's columns stay cleared.
    ''' </summary>
    Public Sub PopulaGridF150(ByRef dgv As System.Windows.Forms.DataGridView)
        '......................................................................................................................
        Try
            ' Columns are cleared so the grid regenerates them from the new data source.
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            '......................................................................................................................
            SQL = "SELECT"
            SQL += " NAT_BC_CRED, CST_PIS, CST_COFINS, VL_TOT_EST, EST_IMP, VL_BC_EST, VL_BC_MEN_EST"
            SQL += " FROM F150 (nolock)"
            cmd.Parameters.Clear()
            SQL += " WHERE CaixaEntrada = ?"
            AdicionaParametro(CaixaEntrada)
            ' Unlike the other methods, ANO and MES are passed here as text parameters rather than
            ' through Val, so the database converts them.
            SQL += " AND ANO = ?"
            AdicionaParametro(ANO)
            SQL += " AND MES = ?"
            AdicionaParametro(MES)
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' Clearing removes the rows of the existing "Tabela" table so Fill does not append to
            ' the previous result.
            DataSet.Clear()
            ' Fill leaves an already opened connection open, which is why it is closed explicitly
            ' right after.
            dtAdapter.Fill(DataSet, "Tabela")
            If DB.State = ConnectionState.Open Then DB.Close()
            ' Binding to the DataSet with DataMember "Tabela" shows the table just filled.
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"

        Catch OLEDBex As OleDbException
            MsgBox("Erro No Banco de Dados: " & OLEDBex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        '......................................................................................................................
    End Sub
End Class
