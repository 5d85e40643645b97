' Maintains a table of protocols keyed by protocol code and start date, with a grid for listing
' and a form for inserting, updating and deleting. All handlers share one OLE DB connection and
' one command; each handler opens the connection when it is closed, clears and refills the
' positional parameters, and closes the connection in Finally. IncUpd carries the mode between
' events: btnNovo sets insert, entering a grid row sets update, and btnSalvar reads it once
' Consistencias has validated the form. Updates and deletes also touch the product and UF child
' tables that share the same key, and both end by calling btnRefresh_Click to reload the grid. The
' form also overwrites the clipboard on Ctrl+C and when it loses focus.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Data.OleDb
Public Class TORROREXMatrizProtocolos

    ''' <summary>
    ''' Helper object, used here only to format the protocol code and start date in the message that
    ''' blocks a delete.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Every handler shares this one connection; each opens it when closed and closes it when done,
    ''' so no handler expects it to stay open between events.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    ''' <summary>
    ''' Every operation overwrites this shared command's text and parameters, which is why each use
    ''' clears Parameters first.
    ''' </summary>
    Dim cmd As New OleDb.OleDbCommand
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String = ""
    ''' <summary>
    ''' Save mode: "I" inserts a new row and "A" updates the row whose key is in the form. btnNovo
    ''' sets "I" and DataGridView1_RowEnter sets "A".
    ''' </summary>
    Dim IncUpd As String = "I"

    Private Sub TORROREXMatrizProtocolos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The two key fields start locked; only btnNovo unlocks them for a new record.
        DB.ConnectionString = ConnectionStringDB2
        cmd.Connection = DB
        txtPesquisarProtocolo.Text = ""
        txtProtocolo.Enabled = False
        txtVigenciaInicio.Enabled = False

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        DataGridView1.Columns.Clear()
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' OLE DB binds the ? markers by position, so the parameter name is ignored and only
            ' the order of the AddWithValue calls matters.
            cmd.Parameters.Clear()
            SQL = " Select  Protocolo,"
            SQL += "        VigenciaInicio,"
            SQL += "        VigenciaFinal,"
            SQL += "        LeiIcmsOpeInterEstProtoc,"
            SQL += "        LinkWeb"
            SQL += " From EFDMatrizProtocolos with (nolock)"
            ' An empty search lists every row; otherwise the text is wrapped in % on both sides,
            ' so "12" matches any code that contains 12.
            If txtPesquisarProtocolo.Text.Length > 0 Then
                SQL += " Where Protocolo like ?"
                cmd.Parameters.AddWithValue("@Protocolo", "%" & txtPesquisarProtocolo.Text & "%")
            End If
            ' Ordering by code and then by start date groups every validity period of the same
            ' protocol together.
            SQL += " Order by Protocolo,VigenciaInicio,VigenciaFinal"
            cmd.CommandText = SQL
            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")
            ' DataSource plus DataMember "Tabela" binds the grid to the table just filled.
            DataGridView1.DataSource = ds

            DataGridView1.DataMember = "Tabela"
            FormataDataGridView(DataGridView1)
        Catch myerror As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & myerror.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' On error the form fields keep their contents, because the limpaCampos call after the
            ' Try is skipped.
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        ' Reached only on success; it clears the edit fields so that no stale record stays loaded
        ' after the reload.
        limpaCampos()
    End Sub

    ''' <summary>
    ''' Sets how the grid looks and behaves: every column sized to its content, no adding, deleting
    ''' or editing in the grid, and whole-row multi-selection, which btnExcluir relies on.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)

        Dim i As Integer = 0

        For i = i To dgv.ColumnCount - 1

            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If

        Next

        ' Null database values show as empty text instead of the grid default.
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        dgv.RowHeadersVisible = False

        Dim defaultCellStyle As New DataGridViewCellStyle
        defaultCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = defaultCellStyle
        dgv.MultiSelect = True
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Sub

    ''' <summary>
    ''' Starts a new record: clears the form, switches to insert mode and unlocks the two key fields
    ''' that update mode keeps fixed.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        limpaCampos()
        IncUpd = "I"
        txtProtocolo.Enabled = True
        txtVigenciaInicio.Enabled = True
        txtProtocolo.Focus()
    End Sub

    ''' <summary>
    ''' Resets the form to defaults, with a far-future final date and the key fields locked. IncUpd
    ''' is left unchanged, so callers set the mode themselves.
    ''' </summary>
    Private Sub limpaCampos()
        txtProtocolo.Text = ""
        txtLeiICMSOpeInterEstProtoc.Text = ""
        txtVigenciaInicio.Value = Now
        txtLinkWeb.Text = ""
        TxtVigenciaFinal.Text = "31/12/2050"
        txtProtocolo.Enabled = False
        txtVigenciaInicio.Enabled = False
    End Sub

    ''' <summary>
    ''' Deletes every selected protocol row together with its product, UF and product-UF rows, in
    ''' two passes so that nothing is deleted if any selected row still has UF rows.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Linha Selecionada para Exclusão!", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End If

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The first pass only checks; a single row with UF rows stops the whole delete before
            ' any Delete runs.
            For row As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                SQL = "Select 1 from EFDMatrizProtocolosUF  with(nolock)"
                SQL += " Where Protocolo = ?"
                SQL += " And   VigenciaInicio  = ?"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Protocolo", DataGridView1.SelectedRows.Item(row).Cells("Protocolo").Value.ToString.Trim)
                ' The grid returns values as text, so the start date is parsed with CDate and cut
                ' to its date part to match the stored key.
                cmd.Parameters.AddWithValue("@VigenciaInicio", CDate(DataGridView1.SelectedRows.Item(row).Cells("VigenciaInicio").Value.ToString.Trim).Date)
                RS = cmd.ExecuteReader
                If RS.Read Then
                    MsgBox("Existem UFs associadas a esse protocolo! Protocolo : " & Funcoes.aspas(DataGridView1.SelectedRows.Item(row).Cells("Protocolo").Value.ToString.Trim) & "e Vigencia Inicio : " & Funcoes.SQLDate(DataGridView1.SelectedRows.Item(row).Cells("VigenciaInicio").Value.ToString.Trim, "S", "DATE"), MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End If
                RS.Close()
            Next


            ' Second pass: for each row, the master record and then its three child tables are
            ' deleted by the same code and start date.
            For row As Integer = 0 To DataGridView1.SelectedRows.Count - 1

                Dim protocolo As String = DataGridView1.SelectedRows.Item(row).Cells("Protocolo").Value.ToString.Trim
                Dim vigenciaInicio As Date = CDate(DataGridView1.SelectedRows.Item(row).Cells("VigenciaInicio").Value.ToString.Trim).Date

                SQL = "Delete From EFDMatrizProtocolos"
                SQL += " Where Protocolo = ?"
                SQL += " And   VigenciaInicio  = ?"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Protocolo", protocolo)
                cmd.Parameters.AddWithValue("@VigenciaInicio", vigenciaInicio)
                cmd.ExecuteNonQuery()

                SQL = "Delete From EFDMatrizProtocolosProdutos"
                SQL += " Where Protocolo = ?"
                SQL += " And   VigenciaInicio  = ?"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Protocolo", protocolo)
                cmd.Parameters.AddWithValue("@VigenciaInicio", vigenciaInicio)
                cmd.ExecuteNonQuery()

                SQL = "Delete From EFDMatrizProtocolosUF"
                SQL += " Where Protocolo = ?"
                SQL += " And   VigenciaInicio  = ?"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Protocolo", protocolo)
                cmd.Parameters.AddWithValue("@VigenciaInicio", vigenciaInicio)
                cmd.ExecuteNonQuery()

                SQL = "Delete From EFDMatrizProtocolosProdutosUF"
                SQL += " Where Protocolo = ?"
                SQL += " And   VigenciaInicio  = ?"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Protocolo", protocolo)
                cmd.Parameters.AddWithValue("@VigenciaInicio", vigenciaInicio)
                cmd.ExecuteNonQuery()

            Next

            MsgBox("Registro(s) excluído(s) com sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            ' Reloads the grid, which also clears the form fields.
            Call btnRefresh_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the form as an insert or an update, depending on IncUpd, once Consistencias passes.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        If Not Consistencias() Then
            Exit Sub
        End If

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            cmd.Parameters.Clear()
            ' An insert writes all five columns; the key values come from the controls that
            ' btnNovo unlocked.
            If IncUpd = "I" Then
                SQL = "Insert EFDMatrizProtocolos ("
                SQL += "Protocolo,"
                SQL += "VigenciaInicio,"
                SQL += "VigenciaFinal,"
                SQL += "LeiIcmsOpeInterEstProtoc,"
                SQL += "LinkWeb"
                SQL += ") Values (?,?,?,?,?)"
                cmd.Parameters.AddWithValue("@Protocolo", txtProtocolo.Text.Trim)
                cmd.Parameters.AddWithValue("@VigenciaInicio", txtVigenciaInicio.Value.Date)
                cmd.Parameters.AddWithValue("@VigenciaFinal", TxtVigenciaFinal.Value.Date)
                cmd.Parameters.AddWithValue("@LeiIcmsOpeInterEstProtoc", txtLeiICMSOpeInterEstProtoc.Text.Trim)
                cmd.Parameters.AddWithValue("@LinkWeb", txtLinkWeb.Text.Trim)

            ElseIf IncUpd = "A" Then
                ' An update sends three statements in one command: the master row first, then the
                ' product and UF child rows of the same key, which receive the same final date.
                ' The nine parameters must stay in this order because the ? markers bind by
                ' position.
                SQL = "Update EFDMatrizProtocolos SET "
                SQL += "LeiIcmsOpeInterEstProtoc        = ?,"
                SQL += "VigenciaFinal                   = ?,"
                SQL += "LinkWeb                         = ?"
                SQL += " Where       Protocolo   = ?"
                SQL += " AND    VigenciaInicio   = ?"
                cmd.Parameters.AddWithValue("@LeiIcmsOpeInterEstProtoc", txtLeiICMSOpeInterEstProtoc.Text)
                cmd.Parameters.AddWithValue("@VigenciaFinal", TxtVigenciaFinal.Value.Date)
                cmd.Parameters.AddWithValue("@LinkWeb", txtLinkWeb.Text)
                cmd.Parameters.AddWithValue("@Protocolo", txtProtocolo.Text)
                cmd.Parameters.AddWithValue("@VigenciaInicio", txtVigenciaInicio.Value.Date)

                SQL += " Update EFDMatrizProtocolosProdutos "
                SQL += " Set VigenciaFinalProduto = ?"
                SQL += " Where Protocolo = ?"
                SQL += " AND VigenciaInicio = ?"
                cmd.Parameters.AddWithValue("@VigenciaFinalProduto", TxtVigenciaFinal.Value.Date)
                cmd.Parameters.AddWithValue("@ProtocoloProduto", txtProtocolo.Text.Trim)
                cmd.Parameters.AddWithValue("@VigenciaInicioProduto", txtVigenciaInicio.Value.Date)

                SQL += " Update EFDMatrizProtocolosUF "
                SQL += " Set VigenciaFinalUF = ?"
                SQL += " Where Protocolo = ?"
                SQL += " AND VigenciaInicio = ?"
                cmd.Parameters.AddWithValue("@VigenciaFinalUF", TxtVigenciaFinal.Value.Date)
                cmd.Parameters.AddWithValue("@ProtocoloUF", txtProtocolo.Text.Trim)
                cmd.Parameters.AddWithValue("@VigenciaInicioUF", txtVigenciaInicio.Value.Date)
            End If

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            MsgBox("Operação realizada com sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            ' This reload already runs limpaCampos; the calls after Finally repeat the clear and
            ' the reload.
            btnRefresh_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        limpaCampos()
        btnRefresh_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Validates the form before a save and returns True only when every check passes; each failure
    ''' shows a message and returns False.
    ''' </summary>
    Function Consistencias() As Boolean

        Consistencias = False
        If txtProtocolo.Text.Trim.Length = 0 Then
            MsgBox("Informe o Código do Protocolo!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If



        Try
            ' The code must contain exactly one underscore and seven other characters, so
            ' "123_4567" passes. Only the part count and the total length are checked, so
            ' "1234_567" passes as well.
            If (txtProtocolo.Text.Split(CChar("_")).Count <> 2) Then
                MsgBox("Informe o Código do Protocolo no Layout Correto(xxx_xxxx)", MsgBoxStyle.Information, "MENSAGEM")
                Exit Function
            End If
            If txtProtocolo.Text.Replace("_", "").Length <> 7 Then
                MsgBox("Informe o Código do Protocolo no Layout Correto(xxx_xxxx)", MsgBoxStyle.Information, "MENSAGEM")
                Exit Function
            End If
        Catch ex As Exception
            MsgBox("Informe o Código do Protocolo no Layout Correto(xxx_xx)", MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End Try

        If txtLeiICMSOpeInterEstProtoc.Text.Trim.Length = 0 Then
            MsgBox("Informe a Descrição do Protocolo !", MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If


        ' A final date earlier than the start date is refused; equal dates pass.
        If CDate(TxtVigenciaFinal.Text) < CDate(txtVigenciaInicio.Text) Then
            MsgBox("Vigência Final inferior a Vigência Inicial !", MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If

        ' Only inserts check for duplicates, because in update mode the key is locked and comes
        ' from an existing row.
        If IncUpd = "I" Then

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = " SELECT 1 "
            SQL += " FROM EFDMatrizProtocolos "
            SQL += " WHERE Protocolo = ?"
            SQL += " AND VigenciaInicio = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Protocolo", txtProtocolo.Text.Trim)
            cmd.Parameters.AddWithValue("@VigenciaInicio", txtVigenciaInicio.Value.Date)
            RS = cmd.ExecuteReader
            cmd.Parameters.Clear()

            If RS.Read Then
                MsgBox("Protocolo Já Cadastrado!", MsgBoxStyle.Information, "MENSAGEM")
                RS.Close()
                Exit Function
            End If

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End If

        Consistencias = True

    End Function

    ''' <summary>
    ''' Loads the entered grid row into the form and switches to update mode.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter

        ' RowIndex -1 is the header row, which has no data.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        ' The code and start date stay locked during an update because they are the key in the
        ' Where clause.
        IncUpd = "A"
        txtProtocolo.Enabled = False
        txtVigenciaInicio.Enabled = False

        Try
            txtProtocolo.Text = DataGridView1.Rows(e.RowIndex).Cells("Protocolo").Value.ToString.Trim
            txtLeiICMSOpeInterEstProtoc.Text = DataGridView1.Rows(e.RowIndex).Cells("LeiICMSOpeInterEstProtoc").Value.ToString.Trim
            ' The dates are written into the pickers through their text, as the grid shows them.
            txtVigenciaInicio.Text = DataGridView1.Rows(e.RowIndex).Cells("VigenciaInicio").Value.ToString.Trim
            TxtVigenciaFinal.Text = DataGridView1.Rows(e.RowIndex).Cells("VigenciaFinal").Value.ToString.Trim
            txtLinkWeb.Text = DataGridView1.Rows(e.RowIndex).Cells("LinkWeb").Value.ToString.Trim


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Handles both KeyDown and KeyUp, so when the form receives Ctrl+C the clipboard is replaced
    ''' with a fixed text on each event, overwriting whatever was copied.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, MyBase.KeyUp
        If e.Control And _
            (e.KeyCode = Keys.C) Then
            Try
                Clipboard.Clear()
                ' DoEvents lets pending window messages run between clearing the clipboard and
                ' setting it.
                Application.DoEvents()
                Clipboard.SetDataObject("copia_não_autorizada")
                Application.DoEvents()
            Catch ex As Exception
                If ex.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                    'porque ele tenta insistentemente acessar a leitura do objeto
                    'clipboard, e caso o formulario não permita o acesso á leitura
                    'da área de transferência, o programa gerará esse erro.
                    MsgBox(ex.Message)
                Else
                    MsgBox("Erro no Clipboard: " & ex.Message)
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the clipboard whenever the form loses focus; an ExternalException, raised when
    ''' the clipboard cannot be opened, is ignored.
    ''' </summary>
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Try
            Clipboard.Clear()
            Application.DoEvents()
            Clipboard.SetDataObject("copia_não_autorizada")
            Application.DoEvents()
        Catch ex As System.Runtime.InteropServices.ExternalException
        End Try
    End Sub

    ''' <summary>
    ''' Also runs when the start date changes, so the link follows both key fields.
    ''' </summary>
    Private Sub txtProtocolo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProtocolo.Leave, txtVigenciaInicio.ValueChanged
        ' The link is built from the start year, the first four characters of the code and the two
        ' characters starting at the seventh. A code shorter than seven characters simply
        ' contributes fewer characters, because Mid returns only what exists.
        txtLinkWeb.Text = "https://www.confaz.fazenda.gov.br/legislacao/protocolos/" & txtVigenciaInicio.Value.Year & "/pt" & Mid(txtProtocolo.Text, 1, 4) & Mid(txtProtocolo.Text, 7, 2)
    End Sub

End Class
