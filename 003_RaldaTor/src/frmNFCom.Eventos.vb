Partial Public Class frmNFCom

    ''' <summary>
    ''' Headers, widths and alignment of the NFCom list that ArquivoNFCom.PopulaGridNotas binds.
    ''' </summary>
    Private Sub FormataDataGridNFCom()

        DataGridView1.Columns("Serie").HeaderText = "Série"
        DataGridView1.Columns("Serie").Width = 41
        DataGridView1.Columns("Serie").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("NumeroNFCom").HeaderText = "Número NFCom"
        DataGridView1.Columns("NumeroNFCom").Width = 86
        DataGridView1.Columns("NumeroNFCom").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("DataHoraEmissao").HeaderText = "Emissão"
        DataGridView1.Columns("DataHoraEmissao").DefaultCellStyle.Format = "dd/MM/yyyy HH:mm"

        DataGridView1.Columns("ValorTotal").HeaderText = "Valor Total"
        DataGridView1.Columns("ValorTotal").DefaultCellStyle.Format = "###,###,##0.00"
        DataGridView1.Columns("ValorTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("ChaveAcessoNFCom").HeaderText = "Chave de Acesso"
        DataGridView1.Columns("ChaveAcessoNFCom").Width = 290

        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

    End Sub

    Private Sub txtDe_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDe.ValueChanged
        ' Like the other document screens, a new start date makes the period a single day.
        txtAte.Value = txtDe.Value
    End Sub

    Private Sub cmbSerieFiltro_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSerieFiltro.SelectedIndexChanged
        ' "<todos>" lists every series; any other item narrows the refresh to that series.
        SerieEspecifico = IIf(cmbSerieFiltro.Text = "<todos>", "", cmbSerieFiltro.Text.Trim)
    End Sub

    ''' <summary>
    ''' Asks for a number and refreshes the grid with that note alone; the number is cleared after,
    ''' so later refreshes list every number again.
    ''' </summary>
    Private Sub btnNumeroFiltro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNumeroFiltro.Click
        NumeroEspecifico = InputBox("Entre Com o Número da NFCom para Pesquisar:", "Filtrar Número NFCom")
        If Val(NumeroEspecifico) = 0 Then
            NumeroEspecifico = ""
            MsgBox("Número Inválido Ou Não Informado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        btnRefresh_Click(sender, e)
        NumeroEspecifico = ""
    End Sub

    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcel.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Expotar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Funcoes.ExportToExcel(DataGridView1, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub

End Class
