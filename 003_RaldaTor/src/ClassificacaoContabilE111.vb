' Keeps rows of TORROREXClassificacaoContabilE111, each keyed by CaixaEntrada, OrigemTela and
' COD_AJ_APUR and carrying a debit account, a credit account and a history text. The constructor's
' Tabela argument sets the mode. With "E111", reads and updates only match codes whose
' right-trimmed length is 8, and with "C197" only codes of length 10. The mode also picks the
' Tabela value written to LogOperacoes before a delete or update. Callers fill the public fields
' and then call Salvar, Atualizar, ExcluirRegistro or SelectItem. Each opens the shared connection
' if it is closed and closes it in Finally, and failures appear as a message box with a False
' result.
Imports System.Data
Imports System.Data.OleDb

Public Class ClassificacaoContabilE111

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim DB As New OleDbConnection
    ''' <summary>
    ''' A single command serves every method, so each statement replaces its CommandText and
    ''' rebuilds its parameters before it runs.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Private objTran As OleDbTransaction
    Public DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    Dim RS As OleDbDataReader
    Private SQL As String

    Public OrigemTela As String = ""
    Public COD_AJ_APUR As String = ""
    Public ContaContabilDebito As String = ""
    Public CaixaEntrada As String = ""
    Public ContaContabilCredito As String = ""
    Public Historico As String = ""
    ''' <summary>
    ''' Holds the code the row has before an edit. Atualizar finds the row by this value while it
    ''' writes the new COD_AJ_APUR.
    ''' </summary>
    Public COD_AJ_APUR_Anterior As String = ""
    ''' <summary>
    ''' Holds the mode taken from the constructor. A value other than "E111" or "C197" adds no
    ''' length filter and writes no log row.
    ''' </summary>
    Dim Registro As String = ""

    Public Sub New(ByVal Tabela As String)
        DB.ConnectionString = My.Settings.ConnectionStringDB
        Registro = Tabela
        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' OleDb binds "?" markers by position, so values must be passed in the order their markers
    ''' appear in the SQL. A Nothing value is sent as an empty string rather than as DBNull.
    ''' </summary>
    Private Sub DefineParametros(ByVal ParamArray Valores() As String)
        cmd.Parameters.Clear()
        For Each Valor As String In Valores
            cmd.Parameters.AddWithValue("?", If(Valor, String.Empty))
        Next
    End Sub

    ''' <summary>
    ''' The CaixaEntrada argument shadows the field of the same name, so the argument is what
    ''' filters the rows.
    ''' </summary>
    Public Sub PopulaGrid(ByRef DataGridView1 As DataGridView, ByVal UF As String, ByVal CaixaEntrada As String)

        Try

            ' Removing the old columns lets the grid build its columns again from the new result.
            DataGridView1.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = " Select "
            SQL += " CaixaEntrada,"
            SQL += " OrigemTela,"
            SQL += " COD_AJ_APUR,"
            SQL += " ContaContabilDebito,"
            SQL += " ContaContabilCredito,"
            SQL += " Historico"
            SQL += " From TORROREXClassificacaoContabilE111 with(nolock) "
            SQL += " where CaixaEntrada = ?"
            ' Trailing spaces are trimmed before the length is counted. A code stored as 8
            ' characters plus padding still matches the E111 mode, and a 10-character code matches
            ' the C197 mode.
            If Registro = "E111" Then
                SQL += " AND len(rtrim(COD_AJ_APUR)) = 8"
            ElseIf Registro = "C197" Then
                SQL += " AND len(rtrim(COD_AJ_APUR)) = 10"
            End If
            cmd.CommandText = SQL
            DefineParametros(CaixaEntrada)

            ' Each call fills a fresh DataSet, and the grid binds to its "Tabela" table through
            ' DataMember.
            Dim DSCApresentazao As New DataSet
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DSCApresentazao, "Tabela")

            DataGridView1.DataSource = DSCApresentazao
            DataGridView1.DataMember = "Tabela"

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As System.Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the row named by the CaixaEntrada, COD_AJ_APUR and OrigemTela fields. In the E111 or
    ''' C197 mode it first writes a log row describing the deletion.
    ''' </summary>
    Public Function ExcluirRegistro() As Boolean

        ExcluirRegistro = False
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            If Registro = "E111" Then
                SQL = "Insert LogOperacoes (CaixaEntrada,DataOperacao,Usuario,Tabela,Acao,Mensagem)"
                SQL += "Values (?,"
                ' The timestamp is placed into the SQL text as a literal. The three "?" markers
                ' take CaixaEntrada, the login user and the message, in that order.
                SQL += Funcoes.SQLDate(Now, "S", "datetime") & ","
                SQL += "?,"
                SQL += Funcoes.aspas("E111") & ","
                SQL += Funcoes.aspas("A") & ","
                SQL += "? ) "
                cmd.CommandText = SQL
                DefineParametros(CaixaEntrada, My.Settings.UsuarioLogin, "EXCLUIDO DO E111 CaixaEntrada : " & CaixaEntrada & " ORIGEM TELA: " & OrigemTela & " COD. AJUSTE: " & COD_AJ_APUR)
                cmd.ExecuteNonQuery()
            ElseIf Registro = "C197" Then
                SQL = "Insert LogOperacoes (CaixaEntrada,DataOperacao,Usuario,Tabela,Acao,Mensagem)"
                SQL += "Values (?,"
                SQL += Funcoes.SQLDate(Now, "S", "datetime") & ","
                SQL += "?,"
                SQL += Funcoes.aspas("C197") & ","
                SQL += Funcoes.aspas("A") & ","
                SQL += "? ) "
                cmd.CommandText = SQL
                DefineParametros(CaixaEntrada, My.Settings.UsuarioLogin, "EXCLUIDO DO C197 CaixaEntrada : " & CaixaEntrada & " ORIGEM TELA: " & OrigemTela & " COD. AJUSTE: " & COD_AJ_APUR)
                cmd.ExecuteNonQuery()
            End If

            ' The delete has no length filter and removes only rows matching all three key fields
            ' exactly.
            SQL = "Delete TORROREXClassificacaoContabilE111 "
            SQL += " Where CaixaEntrada = ?"
            SQL += " And COD_AJ_APUR = ?"
            SQL += " And OrigemTela = ?"
            cmd.CommandText = SQL
            DefineParametros(CaixaEntrada, COD_AJ_APUR, OrigemTela)
            cmd.ExecuteNonQuery()

            ' The log insert and the delete are separate statements, so the log row is already
            ' stored if the delete fails. True means both ran without an exception, even when no
            ' row matched.
            ExcluirRegistro = True
        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As System.Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Function

    ''' <summary>
    ''' Inserts a row from the six fields with no length check and no log entry. The order of values
    ''' in the DefineParametros call must match the column list.
    ''' </summary>
    Public Function Salvar() As Boolean

        Salvar = False
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "Insert Into TORROREXClassificacaoContabilE111 ("
            SQL += "COD_AJ_APUR,"
            SQL += "CaixaEntrada,"
            SQL += "OrigemTela,"
            SQL += "ContaContabilDebito,"
            SQL += "ContaContabilCredito,"
            SQL += "Historico"
            SQL += ") values ("
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += "?)"
            cmd.CommandText = SQL
            DefineParametros(COD_AJ_APUR, CaixaEntrada, OrigemTela, ContaContabilDebito, ContaContabilCredito, Historico)
            cmd.ExecuteNonQuery()
            Salvar = True

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As System.Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Function

    ''' <summary>
    ''' Loads the first row matching CaixaEntrada and OrigemTela, plus the mode's length filter,
    ''' into the public fields. Every value is trimmed. Returns True only when a row was read, and
    ''' leaves the fields unchanged otherwise.
    ''' </summary>
    Public Function SelectItem() As Boolean

        SelectItem = False
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "Select * From TORROREXClassificacaoContabilE111 (nolock)"
            SQL += " Where CaixaEntrada = ?"
            SQL += " And OrigemTela = ?"
            If Registro = "E111" Then
                SQL += " AND len(rtrim(COD_AJ_APUR)) = 8"
            ElseIf Registro = "C197" Then
                SQL += " AND len(rtrim(COD_AJ_APUR)) = 10"
            End If
            cmd.CommandText = SQL
            DefineParametros(CaixaEntrada, OrigemTela)
            RS = cmd.ExecuteReader
            If RS.Read Then
                OrigemTela = RS("OrigemTela").ToString().Trim()
                COD_AJ_APUR = RS("COD_AJ_APUR").ToString().Trim()
                ContaContabilDebito = RS("ContaContabilDebito").ToString().Trim()
                ContaContabilCredito = RS("ContaContabilCredito").ToString().Trim()
                Historico = RS("Historico").ToString().Trim()
                CaixaEntrada = RS("CaixaEntrada").ToString().Trim()
                SelectItem = True
            End If
            ' The reader is closed before Finally closes the connection. If Read throws, this line
            ' is skipped and the connection is still closed in Finally.
            RS.Close()

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Function

    ''' <summary>
    ''' Logs the new values and then updates the row. Before calling, set the new values in the
    ''' fields and the old code in COD_AJ_APUR_Anterior.
    ''' </summary>
    Public Function Atualizar() As Boolean

        Atualizar = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            If Registro = "E111" Then
                SQL = "Insert LogOperacoes (CaixaEntrada,DataOperacao,Usuario,Tabela,Acao,Mensagem)"
                SQL += "Values (?,"
                SQL += Funcoes.SQLDate(Now, "S", "datetime") & ","
                SQL += "?,"
                SQL += Funcoes.aspas("E111") & ","
                SQL += Funcoes.aspas("A") & ","
                SQL += "?)"
                cmd.CommandText = SQL
                DefineParametros(CaixaEntrada, My.Settings.UsuarioLogin, " OrigemTela = " & OrigemTela & " Cod. Ajuste = " & COD_AJ_APUR & " ContaContabilCredito = " & ContaContabilCredito & " ContaContabilDebito = " & ContaContabilDebito & " Hitorico = " & Historico)
                cmd.ExecuteNonQuery()
            ElseIf Registro = "C197" Then
                SQL = "Insert LogOperacoes (CaixaEntrada,DataOperacao,Usuario,Tabela,Acao,Mensagem)"
                SQL += "Values (?,"
                SQL += Funcoes.SQLDate(Now, "S", "datetime") & ","
                SQL += "?,"
                SQL += Funcoes.aspas("C197") & ","
                SQL += Funcoes.aspas("A") & ","
                SQL += "?)"
                cmd.CommandText = SQL
                DefineParametros(CaixaEntrada, My.Settings.UsuarioLogin, " OrigemTela = " & OrigemTela & " Cod. Ajuste = " & COD_AJ_APUR & " ContaContabilCredito = " & ContaContabilCredito & " ContaContabilDebito = " & ContaContabilDebito & " Hitorico = " & Historico)
                cmd.ExecuteNonQuery()
            End If

            ' Both the length filter and the final COD_AJ_APUR match in the WHERE clause test the
            ' stored code. For example, a row stored with an 8-character code, when
            ' COD_AJ_APUR_Anterior holds that same code, gets its new COD_AJ_APUR and accounts in
            ' the E111 mode.
            SQL = "Update TORROREXClassificacaoContabilE111 Set "
            SQL += "ContaContabilDebito  = ?,"
            SQL += "ContaContabilCredito  = ?,"
            SQL += "COD_AJ_APUR  = ?,"
            SQL += "Historico            = ?"
            SQL += " Where CaixaEntrada = ?"
            If Registro = "E111" Then
                SQL += " AND len(rtrim(COD_AJ_APUR)) = 8"
            ElseIf Registro = "C197" Then
                SQL += " AND len(rtrim(COD_AJ_APUR)) = 10"
            End If
            SQL += " and OrigemTela = ?"
            SQL += " and COD_AJ_APUR  = ?"
            cmd.CommandText = SQL
            ' Seven values fill seven markers. The four SET values come first, then CaixaEntrada,
            ' OrigemTela and the previous code.
            DefineParametros(ContaContabilDebito, ContaContabilCredito, COD_AJ_APUR, Historico, CaixaEntrada, OrigemTela, COD_AJ_APUR_Anterior)
            cmd.ExecuteNonQuery()
            ' True even if no row matched, for example when COD_AJ_APUR_Anterior was left empty.
            Atualizar = True

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As System.Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Function

End Class
