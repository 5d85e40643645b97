' Keeps one ICMS adjustment record of type R1925 in public string fields and moves it to and from
' the R1925 table through a single OleDb connection and command built from the SPED connection
' string given to the constructor. Callers set the key fields (the inbox from the constructor,
' ANO, MES, DT_INI, DT_FIN, COD_INF_ADIC, IND_APUR_ICMS) before calling the select, insert, update
' or delete function. Each function opens the connection if it is closed, rebuilds SQL and its
' positional parameters on the shared command, runs it and closes the connection in Finally.
' Errors are shown in a message box and the function returns False instead of throwing.
' PopulaGridR1925 lists one month's rows into a grid through a DataSet kept for the life of the
' instance.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Public Class R1925

#Region "Variáveis"
    ''' <summary>
    ''' Supplies SQLDecimal, whose result is joined into the SQL text for VL_INF_ADIC rather than
    ''' passed as a parameter.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    ''' <summary>
    ''' Held for the life of the instance so repeated grid fills reuse the same "Tabela" table that
    ''' the grid is bound to.
    ''' </summary>
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' Kept as a field so the Finally block in SelectRegistroR1925 can close a reader left open by
    ''' an exception.
    ''' </summary>
    Dim RS As OleDbDataReader
    ''' <summary>
    ''' Every method rebuilds this string from scratch before assigning it to the shared command.
    ''' </summary>
    Dim SQL As String
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Set once in the constructor and used as the first key column in every query, so one instance
    ''' only ever works on one inbox.
    ''' </summary>
    Dim CaixaEntrada As String = ""
#End Region
#Region "Campos de Tabelas"
    ''' <summary>
    ''' Of these fields, the SQL methods here bind IND_APUR_ICMS, DT_INI, DT_FIN, COD_INF_ADIC,
    ''' VL_INF_ADIC and DESCR_COMPL_AJ.
    ''' </summary>
    Public REG As String = ""
    Public IND_APUR_ICMS As String = ""
    Public DESCR_COMPL_OUT_APUR As String = ""
    Public DT_INI As String = ""
    Public DT_FIN As String = ""
    Public VL_TOT_TRANSF_DEBITOS_OA As String = ""
    Public VL_TOT_AJ_DEBITOS_OA As String = ""
    Public VL_ESTORNOS_CRED_OA As String = ""
    Public VL_TOT_TRANSF_CREDITOS_OA As String = ""
    Public VL_TOT_AJ_CREDITOS_OA As String = ""
    Public VL_ESTORNOS_DEB_OA As String = ""
    Public VL_SLD_CREDOR_ANT_OA As String = ""
    Public VL_SLD_APURADO_OA As String = ""
    Public VL_TOT_DED As String = ""
    Public VL_ICMS_RECOLHER_OA As String = ""
    Public VL_SLD_CREDOR_TRANSP_OA As String = ""
    Public DEB_ESP_OA As String = ""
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
    Public COD_INF_ADIC As String = "" '-------------------------------------------------------------------------------COD_INF_ADIC
    Public VL_INF_ADIC As String = ""
    Public COD_OR As String = ""
    Public VL_OR As String = ""
    Public DT_VCTO As String = ""
    Public COD_REC As String = ""
#End Region
#Region "Campos de Controle"
    ''' <summary>
    ''' Part of the key in the select, insert, update and delete functions; PopulaGridR1925 takes
    ''' its month and year as arguments instead.
    ''' </summary>
    Public MES As String = ""
    Public ANO As String = ""
#End Region
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada

        ' Only the SPED string is given to the connection; binding the command here lets every
        ' method reuse it without setting Connection again.
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
    End Sub
