' Reads, inserts, updates and deletes single E530 rows, and lists a month's rows in a grid,
' through one OleDb connection opened on the SPED connection string. A row is identified by
' CaixaEntrada plus the public ANO, MES, IND_AJ, COD_AJ and NUM_DOC fields, so callers set those
' before calling any method. Each method opens the connection if it is closed and builds its SQL
' by concatenating values rendered by Funcoes or SQLInteiro. Errors are shown in a message box
' instead of being rethrown, the Boolean methods then return False, and the connection is closed
' again in Finally.
Imports TORROREXFuncoes
Imports System.Data.OleDb

Public Class E530
    ''' <summary>
    ''' Shared helper whose aspas renders every text value and whose SQLDecimal renders VL_AJ into
    ''' the SQL text.
    ''' </summary>
    Private Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes = New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Single connection and command reused by every method; each method closes the connection
    ''' before returning, so no connection stays open between calls.
    ''' </summary>
    Private DB As OleDbConnection = New OleDbConnection
    Private cmd As OleDbCommand = New OleDbCommand
    Private objTran As OleDbTransaction
    Private DataSet As DataSet = New DataSet
    Private dtAdapter As OleDbDataAdapter = New OleDbDataAdapter
    Private RS As OleDbDataReader
    Private SQL As String
    ''' <summary>
    ''' Only the SPED string is ever assigned to DB; the other two strings are just stored.
    ''' </summary>
    Private ConnectionStringSPED As String = ""
    Private ConnectionStringCENTRALIZADOR As String = ""
    Private ConnectionStringMYGASGER As String = ""
    Private CaixaEntrada As String = ""
    ''' <summary>
    ''' These public fields are both the key and payload sent to the database and the output of
    ''' SelectRegistro, which overwrites them from the row it finds.
    ''' </summary>
    Public MES As String = ""
    Public ANO As String = ""
    Public IND_AJ As String = ""
    Public COD_AJ As String = ""
    Public IND_DOC As String = ""
    Public VL_AJ As String = ""
    Public NUM_DOC As String = ""
    Public DESCR_AJ As String = ""
    ''' <summary>
    ''' Fixes the inbox for the whole instance and points the shared command at the SPED connection
    ''' once, so later calls only change CommandText.
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
    End Sub
    ''' <summary>
    ''' Val reads the leading numeric part and CLng rounds it, giving a culture-independent integer
    ''' literal, e.g. "2023" gives "2023", "07" gives "7", "7.6" gives "8", and "" or "abc" give
    ''' "0".
    ''' </summary>
    Private Function SQLInteiro(ByVal valor As String) As String
        Return CLng(Val(valor)).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Returns True whenever the query runs, even if no row matched; in that case the fields keep
    ''' whatever values they had before the call.
    ''' </summary>
    Function SelectRegistro() As Boolean
        SelectRegistro = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT * FROM E530 (nolock)"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=" + SQLInteiro(ANO)
            SQL += " AND MES=" + SQLInteiro(MES)
            SQL += " AND IND_AJ=" & Funcoes.aspas(IND_AJ)
            SQL += " AND COD_AJ=" & Funcoes.aspas(COD_AJ)
            SQL += " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                IND_AJ = RS("IND_AJ").ToString.Trim
                ' Commas become periods because Val only accepts a period as decimal separator;
                ' Format then applies the current culture, e.g. "12,5" becomes 12.5 and then
                ' "12.50", or "12,50" under a comma culture.
                VL_AJ = Format(Val(RS("VL_AJ").ToString.Trim.Replace(",", ".")), "#0.00")
                COD_AJ = RS("COD_AJ").ToString.Trim
                IND_DOC = RS("IND_DOC").ToString.Trim
                NUM_DOC = RS("NUM_DOC").ToString.Trim
                DESCR_AJ = RS("DESCR_AJ").ToString.Trim
            End If
            ' The reader is closed so the shared command can run again on the next call.
            RS.Close()
            SelectRegistro = True
        Catch ObjError As OleDbException
            MsgBox("Erro No Banco de Dados: " & ObjError.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
    ''' <summary>
    ''' All nine columns are written from the current field values, so every field, including VL_AJ
    ''' and DESCR_AJ, must be set first.
    ''' </summary>
    Function IncluirRegistro() As Boolean
        IncluirRegistro = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "INSERT INTO E530("
            SQL += "CaixaEntrada,"
            SQL += "Ano,"
            SQL += "Mes,"
            SQL += "IND_AJ,"
            SQL += "VL_AJ,"
            SQL += "COD_AJ,"
            SQL += "IND_DOC,"
            SQL += "NUM_DOC,"
            SQL += "DESCR_AJ"
            SQL += ") VALUES ("
            SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
            SQL += SQLInteiro(ANO) + ","
            SQL += SQLInteiro(MES) + ","
            SQL = SQL & Funcoes.aspas(IND_AJ) & ","
            SQL += Funcoes.SQLDecimal(VL_AJ) + ","
            SQL = SQL & Funcoes.aspas(COD_AJ) & ","
            SQL = SQL & Funcoes.aspas(IND_DOC) & ","
            SQL = SQL & Funcoes.aspas(NUM_DOC) & ","
            SQL = SQL & Funcoes.aspas(DESCR_AJ) & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            IncluirRegistro = True
        Catch ObjError As OleDbException
            MsgBox("Erro No Banco de Dados: " & ObjError.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
    ''' <summary>
    ''' Only VL_AJ, IND_DOC and DESCR_AJ can change; the key columns appear only in the WHERE
    ''' clause. The affected row count is not checked, so True is returned even when nothing
    ''' matched.
    ''' </summary>
    Function AlterarRegistro() As Boolean
        AlterarRegistro = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "UPDATE E530 SET "
            SQL = SQL + " VL_AJ=" + Funcoes.SQLDecimal(VL_AJ) + ","
            SQL = SQL & " IND_DOC=" & Funcoes.aspas(IND_DOC) & ","
            SQL = SQL & " DESCR_AJ=" & Funcoes.aspas(DESCR_AJ)
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL + " AND ANO=" + SQLInteiro(ANO)
            SQL = SQL + " AND MES=" + SQLInteiro(MES)
            SQL = SQL & " AND IND_AJ=" & Funcoes.aspas(IND_AJ)
            SQL = SQL & " AND COD_AJ=" & Funcoes.aspas(COD_AJ)
            SQL = SQL & " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            AlterarRegistro = True
        Catch ObjError As OleDbException
            MsgBox("Erro No Banco de Dados: " & ObjError.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
    ''' <summary>
    ''' The result is set to True after the Try block, and the Exit Function in each Catch skips
    ''' that line, so False means an exception occurred.
    ''' </summary>
    Function ExcluirRegistro() As Boolean
        ExcluirRegistro = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "DELETE E530"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=" + SQLInteiro(ANO)
            SQL += " AND MES=" + SQLInteiro(MES)
            SQL += " AND IND_AJ=" & Funcoes.aspas(IND_AJ)
            SQL += " AND COD_AJ=" & Funcoes.aspas(COD_AJ)
            SQL += " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ObjError As OleDbException
            MsgBox("Erro No Banco de Dados: " & ObjError.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ExcluirRegistro = True
    End Function
    ''' <summary>
    ''' Unlike the other methods, ANO and MES are passed through aspas exactly as given rather than
    ''' through SQLInteiro.
    ''' </summary>
    Sub PopulaGrid(ByRef dgv As DataGridView)
        Try
            ' Existing columns are removed so the grid rebuilds its columns from the new binding.
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT IND_AJ, VL_AJ, COD_AJ, IND_DOC, NUM_DOC, DESCR_AJ"
            SQL += " FROM E530 with (nolock)"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO = " & Funcoes.aspas(ANO)
            SQL += " AND MES = " & Funcoes.aspas(MES)
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' Fill adds rows to an existing table, so without this Clear each call would append to
            ' the previous results.
            If DataSet.Tables.Contains("Tabela") Then DataSet.Tables("Tabela").Clear()
            dtAdapter.Fill(DataSet, "Tabela")
            ' Binding the DataSet together with DataMember points the grid at the "Tabela" table,
            ' which persists in the instance between calls.
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch ObjError As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ObjError.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

End Class
