' Grid editing and clipboard handlers for the request form, which all mark edited rows for saving
' by setting their Salvar cell to "SIM". Double-clicking an NCM or Descricao cell opens a frm99
' lookup on COLECAO_PRODUTOS_ITWORKS. The chosen EAN's referencial SPED product then fills NCM,
' ProdutoReferencialSPED and ItWorksEAN. Ctrl+V pastes into ItWorksEAN or Descricao cells, and the
' mark-to-save button re-flags selected rows whose NCM matches their SPED product. Ctrl+C sets the
' shared CopiandoInformacaoAutorizada flag, which Form_Deactivate reads to decide whether to
' overwrite the clipboard with a placeholder text.
Imports TORROREXFuncoes
Imports System.Data.OleDb

Partial Public Class frmSolicitacao3
    Inherits System.Windows.Forms.Form

    Private Sub cmbFiltro_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFiltro.SelectedIndexChanged
        ' Any filter change empties the grids through LimpaGrids, so rows shown under the previous
        ' filter are not left on screen.
        LimpaGrids()

    End Sub
    Private Sub DataGridView1_CellContentDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentDoubleClick
        ' Header clicks have a negative row or column index and are ignored, and nothing is edited
        ' while btnInteli is checked.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Or Me.btnInteli.Checked Then Exit Sub

        ' Rows with TrazerColecao "SIM" refuse manual lookup unless CB starts with "7890000" or
        ' the filter is "EANs Não Existentes Coleção". A refused row skips straight to the
        ' classified-status dialog.
        If Me.DataGridView1.Rows(e.RowIndex).Cells("TrazerColecao").Value = "SIM" Then

            If Me.DataGridView1.Rows(e.RowIndex).Cells("CB").Value.ToString.Substring(0, 7) <> "7890000" Then
                If cmbFiltro.Text <> "EANs Não Existentes Coleção" Then
                    MsgBox("EAN Existente na Coleção. Informações e Atribuições só podem vir automaticamente da Coleção.", MsgBoxStyle.Critical, "MENSAGEM")
                    GoTo VerificarClassificados
                End If
            End If
        End If

        ' Column names are compared in uppercase, so only the NCM and Descricao columns start a
        ' lookup, and only when the clicked cell is not blank.
        If Me.DataGridView1.Columns(e.ColumnIndex).Name.ToUpper = "NCM".ToUpper Or Me.DataGridView1.Columns(e.ColumnIndex).Name.ToUpper = "Descricao".ToUpper Then
            If Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim.Length <> 0 Then
                Dim flagColecaoProdutosByDescricao As Boolean = False
                Dim flagColecaoProdutosByNCM As Boolean = False
                Dim descricaoDefault As String = ""

                If Me.DataGridView1.Columns(e.ColumnIndex).Name.ToUpper = "Descricao".ToUpper Then
                    ' The user can narrow the text. A cancelled or empty InputBox returns an empty
                    ' string, which ends the handler before the classified-status dialog.
                    descricaoDefault = InputBox("Entre parte da Descrição:", "Pesquisar", Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim)

                    If descricaoDefault.Trim.Length = 0 Then
                        MsgBox("Nenhuma Descrição Informada!", MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Sub
                    End If

                    flagColecaoProdutosByDescricao = True
                Else
                    If Me.DataGridView1.Columns(e.ColumnIndex).Name.ToUpper = "NCM".ToUpper Then
                        ' An NCM search uses the row's current NCM unchanged as the default search
                        ' text.
                        descricaoDefault = Me.DataGridView1.Rows(e.RowIndex).Cells("NCM").Value.ToString.Trim
                        flagColecaoProdutosByNCM = True
                    End If
                End If


                Dim frm As New TORROREXFuncoes.frm99
                frm.Tabela = "COLECAO_PRODUTOS_ITWORKS"
                frm.ConnectionStringDB = Diversos.ConnectionStringDB2
                frm.flagColecaoProdutosByDescricao = flagColecaoProdutosByDescricao
                frm.flagColecaoProdutosByNCM = flagColecaoProdutosByNCM
                frm.DescricaoDefault = descricaoDefault
                frm.ShowDialog()

                ' An empty SelecionadoCodigo after the dialog closes means nothing was chosen, and
                ' the row is left untouched.
                If frm.SelecionadoCodigo.Length <> 0 Then
                    Dim EAN As String = frm.SelecionadoCodigo.Trim
                    Dim ProdutoSPED As String = ""

                    Dim Produto As New TORROREXFuncoes.Produtos(Diversos.ConnectionStringDB2, "", "")
                    ' ProdutoSPED goes in as the third argument and is read straight afterwards,
                    ' so the rows below depend on this call filling it.
                    Produto.TrazerReferencialEANColecaoIndustria(EAN, "", ProdutoSPED, "", "", True, "", True, False, "")

                    ' The NCM is the first 8 characters of the SPED product, e.g. "12345678ABC"
                    ' gives "12345678". This is the same match btnMarcarParaSalvar_Click checks
                    ' later.
                    Me.DataGridView1.Rows(e.RowIndex).Cells("NCM").Value = Mid(ProdutoSPED, 1, 8)
                    Me.DataGridView1.Rows(e.RowIndex).Cells("ProdutoReferencialSPED").Value = ProdutoSPED
                    Me.DataGridView1.Rows(e.RowIndex).Cells("ItWorksEAN").Value = EAN
                    Me.DataGridView1.Rows(e.RowIndex).Cells("Salvar").Value = "SIM"
                End If
            End If
        End If

VerificarClassificados:
        ' Under status "C-Classificados", a second frm99 opens on EFDMatrizProdutos with the row's
        ' NCM as default text and validity restriction on. It is reached after a lookup, after a
        ' refused collection row, or after clicking any other column.
        If Me.cmbStatus.Text.Trim = "C-Classificados" Then
            Dim frm As New TORROREXFuncoes.frm99
            Dim ProdutoPesquisado As String = ""
            Dim ProdutoReferencialSPED As String = ""
            frm.Tabela = "EFDMatrizProdutos"
            frm.ConnectionStringDB = Diversos.ConnectionStringDB2

            frm.DescricaoDefault = Me.DataGridView1.Rows(e.RowIndex).Cells("NCM").Value
            frm.TAGs = ProdutoPesquisado
            frm.RestringirVigenciaParaEFDMatrizProdutos = True
            frm.UF = ProdutoReferencialSPED

            frm.ShowDialog()
        End If

    End Sub

    Private Sub cmbFiltroDetalhes_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFiltroDetalhes.SelectedIndexChanged
        ' Clearing the option text stops values typed for the previous detail filter from carrying
        ' over.
        txtOpcoesFiltro.Text = ""
    End Sub

    Private Sub frmSolicitacao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Users in ListaUsuariosExclusivosITWORKS, or logged in as USRX, may copy anything. Others
        ' may copy only from EAN or Descricao cells, or under status "R-Falta UF". Otherwise the
        ' clipboard is overwritten with the placeholder at once.
        If e.Control And e.KeyCode = Keys.C Then

            If TORROREXFuncoes.Diversos.ListaUsuariosExclusivosITWORKS.IndexOf(My.Settings.UsuarioLogin.ToUpper.Trim) >= 0 Or My.Settings.UsuarioLogin.ToUpper = "USRX".ToUpper Then
                Me.CopiandoInformacaoAutorizada = True
            Else
                Try
                    Me.CopiandoInformacaoAutorizada = False
                    If Me.DataGridView1.Columns(Me.DataGridView1.CurrentCell.ColumnIndex).Name = "EAN" Or Me.DataGridView1.Columns(Me.DataGridView1.CurrentCell.ColumnIndex).Name = "Descricao" Or cmbStatus.Text = "R-Falta UF" Then
                        Me.CopiandoInformacaoAutorizada = True
                    Else
                        Clipboard.SetDataObject("copia_não_autorizada")
                    End If
                    Application.DoEvents()
                Catch ex1 As Exception
                    ' Clipboard errors are told apart only by whether their message text contains
                    ' "OutOfMemory".
                    If ex1.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                        MsgBox(ex1.Message)
                    Else
                        MsgBox("Erro no Clipboard: " & ex1.Message)
                    End If
                End Try
            End If
        End If


        ' Paste handling starts here: it needs a selection and is never done under status
        ' "A-Atendidos".
        If Me.DataGridView1.SelectedCells.Count = 0 Then Exit Sub

        If cmbStatus.Text = "A-Atendidos" Then Exit Sub

        'verificar se todos os selectedCells estão na mesma coluna
        Dim i As Integer
        Dim ColunaNome As String

        ' Every selected cell must share the first cell's column name. A selection spanning two
        ' columns makes the handler exit without pasting.
        ColunaNome = Me.DataGridView1.Columns(Me.DataGridView1.SelectedCells(0).ColumnIndex).Name

        For i = 0 To Me.DataGridView1.SelectedCells.Count - 1
            If Me.DataGridView1.Columns(Me.DataGridView1.SelectedCells(i).ColumnIndex).Name <> ColunaNome Then
                Exit Sub
            End If
        Next

        If Me.DataGridView1.Columns(Me.DataGridView1.SelectedCells(0).ColumnIndex).Name = "ItWorksEAN" Or Me.DataGridView1.Columns(Me.DataGridView1.SelectedCells(0).ColumnIndex).Name = "Descricao" Then
            ' The same clipboard text goes into every selected cell. For example, three selected
            ' Descricao cells all receive it, except those in collection rows outside the "EANs
            ' Não Existentes Coleção" filter. Each pasted row is flagged for saving.
            If e.Control And e.KeyCode = Keys.V Then
                For i = 0 To Me.DataGridView1.SelectedCells.Count - 1
                    If Me.DataGridView1.Rows(Me.DataGridView1.SelectedCells(i).RowIndex).Cells("TrazerColecao").Value <> "SIM" Or Me.cmbFiltro.Text = "EANs Não Existentes Coleção" Then
                        Me.DataGridView1.SelectedCells(i).Value = Clipboard.GetText
                        Me.DataGridView1.Rows(Me.DataGridView1.SelectedCells(i).RowIndex).Cells("Salvar").Value = "SIM"
                    End If
                Next
            End If
        End If

    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Within this file the flag is set only by the Ctrl+C branch of the KeyDown handler. When
        ' it is false, leaving the form clears the clipboard and replaces it with the placeholder.
        ' ExternalException, raised when the clipboard cannot be opened, is swallowed.
        If Not Me.CopiandoInformacaoAutorizada Then
            Try
                Clipboard.Clear()

                Application.DoEvents()

                Clipboard.SetDataObject("copia_não_autorizada")
                Application.DoEvents()
            Catch ex As System.Runtime.InteropServices.ExternalException
            End Try
        End If
    End Sub

    Private Sub btnMarcarParaSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btnMarcarParaSalvar.Click
        ' Re-marking is allowed only under statuses "A-Atendidos", "P-Pendentes" or "R-Falta UF".
        If cmbStatus.Text <> "A-Atendidos" And cmbStatus.Text <> "P-Pendentes" And cmbStatus.Text <> "R-Falta UF" Then
            MsgBox("Marcar Para Salvar Novamente Somente para Registros Filtrados no Status 'Atendidos' ou 'Pendentes' ou 'Falta UF'", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If Me.DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Linha Selecionada na Grid", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Marcar Linhas Selecionadas Para Salvar o Atendimento Novamente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim i As Integer

        For i = 0 To Me.DataGridView1.SelectedRows.Count - 1

            ' A row is flagged only if NCM and ProdutoReferencialSPED are both non-blank and NCM
            ' equals the first 8 characters of the trimmed SPED product. For example, NCM
            ' "12345678" with SPED "12345678XY" is flagged, while NCM "1234" is skipped without
            ' notice.
            If Me.DataGridView1.SelectedRows(i).Cells("NCM").Value.ToString.Trim.Length <> 0 Then
                If Me.DataGridView1.SelectedRows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim.Length <> 0 Then
                    If Me.DataGridView1.SelectedRows(i).Cells("NCM").Value = Mid(Me.DataGridView1.SelectedRows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim, 1, 8) Then
                        Me.DataGridView1.SelectedRows(i).Cells("Salvar").Value = "SIM"
                    End If
                End If
            End If
        Next

        ' The success message appears even when no selected row passed the checks.
        MsgBox("Registros Marcados com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
    End Sub
End Class
