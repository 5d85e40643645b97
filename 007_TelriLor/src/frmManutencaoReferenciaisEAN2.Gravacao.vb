' Saves the industry collection reference assignments edited in the dgvEAN grid and handles the
' grid and form events that feed that save. Rows get marked for saving by setting their "Salvar"
' cell to "SIM": by batch assignment, by Ctrl+V paste, or by any cell edit through
' CellValueChanged. btnSalvar_Click checks every marked row first, then writes each one inside a
' single OleDb transaction. It updates EFDProdutoEmitente and, under some filters, appends a
' change log row. State shared with the rest of the form includes the open change window shown in
' lblMudanca, the LimpouReferencialAtribuidoPorEngano flag and the flagCopiandoEAN clipboard flag.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data



Partial Public Class frmManutencaoReferenciaisEAN2
    Inherits System.Windows.Forms.Form

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        ' Checked before any grid data is read, so a user without the RevisarColecaoIndustria
        ' permission never reaches the database.
        If RevisarColecaoIndustria = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Only origin filters whose text starts with "1" or "4" may save; the first character of
        ' the combo text acts as the filter code.
        If Mid(cmbFiltroOrigem.Text, 1, 1) <> "1" And Mid(cmbFiltroOrigem.Text, 1, 1) <> "4" Then
            MsgBox("Atribuição somente no Status '1-Indústria'ou  '4-Indústria + Status Indústria'", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' AtualizaGMUDAberta refreshes lblMudanca; an empty label means no open change window. A
        ' non-empty label is later parsed with CDate for the log insert.
        AtualizaGMUDAberta()
        If lblMudanca.Text.Trim.Length = 0 Then
            MsgBox("Nenhuma Mudança se Enconta Aberta Neste Momento. Impossível Salvar!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Algum As Boolean = False
        Dim msgNCM As String = ""
        Dim msgNCM2a As String = ""
        Dim msgProdutoReferencialSPED As String = ""
        ' Validation pass over all rows marked "SIM", done entirely before the transaction starts,
        ' so a single bad row aborts the save without touching the database.
        For i As Integer = 0 To (dgvEAN.Rows.Count - 1)
            If dgvEAN.Rows(i).Cells("Salvar").Value.ToString.Trim = "SIM" Then
                Algum = True
                ' String comparison on characters 10 to 12 of the referencial. For example,
                ' "12345678.905" yields "905", which is >= "900", so the whole save is refused.
                If Mid(dgvEAN.Rows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim, 10, 3) >= "900" Then
                    MsgBox("Coleção Não Pode Ter Referencial >= '.900'" & vbCrLf & vbCrLf & "Processamento de Salvar Atribuições Não Será Continuado", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If
                ' The first 8 characters of the referencial must equal the row's NCM; mismatching
                ' EANs are collected as "EAN, " entries and reported together.
                If Mid(dgvEAN.Rows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim, 1, 8) <> dgvEAN.Rows(i).Cells("NCM").Value.ToString.Trim Then
                    msgNCM &= dgvEAN.Rows(i).Cells("EAN").Value.ToString.Trim & ", "
                End If
            End If
        Next
        If Algum = False Then
            MsgBox("Não Existem Registros Na Grid Para Serem Salvos!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If
        If msgNCM.Trim.Length <> 0 Then
            ' Drops the trailing separator. For example, "789, 790, " trims to the 9-character
            ' "789, 790,", and taking 9 - 1 = 8 characters gives "789, 790".
            msgNCM = Mid(msgNCM, 1, msgNCM.Trim.Length - 1)
            MsgBox("EANs abaixo com Divergencia entre NCM e Referencial:" & vbCrLf & vbCrLf & msgNCM, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If
        If msgNCM2a.Trim.Length <> 0 Then
            msgNCM2a = Mid(msgNCM2a, 1, msgNCM2a.Trim.Length - 1)
            MsgBox("EANs abaixo com Divergencia entre NCM e Referencial da 2a. Classificação:" & vbCrLf & vbCrLf & msgNCM2a, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If
        If msgProdutoReferencialSPED.Trim.Length <> 0 Then
            msgProdutoReferencialSPED = Mid(msgProdutoReferencialSPED, 1, msgNCM.Trim.Length - 1)
            MsgBox("EANs abaixo com ainda Divergencia entre Referencial da 1a. e 2a. Classificação:" & vbCrLf & vbCrLf & msgProdutoReferencialSPED, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Salvar as Atribuições ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim strUpdate As String = ""

        ' The update and the log insert share the same command and transaction, so either every
        ' marked row is written or none is. The Finally block closes the connection afterwards.
        If DB.State = ConnectionState.Closed Then DB.Open()
        Dim TRN As OleDbTransaction = DB.BeginTransaction
        cmd.Transaction = TRN

        Try
            For IndexGrid As Integer = 0 To (dgvEAN.Rows.Count - 1)
                If dgvEAN.Rows(IndexGrid).Cells("Salvar").Value.ToString.Trim = "SIM" Then
                    Dim EAN As String = dgvEAN.Rows(IndexGrid).Cells("EAN").Value.ToString.Trim
                    ' NCM_De holds the value before editing; it is split into the first 4 and next
                    ' 4 characters ("12345678" gives "1234" and "5678") for the log's "De"
                    ' columns.
                    Dim NCMCapituloDe As String = Mid(dgvEAN.Rows(IndexGrid).Cells("NCM_De").Value.ToString.Trim, 1, 4)
                    Dim NCMItemDe As String = Mid(dgvEAN.Rows(IndexGrid).Cells("NCM_De").Value.ToString.Trim, 5, 4)
                    Dim ProdutoReferencialSPEDDe As String = dgvEAN.Rows(IndexGrid).Cells("ProdutoReferencialSPED_De").Value.ToString.Trim

                    Dim NCM As String = dgvEAN.Rows(IndexGrid).Cells("NCM").Value.ToString.Trim
                    Dim ProdutoReferencialSPED As String = dgvEAN.Rows(IndexGrid).Cells("ProdutoReferencialSPED").Value.ToString.Trim
                    Dim NCMCapitulo As String = Mid(NCM.Trim, 1, 4)
                    Dim NCMItem As String = Mid(NCM.Trim, 5, 4)
                    Dim CNPJCPFEmitente As String = dgvEAN.Rows(IndexGrid).Cells("CNPJCPFEmitente").Value.ToString.Trim
                    Dim ProdutoEmitente As String = dgvEAN.Rows(IndexGrid).Cells("ProdutoEmitente").Value.ToString.Trim

                    strUpdate = "UPDATE EFDProdutoEmitente SET"
                    strUpdate += " NCM                        = " & Funcoes.aspas(NCM) & ","
                    strUpdate += " ProdutoReferencialSPED     = " & Funcoes.aspas(ProdutoReferencialSPED) & ","
                    strUpdate += " UsuarioAtribuicao          = " & Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                    ' The timestamp comes from the database server's GETDATE rather than from the
                    ' client clock.
                    strUpdate += " DataHoraAtribuicao         = " & "GETDATE(),"

                    ' At collection management level "2", the previous assigner and time are kept
                    ' as the level-1 record, but only the first time (while still null). In SQL
                    ' Server, the right-hand side of a SET reads pre-update values, so
                    ' UsuarioAtribuicao here is the old user, not the one being written above.
                    If NivelGestaoColecao = "2" Then
                        strUpdate += " UsuarioAtribuicaoNivel1Revisado = case when " & " UsuarioAtribuicaoNivel1Revisado is null then UsuarioAtribuicao else UsuarioAtribuicaoNivel1Revisado end" & ","
                        strUpdate += " DataHoraAtribuicaoNivel1Revisado = case when " & "DataHoraAtribuicaoNivel1Revisado is null then DataHoraAtribuicao else DataHoraAtribuicaoNivel1Revisado end" & ","
                    End If

                    ' Clearing NecessitaRevisao and DataHoraEntradaColecao marks the item as
                    ' handled.
                    strUpdate += " NecessitaRevisao           = " & "'N', "
                    strUpdate += " DataHoraEntradaColecao     = " & "NULL "

                    ' The EAN is passed through SQLDecimal and quoted, while the emitter
                    ' comparison below uses the unquoted SQLDecimal form against a bigint.
                    strUpdate += " WHERE  EAN = " & Funcoes.aspas(Funcoes.SQLDecimal(EAN))

                    ' Only rows with no version or version 90 or 99 are updated; rows with other
                    ' versions stay untouched.
                    strUpdate += " and (Versao" & " IS NULL OR Versao in (90,99))"

                    strUpdate += " AND  ("
                    strUpdate += "  Origem IN ('I','S') OR "
                    ' The second alternative matches emitter rows whose ProdutoEmitente converts
                    ' to the EAN's number; try_convert yields NULL for non-numeric product codes,
                    ' so those rows simply never match.
                    strUpdate += " (CNPJCPFEmitente = " & Funcoes.aspas("99999999999999") & " AND " & " try_convert(bigint, ProdutoEmitente)" & " = " & Funcoes.SQLDecimal(EAN) & " )"
                    strUpdate += ")"

                    cmd.CommandText = strUpdate
                    cmd.ExecuteNonQuery()

                    ' A log row is written only when the main filter text starts with "2" or "3";
                    ' other filters update without logging.
                    If Mid(cmbFiltros.Text.Trim, 1, 1) = "2" Or Mid(cmbFiltros.Text.Trim, 1, 1) = "3" Then
                        strUpdate = "insert EFDMotivosMudancaCadastroLOG ("
                        strUpdate += "Mudanca,"
                        strUpdate += "EAN,"
                        strUpdate += "DataHoraCronologicaAplicacao,"
                        strUpdate += "DeCapitulo,"
                        strUpdate += "DeItem,"
                        strUpdate += "DeProdutoReferencialSPED,"
                        strUpdate += "ParaCapitulo,"
                        strUpdate += "ParaItem,"
                        strUpdate += "ParaProdutoReferencialSPED,"
                        strUpdate += "CNPJCPFEmitente,"
                        strUpdate += "ProdutoEmitente,"
                        strUpdate += "UsuarioMudanca"
                        strUpdate += ") values ("
                        ' The open change's timestamp from lblMudanca identifies the change; if
                        ' the label does not parse as a date, CDate throws, the generic Catch
                        ' rolls everything back, and nothing is saved.
                        strUpdate &= Funcoes.aspas((Format(CDate(lblMudanca.Text), "yyyy/MM/dd HH:mm:ss"))) & ","
                        strUpdate &= Funcoes.aspas(Funcoes.SQLDecimal(EAN)) & ","
                        strUpdate += "GetDate(),"
                        strUpdate &= Funcoes.aspas(NCMCapituloDe) & ","
                        strUpdate &= Funcoes.aspas(NCMItemDe) & ","
                        strUpdate &= Funcoes.aspas(ProdutoReferencialSPEDDe) & ","
                        strUpdate &= Funcoes.aspas(NCMCapitulo) & ","
                        strUpdate &= Funcoes.aspas(NCMItem) & ","
                        strUpdate &= Funcoes.aspas(ProdutoReferencialSPED) & ","
                        strUpdate &= Funcoes.aspas(CNPJCPFEmitente) & ","
                        strUpdate &= Funcoes.aspas(ProdutoEmitente) & ","
                        strUpdate &= Funcoes.aspas(My.Settings.UsuarioLogin) & ")"


                        cmd.CommandText = strUpdate
                        cmd.ExecuteNonQuery()
                    End If
                End If
            Next
            TRN.Commit()
            MsgBox("Registro(s) Atualizado(s) no Banco de Dados", MsgBoxStyle.Information, "MENSAGEM")

        Catch excp As OleDbException
            ' Any failure in any row rolls back all earlier updates and inserts of this save.
            If Not TRN Is Nothing Then TRN.Rollback()
            MsgBox("Erro No Banco de Dados: " & excp.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch excp As Exception
            If Not TRN Is Nothing Then TRN.Rollback()
            MsgBox(excp.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub



    ''' <summary>
    ''' Fills in referenciais for the selected rows through Funcoes.btnValidar_Click. Depending on
    ''' the checkbox, NCMs with several possible referenciais are either skipped or make the user
    ''' choose one.
    ''' </summary>
    Private Sub btnAtribuicaoReferencialLote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtribuicaoReferencialLote.Click

        If RevisarColecaoIndustria = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If dgvEAN.SelectedRows.Count = 0 Then
            MsgBox("Não Existem Registros Na Grid Para Serem Atribuidos!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If chkIgnorarMultiplosReferenciais.Checked = True Then
            MsgBox("ATENÇÂO: Se Houver NCMs com Múltiplos Referencias os Mesmos Serão Ignorados!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            MsgBox("ATENÇÂO: Se Houver NCMs com Múltiplos Referencias O Processamento irá Esperar Voce Selecionar o Referencial!", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        If MsgBox("Deseja atribuir o Referencial para todos os Itens da Grid sem Atribuição?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        lblQtdeEANAtribSalvar.Text = ""
        lblQtdeEANGrid.Text = ""

        For IndexGrid As Integer = 0 To (dgvEAN.SelectedRows.Count - 1)
            ' Scrolls each processed row into view, so the user can see which item a prompt from
            ' the validation routine refers to.
            dgvEAN.FirstDisplayedScrollingRowIndex = dgvEAN.SelectedRows(IndexGrid).Index

            Dim EAN As String = dgvEAN.SelectedRows(IndexGrid).Cells("EAN").Value.ToString.Trim
            Dim NCMCapitulo As String = Mid(dgvEAN.SelectedRows(IndexGrid).Cells("NCM").Value.ToString.Trim, 1, 4)
            Dim NCMItem As String = Mid(dgvEAN.SelectedRows(IndexGrid).Cells("NCM").Value.ToString.Trim, 5, 4)
            ' Rebuilt from the first 8 characters of the NCM cell.
            Dim NCM As String = NCMCapitulo & NCMItem
            Dim CNPJCPFEmitente As String = dgvEAN.SelectedRows(IndexGrid).Cells("CNPJCPFEmitente").Value.ToString.Trim
            Dim ProdutoEmitente As String = dgvEAN.SelectedRows(IndexGrid).Cells("ProdutoEmitente").Value.ToString.Trim
            Dim Descricao As String = dgvEAN.SelectedRows(IndexGrid).Cells("Descricao").Value.ToString.Trim

            Dim Grade As String = EAN & " - " & Descricao
            Dim flagValidar As Boolean = False


            ' After this call, any non-empty value left in NCM is written as the row's referencial
            ' and the row is marked for saving; an empty value leaves the row unchanged.
            Funcoes.btnValidar_Click(NCM, flagValidar, NCMCapitulo, NCMItem, Grade, chkIgnorarMultiplosReferenciais.Checked, "", ConnectionStringDB2, My.Settings.UsuarioLogin)

            If NCM.Trim.Length <> 0 Then
                dgvEAN.SelectedRows(IndexGrid).Cells("ProdutoReferencialSPED").Value = NCM
                dgvEAN.SelectedRows(IndexGrid).Cells("Salvar").Value = "SIM"
            End If
        Next

        ' Recounts the grid rows that are marked "SIM" and have a referencial. The label starts
        ' empty, and Val("") is 0, so the first match shows 1.
        lblQtdeEANAtribSalvar.Text = ""
        lblQtdeEANGrid.Text = dgvEAN.Rows.Count

        For IndexGrid As Integer = 0 To (dgvEAN.Rows.Count - 1)
            If dgvEAN.Rows(IndexGrid).Cells("Salvar").Value = "SIM" And dgvEAN.Rows(IndexGrid).Cells("ProdutoReferencialSPED").Value.ToString.Trim.Length <> 0 Then
                lblQtdeEANAtribSalvar.Text = Val(lblQtdeEANAtribSalvar.Text) + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Needs exactly one selected row. It stores that row's NCM and referencial in form fields,
    ''' sets BotaoRetornar, and closes through btnSair_Click, so the caller can read the chosen
    ''' values.
    ''' </summary>
    Private Sub btnRetornar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetornar.Click

        If dgvEAN.SelectedRows.Count <> 1 Then
            MsgBox("Selecione Uma Linha Para Retorno", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        BotaoRetornar = True
        SolicitacaoRetornoNCM = dgvEAN.SelectedRows(0).Cells("NCM").Value.ToString.Trim
        SolicitacaoRetornoProdutoReferencialSPED = dgvEAN.SelectedRows(0).Cells("ProdutoReferencialSPED").Value.ToString.Trim
        btnSair_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Ctrl+C is allowed only from the EAN or Descricao columns; anywhere else the clipboard is
    ''' overwritten with a fixed placeholder text. flagCopiandoEAN tells Form_Deactivate whether to
    ''' wipe the clipboard.
    ''' </summary>
    Private Sub frmManutencaoReferenciaisEAN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True And e.KeyCode = Keys.C Then
            Try
                flagCopiandoEAN = False
                If dgvEAN.Columns(dgvEAN.CurrentCell.ColumnIndex).Name = "EAN" Or dgvEAN.Columns(dgvEAN.CurrentCell.ColumnIndex).Name.Trim.ToUpper = "Descricao".Trim.ToUpper Then
                    flagCopiandoEAN = True
                Else
                    Clipboard.SetDataObject("copia_não_autorizada")
                End If
                Application.DoEvents()
            Catch excp As Exception
                If excp.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                    MsgBox(excp.Message)
                Else
                    MsgBox("Erro no Clipboard: " & excp.Message)
                End If
            End Try
        End If

        If dgvEAN.SelectedCells.Count = 0 Then
            Exit Sub
        End If

        ' Paste is supported only when the origin filter starts with "4".
        If Mid(cmbFiltroOrigem.Text, 1, 1) <> "4" Then
            Exit Sub
        End If

        Dim Coluna As String = dgvEAN.Columns(dgvEAN.SelectedCells(0).ColumnIndex).Name

        ' All selected cells must lie in one column; a mixed selection ends the handler without
        ' pasting.
        For i As Integer = 0 To (dgvEAN.SelectedCells.Count - 1)
            If dgvEAN.Columns(dgvEAN.SelectedCells(i).ColumnIndex).Name <> Coluna Then Exit Sub
        Next

        If dgvEAN.Columns(dgvEAN.SelectedCells(0).ColumnIndex).Name = "ProdutoReferencialSPED" Or dgvEAN.Columns(dgvEAN.SelectedCells(0).ColumnIndex).Name = "NCM" Then
            If e.Control = True And e.KeyCode = Keys.V Then
                For index As Integer = 0 To (dgvEAN.SelectedCells.Count - 1)
                    If dgvEAN.Columns(dgvEAN.SelectedCells(index).ColumnIndex).Name = "NCM" Then
                        ' NCM cells take only the first 8 clipboard characters; referencial cells
                        ' take the whole text. Each pasted row is marked for saving.
                        dgvEAN.SelectedCells(index).Value = Mid(Clipboard.GetText, 1, 8)
                    Else
                        dgvEAN.SelectedCells(index).Value = Clipboard.GetText
                    End If
                    dgvEAN.Rows(dgvEAN.SelectedCells(index).RowIndex).Cells("Salvar").Value = "SIM"
                Next
            End If
        End If
    End Sub

    Private Sub dgvEAN_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEAN.CellEndEdit
        dgvEAN.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    ''' <summary>
    ''' Any value change in a row marks it for saving. While LimpouReferencialAtribuidoPorEngano is
    ''' set, the row is marked "N" instead, so a deleted referencial is not saved.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEAN.CellValueChanged
        If e.RowIndex >= 0 Then

            If dgvEAN.Columns.Contains("Salvar") Then
                If LimpouReferencialAtribuidoPorEngano = True Then
                    dgvEAN.Rows(e.RowIndex).Cells("Salvar").Value = "N"
                Else
                    dgvEAN.Rows(e.RowIndex).Cells("Salvar").Value = "SIM"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' With a main filter starting with "1", Delete on the referencial cell clears it. The flag is
    ''' raised only around the assignment, so the resulting CellValueChanged marks the row "N".
    ''' Exceptions, such as having no current cell, are ignored.
    ''' </summary>
    Private Sub dgvEAN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvEAN.KeyDown
        Try
            Dim columnindex As Integer = dgvEAN.CurrentCell.ColumnIndex
            Dim rowindex As Integer = dgvEAN.CurrentRow.Index

            If Mid(cmbFiltros.Text.Trim, 1, 1) = "1" Then
                If dgvEAN.Columns(columnindex).Name = "ProdutoReferencialSPED" Then
                    If e.KeyCode = Keys.Delete Then

                        LimpouReferencialAtribuidoPorEngano = True
                        dgvEAN.CurrentCell.Value = ""
                        LimpouReferencialAtribuidoPorEngano = False
                    End If
                End If
            End If
        Catch excp As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs only while a cell is being edited, so programmatic value changes are not reformatted.
    ''' </summary>
    Private Sub dgvEAN_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvEAN.CellValidating
        If dgvEAN.IsCurrentCellInEditMode = False Then Exit Sub

        Dim headerText As String = dgvEAN.Columns(e.ColumnIndex).Name

        If headerText = "NCM" Then
            ' Val takes the leading numeric part and pads it to 8 digits: "1234567" becomes
            ' "01234567", and non-numeric text becomes "00000000".
            dgvEAN.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(e.FormattedValue.ToString.Trim), "00000000")
        End If

        ' A pending row error is shown and cleared only when validation is cancelled. Otherwise
        ' RefreshEdit pushes the reformatted cell value back into the editing control.
        If dgvEAN.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel = True Then
                MsgBox(dgvEAN.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                dgvEAN.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            dgvEAN.RefreshEdit()
        End If
    End Sub

    ''' <summary>
    ''' Clears the grids through LimpaGrids whenever the user level selection changes.
    ''' </summary>
    Private Sub cmbNivelUsuario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        LimpaGrids()
    End Sub



    ''' <summary>
    ''' When the form loses focus without an authorised EAN or Descricao copy, the clipboard is
    ''' cleared and replaced with the placeholder. ExternalException, raised when the clipboard is
    ''' busy, is ignored.
    ''' </summary>
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        If flagCopiandoEAN = False Then
            Try
                Clipboard.Clear()
                Application.DoEvents()

                Clipboard.SetDataObject("copia_não_autorizada")
                Application.DoEvents()
            Catch ex As System.Runtime.InteropServices.ExternalException
            End Try
        End If
    End Sub

End Class
