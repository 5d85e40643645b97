' Reconfigures the ICMS divergence form each time a document type is picked in cmbTipoDocumento.
' It clears the grid, sets IND_OPER, and then takes one of two paths. With CredOutorgado = "S" it
' only applies the credit-granted layout. Otherwise it disables a long list of report buttons and
' menus, then re-enables and relabels the subset that belongs to the chosen type: Entrada, NFC,
' Saída, ECF or SAT. Along the way it sets the form-level values COD_MOD and strOrigemTela and the
' caption of the reversal-generation button. It then calls MarcaDesmarcaOpcoesDivergencias on a
' default option for that type.
Imports RaldaTor
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports TorreNo.Funcoes


Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The event args are not read here; they are only passed on to MarcaDesmarcaOpcoesDivergencias
    ''' in each branch that calls it.
    ''' </summary>
    Private Sub cmbTipoDocumento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoDocumento.SelectedIndexChanged

        ' The grid is cleared before any control is changed, so rows from the previous document
        ' type do not stay on screen under the new type's options.
        LimpaGrid()

        '***************************************************************************************************************
        'a variavel recebe 0 que eh Entrada e se for 1 seleciona Saida
        '***************************************************************************************************************
        IND_OPER = "0"
        ' Contains is case- and accent-sensitive. Only text with the exact substring "Saída"
        ' switches the indicator to "1". Text spelled "Saida" or "SAÍDA" keeps "0".
        If cmbTipoDocumento.Text.Contains("Saída") Then
            IND_OPER = "1"
        End If

        ' The credit-granted path skips the whole disable/re-enable block below. Apart from what
        ' layoutCredOutorgado changes, every other control keeps whatever state earlier selections
        ' left it in.
        If CredOutorgado = "S" Then

            ' In this path the caption names only E111, and the origin screen code is "18" instead
            ' of the "21"/"22" used below.
            btnGerarEstornoE113.Text = "Gerar Estornos de Crédito (E111)"
            strOrigemTela = "18"

            layoutCredOutorgado()

            ' The button is only ever enabled here, never disabled. After a Saída selection,
            ' picking a non-Saída type in this mode leaves it enabled.
            If cmbTipoDocumento.Text.Contains("Saída") Then
                btnGerarEstornoE113.Enabled = True
            End If
        Else

            COD_MOD = "55"
            COD_MOD = IIf(cmbTipoDocumento.Text <> "ECF" And cmbTipoDocumento.Text <> "Todos", (cmbTipoDocumento.Text.Substring(0, 2)), "")

            ''**************************************************
            ''  DESABILITO TODOS AINDA PARA ENTRAR SO O NECESS
            ''**************************************************
            btnEmissaoPropria.Enabled = False
            ' Everything is switched off first so that buttons enabled by the previously selected
            ' type do not stay active. Each branch below then turns on only its own set.
            btnSomenteDivergenciaEstorno.Enabled = False
            btnSomenteDivergenciaEstornoXML.Enabled = False
            btnNecessitamNotaComplementar.Enabled = False
            btnDivergenciaECF.Enabled = False
            btnMapaResumo.Enabled = False
            btnMapaResumoNovo.Enabled = False
            btnRelAuxFaturamentoSAT_Novo.Enabled = False
            btnRelAuxFaturamentoSAT_Novo_Totais.Enabled = False
            ' Besides being disabled, this button is hidden. The Entrada branch re-enables it but
            ' never makes it visible again; only the Saída branch does.
            btnICMSSTEstadual.Visible = False
            btnICMSSTEstadual.Enabled = False
            btnICMSSTInterEstadual.Enabled = False
            btnICMSSTEstadual_InterEstadual.Enabled = False
            btnNfeDevolucaoICMSST_EmissaoPropria.Enabled = False
            btnNfeDevolucaoICMSST_RegE210_E220.Enabled = False
            btnNFsRemessaDemonstracaoEntrada.Enabled = False
            btnNFsLimiteCredito.Enabled = False
            btnFEEF.Enabled = False
            btnTipoItem278.Enabled = False
            btnInterestaduaisUso3_4.Enabled = False
            btnInterestaduaisUso3_4_7_A.Enabled = False
            btnAnaliseICMSProprio.Enabled = False
            btnNFsRecebidasdoGrupoDormenia.Enabled = False
            btnDivergNFESaidaST_ProdutosProtocoSeguimento.Enabled = False
            MnuDivergNFESaidaST_ProdutosProtocoSeguimento.Enabled = False
            btnNotasEmitidasSaidas.Enabled = False
            btnNFSaidasMateriaPrima.Enabled = False
            btnComplementarCIAP.Enabled = False
            btnDevolucao.Enabled = False
            btnDevolucao_ST.Enabled = False
            btnNFsVendasCarne.Enabled = False
            btnDivergFatorConvxFatorXML.Enabled = False
            btnNFEEntradasInsumoCreditosICMS.Enabled = False
            btnRelFOTRJ.Enabled = False
            btnNFeEntradaPermissaoCredito.Enabled = False
            btnRelAjustesDiferimento.Enabled = False

            ' Report captions carry a sequence number that depends on the type. The same Mapa
            ' Resumo button reads "2 -" for ECF, "1 -" for SAT and "5 -" for NFC.
            If cmbTipoDocumento.Text.Contains("ECF") Then
                btnMapaResumo.Text = "2 - Mapa Resumo"
            ElseIf cmbTipoDocumento.Text.Contains("SAT") Then
                btnMapaResumo.Text = "1 - Mapa Resumo"
                btnMapaResumoNovo.Text = "1 - Mapa Resumo Novo"
            ElseIf cmbTipoDocumento.Text.Contains("NFC") Then
                btnMapaResumo.Text = "5 - Mapa Resumo"
            End If

            If cmbTipoDocumento.Text.Contains("Entrada") Then
                btnNFsVendasCarne.Text = "9 - Relatório de Entradas XML x Cadastro (Carne) - Origem Tela 22"
            ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                btnNFsVendasCarne.Text = "11 - Relatório de Saídas x Cadastro (Carne) - Origem Tela 22"
            End If

            ' Entrada and Saída share these buttons but label them with different numbers and
            ' wording. Any other type keeps the captions from the last Entrada or Saída selection.
            If cmbTipoDocumento.Text.Contains("Entrada") Then
                btnSomenteDivergenciaEstorno.Text = "1 - NFs Divergência para Estorno - Origem Tela 21/22"
                btnNecessitamNotaComplementar.Text = "2 - NFs Necessitam Nota Complementar - Origem Tela 21/22"
                btnNFsRecebidasdoGrupoDormenia.Text = "8 - NFs Fiscais Recebidas para o Grupo"
            ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                btnSomenteDivergenciaEstorno.Text = "2 - NFs Necessitam Nota Estorno - Origem Tela 21/22"
                btnNecessitamNotaComplementar.Text = "3 - NFs Necessitam Nota Complementar - Origem Tela 21/22"
                btnNFsRecebidasdoGrupoDormenia.Text = "17 - Relatório de notas de Saídas Emitidas pelo Grupo"
            End If

            If cmbTipoDocumento.Text.Contains("Entrada") Then
                btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Text = "24 - Analise XMLs emitidos com as Tags de Retenções de ICMS-ST não Preenchidas"
            ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Text = "25 - Analise XMLs emitidos com as Tags de Retenções de ICMS-ST não Preenchidas"
            End If

            OptNFsVendasCarneEmissao.Enabled = False
            OptNFsVendasCarneEntrada.Enabled = False
            btnRelFCPRJ.Enabled = False
            btnDevolucao_ProdutosComST.Enabled = False
            btnEstornoICMSProprio.Enabled = False
            btnCreditoSimplesNacional.Enabled = False
            btnDevolucaoSimplesNacional.Enabled = False
            btnGFE_ICMSSTvsXML.Enabled = False
            btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Enabled = False
            btnGFE_ICMSSTNaoCalculados.Enabled = False
            mnuGFE_NFeEntrValidadas.Enabled = False
            mnuGFE_NFeSaidaValidadas.Enabled = False
            mnuNFsDivergICMSSTInter.Enabled = False
            btnRelGnre.Enabled = False
            btnGFE_ValEntSimpl.Enabled = False
            btnGFE_ValEntCompl.Enabled = False
            btnGFE_NFeSaiSimpl.Enabled = False
            btnGFE_NFeSaiCompl.Enabled = False
            btnSAT_EmissaoPropria.Enabled = False
            btnSAT_EscrituracaoVsCadastro.Enabled = False
            btnNFC_EmissaoPropria.Enabled = False
            btnNFC_EscrituracaoVsCadastro.Enabled = False
            mnuNFCInutilizadas.Enabled = False
            ' These menus and the option buttons below start hidden. Of the branches below, only
            ' Entrada makes them visible again.
            mnuTipoItem.Visible = False
            mnuDifal_872015.Visible = False
            btnConsultaNFEEventosSaidas.Enabled = False
            btnNfEventosRecusa.Enabled = False
            btnGIAInconsistenciasCFOP.Enabled = False
            mnuAdicionalFECP.Enabled = False
            btnFECP_CFOP.Visible = False
            OptNFsVendasCarneEmissao.Visible = False
            OptNFsVendasCarneEntrada.Visible = False
            OptDataDeEmissaoEstorno.Visible = False
            OptDataDeEntradaEstorno.Visible = False
            OptDataDeEmissaoComplemento.Visible = False
            OptDataDeEntradaComplemento.Visible = False

            '************************* AJUSTE DO NOME DO BOTAO GERAR ESTORNOS O TEXTO MUDA DE ACORDO COM A AUTORIZACAO *****************************************
            btnGerarEstornoE113.Text = "Gerar Estornos de Crédito (E111/E113)"
            ' "21" is the default origin screen. Only the Saída branch overrides it with "22". NFC
            ' and SAT keep "21", and so does ECF, even though it exits early.
            strOrigemTela = "21"

            ' The branches are tested in this order: Entrada, NFC, Saída, ECF, SAT. A text
            ' containing both "Entrada" and "NFC" is therefore handled here, not by the NFC
            ' branch.
            If cmbTipoDocumento.Text.Contains("Entrada") Then

                btnSomenteDivergenciaEstorno.Enabled = True
                btnSomenteDivergenciaEstornoXML.Enabled = True
                btnNecessitamNotaComplementar.Enabled = True
                btnComplementarCIAP.Enabled = True
                btnInterestaduaisUso3_4.Enabled = True
                btnInterestaduaisUso3_4_7_A.Enabled = True
                btnICMSSTEstadual.Enabled = True
                btnICMSSTInterEstadual.Enabled = True
                btnICMSSTEstadual_InterEstadual.Enabled = True
                btnNfeDevolucaoICMSST_EmissaoPropria.Enabled = True
                btnNfeDevolucaoICMSST_RegE210_E220.Enabled = True
                btnNFsRemessaDemonstracaoEntrada.Enabled = True
                btnNFsLimiteCredito.Enabled = True
                btnAnaliseICMSProprio.Enabled = True
                btnCreditoSimplesNacional.Enabled = True
                mnuGFE_NFeEntrValidadas.Enabled = True
                btnGFE_ICMSSTvsXML.Enabled = True
                btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Enabled = True
                btnGFE_ICMSSTNaoCalculados.Enabled = True
                btnGFE_ValEntSimpl.Enabled = True
                btnGFE_ValEntCompl.Enabled = True
                btnRelGnre.Enabled = True
                btnNFsRecebidasdoGrupoDormenia.Enabled = True
                ' The grouped-company notes button ends up enabled but hidden for Entrada. Saída
                ' enables it and also makes it visible.
                btnNotasEmitidasSaidas.Enabled = False
                btnNFSaidasMateriaPrima.Enabled = False
                btnNFsRecebidasdoGrupoDormenia.Visible = False
                ' The additional FECP menu is enabled only when UF is "RJ". Otherwise it stays
                ' disabled from the reset above.
                If UF = "RJ" Then mnuAdicionalFECP.Enabled = True
                btnDivergFatorConvxFatorXML.Enabled = True
                btnNFEEntradasInsumoCreditosICMS.Enabled = True

                ' This only fires when an Entrada text also contains "NFC", which is the case the
                ' NFC branch itself cannot reach.
                If cmbTipoDocumento.Text.Contains("NFC") Then
                    btnRelFCPRJ.Enabled = True
                End If

                If cmbTipoDocumento.Text.Contains("Entrada") Then
                    btnComplementarCIAP.Text = "5 - NFs Complementar e CIAP"
                ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                    btnComplementarCIAP.Text = "9 - NFs Complementar - Origem Tela 22"
                End If

                mnuTipoItem.Visible = True
                mnuTipoItem.Enabled = True
                mnuDifal_872015.Visible = True
                mnuDifal_872015.Enabled = True
                ' mnuNotasVendaPJ is not part of the reset block. Entrada disables it and Saída
                ' enables it; NFC, ECF and SAT leave its previous state untouched.
                mnuNotasVendaPJ.Enabled = False
                btnNfEventosRecusa.Enabled = True
                btnNFsVendasCarne.Enabled = True
                If cmbTipoDocumento.Text.Contains("Entrada") Then
                    btnNFsVendasCarne.Text = "9 - Relatório de Entradas XML x Cadastro (Carne) - Origem Tela 22"
                ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                    btnNFsVendasCarne.Text = "10 - Relatório de Saídas x Cadastro (Carne) - Origem Tela 22"
                End If
                OptNFsVendasCarneEmissao.Visible = True
                OptNFsVendasCarneEntrada.Visible = True
                OptNFsVendasCarneEmissao.Enabled = True
                OptNFsVendasCarneEntrada.Enabled = True
                OptDataDeEmissaoEstorno.Visible = True
                OptDataDeEntradaEstorno.Visible = True
                OptDataDeEmissaoComplemento.Visible = True
                OptDataDeEntradaComplemento.Visible = True
                btnGIAInconsistenciasCFOP.Enabled = True
                btnNFeEntradaPermissaoCredito.Enabled = True

                ' The option is unchecked before MarcaDesmarcaOpcoesDivergencias runs. The SAT
                ' branch does the opposite and checks its default option first.
                btnSomenteDivergenciaEstorno.Checked = False
                MarcaDesmarcaOpcoesDivergencias(btnSomenteDivergenciaEstorno, e)

            ElseIf cmbTipoDocumento.Text.Contains("NFC") Then

                btnNFC_EmissaoPropria.Enabled = True
                btnNFC_EscrituracaoVsCadastro.Enabled = True
                btnRelFCPRJ.Enabled = True

                btnNFC_EmissaoPropria.Visible = True
                btnNFC_EscrituracaoVsCadastro.Visible = True
                btnRelFCPRJ.Visible = True

                ' The SAT toolstrip is hidden here and in both the ECF and SAT branches, so none
                ' of those three types shows it.
                tsSAT.Visible = False
                btnSAT_EmissaoPropria.Visible = False
                btnSAT_EscrituracaoVsCadastro.Visible = False

                MarcaDesmarcaOpcoesDivergencias(btnNFC_EscrituracaoVsCadastro, e)

                ' NFC disables its situation and status menus, while SAT enables its own. Neither
                ' set is touched by the reset block, so they keep their state across other
                ' selections.
                MnuSituacaoDoNFCs.Enabled = False
                MnuStatusNFCs.Enabled = False
                mnuNFCInutilizadas.Enabled = True
                ' NFC, ECF and SAT show and enable the From/To range fields. The final check after
                ' the branches hides them again for Entrada and Saída.
                ToolStripLabel3.Visible = True
                ToolStripLabel5.Visible = True
                txtDe.Visible = True
                txtAte.Visible = True

                txtDe.Enabled = True
                txtAte.Enabled = True

                btnMapaResumo.Enabled = True

                btnRelAuxFaturamentoSAT_Novo.Visible = False
                btnRelAuxFaturamentoSAT_Novo_Totais.Visible = False

            ElseIf cmbTipoDocumento.Text.Contains("Saída") Then

                ' An exit document reverses debits, not credits. That is why the caption is
                ' overridden here and the origin screen becomes "22".
                btnGerarEstornoE113.Text = "Gerar Estornos de Débito (E111/E113)"
                strOrigemTela = "22"

                btnSomenteDivergenciaEstorno.Enabled = True
                btnNecessitamNotaComplementar.Enabled = True
                btnComplementarCIAP.Enabled = True
                btnICMSSTEstadual.Visible = True
                btnICMSSTEstadual.Enabled = True
                btnTipoItem278.Enabled = True
                btnEmissaoPropria.Enabled = True
                btnDevolucao.Enabled = True
                btnDevolucao_ST.Enabled = True
                btnNFsVendasCarne.Enabled = True
                btnRelFCPRJ.Enabled = True

                btnDevolucao_ProdutosComST.Enabled = True
                btnEstornoICMSProprio.Enabled = True
                btnDevolucaoSimplesNacional.Enabled = True
                mnuGFE_NFeSaidaValidadas.Enabled = True
                mnuNFsDivergICMSSTInter.Enabled = True
                btnGFE_NFeSaiSimpl.Enabled = True
                btnGFE_NFeSaiCompl.Enabled = True
                ' btnEmissaoPropria is enabled a second time here; the earlier assignment in this
                ' branch already had the same effect.
                btnEmissaoPropria.Enabled = True
                btnFEEF.Enabled = True
                mnuNotasVendaPJ.Enabled = True
                ' mnuVeiculosUsados is only ever enabled here. It is never disabled in this
                ' handler, so it stays enabled after leaving Saída.
                mnuVeiculosUsados.Enabled = True
                btnConsultaNFEEventosSaidas.Enabled = True
                btnNFsRecebidasdoGrupoDormenia.Enabled = True
                btnNotasEmitidasSaidas.Enabled = True
                btnNFSaidasMateriaPrima.Enabled = True
                btnNFsRecebidasdoGrupoDormenia.Visible = True
                btnGIAInconsistenciasCFOP.Enabled = True
                btnRelFOTRJ.Enabled = True
                btnDivergNFESaidaST_ProdutosProtocoSeguimento.Enabled = True
                MnuDivergNFESaidaST_ProdutosProtocoSeguimento.Enabled = True
                btnRelAjustesDiferimento.Enabled = True

                If cmbTipoDocumento.Text.Contains("Entrada") Then
                    btnComplementarCIAP.Text = "5 - NFs Complementar e CIAP"
                ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                    btnComplementarCIAP.Text = "9 - NFs Complementar - Origem Tela 22"
                End If

                ' The retention-tag analysis button is enabled for both Entrada and Saída, with
                ' caption numbers 24 and 25 respectively.
                btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Enabled = True

                btnSomenteDivergenciaEstorno.Checked = False
                MarcaDesmarcaOpcoesDivergencias(btnSomenteDivergenciaEstorno, e)

            ElseIf cmbTipoDocumento.Text.Contains("ECF") Then

                btnDivergenciaECF.Enabled = True
                btnMapaResumo.Enabled = True
                ' ECF, like NFC, hides the two SAT faturamento buttons. Only the SAT branch shows
                ' and enables them.
                btnRelAuxFaturamentoSAT_Novo.Visible = False
                btnRelAuxFaturamentoSAT_Novo_Totais.Visible = False

                MarcaDesmarcaOpcoesDivergencias(btnDivergenciaECF, e)

                tsSAT.Visible = False
                btnNFC_EmissaoPropria.Visible = False
                btnNFC_EscrituracaoVsCadastro.Visible = False
                mnuNFCInutilizadas.Visible = False
                btnRelFCPRJ.Visible = False
                ToolStripLabel3.Visible = True
                ToolStripLabel5.Visible = True
                txtDe.Visible = True
                txtAte.Visible = True

                txtDe.Enabled = True
                txtAte.Enabled = True

                ' Leaving here means the ECF path skips the final Entrada/Saída field hiding and
                ' the disabling of btnReprocessarTicket. That button keeps whatever state it had
                ' before the ECF selection.
                Exit Sub

            ElseIf cmbTipoDocumento.Text.Contains("SAT") Then

                btnSAT_EmissaoPropria.Enabled = True
                btnSAT_EscrituracaoVsCadastro.Enabled = True

                btnMapaResumo.Enabled = True
                btnMapaResumoNovo.Enabled = True

                ' SAT is the only type that shows the new faturamento reports and the new Mapa
                ' Resumo button, which was enabled and labelled "1 -" for SAT earlier.
                btnRelAuxFaturamentoSAT_Novo.Visible = True
                btnRelAuxFaturamentoSAT_Novo.Enabled = True
                btnRelAuxFaturamentoSAT_Novo_Totais.Visible = True
                btnRelAuxFaturamentoSAT_Novo_Totais.Enabled = True

                tsSAT.Visible = False
                btnNFC_EmissaoPropria.Visible = False
                btnNFC_EscrituracaoVsCadastro.Visible = False
                mnuNFCInutilizadas.Visible = False

                btnSAT_EmissaoPropria.Visible = True
                btnSAT_EscrituracaoVsCadastro.Visible = True

                ' Here the default option is checked before MarcaDesmarcaOpcoesDivergencias runs,
                ' so SAT opens with own-issue emission selected.
                btnSAT_EmissaoPropria.Checked = True
                MarcaDesmarcaOpcoesDivergencias(btnSAT_EmissaoPropria, e)

                MnuSituacaoDoSATs.Enabled = True
                MnuStatusSATs.Enabled = True

                ToolStripLabel3.Visible = True
                ToolStripLabel5.Visible = True
                txtDe.Visible = True
                txtAte.Visible = True

                txtDe.Enabled = True
                txtAte.Enabled = True

            End If

        End If

        ' This check runs on the text, not on the branch taken. Any text containing "Entrada" or
        ' "Saída" hides the range fields, in both the credit-granted mode and the normal mode.
        If cmbTipoDocumento.Text.Contains("Entrada") Or cmbTipoDocumento.Text.Contains("Saída") Then
            ToolStripLabel3.Visible = False
            ToolStripLabel5.Visible = False
            txtDe.Visible = False
            txtAte.Visible = False
        End If

        ' Reprocessing is switched off on every type change except ECF, which returned earlier.
        btnReprocessarTicket.Enabled = False

    End Sub

End Class
