Partial Public Class frmTORROREXDivergenciasICMS

    ''' <summary>
    ''' The report options of the adjustment and ICMS views that MarcaDesmarcaOpcoesDivergencias does
    ''' not list: they join the same single-choice group. (btn_FECP is declared but no designer creates
    ''' it, so it is not in the list.)
    ''' </summary>
    Private Function OpcoesAjustes() As ToolStripMenuItem()
        Return {MnuDivergNFESaidaST_ProdutosProtocoSeguimento,
                btnDivergNFESaidaST_ProdutosProtocoSeguimento, btnInterestaduaisUso3_4, btnInterestaduaisUso3_4_7_A,
                btnNFeEntradaPermissaoCredito, btnNFsRemessaDemonstracaoEntrada, btnNfeDevolucaoICMSST_RegE210_E220,
                btnRelAjustesCombustivel, btnRelAjustesDiferimento, btnRelFCPRJ, btnRelFOTRJ, btn_AdicionalFECP,
                btn_AdicionalFECPTotais, btnDevolucao, btnGFE_ICMSSTvsXML, btnNFSaidasMateriaPrima,
                btnNfeDevolucaoICMSST_EmissaoPropria, btnSomenteDivergenciaEstorno, btnTipoItem278}
    End Function

    ''' <summary>Unchecks every option of OpcoesAjustes.</summary>
    Private Sub DesmarcaOpcoesAjustes()
        For Each Opcao As ToolStripMenuItem In OpcoesAjustes()
            Opcao.Checked = False
        Next
    End Sub

    Private Sub MarcaDesmarcaOpcoesAjustes(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        MnuDivergNFESaidaST_ProdutosProtocoSeguimento.Click,
        btnDivergNFESaidaST_ProdutosProtocoSeguimento.Click, btnInterestaduaisUso3_4.Click, btnInterestaduaisUso3_4_7_A.Click,
        btnNFeEntradaPermissaoCredito.Click, btnNFsRemessaDemonstracaoEntrada.Click, btnNfeDevolucaoICMSST_RegE210_E220.Click,
        btnRelAjustesCombustivel.Click, btnRelAjustesDiferimento.Click, btnRelFCPRJ.Click, btnRelFOTRJ.Click, btn_AdicionalFECP.Click,
        btn_AdicionalFECPTotais.Click, btnDevolucao.Click, btnGFE_ICMSSTvsXML.Click, btnNFSaidasMateriaPrima.Click,
        btnNfeDevolucaoICMSST_EmissaoPropria.Click, btnSomenteDivergenciaEstorno.Click, btnTipoItem278.Click, btn_FECP.Click
        MarcaDesmarcaOpcoesDivergencias(sender, e)
    End Sub

    ''' <summary>
    ''' The situation filters of the own-issue report toggle themselves (CheckOnClick); the state is
    ''' kept in the Controle_ fields and the grid no longer matches, so it is cleared. "Somente
    ''' Quebras" and "Com Quebras" exclude each other.
    ''' </summary>
    Private Sub btnCOD_SIT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        btnCOD_SITValidadas.Click, btnCOD_SITCanceladas.Click, btnCOD_SITInutilizadas.Click, btnCOD_SITDenegadas.Click,
        btnComQuebras.Click, btnSomenteQuebras.Click
        If sender Is btnSomenteQuebras AndAlso btnSomenteQuebras.Checked Then btnComQuebras.Checked = False
        If sender Is btnComQuebras AndAlso btnComQuebras.Checked Then btnSomenteQuebras.Checked = False
        Controle_btnSomenteQuebras = IIf(btnSomenteQuebras.Checked, "ON", "OFF")
        Controle_btnCOD_SITValidadas = IIf(btnCOD_SITValidadas.Checked, "ON", "OFF")
        Controle_btnCOD_SITCanceladas = IIf(btnCOD_SITCanceladas.Checked, "ON", "OFF")
        Controle_btnCOD_SITInutilizadas = IIf(btnCOD_SITInutilizadas.Checked, "ON", "OFF")
        Controle_btnCOD_SITDenegadas = IIf(btnCOD_SITDenegadas.Checked, "ON", "OFF")
        LimpaGrid()
    End Sub

    ''' <summary>
    ''' The SAT and NFC-e situations (regular, cancelled, cancellation XML) are switched on and off
    ''' one by one; the grid is cleared because its rows no longer match the selection.
    ''' </summary>
    Private Sub MarcaDesmarcaSituacoes(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        optSATCancelado.Click, optSATRegular.Click, optSATXMLDeCancelamento.Click,
        optNFCCancelado.Click, optNFCRegular.Click, optNFCXMLCancelamento.Click
        Dim Opcao As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Opcao.Checked = Not Opcao.Checked
        LimpaGrid()
    End Sub

    ''' <summary>
    ''' Recalculates the SAT sales of the period (txtDe to txtAte of the competence). A sequence gap
    ''' stops it and is shown; on success the report is run again.
    ''' </summary>
    Private Sub btnReprocessarTicket_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReprocessarTicket.Click
        If MsgBox("Deseja Reprocessar o Faturamento dos SATs do Período?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Dim Quebras As String = ""
        Me.Cursor = Cursors.WaitCursor
        Dim Ok As Boolean = RecalcularSATFaturamento(Quebras)
        Me.Cursor = Cursors.Default
        If Quebras <> "" Then
            MsgBox(Quebras, MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf Ok Then
            MsgBox("Reprocessamento Concluído!", MsgBoxStyle.Information, "MENSAGEM")
            btnRefresh_Click(btnRefresh, e)
        End If
    End Sub

    ''' <summary>Shows the rules of the checked report.</summary>
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        If btnGFE_ICMSSTvsXML.Checked Then
            HelpRelDivergenciasSubsExterna()
        ElseIf mnuTipoItem.Checked Then
            HelpRelDivergenciaTipoItem()
        ElseIf btnGFE_ICMSSTNaoCalculados.Checked Then
            HelpRelDivergenciasSubsExternaNaoCalculado()
        ElseIf btnGFE_ValEntSimpl.Checked Or btnGFE_ValEntCompl.Checked Then
            HelpRelValidadasEntradas()
        ElseIf btnGFE_NFeSaiSimpl.Checked Or btnGFE_NFeSaiCompl.Checked Then
            HelpRelNFESaidas()
        ElseIf btnRelGnre.Checked Then
            HelpRelNotasSemGNRE()
        ElseIf btnEmissaoPropria.Checked Then
            HelpRelNotasSaidasEmissaoPropria()
        ElseIf btnTipoItem278.Checked Then
            HelpRelCreditoExtemporaneoSaidas()
        ElseIf btnNecessitamNotaComplementar.Checked Then
            HelpRelNotasFiscaisComplementarSaidas()
        ElseIf btnDevolucaoSimplesNacional.Checked Then
            HelpRelDevolSimplesNacionalSaidas()
        ElseIf btnNFsRecebidasdoGrupoDormenia.Checked Then
            HelpRelNotasEmitidasPeloGrupoDormenia()
        ElseIf btnNFsVendasCarne.Checked Then
            HelpRelCarneSaidas()
        ElseIf btnConsultaNFEEventosSaidas.Checked Then
            HelpRelManifestacaoEventoSaidas()
        ElseIf btnNotasEmitidasSaidas.Checked Then
            HelpRelRecusaPeloDestinatario()
        ElseIf btnNFC_EmissaoPropria.Checked Then
            HelpRelNFCEmissaoPropria()
        ElseIf btnNFC_EscrituracaoVsCadastro.Checked Then
            HelpRelNFCEscrituracaoVsCadastro()
        ElseIf btnDivergenciaECF.Checked Then
            HelpRelECFEscrituradoVsCadastro()
        ElseIf btnSAT_EmissaoPropria.Checked Then
            HelpRelSATEmissaoPropria()
        ElseIf btnSAT_EscrituracaoVsCadastro.Checked Then
            HelpRelSATEscrituracaoVsCadastro()
        ElseIf mnuNotasVendaPJ.Checked Then
            HelpRelmnuNotasVendaPJ()
        ElseIf btnCreditoSimplesNacional.Checked Then
            HelpRelNFsCreditoSimplesNacionalEntrada()
        ElseIf btnDivergFatorConvxFatorXML.Checked Then
            HelpRelFatorConversaoEscrituradoFatorXML()
        ElseIf btnNFEEntradasInsumoCreditosICMS.Checked Then
            HelpNFEEntradasInsumoCreditosICMS()
        End If
    End Sub

End Class
