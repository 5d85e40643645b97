Partial Public Class frmNFC

    ''' <summary>
    ''' Asks for a series and lists it alone: the series is added to the series combo and chosen there,
    ''' which narrows this and the later refreshes until "&lt;todos&gt;" is chosen again.
    ''' </summary>
    Private Sub btnSerieEspecifica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSerieEspecifica.Click
        Dim Serie As String = InputBox("Entre Com a Série da NFC-e para Pesquisar:", "Filtrar Série NFC-e").Trim
        If Serie.Length = 0 Then
            MsgBox("Série Não Informada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If cmbSerie.FindStringExact(Serie) = -1 Then cmbSerie.Items.Add(Serie)
        cmbSerie.SelectedIndex = cmbSerie.FindStringExact(Serie)
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub cmbSerie_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSerie.SelectedIndexChanged
        ' "<todos>" lists every series; any other item narrows the refresh to that series.
        SerieEspecifico = IIf(cmbSerie.Text = "<todos>", "", cmbSerie.Text.Trim)
    End Sub

    ''' <summary>The numbers missing in the sequence of each series of the NFC-e listed (as frmNF does).</summary>
    Private Sub btnNumeroNFInexistentes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNumeroNFInexistentes.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados Para Verificar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        MsgBox(frmNF.MensagemNumerosInexistentes(DataGridView1), MsgBoxStyle.Information, "MENSAGEM")
    End Sub

End Class
