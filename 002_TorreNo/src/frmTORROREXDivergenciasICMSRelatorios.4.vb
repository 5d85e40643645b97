Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms
Imports System.Math
Imports TorreNo.Funcoes
Imports RaldaTor.Funcoes

Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    Private Sub cmbTipoDocumento_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTipoDocumento.SelectedIndexChanged
        ' Results of the previous document type are discarded before the options change.
        LimpaGrid()
        IND_OPER = "0"
        If cmbTipoDocumento.Text.Contains("Saída") Then
            IND_OPER = "1"
        End If

        ' With CredOutorgado = "S" the type-specific layout is skipped entirely; only the
        ' date-field hiding and the btnReprocessarTicket reset at the end still run.
        If CredOutorgado = "S" Then
            'Exibir relatório de Apuração - Crédito Outorgado
            strOrigemTela = "18"
            layoutCredOutorgado()

        Else

            COD_MOD = "55"                                                                        'Verificar se o tipo do documento é NF-e
            COD_MOD = IIf(cmbTipoDocumento.Text <> "ECF" And cmbTipoDocumento.Text <> "Todos",
                          cmbTipoDocumento.Text.Substring(0, 2), "")                           'Verificar se o tipo do documento é ECF

            ' Every report option is disabled first so that switching document type never leaves
            ' options of the previous type enabled; each branch below re-enables only its own.
            btnEmissaoPropria.Enabled = False
            btnSomenteDivergenciaEstornoXML.Enabled = False
            btnNecessitamNotaComplementar.Enabled = False
            btnDivergenciaECF.Enabled = False
            btnMapaResumo.Enabled = False
            btnMapaResumoNovo.Enabled = False
            btnRelAuxFaturamentoSAT_Novo.Enabled = False
            btnRelAuxFaturamentoSAT_Novo_Totais.Enabled = False
            btnICMSSTEstadual.Visible = False
            btnICMSSTEstadual.Enabled = False
            btnICMSSTInterEstadual.Enabled = False
            btnICMSSTEstadual_InterEstadual.Enabled = False
            btnNFsLimiteCredito.Enabled = False
            btnFEEF.Enabled = False
            btnAnaliseICMSProprio.Enabled = False
            btnNFsRecebidasdoGrupoDormenia.Enabled = False
            btnNotasEmitidasSaidas.Enabled = False
            btnComplementarCIAP.Enabled = False
            btnDevolucao_ST.Enabled = False
            btnNFsVendasCarne.Enabled = False
            btnDivergFatorConvxFatorXML.Enabled = False
            btnNFEEntradasInsumoCreditosICMS.Enabled = False

            If cmbTipoDocumento.Text.Contains("ECF") Then
                btnMapaResumo.Text = "2 - Mapa Resumo"
            ElseIf cmbTipoDocumento.Text.Contains("SAT") Then
                btnMapaResumo.Text = "1 - Mapa Resumo"
                btnMapaResumoNovo.Text = "1 - Mapa Resumo Novo"

            ElseIf cmbTipoDocumento.Text.Contains("NFC") Then
                btnMapaResumo.Text = "5 - Mapa Resumo"

            End If

            If cmbTipoDocumento.Text.Contains("Entrada") Then
                btnNFsVendasCarne.Text = "9 - Relatório de Entradas x Cadastro (Carne) - Origem Tela 22"
            ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                btnNFsVendasCarne.Text = "11 - Relatório de Saídas x Cadastro (Carne) - Origem Tela 22"
            End If

            If cmbTipoDocumento.Text.Contains("Entrada") Then
                btnNecessitamNotaComplementar.Text = "2 - NFs Necessitam Nota Complementar - Origem Tela 21/22"
                btnNFsRecebidasdoGrupoDormenia.Text = "8 - NFs Fiscais Recebidas para o Grupo"
            ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                btnNecessitamNotaComplementar.Text = "3 - NFs Necessitam Nota Complementar - Origem Tela 21/22"
                btnNFsRecebidasdoGrupoDormenia.Text = "17 - Relatório de notas de Saídas Emitidas pelo Grupo"
            End If

            OptNFsVendasCarneEmissao.Enabled = False
            OptNFsVendasCarneEntrada.Enabled = False
            btnDevolucao_ProdutosComST.Enabled = False
            btnEstornoICMSProprio.Enabled = False
            btnCreditoSimplesNacional.Enabled = False
            btnDevolucaoSimplesNacional.Enabled = False
            btnAnaliseXMLemitidoComICMSSTVazio.Enabled = False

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
            mnuTipoItem.Visible = False
            mnuDifal_872015.Visible = False
            btnConsultaNFEEventosSaidas.Enabled = False
            btnNfEventosRecusa.Enabled = False

            btnGIAInconsistenciasCFOP.Enabled = False
            OptNFsVendasCarneEmissao.Visible = False
            OptNFsVendasCarneEntrada.Visible = False
            OptDataDeEmissaoComplemento.Visible = False
            OptDataDeEntradaComplemento.Visible = False

            ' Default origin code for entries and for the receipt-type documents; only the Saída
            ' branch changes it to "22".
            strOrigemTela = "21"

            ' The ElseIf order decides the branch: a text containing both "NFC" and "Saída" takes
            ' the NFC branch, keeps strOrigemTela at "21", yet still has IND_OPER = "1".
            If cmbTipoDocumento.Text.Contains("Entrada") Then
                btnSomenteDivergenciaEstornoXML.Enabled = True
                btnNecessitamNotaComplementar.Enabled = True
                btnComplementarCIAP.Enabled = True
                btnICMSSTEstadual.Enabled = True
                btnICMSSTInterEstadual.Enabled = True
                btnICMSSTEstadual_InterEstadual.Enabled = True
                btnNFsLimiteCredito.Enabled = True
                btnAnaliseICMSProprio.Enabled = True
                btnCreditoSimplesNacional.Enabled = True
                mnuGFE_NFeEntrValidadas.Enabled = True
                btnAnaliseXMLemitidoComICMSSTVazio.Enabled = True
                btnGFE_ICMSSTNaoCalculados.Enabled = True
                btnGFE_ValEntSimpl.Enabled = True
                btnGFE_ValEntCompl.Enabled = True
                btnRelGnre.Enabled = True
                btnNFsRecebidasdoGrupoDormenia.Enabled = True
                btnNotasEmitidasSaidas.Enabled = False
                btnNFsRecebidasdoGrupoDormenia.Visible = False
                btnDivergFatorConvxFatorXML.Enabled = True
                btnNFEEntradasInsumoCreditosICMS.Enabled = True

                If cmbTipoDocumento.Text.Contains("Entrada") Then
                    btnComplementarCIAP.Text = "5 - NFs Complementar e CIAP"
                ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                    btnComplementarCIAP.Text = "9 - NFs Complementar - Origem Tela 22"
                End If

                mnuTipoItem.Visible = True
                mnuTipoItem.Enabled = True
                mnuDifal_872015.Visible = True
                mnuDifal_872015.Enabled = True
                mnuNotasVendaPJ.Enabled = False
                btnNfEventosRecusa.Enabled = True

                btnNFsVendasCarne.Enabled = True

                If cmbTipoDocumento.Text.Contains("Entrada") Then
                    btnNFsVendasCarne.Text = "9 - Relatório de Entradas x Cadastro (Carne) - Origem Tela 22"
                ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                    btnNFsVendasCarne.Text = "10 - Relatório de Saídas x Cadastro (Carne) - Origem Tela 22"
                End If

                OptNFsVendasCarneEmissao.Visible = True
                OptNFsVendasCarneEntrada.Visible = True
                OptNFsVendasCarneEmissao.Enabled = True
                OptNFsVendasCarneEntrada.Enabled = True
                OptDataDeEmissaoComplemento.Visible = True
                OptDataDeEntradaComplemento.Visible = True

                btnGIAInconsistenciasCFOP.Enabled = True

                btnSomenteDivergenciaEstornoXML.Checked = False             'Desmarca todas as opções para o usuário não ter que desmarcar alguma opção
                ' The handler unchecks every option and then checks its sender, so this call makes
                ' this report the default for entries and enables the entry filter set.
                MarcaDesmarcaOpcoesDivergencias(btnSomenteDivergenciaEstornoXML, e)

            ElseIf cmbTipoDocumento.Text.Contains("NFC") Then
                btnNFC_EmissaoPropria.Enabled = True
                btnNFC_EscrituracaoVsCadastro.Enabled = True
                btnNFC_EmissaoPropria.Visible = True
                btnNFC_EscrituracaoVsCadastro.Visible = True

                tsSAT.Visible = False
                btnSAT_EmissaoPropria.Visible = False
                btnSAT_EscrituracaoVsCadastro.Visible = False

                ' Selects Escrituração vs Cadastro as the default NFC report.
                MarcaDesmarcaOpcoesDivergencias(btnNFC_EscrituracaoVsCadastro, e)

                MnuSituacaoDoNFCs.Enabled = False
                MnuStatusNFCs.Enabled = False
                mnuNFCInutilizadas.Enabled = True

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
                strOrigemTela = "22"

                btnNecessitamNotaComplementar.Enabled = True
                btnComplementarCIAP.Enabled = True
                btnICMSSTEstadual.Visible = True
                btnICMSSTEstadual.Enabled = True
                btnEmissaoPropria.Enabled = True
                btnDevolucao_ST.Enabled = True
                btnNFsVendasCarne.Enabled = True
                btnDevolucao_ProdutosComST.Enabled = True
                btnEstornoICMSProprio.Enabled = True
                btnDevolucaoSimplesNacional.Enabled = True
                mnuGFE_NFeSaidaValidadas.Enabled = True
                mnuNFsDivergICMSSTInter.Enabled = True
                btnGFE_NFeSaiSimpl.Enabled = True
                btnGFE_NFeSaiCompl.Enabled = True
                btnEmissaoPropria.Enabled = True
                btnFEEF.Enabled = True
                mnuNotasVendaPJ.Enabled = True
                mnuVeiculosUsados.Enabled = True
                btnConsultaNFEEventosSaidas.Enabled = True
                btnNFsRecebidasdoGrupoDormenia.Enabled = True
                btnNotasEmitidasSaidas.Enabled = True
                btnNFsRecebidasdoGrupoDormenia.Visible = True

                btnGIAInconsistenciasCFOP.Enabled = True

                If cmbTipoDocumento.Text.Contains("Entrada") Then
                    btnComplementarCIAP.Text = "5 - NFs Complementar e CIAP"
                ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                    btnComplementarCIAP.Text = "9 - NFs Complementar - Origem Tela 22"
                End If

                btnNecessitamNotaComplementar.Checked = False 'Desmarca todas as opções para o usuário não ter que desmarcar alguma opção
                ' Makes Necessitam Nota Complementar the default report for exits; because
                ' IND_OPER is "1" here, the handler enables the exit filter set.
                MarcaDesmarcaOpcoesDivergencias(btnNecessitamNotaComplementar, e)

            ElseIf cmbTipoDocumento.Text.Contains("ECF") Then
                btnDivergenciaECF.Enabled = True
                btnMapaResumo.Enabled = True
                btnRelAuxFaturamentoSAT_Novo.Visible = False
                btnRelAuxFaturamentoSAT_Novo_Totais.Visible = False

                ' Selects the ECF divergence report by default, which enables only the product and
                ' CST XML filters.
                MarcaDesmarcaOpcoesDivergencias(btnDivergenciaECF, e)
                tsSAT.Visible = False
                btnNFC_EmissaoPropria.Visible = False
                btnNFC_EscrituracaoVsCadastro.Visible = False
                mnuNFCInutilizadas.Visible = False

                ToolStripLabel3.Visible = True
                ToolStripLabel5.Visible = True
                txtDe.Visible = True
                txtAte.Visible = True
                txtDe.Enabled = True
                txtAte.Enabled = True
                ' Exit Sub here skips the date-field hiding at the end and the disabling of
                ' btnReprocessarTicket, so for ECF that button keeps whatever state it already
                ' had.
                Exit Sub

            ElseIf cmbTipoDocumento.Text.Contains("SAT") Then
                btnSAT_EmissaoPropria.Enabled = True
                btnSAT_EscrituracaoVsCadastro.Enabled = True
                btnMapaResumo.Enabled = True
                btnMapaResumoNovo.Enabled = True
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
                btnSAT_EmissaoPropria.Checked = True 'faço is so para aparecer os botoes da situacao dos sats

                ' Makes SAT Emissão Própria the default report; the handler ticks all three SAT
                ' situations and enables the SAT situation and status menus.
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

        ' Entry and exit documents are shown without the De/Até date range, so those fields are
        ' hidden; this also runs on the CredOutorgado path.
        If cmbTipoDocumento.Text.Contains("Entrada") Or cmbTipoDocumento.Text.Contains("Saída") Then
            ToolStripLabel3.Visible = False
            ToolStripLabel5.Visible = False
            txtDe.Visible = False
            txtAte.Visible = False
        End If

        btnReprocessarTicket.Enabled = False
    End Sub
    ''' <summary>
    ''' Acts as a single-choice group for all report options: it unchecks every option and disables
    ''' every filter, then checks the sender and enables only the filters its report uses. It is
    ''' also called directly to set a default selection when the document type changes.
    ''' </summary>
    Private Sub MarcaDesmarcaOpcoesDivergencias(ByVal sender As Object, e As System.EventArgs) Handles _
        btnICMSSTEstadual.Click, btnComplementarCIAP.Click,
        btnDevolucao_ST.Click, btnNFsVendasCarne.Click, btnDevolucao_ProdutosComST.Click,
        btnEstornoICMSProprio.Click, btnAnaliseICMSProprio.Click,
        btnEmissaoPropria.Click, btnSomenteDivergenciaEstornoXML.Click, btnNecessitamNotaComplementar.Click, btnDivergenciaECF.Click,
        btnCreditoSimplesNacional.Click, btnDevolucaoSimplesNacional.Click, btnAnaliseXMLemitidoComICMSSTVazio.Click,
        btnGFE_ICMSSTNaoCalculados.Click,
        btnRelGnre.Click, btnGFE_ValEntSimpl.Click, btnGFE_ValEntCompl.Click, btnGFE_NFeSaiSimpl.Click, btnGFE_NFeSaiCompl.Click,
        btnSAT_EmissaoPropria.Click, btnSAT_EscrituracaoVsCadastro.Click, btnMapaResumo.Click, btnMapaResumoNovo.Click, btnNotasEmitidasSaidas.Click,
        btnNFC_EmissaoPropria.Click, btnNFC_EscrituracaoVsCadastro.Click, mnuNFCInutilizadas.Click,
        btnGIAInconsistenciasCFOP.Click, btnRelAuxFaturamentoSAT_Novo.Click, btnRelAuxFaturamentoSAT_Novo_Totais.Click,
        btnFEEF.Click, mnuVeiculosUsados.Click, mnuTipoItem.Click, mnuNotasVendaPJ.Click,
        mnuDifal_872015.Click, btnNfEventosRecusa.Click, btnConsultaNFEEventosSaidas.Click,
        btnNFsRecebidasdoGrupoDormenia.Click, btnICMSSTEstadual_InterEstadual.Click, btnICMSSTInterEstadual.Click, btnNFsLimiteCredito.Click,
        btnDivergFatorConvxFatorXML.Click, btnNFEEntradasInsumoCreditosICMS.Click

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
        btnAnaliseXMLemitidoComICMSSTVazio.Checked = False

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

        ' All filters start disabled; reports with no branch below, such as NFs Complementar e
        ' CIAP, Crédito Simples Nacional, GNRE, the GFE reports and the Mapa Resumo reports, run
        ' with every filter disabled.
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
        ' The document-type combo is unlocked on every selection; only the GIA CFOP report locks
        ' it again below.
        cmbTipoDocumento.Enabled = True
        btnSerieNFC.Enabled = False
        btnChaveAcessoNFC.Enabled = False

        mnuVeiculosUsados.Enabled = False
        mnuTipoItem.Enabled = False
        mnuDifal_872015.Enabled = False
        mnuNotasVendaPJ.Enabled = False

        btnImprimir.Enabled = False
        btnLimparFiltros_Click(btnLimparFiltros, e)

        LimpaGrid()

        ' Passing Nothing leaves every option unchecked and every filter disabled.
        If Not sender Is Nothing Then
            ' Every control wired to this handler, and every control passed in directly, must be a
            ' ToolStripMenuItem; any other sender fails the cast with an InvalidCastException.
            ' Checking it only after the reset above is what leaves exactly one report option
            ' checked.
            DirectCast(sender, ToolStripMenuItem).Checked = True
            ' Keeps the caption of the chosen report; Text is read through late binding because
            ' sender is typed as Object.
            PegaCaptionBotao = sender.Text

            ' This entry/exit choice is overridden again inside the first branch below.
            If IND_OPER = "0" Then
                mnuTipoItem.Enabled = True

            ElseIf IND_OPER = "1" Then
                mnuTipoItem.Enabled = False

            End If

            ' Only the sender is checked at this point, so the first matching branch belongs to
            ' the chosen report; the sub-options ticked inside the branches are not part of this
            ' chain.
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
                    ' CST XML stays disabled for entries even though CST Cadastro is enabled.
                    btnCSTXML.Enabled = False
                    btnProdutoFiltro.Enabled = True
                    btnReducXML.Enabled = True
                    btnReducCAD.Enabled = True
                    btnDiferencasIgnorar.Enabled = True
                    mnuTipoItem.Enabled = True
                    mnuDifal_872015.Enabled = True
                    OptDataDeEmissaoComplemento.Enabled = True
                    OptDataDeEntradaComplemento.Enabled = True

                    ' The fator de conversão and insumo reports are offered only when the
                    ' document-type text contains "55".
                    If cmbTipoDocumento.Text.Contains("55") Then

                        btnDivergFatorConvxFatorXML.Enabled = True
                        btnNFEEntradasInsumoCreditosICMS.Enabled = True
                    End If
                ElseIf IND_OPER = "1" Then      'saidas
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
                    ' The Complemento date options apply only to entries and are disabled for
                    ' exits.
                    OptDataDeEmissaoComplemento.Enabled = False
                    OptDataDeEntradaComplemento.Enabled = False
                    btnDivergFatorConvxFatorXML.Enabled = False
                End If

            ElseIf btnICMSSTEstadual.Checked = True _
               Or btnICMSSTInterEstadual.Checked = True _
               Or btnICMSSTEstadual_InterEstadual.Checked = True Then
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
                btnProdutoFiltro.Enabled = True
                btnCSTXML.Enabled = True

            ElseIf btnEmissaoPropria.Checked = True Then
                mnuCodigosDaSituacaoTributaria.Enabled = True

                ' Emissão Própria starts with every situation code and Com Quebras ticked, so all
                ' document situations are included until the user unticks some.
                btnCOD_SITValidadas.Checked = True
                btnCOD_SITCanceladas.Checked = True
                btnCOD_SITInutilizadas.Checked = True
                btnCOD_SITDenegadas.Checked = True
                btnComQuebras.Checked = True

            ElseIf btnDevolucao_ST.Checked = True _
                Or btnEstornoICMSProprio.Checked = True _
                Or btnDevolucao_ProdutosComST.Checked = True _
                Or btnNFsVendasCarne.Checked = True Then

                mnuVeiculosUsados.Enabled = True
                mnuNotasVendaPJ.Enabled = True
                btnDiferencasIgnorar.Enabled = True

            ElseIf btnAnaliseICMSProprio.Checked = True Then
                btnDiferencasIgnorar.Enabled = True

            ElseIf btnNFsRecebidasdoGrupoDormenia.Checked = True Then
                btnNFsRecebidasdoGrupoDormenia.Enabled = True

            ElseIf btnSAT_EmissaoPropria.Checked = True Then
                MnuSituacaoDoSATs.Enabled = True
                MnuStatusSATs.Enabled = True

                ' Same default for SAT: cancelled, regular and cancellation-XML situations all
                ' start ticked.
                optSATCancelado.Checked = True
                optSATRegular.Checked = True
                optSATXMLDeCancelamento.Checked = True

            ElseIf btnNFC_EmissaoPropria.Checked = True Then
                MnuSituacaoDoNFCs.Enabled = True
                MnuStatusNFCs.Enabled = True

                ' Same default for NFC, which also enables the series filter.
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
                ' The GIA CFOP report locks the document type until another option is chosen.
                cmbTipoDocumento.Enabled = False
            ElseIf btnFEEF.Checked = True Then
                ' FEEF leaves only Diferenças a Ignorar enabled among the filters.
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
                btnDivergFatorConvxFatorXML.Checked = True

            ElseIf btnNFEEntradasInsumoCreditosICMS.Checked = True Then
                btnNFEEntradasInsumoCreditosICMS.Checked = True

            ElseIf btnDevolucaoSimplesNacional.Checked = True Then
                mnuVeiculosUsados.Enabled = True
                mnuNotasVendaPJ.Enabled = True

            End If
        End If
    End Sub

End Class
