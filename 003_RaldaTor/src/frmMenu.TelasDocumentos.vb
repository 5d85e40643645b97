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

    Private Sub mnuValidarECF_Click(sender As Object, e As EventArgs) Handles mnuValidarECF.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmValidaObj As New frmValida
        frmValidaObj.Identificacao = CaixaEntradaSelecionada
        frmValidaObj.ShowDialog()
    End Sub

    Private Sub btnVisaoSituacionalNFC_Click(sender As Object, e As EventArgs) Handles btnVisaoSituacionalNFC.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmVisao As New frmMonitorCentralNFCVisaoSit
        frmVisao.Text = frmVisao.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmVisao.Identificacao = CaixaEntradaSelecionada
        frmVisao.Show()
    End Sub

    Private Sub btnVisaoSituacionalSAT_Click(sender As Object, e As EventArgs) Handles btnVisaoSituacionalSAT.Click, btnListagemSAT.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmVisao As New frmMonitorCentralSATVisaoSit2
        frmVisao.Text = frmVisao.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmVisao.Identificacao = CaixaEntradaSelecionada
        frmVisao.GrupoEconomico = cmbGrupoEconomico.Text
        frmVisao.Show()
    End Sub

    Private Sub btnNFRecebidaNFC_Click(sender As Object, e As EventArgs) Handles btnNFRecebidaNFC.Click, btnListagemNFCe.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmNFCObj As New frmNFC
        frmNFCObj.Text = frmNFCObj.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNFCObj.Identificacao = CaixaEntradaSelecionada
        frmNFCObj.NomeIdentificacao = NomeCaixaEntradaSelecionada
        frmNFCObj.WorkStation = lblWorkstation.Text
        frmNFCObj.ConnectionStringSPED = ConnectionStringSPED
        frmNFCObj.NomeDatabaseSPED = NomeDatabaseSPED
        frmNFCObj.GCD = GCD
        frmNFCObj.TSPED = TSPED
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmNFCObj.Show()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnNFRecebidaNFE_Click(sender As Object, e As EventArgs) Handles btnNFRecebidaNFE.Click, btnAtalhoNFRecebidaNFE.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmNFObj As New frmNF
        frmNFObj.Text = frmNFObj.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNFObj.Identificacao = CaixaEntradaSelecionada
        frmNFObj.NomeIdentificacao = NomeCaixaEntradaSelecionada
        frmNFObj.WorkStation = lblWorkstation.Text
        frmNFObj.ConnectionStringSPED = ConnectionStringSPED
        frmNFObj.NomeDatabaseSPED = NomeDatabaseSPED
        frmNFObj.BAK = BAK : frmNFObj.PRD = PRD : frmNFObj.INTE = INTE : frmNFObj.GCD = GCD : frmNFObj.SPK = SPK
        frmNFObj.INV = INV : frmNFObj.TSPED = TSPED : frmNFObj.WSProducaoPRD = WSProducaoPRD
        frmNFObj.MySettingsIDCentralizador = My.Settings.IDCentralizador
        frmNFObj.MySettingsPathNFeXML = My.Settings.PathNFeXML
        frmNFObj.MySettingsCertificadoSerial = My.Settings.CertificadoSerial
        frmNFObj.OpcaoCertificadoPublico = My.Settings.OpcaoCertificadoPublico
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmNFObj.Show()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnNFCom_Click(sender As Object, e As EventArgs) Handles btnNFCom.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmNFComObj As New frmNFCom
        frmNFComObj.Text = frmNFComObj.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNFComObj.Identificacao = CaixaEntradaSelecionada
        frmNFComObj.NomeIdentificacao = NomeCaixaEntradaSelecionada
        frmNFComObj.WorkStation = lblWorkstation.Text
        frmNFComObj.ConnectionStringSPED = ConnectionStringSPED
        frmNFComObj.NomeDatabaseSPED = NomeDatabaseSPED
        frmNFComObj.TSPED = TSPED
        frmNFComObj.Show()
    End Sub

    Private Sub btnNF3e_Click(sender As Object, e As EventArgs) Handles btnNF3e.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmNF3eObj As New frmNF3e
        frmNF3eObj.Text = frmNF3eObj.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNF3eObj.Identificacao = CaixaEntradaSelecionada
        frmNF3eObj.NomeIdentificacao = NomeCaixaEntradaSelecionada
        frmNF3eObj.WorkStation = lblWorkstation.Text
        frmNF3eObj.ConnectionStringSPED = ConnectionStringSPED
        frmNF3eObj.NomeDatabaseSPED = NomeDatabaseSPED
        frmNF3eObj.TSPED = TSPED
        frmNF3eObj.Show()
    End Sub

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

    Private Sub btnSATRecebido_Click(sender As Object, e As EventArgs) Handles btnSATRecebido.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmSAT As New TORROREXMonitorClienteSAT
        frmSAT.Text = frmSAT.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmSAT.NomeIdentificacao = NomeCaixaEntradaSelecionada
        frmSAT.Show()
    End Sub

End Class
