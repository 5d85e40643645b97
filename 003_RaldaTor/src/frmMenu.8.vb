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

    Private Sub mnuExtracaoXMLECF_Click(sender As Object, e As EventArgs) Handles mnuExtracaoXMLECF.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmExpurgo As New frmExpurgoXML
        frmExpurgo.CaixaEntrada = CaixaEntradaSelecionada
        frmExpurgo.NomeCaixaEntradaSelecionada = NomeCaixaEntradaSelecionada
        frmExpurgo.ShowDialog()
    End Sub

    Private Sub btnConsultaCadEmitente_Click(sender As Object, e As EventArgs) Handles btnConsultaCadEmitente.Click, btnConsultarCadEmitente.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmConsulta As New frmMonitorCentralConsultEmitente
        frmConsulta.CaixaEntrada = CaixaEntradaSelecionada
        frmConsulta.NomeCaixaEntrada = NomeCaixaEntradaSelecionada
        frmConsulta.ConnectionStringSPED = ConnectionStringSPED
        frmConsulta.ShowDialog()
    End Sub

    Private Sub mnuValidarNF_Click(sender As Object, e As EventArgs) Handles mnuValidarNF.Click, btnAtalhoValidarNF.Click, mnuValidarCTE.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmValidacao As New frmRFDMonitorValidacaoNova
        frmValidacao.ConnectionStringDBCentralizador = My.Settings.ConnectionStringDB
        frmValidacao.ConnectionStringDB2 = My.Settings.ConnectionStringDB2
        frmValidacao.OpcaoCertificadoPublico = My.Settings.OpcaoCertificadoPublico
        frmValidacao.Identificacao = CaixaEntradaSelecionada
        frmValidacao.GCD = GCD : frmValidacao.TSPED = TSPED : frmValidacao.INV = INV
        frmValidacao.WSProducaoPRD = WSProducaoPRD
        frmValidacao.ShowDialog()
    End Sub

    Private Sub btnVisualizarCTE_Click(sender As Object, e As EventArgs) Handles btnVisualizarCTE.Click, C155ListagemDeCteToolStripMenuItem.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmCTEObj As New frmCTE
        frmCTEObj.Text = frmCTEObj.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmCTEObj.Identificacao = CaixaEntradaSelecionada
        frmCTEObj.WorkStation = lblWorkstation.Text
        frmCTEObj.ConnectionStringSPED = ConnectionStringSPED
        frmCTEObj.NomeDatabaseSPED = NomeDatabaseSPED
        frmCTEObj.BAK = BAK : frmCTEObj.INTE = INTE : frmCTEObj.PRD = PRD : frmCTEObj.TSPED = TSPED
        frmCTEObj.INV = INV : frmCTEObj.WSProducaoPRD = WSProducaoPRD : frmCTEObj.INTENativ = INTENativ : frmCTEObj.GCD = GCD
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmCTEObj.Show()
        Me.Cursor = Cursors.Default
    End Sub

End Class
