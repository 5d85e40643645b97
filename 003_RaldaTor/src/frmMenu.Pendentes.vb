Partial Public Class frmMenu

    ' from frmMenu.8.vb
    Private Sub btnNFServicos_Click(sender As Object, e As EventArgs) Handles btnNFServicos.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmNFSEObj As New frmNFSE
        frmNFSEObj.Text = frmNFSEObj.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNFSEObj.CaixaEntrada = CaixaEntradaSelecionada
        frmNFSEObj.Centralizador = My.Settings.IDCentralizador
        frmNFSEObj.InscricaoMunicipal = InscricaoMunicipal
        frmNFSEObj.CodigoCidadeCX = CodigoCidadeCaixaEntrada
        frmNFSEObj.GCD = GCD : frmNFSEObj.PRD = PRD : frmNFSEObj.TSPED = TSPED
        frmNFSEObj.Workstation = lblWorkstation.Text
        frmNFSEObj.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmNFSEObj.MySettingsIDCentralizador = My.Settings.IDCentralizador
        frmNFSEObj.MySettingsPathNFeXML = My.Settings.PathNFeXML
        frmNFSEObj.MySettingsCertificadoSerial = My.Settings.CertificadoSerial
        frmNFSEObj.OpcaoCertificadoPublico = My.Settings.OpcaoCertificadoPublico
        frmNFSEObj.ShowDialog()
    End Sub

End Class
