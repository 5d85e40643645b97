' Loads the form's dashboard tables by running stored procedure PrTORROREXTurboSpedTicket through
' OleDb: once with @Funcao = 'D' for the main dashboard and once with 'T' for the top-ten view.
' Each method first turns the centralizer combo box into a pipe-separated list of codes. For some
' profiles, RefreshDashBoard instead builds the list from a query of inboxes linked to the given
' CPF. Optional arguments are then appended and bound to positional "?" parameters. Results
' replace the caller's DataTable through the ByRef argument, and each method closes its connection
' in a Finally block.
Imports System.Data
Imports System.Data.OleDb

Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms

Partial Public Class frmAppFilasTSped_Preto
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds a centralizer or inbox list according to the profile, then fills Tabela from the 'D'
    ''' function of the procedure. PerfilUsuario is compared as text, so "10" counts as less than
    ''' "5", and a value that sorts after "5", such as "6", takes the inbox-query branch. That
    ''' branch also clears cmbCaixaEntrada's items and stores the inbox list in its Tag.
    ''' </summary>
    Public Sub RefreshDashBoard(ByVal ConnectionStringDB2 As String, ByVal PerfilUsuario As String, ByRef Tabela As DataTable, ByRef cmbCentralizador As System.Windows.Forms.ToolStripComboBox, ByRef cmbCaixaEntrada As System.Windows.Forms.ToolStripComboBox, ByVal DeData As String, ByVal AteData As String, ByVal CPF As String, ByVal Usuarios As String)
        Dim ConexaoDB2 As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim sql As String = ""
        Dim ListaCentraliadores As String
        Comando.Connection = ConexaoDB2
        Dim i As Integer
        ListaCentraliadores = ""

        If PerfilUsuario = "5" Then

            If Not (cmbCentralizador.Text = "<Todos>") Then
                ' Keeps the part after the last hyphen of the selected text as the single code.
                ' Text with no hyphen is used whole.
                ListaCentraliadores = cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1)
            Else
                For i = 0 To cmbCentralizador.Items.Count - 1
                    If Not (cmbCentralizador.Items(i).ToString = "<Todos>") Then
                        ListaCentraliadores = ListaCentraliadores & _
                                        cmbCentralizador.Items(i).ToString.Split("-")(cmbCentralizador.Items(i).ToString.Split("-").Length - 1) & "|"
                    End If
                Next
                If Not (ListaCentraliadores.Trim.Length = 0) Then
                    ListaCentraliadores = Mid(ListaCentraliadores, 1, ListaCentraliadores.Trim.Length - 1)
                End If
            End If

        ElseIf PerfilUsuario < "5" Then

            If Not (cmbCentralizador.Text = "<Todos>") Then
                ListaCentraliadores = cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1)
            End If

        Else

            Comando.Connection = ConexaoDB2
            cmbCaixaEntrada.Items.Clear()
            cmbCaixaEntrada.Tag = ""
            Try
                ConexaoDB2.ConnectionString = ConnectionStringDB2
                If ConexaoDB2.State = ConnectionState.Closed Then ConexaoDB2.Open()

                sql = "SELECT"
                sql = sql & " e.Identificacao, e.Nome"
                sql = sql & " FROM BRANCO.DBO.TORROREXCaixaEntrada e with (NOLOCK)"
                sql = sql & " WHERE isnull(e.TSPED,'N') = 'S'"

                sql = sql & " and exists (select * from TORROREXUsuariosAdminCaixasEntradas u (nolock)"
                sql = sql & " where u.CPF = ?"
                ' OleDb binds parameters by position, not name. Each AddWithValue must come in the
                ' same order as its "?" in the SQL text. The filter value is the CPF argument, or
                ' the login in Usuarios when the caller has no CPF to give.
                Comando.Parameters.AddWithValue("CPF", If(String.IsNullOrEmpty(CPF), If(Usuarios, ""), CPF))
                sql = sql & " and u.Centralizador = e.Centralizador"
                sql = sql & " and u.CaixaEntrada = e.Identificacao"
                If Not (cmbCentralizador.Text = "<Todos>") Then
                    sql = sql & " and u.Centralizador = ?"
                    ' Here the filter is the first 14 characters of the combo text. Text shorter
                    ' than that makes Substring throw, and the general Catch turns that into a
                    ' message box and an early exit.
                    Comando.Parameters.AddWithValue("Centralizador", cmbCentralizador.Text.Substring(0, 14))
                End If
                If Not (cmbCaixaEntrada.Text = "<Todos>") Then
                    sql = sql & " and e.Identificacao = ?"
                    Comando.Parameters.AddWithValue("Identificacao", cmbCaixaEntrada.Text.Substring(0, 14))
                End If
                sql = sql & " )"

                sql = sql & " ORDER BY e.Nome ASC"
                Comando.CommandText = sql
                Dim readerID As OleDbDataReader = Comando.ExecuteReader
                While (readerID.Read = True)
                    ' Each returned Identificacao is appended with a trailing pipe, so the result
                    ' has the same "a|b" shape as the centralizer lists.
                    ListaCentraliadores = ListaCentraliadores & readerID.Item("Identificacao").ToString & "|"
                End While

                ' When the query returns no rows, the user has no inbox to show: the sub exits
                ' without running the procedure and the caller's table stays as it was.
                If ListaCentraliadores.Length = 0 Then Exit Sub
                ListaCentraliadores = Mid(ListaCentraliadores, 1, ListaCentraliadores.Trim.Length - 1)
                readerID.Close()
                ' The Tag holds the same pipe-separated inbox list that is sent to the procedure
                ' below.
                cmbCaixaEntrada.Tag = ListaCentraliadores
            Catch ex As OleDbException
                MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Finally
                If ConexaoDB2.State = ConnectionState.Open Then ConexaoDB2.Close()
            End Try
        End If

        If ConexaoDB2.State = ConnectionState.Open Then ConexaoDB2.Close()

        Try
            ConexaoDB2.ConnectionString = ConnectionStringDB2
            If ConexaoDB2.State = ConnectionState.Closed Then ConexaoDB2.Open()

            ' The same command object still carries the inbox query's parameters. Clearing them is
            ' required, or those stale values would be bound in order to the procedure's "?"
            ' placeholders.
            Comando.Parameters.Clear()
            sql = "exec PrTORROREXTurboSpedTicket"
            sql = sql & " @Funcao = 'D'"
            If Not (ListaCentraliadores.Trim.Length = 0) Then
                sql = sql & ", @ListaCentralizadores = ?"
                Comando.Parameters.AddWithValue("ListaCentralizadores", ListaCentraliadores)
            End If

            ' Both dates must parse for either to be sent; if only one is valid, no range is
            ' passed. They are sent as text in year/month/day order, whatever the machine's date
            ' format.
            If IsDate(DeData) And IsDate(AteData) Then
                sql = sql + " ,@DataMovimentoDE = ?"
                Comando.Parameters.AddWithValue("DataMovimentoDE", Format(CDate(DeData), "yyyy/MM/dd"))
                sql = sql + " ,@DataMovimentoATE = ?"
                Comando.Parameters.AddWithValue("DataMovimentoATE", Format(CDate(AteData), "yyyy/MM/dd"))

            End If

            If Not (cmbCaixaEntrada.Text = "<Todos>") Then
                sql = sql & ", @CaixaEntrada = ?"
                ' The inbox code is the last hyphen segment of the selected inbox text. It is
                ' bound after the list and dates, matching the placeholder order.
                Comando.Parameters.AddWithValue("CaixaEntrada", cmbCaixaEntrada.Text.Split("-")(cmbCaixaEntrada.Text.Split("-").Length - 1))
            End If

            Comando.CommandText = sql
            Dim dsAtiv As DataSet = New DataSet()
            Dim daAtiv As OleDbDataAdapter = New OleDbDataAdapter()
            daAtiv.SelectCommand = Comando
            daAtiv.Fill(dsAtiv, "Tabela")
            ' Because Tabela is ByRef, the caller's variable now points at the new table. On an
            ' exception this line is skipped and the old table stays.
            Tabela = dsAtiv.Tables(0)

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If ConexaoDB2.State = ConnectionState.Open Then ConexaoDB2.Close()
        End Try

    End Sub
    Public Sub RefreshDashBoardTop10(ByVal ConnectionStringDB2 As String, ByVal PerfilUsuario As String, ByRef Tabela As DataTable, ByRef cmbCentralizador As System.Windows.Forms.ToolStripComboBox)
        Dim ConexaoDB2 As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim sql As String = ""
        Dim ListaCentraliadores As String
        Comando.Connection = ConexaoDB2
        Dim i As Integer
        ListaCentraliadores = ""

        If PerfilUsuario >= "5" Then

            If Not (cmbCentralizador.Text = "<Todos>") Then
                ListaCentraliadores = cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1)
            Else
                For i = 0 To cmbCentralizador.Items.Count - 1
                    If Not (cmbCentralizador.Items(i).ToString = "<Todos>") Then
                        ListaCentraliadores = ListaCentraliadores & _
                                        cmbCentralizador.Items(i).ToString.Split("-")(cmbCentralizador.Items(i).ToString.Split("-").Length - 1) & "|"
                    End If
                Next
                If Not (ListaCentraliadores.Trim.Length = 0) Then
                    ListaCentraliadores = Mid(ListaCentraliadores, 1, ListaCentraliadores.Trim.Length - 1)
                End If
            End If


        Else
            If Not (cmbCentralizador.Text = "<Todos>") Then
                ListaCentraliadores = cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1)
            End If
        End If

        Try
            ConexaoDB2.ConnectionString = ConnectionStringDB2
            If ConexaoDB2.State = ConnectionState.Closed Then ConexaoDB2.Open()

            sql = "exec PrTORROREXTurboSpedTicket"
            sql = sql & " @Funcao = 'T'"
            ' With an empty list the procedure is called with only @Funcao, so no parameter is
            ' added or bound.
            If Not (ListaCentraliadores.Trim.Length = 0) Then
                sql = sql & ", @ListaCentralizadores = ?"
                Comando.Parameters.AddWithValue("ListaCentralizadores", ListaCentraliadores)
            End If

            Comando.CommandText = sql
            Dim dsAtiv As DataSet = New DataSet()
            Dim daAtiv As OleDbDataAdapter = New OleDbDataAdapter()
            daAtiv.SelectCommand = Comando
            daAtiv.Fill(dsAtiv, "Tabela")
            Tabela = dsAtiv.Tables(0)

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If ConexaoDB2.State = ConnectionState.Open Then ConexaoDB2.Close()
        End Try

    End Sub
End Class
