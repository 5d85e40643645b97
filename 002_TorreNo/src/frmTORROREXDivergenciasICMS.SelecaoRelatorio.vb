' Rebuilds the report-selection menu of the ICMS divergence form each time one of its report
' options is clicked. A single shared handler serves every option: it unchecks all of them, clears
' adjustment options, filters and the grid, and disables the optional filter items and printing.
' It then checks the clicked item, stores its caption, and runs an ElseIf chain that enables only
' the filters that report uses. Some of these choices depend on the operation indicator IND_OPER
' ("0" for entries and "1" for exits, per the code's own comments) and on the document type combo
' text.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms
Imports System.Math
Imports TorreNo.Funcoes
Imports RaldaTor.Funcoes

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared Click handler for every report option in the Handles list. With sender Nothing it
    ''' only resets the menu and clears filters and grid; otherwise sender must be a
    ''' ToolStripMenuItem, or the DirectCast below throws InvalidCastException.
    ''' </summary>
    Private Sub MarcaDesmarcaOpcoesDivergencias(ByVal sender As Object, e As System.EventArgs) Handles _
        btnICMSSTEstadual.Click, btnComplementarCIAP.Click,
        btnDevolucao_ST.Click, btnNFsVendasCarne.Click, btnDevolucao_ProdutosComST.Click,
        btnEstornoICMSProprio.Click, btnAnaliseICMSProprio.Click,
        btnEmissaoPropria.Click, btnSomenteDivergenciaEstornoXML.Click, btnNecessitamNotaComplementar.Click, btnDivergenciaECF.Click,
        btnCreditoSimplesNacional.Click, btnDevolucaoSimplesNacional.Click, btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Click,
        btnGFE_ICMSSTNaoCalculados.Click,
        btnRelGnre.Click, btnGFE_ValEntSimpl.Click, btnGFE_ValEntCompl.Click, btnGFE_NFeSaiSimpl.Click, btnGFE_NFeSaiCompl.Click,
        btnSAT_EmissaoPropria.Click, btnSAT_EscrituracaoVsCadastro.Click, btnMapaResumo.Click, btnMapaResumoNovo.Click, btnNotasEmitidasSaidas.Click,
        btnNFC_EmissaoPropria.Click, btnNFC_EscrituracaoVsCadastro.Click, mnuNFCInutilizadas.Click,
        btnGIAInconsistenciasCFOP.Click, btnRelAuxFaturamentoSAT_Novo.Click, btnRelAuxFaturamentoSAT_Novo_Totais.Click,
        btnFEEF.Click, mnuVeiculosUsados.Click, mnuTipoItem.Click, mnuNotasVendaPJ.Click,
        mnuDifal_872015.Click, btnNfEventosRecusa.Click, btnConsultaNFEEventosSaidas.Click,
        btnNFsRecebidasdoGrupoDormenia.Click, btnICMSSTEstadual_InterEstadual.Click, btnICMSSTInterEstadual.Click, btnNFsLimiteCredito.Click,
        btnDivergFatorConvxFatorXML.Click, btnNFEEntradasInsumoCreditosICMS.Click

        ' Every item in the Handles list is unchecked here. This is what lets the ElseIf chain
        ' below pick its branch from the item checked by this click; without it, an option left
        ' checked from an earlier click could match an earlier branch and enable the wrong
        ' filters.
        btnEmissaoPropria.Checked = False
        btnSomenteDivergenciaEstornoXML.Checked = False
        btnNecessitamNotaComplementar.Checked = False
        btnDivergenciaECF.Checked = False
        btnMapaResumo.Checked = False
        btnMapaResumoNovo.Checked = False
        btnRelAuxFaturamentoSAT_Novo.Checked = False
        btnRelAuxFaturamentoSAT_Novo_Totais.Checked = False
        btnICMSSTEstadual.Checked = False
        btnICMSSTInterEstadual.Checked = False
        btnICMSSTEstadual_InterEstadual.Checked = False
        btnNFsLimiteCredito.Checked = False
        btnAnaliseICMSProprio.Checked = False
        btnNFsRecebidasdoGrupoDormenia.Checked = False

        btnComplementarCIAP.Checked = False
        btnDevolucao_ST.Checked = False
        btnNFsVendasCarne.Checked = False
        btnDevolucao_ProdutosComST.Checked = False
        btnEstornoICMSProprio.Checked = False
        btnCreditoSimplesNacional.Checked = False
        btnDevolucaoSimplesNacional.Checked = False
        btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Checked = False

        btnGFE_ICMSSTNaoCalculados.Checked = False
        btnGFE_ValEntSimpl.Checked = False
        btnGFE_ValEntCompl.Checked = False
        btnGFE_NFeSaiSimpl.Checked = False
        btnGFE_NFeSaiCompl.Checked = False
        btnRelGnre.Checked = False

        btnSAT_EmissaoPropria.Checked = False
        btnSAT_EscrituracaoVsCadastro.Checked = False
        btnNFC_EmissaoPropria.Checked = False
        btnNFC_EscrituracaoVsCadastro.Checked = False
        mnuNFCInutilizadas.Checked = False

        btnGIAInconsistenciasCFOP.Checked = False
        btnFEEF.Checked = False
        mnuVeiculosUsados.Checked = False
        mnuTipoItem.Checked = False
        mnuDifal_872015.Checked = False
        mnuNotasVendaPJ.Checked = False
        btnConsultaNFEEventosSaidas.Checked = False
        btnNfEventosRecusa.Checked = False
        btnNotasEmitidasSaidas.Checked = False
        btnDivergFatorConvxFatorXML.Checked = False
        btnNFEEntradasInsumoCreditosICMS.Checked = False
        DesmarcaOpcoesAjustes()

        ' Every optional filter starts disabled so that each branch below only has to enable what
        ' its report needs. cmbTipoDocumento is switched back on because the GIA branch disables
        ' it.
        btnNaoInterUF.Enabled = False
        btnCFOP.Enabled = False
        btnCFOPNao.Enabled = False
        btnAliqICMSXML.Enabled = False
        btnAliqICMSCAD.Enabled = False
        btnCSTCAD.Enabled = False
        btnProdutoFiltro.Enabled = False
        btnCSTXML.Enabled = False
        btnDiferencasIgnorar.Enabled = False
        btnReducXML.Enabled = False
        btnReducCAD.Enabled = False
        mnuCodigosDaSituacaoTributaria.Enabled = False
        MnuSituacaoDoSATs.Enabled = False
        MnuStatusSATs.Enabled = False
        MnuSituacaoDoNFCs.Enabled = False
        MnuStatusNFCs.Enabled = False
        cmbTipoDocumento.Enabled = True
        btnSerieNFC.Enabled = False
        btnChaveAcessoNFC.Enabled = False

        ' These four items are also report options, so disabling them here hides them until a
        ' branch below enables them again.
        mnuVeiculosUsados.Enabled = False
        mnuTipoItem.Enabled = False
        mnuDifal_872015.Enabled = False
        mnuNotasVendaPJ.Enabled = False

        ' Printing stays off after the grid is cleared below.
        btnImprimir.Enabled = False
        ' Runs the clear-filters handler directly, passing the same event arguments, so filter
        ' values from the previous report are dropped.
        btnLimparFiltros_Click(btnLimparFiltros, e)

        LimpaGrid()

        ' The clicked item is checked only after the reset, and its caption is stored in
        ' PegaCaptionBotao.
        If Not sender Is Nothing Then
            DirectCast(sender, ToolStripMenuItem).Checked = True
            PegaCaptionBotao = sender.Text

            ' Default for the item-type option: on for entries and off for exits. For any other
            ' IND_OPER value it stays disabled from the reset.
            If IND_OPER = "0" Then
                mnuTipoItem.Enabled = True

            ElseIf IND_OPER = "1" Then
                mnuTipoItem.Enabled = False

            End If

            ' These three options share one filter set that differs between entries and exits.
            If btnNecessitamNotaComplementar.Checked = True _
               Or mnuDifal_872015.Checked = True _
               Or btnSomenteDivergenciaEstornoXML.Checked = True Then

                If IND_OPER = "0" Then          'entradas
                    btnNaoInterUF.Enabled = True
                    btnAliqICMSXML.Enabled = True
                    btnCFOP.Enabled = True
                    btnCFOPNao.Enabled = True
                    btnAliqICMSXML.Enabled = True
                    btnAliqICMSCAD.Enabled = True
                    btnCSTCAD.Enabled = True
                    btnCSTXML.Enabled = False
                    btnProdutoFiltro.Enabled = True
                    btnReducXML.Enabled = True
                    btnReducCAD.Enabled = True
                    btnDiferencasIgnorar.Enabled = True
                    mnuTipoItem.Enabled = True
                    mnuDifal_872015.Enabled = True
                    OptDataDeEmissaoComplemento.Enabled = True
                    OptDataDeEntradaComplemento.Enabled = True

                    ' The conversion-factor and input-credit options are enabled only when the
                    ' document type text contains "55". The reset never disables them, so once
                    ' enabled they stay that way; the exit branch turns the conversion-factor
                    ' option back off.
                    If cmbTipoDocumento.Text.Contains("55") Then

                        btnDivergFatorConvxFatorXML.Enabled = True
                        btnNFEEntradasInsumoCreditosICMS.Enabled = True
                    End If
                ElseIf IND_OPER = "1" Then      'saidas
                    ' Exits get the same base filters as entries plus the own-issue, used-vehicle,
                    ' PJ-sales and exit-event options. Item type and the complement date options
                    ' are turned off.
                    btnEmissaoPropria.Enabled = True
                    btnNaoInterUF.Enabled = True
                    btnAliqICMSXML.Enabled = True
                    btnCFOP.Enabled = True
                    btnCFOPNao.Enabled = True
                    btnAliqICMSXML.Enabled = True
                    btnAliqICMSCAD.Enabled = True
                    btnCSTCAD.Enabled = True
                    btnProdutoFiltro.Enabled = True
                    btnReducXML.Enabled = True
                    btnReducCAD.Enabled = True
                    btnDiferencasIgnorar.Enabled = True
                    mnuVeiculosUsados.Enabled = True
                    mnuTipoItem.Enabled = False
                    mnuNotasVendaPJ.Enabled = True
                    btnConsultaNFEEventosSaidas.Enabled = True
                    OptDataDeEmissaoComplemento.Enabled = False
                    OptDataDeEntradaComplemento.Enabled = False
                    btnDivergFatorConvxFatorXML.Enabled = False
                End If

            ElseIf btnICMSSTEstadual.Checked = True _
               Or btnICMSSTInterEstadual.Checked = True _
               Or btnICMSSTEstadual_InterEstadual.Checked = True Then
                ' ICMS ST reports use the CFOP, rate, CST, product, reduction and
                ' ignore-differences filters. For example, after clicking btnICMSSTInterEstadual,
                ' btnNaoInterUF and btnCSTXML stay disabled.
                btnAliqICMSXML.Enabled = True
                btnCFOP.Enabled = True
                btnCFOPNao.Enabled = True
                btnAliqICMSXML.Enabled = True
                btnAliqICMSCAD.Enabled = True
                btnCSTCAD.Enabled = True
                btnCSTXML.Enabled = False

                btnProdutoFiltro.Enabled = True

                btnReducXML.Enabled = True
                btnReducCAD.Enabled = True
                btnDiferencasIgnorar.Enabled = True

            ElseIf btnDivergenciaECF.Checked = True Then
                ' Only this branch enables btnCSTXML.
                btnProdutoFiltro.Enabled = True
                btnCSTXML.Enabled = True

            ElseIf btnEmissaoPropria.Checked = True Then
                mnuCodigosDaSituacaoTributaria.Enabled = True

                ' Sets the default situation filters with every status and the breaks option
                ' checked. The reset above does not clear these.
                btnCOD_SITValidadas.Checked = True
                btnCOD_SITCanceladas.Checked = True
                btnCOD_SITInutilizadas.Checked = True
                btnCOD_SITDenegadas.Checked = True
                btnComQuebras.Checked = True

            ElseIf btnDevolucao_ST.Checked = True _
                Or btnEstornoICMSProprio.Checked = True _
                Or btnDevolucao_ProdutosComST.Checked = True _
                Or btnNFsVendasCarne.Checked = True Then

                ' Returns and meat-sales reports re-enable the used-vehicle and PJ-sales options
                ' as sub-filters.
                mnuVeiculosUsados.Enabled = True
                mnuNotasVendaPJ.Enabled = True
                btnDiferencasIgnorar.Enabled = True

            ElseIf btnAnaliseICMSProprio.Checked = True Then
                btnDiferencasIgnorar.Enabled = True

            ElseIf btnNFsRecebidasdoGrupoDormenia.Checked = True Then
                ' The option enables itself; it is not among the items the reset disables.
                btnNFsRecebidasdoGrupoDormenia.Enabled = True

            ElseIf btnSAT_EmissaoPropria.Checked = True Then
                MnuSituacaoDoSATs.Enabled = True
                MnuStatusSATs.Enabled = True

                ' Checks all three SAT status options by default.
                optSATCancelado.Checked = True
                optSATRegular.Checked = True
                optSATXMLDeCancelamento.Checked = True

            ElseIf btnNFC_EmissaoPropria.Checked = True Then
                MnuSituacaoDoNFCs.Enabled = True
                MnuStatusNFCs.Enabled = True

                ' Checks all three NFC status options by default, and the series filter is
                ' enabled.
                optNFCXMLCancelamento.Checked = True
                optNFCCancelado.Checked = True
                optNFCRegular.Checked = True
                btnSerieNFC.Enabled = True

            ElseIf btnNFC_EscrituracaoVsCadastro.Checked = True Then
                btnCSTCAD.Enabled = True
                btnDiferencasIgnorar.Enabled = True
                btnSerieNFC.Enabled = True
                btnChaveAcessoNFC.Enabled = True
                btnProdutoFiltro.Enabled = True

            ElseIf btnGIAInconsistenciasCFOP.Checked = True Then
                ' The GIA CFOP report turns off the document type combo. The next click turns it
                ' back on.
                cmbTipoDocumento.Enabled = False
            ElseIf btnFEEF.Checked = True Then
                ' For FEEF, only the ignore-differences filter is enabled; every other filter
                ' stays off.
                btnAliqICMSXML.Enabled = False
                btnCFOP.Enabled = False
                btnCFOPNao.Enabled = False
                btnAliqICMSXML.Enabled = False
                btnAliqICMSCAD.Enabled = False
                btnCSTCAD.Enabled = False
                btnCSTXML.Enabled = False
                btnReducXML.Enabled = False
                btnReducCAD.Enabled = False
                btnDiferencasIgnorar.Enabled = True

            ElseIf mnuVeiculosUsados.Checked = True Then
                ' The used-vehicle and PJ-sales options enable each other so they can be combined.
                mnuVeiculosUsados.Enabled = True
                mnuNotasVendaPJ.Enabled = True

            ElseIf mnuTipoItem.Checked = True Then
                mnuTipoItem.Enabled = True

            ElseIf mnuNotasVendaPJ.Checked = True Then
                mnuNotasVendaPJ.Enabled = True
                mnuVeiculosUsados.Enabled = True

            ElseIf mnuNFCInutilizadas.Checked = True Then
                mnuNFCInutilizadas.Enabled = True

            ElseIf btnDivergFatorConvxFatorXML.Checked = True Then
                ' These two options enable no further filters.
                btnDivergFatorConvxFatorXML.Checked = True

            ElseIf btnNFEEntradasInsumoCreditosICMS.Checked = True Then
                btnNFEEntradasInsumoCreditosICMS.Checked = True

            ElseIf btnDevolucaoSimplesNacional.Checked = True Then
                ' Options with no branch, such as CIAP, GFE, Gnre and summary maps, keep every
                ' optional filter disabled.
                mnuVeiculosUsados.Enabled = True
                mnuNotasVendaPJ.Enabled = True

            End If
        End If
    End Sub

End Class
