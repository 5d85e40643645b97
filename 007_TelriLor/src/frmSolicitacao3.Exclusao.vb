' Deletes request rows from EFDProdutoSolicitacao, returns them to pending or re-queues them, and
' runs a word-based lookup panel that fills a request row's classification from a chosen result.
' The database handlers share the form's DB connection and cmd command. Each one opens DB if it is
' closed, clears cmd's positional parameters and refills them, then runs one statement per row or
' one set-based statement. DB is closed and the parameters cleared in Finally. Grid rows are
' identified by DataHoraSolicitacao, NomeBuffer and Produto together. The lookup handlers keep
' lstInteli, its Tag and txtInteliNCM in step and then call PesquisaInteliSense.
Partial Public Class frmSolicitacao3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes each selected grid row with its own parameterized DELETE. No transaction wraps the
    ''' loop, so rows deleted before a failure stay deleted.
    ''' </summary>
    Private Sub btnExcluirGrid_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluirGrid.Click

        ' ExcluirSolicitacao gates both delete actions, and the check runs before any prompt or
        ' connection use.
        If Not ExcluirSolicitacao Then MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", vbCritical + vbOKOnly, "MENSAGEM") : Exit Sub

        If DataGridView1.SelectedRows.Count = 0 Then MsgBox("Não Existem Registros Na Grid Para Serem Excluidos!", vbCritical + vbOKOnly, "MENSAGEM") : Exit Sub

        If MsgBox("Deseja Excluir TODAS as Linhas Existentes na GRID ?", vbQuestion + vbYesNo + vbDefaultButton1, "MENSAGEM") = vbNo Then Exit Sub

        ' Opened outside the Try, but the Finally closes it on every exit from the Try block.
        If DB.State = ConnectionState.Closed Then DB.Open()

        Dim strSQL As String = ""

        Dim dHoraS As String
        Dim DescBuffer As String
        Dim Plu As String

        Try

            ' Disabling the form keeps the user from changing the selection while SelectedRows is
            ' being indexed. The Finally re-enables it.
            Me.Enabled = False

            For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1

                ' DoEvents lets the grid repaint between statements. The form is disabled, so
                ' clicks the user queues meanwhile are not acted on.
                DataGridView1.FirstDisplayedScrollingRowIndex = i
                Application.DoEvents()

                ' The three trimmed cell texts together form the row key. A DBNull cell becomes an
                ' empty string.
                DescBuffer = DataGridView1.SelectedRows.Item(i).Cells("NomeBuffer").Value.ToString.Trim
                dHoraS = DataGridView1.SelectedRows.Item(i).Cells("DataHoraSolicitacao").Value.ToString.Trim
                Plu = DataGridView1.SelectedRows.Item(i).Cells("Produto").Value.ToString.Trim

                ' Clearing is needed because cmd is reused for every row. OleDb binds ? markers by
                ' position, so each AddWithValue must follow the order of its ? in the text.
                cmd.Parameters.Clear()

                strSQL = "DELETE EFDProdutoSolicitacao"
                strSQL = strSQL & " where DataHoraSolicitacao = ?"
                cmd.Parameters.AddWithValue("@DataHoraSolicitacao", dHoraS)
                strSQL = strSQL & " and  NomeBuffer = ?"
                cmd.Parameters.AddWithValue("@NomeBuffer", DescBuffer)
                strSQL = strSQL & " and  Produto = ?"
                cmd.Parameters.AddWithValue("@Produto", Plu)

                cmd.CommandText = strSQL
                cmd.ExecuteNonQuery()

            Next

            ' Shown only after every selected row has been processed without an exception.
            MsgBox("Processamento Concluído Com Sucesso!", vbInformation + vbOKOnly, "MENSAGEM")

        Catch ex As OleDb.OleDbException

            Dim message As String = "Erro No Banco de Dados: " + ex.Message
            MsgBox(message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception

            MsgBox(ex.Message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            If cmd IsNot Nothing Then cmd.Parameters.Clear()
            Me.Enabled = True

        End Try

    End Sub

    ''' <summary>
    ''' Set-based delete of every request older than an entered date, narrowed by the status,
    ''' centralizer and inbox combos that the confirmation text repeats.
    ''' </summary>
    Private Sub btnExcluirAnteriorData_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluirAnteriorData.Click

        If Not ExcluirSolicitacao Then MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", vbCritical + vbOKOnly, "MENSAGEM") : Exit Sub

        Dim sData As String = ""

        sData = InputBox("Entre com uma Data:", "DATA")

        ' A cancelled InputBox returns an empty string, which fails IsDate and exits without a
        ' message.
        If Not IsDate(sData) Then
            Exit Sub
        End If


        Dim Msg As String

        Msg = "ATENÇÃO:" & vbCrLf
        Msg = Msg & vbCrLf & "Todos os Registros serão DEFINITIVAMENTE EXCLUÍDOS conforme parametros de seleção abaixo:" & vbCrLf
        Msg = Msg & vbCrLf & "  -> Anteriores a " & sData
        Msg = Msg & vbCrLf & "  -> No Status: " & cmbStatus.Text
        Msg = Msg & vbCrLf & "  -> Centralizador: " & cmbCentralizador.Text
        Msg = Msg & vbCrLf & "  -> CaixaEntrada: " & cmbCaixaEntrada.Text & vbCrLf
        Msg = Msg & vbCrLf & "CONFIRMA ?"

        ' vbDefaultButton2 makes No the default in both confirmations, so pressing Enter cancels.
        If MsgBox(Msg, vbQuestion + vbYesNo + vbDefaultButton2, "MENSAGEM") = vbNo Then Exit Sub

        If MsgBox("Confirma Novamente Exclusão ?", vbQuestion + vbYesNo + vbDefaultButton2, "MENSAGEM") = vbNo Then Exit Sub

        ' The wait cursor is set before the connection opens, and the Finally restores the
        ' default.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        If DB.State = ConnectionState.Closed Then DB.Open()

        Dim strSQL As String = ""

        Try

            cmd.Parameters.Clear()

            strSQL = "DELETE EFDProdutoSolicitacao"
            ' DELETE with a FROM join limits deletion to requests whose NomeBuffer matches an
            ' inbox's NomeDatabaseSPED whose centralizer exists. Requests without such a match are
            ' not deleted by this statement.
            strSQL = strSQL & " FROM TORROREXCentralizador c (NOLOCK),"
            strSQL = strSQL & " TORROREXCaixaEntrada e (NOLOCK)"
            strSQL = strSQL & " where	EFDProdutoSolicitacao.NomeBuffer = e.NomeDatabaseSPED"
            strSQL = strSQL & " and c.identificacao = e.centralizador"

            ' Only the first character of the status text is sent. For example, "P-Pendentes"
            ' filters on Status = 'P'.
            If cmbStatus.Text.Trim <> "<todos>" Then
                strSQL = strSQL & " and EFDProdutoSolicitacao.Status = ?"
                cmd.Parameters.AddWithValue("@Status", Mid(cmbStatus.Text.Trim, 1, 1))
            End If

            ' The identifier is the last |-separated segment of the combo text. For example,
            ' "Matriz|07" sends "07", and text without a | is sent whole.
            If cmbCentralizador.Text.Trim <> "<todos>" And cmbCentralizador.Text.Trim.Length <> 0 Then
                strSQL = strSQL & " and c.Identificacao = ?"
                cmd.Parameters.AddWithValue("@Centralizador", cmbCentralizador.Text.Trim.Split("|"c)(cmbCentralizador.Text.Trim.Split("|"c).Length - 1))
                If cmbCaixaEntrada.Text.Trim.Length <> 0 Then
                    strSQL = strSQL & " and e.Identificacao = ?"
                    cmd.Parameters.AddWithValue("@CaixaEntrada", cmbCaixaEntrada.Text.Trim.Split("|"c)(cmbCaixaEntrada.Text.Trim.Split("|"c).Length - 1))
                End If
            End If

            ' Strict less-than against a date-only value keeps requests from the start of the
            ' entered day onward.
            strSQL = strSQL & " and EFDProdutoSolicitacao.DataHoraSolicitacao < ?"
            ' CDate parses with the current culture, and the yyyy/MM/dd text then gives the server
            ' a fixed field order whatever that culture is.
            cmd.Parameters.AddWithValue("@DataHoraSolicitacao", Format(CDate(sData), "yyyy/MM/dd"))

            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            MsgBox("Processamento Concluído Com Sucesso!", vbInformation + vbOKOnly, "MENSAGEM")

        Catch ex As OleDb.OleDbException

            Dim message As String = "Erro No Banco de Dados: " + ex.Message
            MsgBox(message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            If cmd IsNot Nothing Then cmd.Parameters.Clear()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Returns each selected request to pending. Status becomes 'P', NCM and the SPED reference
    ''' become empty strings, and the attendance user and time become NULL, with one UPDATE per row
    ''' keyed as in the delete.
    ''' </summary>
    Private Sub btnRetornarParaPendentes_Click(sender As System.Object, e As System.EventArgs) Handles btnRetornarParaPendentes.Click

        If DataGridView1.SelectedRows.Count = 0 Then MsgBox("Não Existem Registros Na Grid Para Serem Excluidos!", vbCritical + vbOKOnly, "MENSAGEM") : Exit Sub

        If MsgBox("Deseja Retornaras Linhas Selecionadas na GRID ?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        If DB.State = ConnectionState.Closed Then DB.Open()

        Dim strSQL As String = ""

        Dim dHoraS As String
        Dim DescBuffer As String
        Dim Plu As String

        Try

            Me.Enabled = False

            For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1

                DataGridView1.FirstDisplayedScrollingRowIndex = i
                Application.DoEvents()

                DescBuffer = DataGridView1.SelectedRows.Item(i).Cells("NomeBuffer").Value.ToString.Trim
                dHoraS = DataGridView1.SelectedRows.Item(i).Cells("DataHoraSolicitacao").Value.ToString.Trim
                Plu = DataGridView1.SelectedRows.Item(i).Cells("Produto").Value.ToString.Trim

                cmd.Parameters.Clear()

                strSQL = "UPDATE EFDProdutoSolicitacao SET"
                strSQL = strSQL & " Status = 'P',"
                strSQL = strSQL & " NCM = '',"
                strSQL = strSQL & " ProdutoReferencialSPED = '',"
                strSQL = strSQL & " UsuarioAtendimento = NULL,"
                strSQL = strSQL & " DataHoraAtendimento = NULL"
                strSQL = strSQL & " where  DataHoraSolicitacao = ?"
                cmd.Parameters.AddWithValue("@DataHoraSolicitacao", dHoraS)
                strSQL = strSQL & " and  NomeBuffer = ?"
                cmd.Parameters.AddWithValue("@NomeBuffer", DescBuffer)
                strSQL = strSQL & " and  Produto = ?"
                cmd.Parameters.AddWithValue("@Produto", Plu)

                cmd.CommandText = strSQL
                cmd.ExecuteNonQuery()

            Next

            MsgBox("Processamento Concluído Com Sucesso!", vbInformation + vbOKOnly, "MENSAGEM")

        Catch ex As OleDb.OleDbException

            Dim message As String = "Erro No Banco de Dados: " + ex.Message
            MsgBox(message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception

            MsgBox(ex.Message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            If cmd IsNot Nothing Then cmd.Parameters.Clear()
            Me.Enabled = True

        End Try

    End Sub

    ''' <summary>
    ''' When the lookup toggle is on and the grid shows a status still awaiting classification,
    ''' clicking a Descricao cell seeds the word list from that description and runs the search.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        If Not btnInteli.Checked Or e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub

        If cmbStatus.Text <> "P-Pendentes" And cmbStatus.Text <> "S-StartUp" And cmbStatus.Text <> "L-Lote.WS" And cmbStatus.Text <> "N-Não Localizados" And cmbStatus.Text <> "X-Reclassificar" Then Exit Sub

        If DataGridView1.Columns(e.ColumnIndex).Name = "Descricao" Then

            txtRecadinho.Text = DataGridView1.Rows(e.RowIndex).Cells("Recadinho").Value.ToString.Trim

            ' Split on single spaces, so runs of spaces produce empty entries, which the length
            ' test below discards.
            Dim aDescricao() As String = DataGridView1.Rows(e.RowIndex).Cells("Descricao").Value.ToString.Trim.Split(" "c)

            lstInteli.Items.Clear()
            lstInteli.Tag = ""
            txtInteliDescricao.Text = ""

            ' Called directly to reload txtInteliNCM from the current row. That handler also calls
            ' PesquisaInteliSense, so the search runs once with the cleared list and again after
            ' the words are added.
            chkInteliRestringeNCM_CheckedChanged(chkInteliRestringeNCM, e)

            For x As Integer = 0 To aDescricao.Length - 1
                ' Only words longer than two characters are kept. For example, "OLEO DE SOJA
                ' 900ML" gives OLEO, SOJA and 900ML, dropping DE.
                If aDescricao(x).Trim.Length > 2 Then lstInteli.Items.Add(aDescricao(x).Trim)
            Next

            lstInteli.SelectedIndex = -1

            PesquisaInteliSense(sender)

        End If

    End Sub

    ''' <summary>
    ''' Shows or hides the panel to match the button's checked state. Either way it resets all
    ''' lookup state, including the results grid's columns and size.
    ''' </summary>
    Private Sub btnInteli_Click(sender As System.Object, e As System.EventArgs) Handles btnInteli.Click

        If btnInteli.Checked Then pnlInteli.Visible = True Else pnlInteli.Visible = False

        lstInteli.Tag = ""
        txtInteliDescricao.Text = ""
        lstInteli.Items.Clear()

        DataGridView2.Columns.Clear()

        DataGridView2.Width = 490
        DataGridView2.Height = 340

        grpRecadinho.Visible = False

        ' Closes DB if an earlier step left it open.
        If DB.State = ConnectionState.Open Then DB.Close()

    End Sub

    Private Sub chkInteliRestringeNCM_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkInteliRestringeNCM.CheckedChanged

        ' Unchecking clears the NCM restriction. Checking copies the current row's NCM, if there
        ' is a current row.
        If Not chkInteliRestringeNCM.Checked Then
            txtInteliNCM.Text = ""
            btnSomenteEsteNCM.Visible = False
        Else
            If Not DataGridView1.CurrentRow Is Nothing Then
                txtInteliNCM.Text = DataGridView1.CurrentRow.Cells("NCM").Value.ToString.Trim
            End If
            ' btnSomenteEsteNCM appears only when an NCM was actually found.
            If txtInteliNCM.Text.Trim.Length <> 0 Then btnSomenteEsteNCM.Visible = True
        End If

        PesquisaInteliSense(sender)

    End Sub

    Private Sub btnInteliAdicionar_Click(sender As System.Object, e As System.EventArgs) Handles btnInteliAdicionar.Click

        If txtInteliDescricao.Text.Trim.Length = 0 Then Exit Sub

        ' Same more-than-two-characters rule as the grid click. Words are appended, so repeated
        ' additions can list a word twice.
        Dim aDescricao() As String = txtInteliDescricao.Text.Trim.Split(" "c)

        For x As Integer = 0 To aDescricao.Length - 1
            If aDescricao(x).Trim.Length > 2 Then lstInteli.Items.Add(aDescricao(x).Trim)
        Next

        txtInteliDescricao.Text = ""

        PesquisaInteliSense(sender)

    End Sub

    Private Sub lstInteli_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lstInteli.DoubleClick

        ' Removes the selected word. The search reruns even when nothing was selected.
        If lstInteli.SelectedIndex >= 0 Then lstInteli.Items.RemoveAt(lstInteli.SelectedIndex)

        PesquisaInteliSense(sender)

    End Sub

    Private Sub lstInteli_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstInteli.SelectedIndexChanged

        ' sender.name is late-bound. Calls from another sender skip the toggle logic and only
        ' refresh the search.
        If sender.name = "lstInteli" Then
            If lstInteli.SelectedIndex = -1 Then
                lstInteli.Tag = ""
            Else
                ' Tag holds the last chosen word, so choosing it again toggles it off. Setting
                ' SelectedIndex to -1 raises this handler again, which clears Tag and runs the
                ' search, and Exit Sub avoids a second search.
                If lstInteli.Tag = lstInteli.Items(lstInteli.SelectedIndex) Then
                    lstInteli.SelectedIndex = -1
                    Exit Sub
                Else
                    lstInteli.Tag = lstInteli.Items(lstInteli.SelectedIndex)
                End If
            End If
        End If

        PesquisaInteliSense(sender)

    End Sub

    Private Sub DataGridView2_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

        ' Acts only when exactly one result row is selected, and that row's codigo is used as the
        ' EAN.
        If DataGridView2.SelectedRows.Count <> 1 Then Exit Sub

        Dim strItWorksEAN As String = DataGridView2.SelectedRows(0).Cells("codigo").Value.ToString.Trim
        Dim plu As String = ""
        Dim flagCombustivel As String = ""
        Dim cProdANP As String = ""

        Dim pFuncoes As New TORROREXFuncoes.Produtos(ConnectionStringDB2, "", "")

        ' plu, flagCombustivel and cProdANP start empty and are read back after this call, which
        ' is expected to fill them.
        pFuncoes.TrazerReferencialEANColecaoIndustria(strItWorksEAN, "", plu, "", "", True, "", True, flagCombustivel, cProdANP)

        ' NCM is the first eight characters of plu. Mid returns fewer when plu is shorter, and an
        ' empty string when plu stayed empty.
        DataGridView1.CurrentRow.Cells("NCM").Value = Mid(plu, 1, 8)
        DataGridView1.CurrentRow.Cells("ProdutoReferencialSPED").Value = plu

        DataGridView1.CurrentRow.Cells("ItWorksEAN").Value = strItWorksEAN
        DataGridView1.CurrentRow.Cells("flagCombustivel").Value = flagCombustivel
        DataGridView1.CurrentRow.Cells("cProdANP").Value = cProdANP

        ' Only the grid row changes here. Salvar = "SIM" flags it, and nothing is written to the
        ' database in this handler.
        DataGridView1.CurrentRow.Cells("Salvar").Value = "SIM"

    End Sub

    ''' <summary>
    ''' Re-queues the current request with a new status and note, restamping its request time with
    ''' the server's GETDATE().
    ''' </summary>
    Private Sub btnNaoLocalizado_Click(sender As System.Object, e As System.EventArgs) Handles btnNaoLocalizadoReclassificar.Click

        Dim strSQL As String = ""

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The key is read before the UPDATE because the statement replaces
            ' DataHoraSolicitacao, and the WHERE must match the old value.
            Dim dHoraS As String = DataGridView1.CurrentRow.Cells("DataHoraSolicitacao").Value.ToString.Trim
            Dim DescBuffer As String = DataGridView1.CurrentRow.Cells("NomeBuffer").Value.ToString.Trim
            Dim Plu As String = DataGridView1.CurrentRow.Cells("Produto").Value.ToString.Trim

            cmd.Parameters.Clear()

            strSQL = "UPDATE EFDProdutoSolicitacao SET"
            strSQL = strSQL & " DataHoraSolicitacao = GETDATE(),"

            ' An empty Tag means status 'N'; an unset Tag also lands here, because VB compares
            ' Nothing as equal to "". Otherwise the Tag text becomes the status.
            If btnNaoLocalizadoReclassificar.Tag = "" Then
                strSQL = strSQL & " Status = 'N',"
            Else
                strSQL = strSQL & " Status = ?,"
                cmd.Parameters.AddWithValue("@Status", CStr(btnNaoLocalizadoReclassificar.Tag))

            End If

            ' Parameter order is Status (when present), Recadinho, then the three keys, matching
            ' the order of the ? markers.
            strSQL = strSQL & " Recadinho = ?,"
            cmd.Parameters.AddWithValue("@Recadinho", txtRecadinho.Text)

            strSQL = strSQL & " UsuarioAtendimento = NULL,"
            strSQL = strSQL & " DataHoraAtendimento = NULL"
            strSQL = strSQL & " where  DataHoraSolicitacao = ?"
            cmd.Parameters.AddWithValue("@DataHoraSolicitacao", dHoraS)
            strSQL = strSQL & " and  NomeBuffer = ?"
            cmd.Parameters.AddWithValue("@NomeBuffer", DescBuffer)
            strSQL = strSQL & " and  Produto = ?"
            cmd.Parameters.AddWithValue("@Produto", Plu)

            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            ' The row leaves the grid only after the UPDATE succeeds. If an exception is raised,
            ' the row stays.
            DataGridView1.Rows.Remove(DataGridView1.CurrentRow)

        Catch ex As OleDb.OleDbException

            Dim message As String = "Erro No Banco de Dados: " + ex.Message
            MsgBox(message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception

            MsgBox(ex.Message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            If cmd IsNot Nothing Then cmd.Parameters.Clear()

        End Try

    End Sub


End Class