#Region "Operações do Registro R1925"
    ''' <summary>
    ''' Retorna True se o Registro existe, senão false
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SelectRegistroR1925() As Boolean
        ' Returns True only when a row matched. When nothing
        ' matches, the fields keep the values they had before the call.
        SelectRegistroR1925 = False
        Dim Achou As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The T-SQL nolock hint reads without taking shared locks, so uncommitted rows from
            ' other sessions can be returned.
            SQL = "SELECT * FROM R1925 (nolock)"
            SQL = SQL & " where CaixaEntrada = ?"
            SQL = SQL & " and ANO=?"
            SQL = SQL & " AND MES=?"
            SQL = SQL & " AND DT_INI=?"
            SQL = SQL & " AND DT_FIN=?"
            SQL = SQL & " AND COD_INF_ADIC=?"
            SQL = SQL & " AND IND_APUR_ICMS=?"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' OleDb binds parameters by position, not by name, so these seven values must stay in
            ' the same order as the seven placeholders above.
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("@ANO", ANO)
            cmd.Parameters.AddWithValue("@MES", MES)
            ' CDate parses the string using the current culture and throws on an empty or
            ' unparsable value, which the general catch turns into a message and a False result;
            ' the date is then sent as a four-digit year, two-digit month and two-digit day
            ' separated by slashes.
            cmd.Parameters.AddWithValue("@DT_INI", Format(CDate(DT_INI), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@DT_FIN", Format(CDate(DT_FIN), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@COD_INF_ADIC", COD_INF_ADIC)
            cmd.Parameters.AddWithValue("@IND_APUR_ICMS", IND_APUR_ICMS)
            RS = cmd.ExecuteReader
            ' Only the first matching row is read; any further matches are ignored.
            If RS.Read Then
                COD_INF_ADIC = RS.Item("COD_INF_ADIC").ToString.Trim
                VL_INF_ADIC = RS.Item("VL_INF_ADIC").ToString.Trim
                DESCR_COMPL_AJ = RS.Item("DESCR_COMPL_AJ").ToString.Trim
                IND_APUR_ICMS = RS.Item("IND_APUR_ICMS").ToString.Trim
                Achou = True
            End If
            RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            ' RS is still Nothing if the call fails before ExecuteReader on the first use; on
            ' later calls it may hold an earlier reader that is already closed, which IsClosed
            ' skips.
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ' Reached only when no exception occurred, because both catches leave through Exit
        ' Function with the result still False.
        SelectRegistroR1925 = Achou
    End Function
    Public Function IncluirRegistroR1925() As Boolean
        IncluirRegistroR1925 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "INSERT INTO R1925("
            SQL = SQL & "CaixaEntrada,"
            SQL = SQL & "ANO,"
            SQL = SQL & "MES,"
            SQL = SQL & "IND_APUR_ICMS,"
            SQL = SQL & "DT_INI,"
            SQL = SQL & "DT_FIN,"
            SQL = SQL & "COD_INF_ADIC,"
            SQL = SQL & "VL_INF_ADIC,"
            SQL = SQL & "DESCR_COMPL_AJ"
            SQL = SQL & ") VALUES ("
            SQL = SQL & "?,"
            SQL = SQL & "?,"
            SQL = SQL & "?,"
            SQL = SQL & "?,"
            SQL = SQL & "?,"
            SQL = SQL & "?,"
            SQL = SQL & "?,"
            ' The value becomes part of the SQL text, so there are eight placeholders for nine
            ' columns, matching the eight parameters added below.
            SQL = SQL & Funcoes.SQLDecimal(VL_INF_ADIC) & ","
            SQL = SQL & "?"
            SQL = SQL & ")"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' Order matches the placeholders: inbox, year, month, indicator, the two dates, code,
            ' then description.
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("@ANO", ANO)
            cmd.Parameters.AddWithValue("@MES", MES)
            cmd.Parameters.AddWithValue("@IND_APUR_ICMS", IND_APUR_ICMS)
            cmd.Parameters.AddWithValue("@DT_INI", Format(CDate(DT_INI), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@DT_FIN", Format(CDate(DT_FIN), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@COD_INF_ADIC", COD_INF_ADIC)
            cmd.Parameters.AddWithValue("@DESCR_COMPL_AJ", DESCR_COMPL_AJ)
            cmd.ExecuteNonQuery()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ' True means only that no exception was raised; the number of affected rows is not
        ' checked.
        IncluirRegistroR1925 = True
    End Function
    Public Function AlterarRegistroR1925() As Boolean
        AlterarRegistroR1925 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "UPDATE R1925"
            SQL = SQL & " SET"
            SQL = SQL & " COD_INF_ADIC=?,"
            ' Nine placeholders remain after this line, and nine parameters follow in the same
            ' order.
            SQL = SQL & " VL_INF_ADIC=" & Funcoes.SQLDecimal(VL_INF_ADIC) & ","
            SQL = SQL & " DESCR_COMPL_AJ=?"
            SQL = SQL & " where CaixaEntrada = ?"
            SQL = SQL & " AND ANO=?"
            SQL = SQL & " AND MES=?"
            SQL = SQL & " and IND_APUR_ICMS=?"
            SQL = SQL & " AND DT_INI=?"
            SQL = SQL & " AND DT_FIN=?"
            SQL = SQL & " AND COD_INF_ADIC=?"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' The first and the last placeholders both receive the current COD_INF_ADIC, one in
            ' SET and one in WHERE.
            cmd.Parameters.AddWithValue("@COD_INF_ADIC_NOVO", COD_INF_ADIC)
            cmd.Parameters.AddWithValue("@DESCR_COMPL_AJ", DESCR_COMPL_AJ)
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("@ANO", ANO)
            cmd.Parameters.AddWithValue("@MES", MES)
            cmd.Parameters.AddWithValue("@IND_APUR_ICMS", IND_APUR_ICMS)
            cmd.Parameters.AddWithValue("@DT_INI", Format(CDate(DT_INI), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@DT_FIN", Format(CDate(DT_FIN), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@COD_INF_ADIC", COD_INF_ADIC)
            cmd.ExecuteNonQuery()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ' Returns True even when the WHERE clause matched no row, since ExecuteNonQuery's count is
        ' discarded.
        AlterarRegistroR1925 = True
    End Function
    Public Function ExcluirRegistroR1925() As Boolean
        ExcluirRegistroR1925 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Uses the same seven-column key as the select, so every row matching all seven values
            ' is removed.
            SQL = "DELETE R1925"
            SQL = SQL & " where CaixaEntrada = ?"
            SQL = SQL & " AND ANO=?"
            SQL = SQL & " AND MES=?"
            SQL = SQL & " and IND_APUR_ICMS=?"
            SQL = SQL & " AND DT_INI=?"
            SQL = SQL & " AND DT_FIN=?"
            SQL = SQL & " AND COD_INF_ADIC=?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("@ANO", ANO)
            cmd.Parameters.AddWithValue("@MES", MES)
            cmd.Parameters.AddWithValue("@IND_APUR_ICMS", IND_APUR_ICMS)
            cmd.Parameters.AddWithValue("@DT_INI", Format(CDate(DT_INI), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@DT_FIN", Format(CDate(DT_FIN), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@COD_INF_ADIC", COD_INF_ADIC)
            cmd.ExecuteNonQuery()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ' As with the update, True is returned when no exception occurred, whether or not a row
        ' was deleted.
        ExcluirRegistroR1925 = True
    End Function
    Public Sub PopulaGridR1925(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)
        Try
            ' Removing the old columns lets the grid generate columns for the three selected
            ' fields when it is bound again.
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT COD_INF_ADIC, VL_INF_ADIC, IND_APUR_ICMS FROM R1925 (nolock)"
            SQL = SQL & " where CaixaEntrada = ?"
            SQL = SQL & " and Ano = ?"
            SQL = SQL & " and Mes = ?"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("@Ano", _Ano)
            cmd.Parameters.AddWithValue("@Mes", _Mes)
            ' The adapter uses the shared command, so its parameters are the three set just above.
            dtAdapter.SelectCommand = cmd
            ' Fill adds rows to an existing table, so without this clear each call would append
            ' another copy of the month's rows.
            If DataSet.Tables.Contains("Tabela") Then DataSet.Tables("Tabela").Clear()
            ' Because the connection is already open, Fill leaves it open; the next line and
            ' Finally close it.
            dtAdapter.Fill(DataSet, "Tabela")
            If DB.State = ConnectionState.Open Then DB.Close()
            ' Binding to the DataSet with DataMember "Tabela" keeps the grid attached to the same
            ' table on every later call.
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
#End Region
End Class
