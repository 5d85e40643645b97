Partial Public Class frmMenu

    ' The menu items that open the document screens (NF-e, NFC-e, CT-e, NF3e, NFCom, NFS-e), the
    ' validation monitors and the situation views for the chosen inbox.

    Private Sub btnListagemExtrato_Click(sender As Object, e As EventArgs) Handles btnListagemExtrato.Click, btnListagemNFE.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmExtrato As New frmRFDListExtratoNFE
        frmExtrato.ComboGrupoEconomico = cmbGrupoEconomico
        frmExtrato.Centralizador = My.Settings.IDCentralizador
        frmExtrato.ShowDialog()
    End Sub

    Private Sub btnMonitoramento_Click(sender As Object, e As EventArgs) Handles btnMonitoramento.Click
        Dim frmMonitoramentoObj As New frmMonitoramento
        frmMonitoramentoObj.Show()
    End Sub

    Private Sub btnCertificadosGestao_Click(sender As Object, e As EventArgs) Handles btnCertificadosGestao.Click, btnAtalhoAlertaCertificados.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmCertificados As New frmCertDigitalManut
        frmCertificados.CaixaEntrada = CaixaEntradaSelecionada
        frmCertificados.WorkStation = lblWorkstation.Text
        frmCertificados.DiversosConnectionStringDB2 = My.Settings.ConnectionStringDB2
        frmCertificados.DiversosIDCentralizador = My.Settings.IDCentralizador
        frmCertificados.DiversosUsuarioLogin = My.Settings.UsuarioLogin
        frmCertificados.ShowDialog()
    End Sub

End Class
