''' <summary>
''' Handlers moved here verbatim from the pieces named above each one, because the screen they open
''' exists nowhere in the tree (the line above each says which). This piece stays in the left-out
''' block; once that screen builds, the handler goes back to its piece.
''' </summary>
Partial Public Class frmRFDM110M510

    ' pctVL_BC_PIS_TOT_Click, from frmRFDM110M510.Validacao.vb: opens a screen that exists nowhere: frmGadGetMCalc
    Private Sub pctVL_BC_PIS_TOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctVL_BC_PIS_TOT.Click, pctVL_BC_COFINS_TOT.Click

        ' The guard checks the grid of whichever tab is open. Another tab passes through, and the
        ' window opens without a source screen.
        If (tab.SelectedTab.Name = "tpM105" And dgvM105.SelectedRows.Count = 0) Or (tab.SelectedTab.Name = "tpM505" And dgvM505.SelectedRows.Count = 0) Then
            MsgBox("Selecione Uma Linha na GRID Para Consultar o Detalhe", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim frm As frmGadGetMCalc
        Dim DadosGeral As New Dados(ConnectionStringDB2, ConnectionStringDB, CaixaEntradaMatriz)
        Dim listaCaixasEntradaDinamica = CaixaEntradaMatriz
        If listaCaixasEntradaDinamica.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Possui Matriz & Filiais e nenhuma Foi Selecionada.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        frm = New frmGadGetMCalc()

        frm.ListaCaixasEntradasDinamica = listaCaixasEntradaDinamica
        frm.Ano = Format(Competencia.Year, "0000")
        frm.Mes = Format(Competencia.Month, "00")
        frm.IND_CRED_ORI = IND_CRED_ORI


        ' Each tab passes its own nature, CST and the first three characters of its credit code.
        If tab.SelectedTab.Name = "tpM105" Then
            frm.TelaOrigem = "M105"
            frm.NatBCCred = dgvM105.SelectedRows(0).Cells("NAT_BC_CRED").Value.ToString.Trim()
            frm.CSTPis = dgvM105.SelectedRows(0).Cells("CST_PIS").Value.ToString.Trim()
            frm.CodCred = cmbCOD_CREDPIS.Text.Substring(0, 3)
        ElseIf tab.SelectedTab.Name = "tpM505" Then
            frm.TelaOrigem = "M505"
            frm.NatBCCred = dgvM505.SelectedRows(0).Cells("NAT_BC_CRED").Value.ToString.Trim()
            frm.CSTCofins = dgvM505.SelectedRows(0).Cells("CST_COFINS").Value.ToString.Trim()
            frm.CodCred = cmbCOD_CREDCOFINS.Text.Substring(0, 3)
        End If


        ' This is a modal window, so this form waits until it closes.
        frm.ShowDialog()

    End Sub

End Class
