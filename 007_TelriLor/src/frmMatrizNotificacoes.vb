' Windows Forms screen for maintaining notification records in TORROREXMatrizNotificacoes, where
' each record is identified by its creation date and time to the minute. Refresh loads every row
' into the grid. Entering a grid row copies that row into the edit fields and sets update mode,
' while Novo clears the fields, stamps the current time and sets insert mode. One handler serves
' both Salvar and Excluir, choosing its SQL from the clicked button and the mode, then reloads the
' grid. All queries share one connection and one command object, so parameters are cleared before
' each use.
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting

Public Class frmMatrizNotificacoes
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public ConnectionStringDB As String = ""
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim SQL As String
    ''' <summary>
    ''' Holds "I" after Novo and "A" after a grid row is entered; the save handler reads it to
    ''' choose between insert and update.
    ''' </summary>
    Dim Acao As String

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The connection string always comes from Diversos.ConnectionStringDB2 at load,
        ' overwriting whatever was assigned to the public field.
        ConnectionStringDB = Diversos.ConnectionStringDB2
        DB.ConnectionString = ConnectionStringDB
        cmd.Connection = DB
        ' The edit group stays disabled until Novo or a grid row enables it.
        gp.Enabled = False
        LimpaTela()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            ' Removing the columns makes the new binding regenerate them from the fresh DataSet.
            Me.DataGridView1.Columns.Clear()

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT"
            SQL += " DataHoraCriacao, Titulo, Texto, UsuarioAlteracao, DataHoraAlteracao, DataHoraLiberadoLeitura"
            SQL += " FROM TORROREXMatrizNotificacoes (nolock)"
            SQL += " ORDER BY DataHoraCriacao"

            ' The command is shared with the save handler, so parameters it left behind must go
            ' before this parameterless query runs.
            cmd.Parameters.Clear()
            cmd.CommandText = SQL

            Dim DataSet As DataSet = New DataSet
            Dim da As New OleDbDataAdapter
            da.SelectCommand = cmd
            da.Fill(DataSet, "Tabela")

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            Me.DataGridView1.DataSource = DataSet
            Me.DataGridView1.DataMember = "Tabela"
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End Try

        ' Formatting runs only when binding produced columns, because FormataDataGridView
        ' addresses them by name.
        If DataGridView1.Columns.Count > 0 Then
            FormataDataGridView()
        End If

        ' After every reload, including the one that follows a save, the edit fields are empty and
        ' delete is disabled.
        LimpaTela()

    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        gp.Enabled = True
        LimpaTela()
        ' This minute-precision timestamp becomes the record's key on save.
        txtDataHoraCriacao.Text = Format(Now, "dd/MM/yyyy HH:mm")
        txtTitulo.Focus()
        Acao = "I"
    End Sub

    ''' <summary>
    ''' Both buttons share this handler; the sender's name decides between delete and insert or
    ''' update.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click, btnExcluir.Click

        If Not Consistencias() Then
            Exit Sub
        End If


        ' An empty creation time means neither Novo nor a grid row has supplied a key.
        If txtDataHoraCriacao.Text.Length = 0 Then
            MsgBox("Clique em 'Novo' para inserir um novo registro.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim msg As String = ""
        If sender.name = "btnSalvar" Then
            msg = "Deseja Salvar o Registro?"
        ElseIf sender.name = "btnExcluir" Then
            msg = "Deseja Excluir o Registro?"
        End If

        If MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "MENSAGEM") <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        ' A blank release time defaults to now. The later NULL branch is therefore reached only
        ' when the field holds just spaces.
        If txtDataHoraLiberadoLeitura.Text.Length = 0 Then
            txtDataHoraLiberadoLeitura.Text = Format(Date.Now, "yyyy/MM/dd HH:mm")
        End If

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.Parameters.Clear()
            If sender.name = "btnExcluir" Then
                SQL = "delete TORROREXMatrizNotificacoes "
                SQL = SQL & " where DataHoraCriacao = ?"
                cmd.CommandText = SQL
                ' The displayed key is parsed with CDate and re-emitted as yyyy/MM/dd HH:mm, the
                ' same form the insert and update use.
                cmd.Parameters.AddWithValue("@DataHoraCriacao", Format(CDate(txtDataHoraCriacao.Text), "yyyy/MM/dd HH:mm"))
                cmd.ExecuteNonQuery()
            Else
                ' Insert first deletes any row with the same creation minute. A second Novo saved
                ' within one minute therefore replaces the earlier row instead of adding another.
                If Acao = "I" Then
                    SQL = "delete TORROREXMatrizNotificacoes "
                    SQL = SQL & " where DataHoraCriacao = ?"
                    cmd.CommandText = SQL
                    cmd.Parameters.AddWithValue("@DataHoraCriacao", Format(CDate(txtDataHoraCriacao.Text), "yyyy/MM/dd HH:mm"))
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                    SQL = "insert TORROREXMatrizNotificacoes ("
                    SQL = SQL & "DataHoraCriacao,"
                    SQL = SQL & "Titulo,"
                    SQL = SQL & "Texto,"
                    SQL = SQL & "UsuarioAlteracao,"
                    SQL = SQL & "DataHoraAlteracao,"
                    SQL = SQL & "DataHoraLiberadoLeitura"
                    SQL = SQL & ") values ("
                    SQL = SQL & "?,"
                    ' OleDb binds ? placeholders by position, not by name, so each parameter is
                    ' added right after its placeholder to keep the order aligned.
                    cmd.Parameters.AddWithValue("@DataHoraCriacao", Format(CDate(txtDataHoraCriacao.Text), "yyyy/MM/dd HH:mm"))
                    SQL = SQL & "?,"
                    cmd.Parameters.AddWithValue("@Titulo", txtTitulo.Text.Trim)
                    SQL = SQL & "?,"
                    cmd.Parameters.AddWithValue("@Texto", txtTexto.Text.Trim)
                    SQL = SQL & "?,"
                    cmd.Parameters.AddWithValue("@UsuarioAlteracao", My.Settings.UsuarioLogin)
                    ' The change time comes from the database server clock, not from this machine.
                    SQL = SQL & "GETDATE(),"
                    If txtDataHoraLiberadoLeitura.Text.Trim.Length = 0 Then
                        SQL = SQL & "NULL"
                    Else
                        SQL = SQL & "?"
                        cmd.Parameters.AddWithValue("@DataHoraLiberadoLeitura", Format(CDate(txtDataHoraLiberadoLeitura.Text), "yyyy/MM/dd HH:mm"))
                    End If
                    SQL = SQL & ")"
                ElseIf Acao = "A" Then
                    SQL = "update TORROREXMatrizNotificacoes set "
                    SQL = SQL & "Titulo = ?,"
                    cmd.Parameters.AddWithValue("@Titulo", txtTitulo.Text.Trim)
                    SQL = SQL & "Texto = ?,"
                    cmd.Parameters.AddWithValue("@Texto", txtTexto.Text.Trim)
                    SQL = SQL & "UsuarioAlteracao = ?,"
                    cmd.Parameters.AddWithValue("@UsuarioAlteracao", My.Settings.UsuarioLogin)
                    SQL = SQL & "DataHoraAlteracao = GETDATE(),"
                    SQL = SQL & "DataHoraLiberadoLeitura = ?"
                    cmd.Parameters.AddWithValue("@DataHoraLiberadoLeitura", Format(CDate(txtDataHoraLiberadoLeitura.Text), "yyyy/MM/dd HH:mm"))
                    SQL = SQL & " where DataHoraCriacao = ?"
                    cmd.Parameters.AddWithValue("@DataHoraCriacao", Format(CDate(txtDataHoraCriacao.Text), "yyyy/MM/dd HH:mm"))
                End If

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If
            ' Reuses the refresh handler to reload the grid; it opens and closes the connection
            ' itself, so the Finally block may find it already closed.
            btnRefresh_Click(sender, e)
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        ' Reached only on success; the Exit Sub in each Catch leaves the group enabled for another
        ' attempt.
        gp.Enabled = False
    End Sub

    Private Sub dtgDados_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        ' A row index of -1 means the header row, which has no data.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        LimpaTela()

        ' Seconds are dropped here, matching the minute format that save uses to find the row.
        txtDataHoraCriacao.Text = Format(CDate(DataGridView1.Rows(e.RowIndex).Cells("DataHoraCriacao").Value.ToString.Trim), "dd/MM/yyyy HH:mm")
        txtTitulo.Text = DataGridView1.Rows(e.RowIndex).Cells("Titulo").Value.ToString.Trim
        txtTexto.Text = DataGridView1.Rows(e.RowIndex).Cells("Texto").Value.ToString.Trim
        ' A database NULL yields an empty string here, so the release field stays blank.
        If DataGridView1.Rows(e.RowIndex).Cells("DataHoraLiberadoLeitura").Value.ToString.Trim.Length <> 0 Then
            txtDataHoraLiberadoLeitura.Text = Format(CDate(DataGridView1.Rows(e.RowIndex).Cells("DataHoraLiberadoLeitura").Value), "dd/MM/yyyy HH:mm")
        End If

        btnExcluir.Enabled = True

        ' Switching to update mode means the next save rewrites this row, found by its creation
        ' time.
        Acao = "A"
        gp.Enabled = True

    End Sub

    ''' <summary>
    ''' Neither Acao nor the group's enabled state changes here, so callers set those themselves.
    ''' </summary>
    Private Sub LimpaTela()
        txtDataHoraCriacao.Text = ""
        txtTitulo.Text = ""
        txtTexto.Text = ""

        txtDataHoraLiberadoLeitura.Text = ""

        btnExcluir.Enabled = False
    End Sub

    Private Sub FormataDataGridView()
        With DataGridView1
            .Columns("DataHoraCriacao").HeaderText() = "Data/Hora Criação"
            .Columns("Titulo").HeaderText() = "Titulo"
            .Columns("UsuarioAlteracao").HeaderText() = "Usuario Alteracao"
            .Columns("DataHoraAlteracao").HeaderText() = "Data Hora Alteracao"
            .Columns("DataHoraLiberadoLeitura").HeaderText() = "DataHoraLiberadoLeitura"
            ' Texto is hidden in the grid because it appears in its own text box when a row is
            ' entered.
            .Columns("Texto").Visible = False
        End With

        ' NULL cells, such as an unreleased notification, display as blank.
        DataGridView1.DefaultCellStyle.NullValue = ""

        Dim i As Integer
        ' Every column except the last shares the width proportionally; the last sizes to its
        ' displayed cells.
        For i = 0 To DataGridView1.ColumnCount - 1
            If i = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If
        Next i

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Dim DataGridViewCellStyle As New DataGridViewCellStyle
        DataGridViewCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle

        DataGridView1.MultiSelect = False
        ' The grid is read-only, so edits go through the text boxes and the save handler.
        DataGridView1.ReadOnly = True


        'Seleciona a linha toda do GRID
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' Returns False at the first empty required field after showing a message. Lengths are
    ''' untrimmed, so a field of only spaces passes.
    ''' </summary>
    Private Function Consistencias() As Boolean
        Consistencias = False
        If txtTitulo.Text.Length = 0 Then
            MsgBox("Campo TÍTULO é obrigatório", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        ElseIf txtTexto.Text.Length = 0 Then
            MsgBox("Campo TEXTO é obrigatório", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        Consistencias = True
    End Function
End Class
