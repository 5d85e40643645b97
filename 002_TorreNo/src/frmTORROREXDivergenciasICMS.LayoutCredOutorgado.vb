' Sets up the form for the credit-outorgado layout and handles clicks on the two SAT import
' options. layoutCredOutorgado disables nearly every analysis button and menu item, clears the
' checked state of several toggles, and leaves printing and Excel export available. The click
' handler serves both SAT options: it calls LimpaGrid, then flips the Checked state of whichever
' option was clicked.
Imports System.Threading
Imports System.Drawing.Printing

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' Disabling alone is not enough for toggle buttons; a disabled button left checked would keep
    ''' its state with no way for the user to clear it, so several are also unchecked below.
    ''' </summary>
    Public Sub layoutCredOutorgado()
        btnDivergenciaECF.Checked = False
        btnDivergenciaECF.Enabled = False
        mnuGFE_NFeSaidaValidadas.Enabled = False
        mnuNFsDivergICMSSTInter.Enabled = False
        btnDevolucao.Enabled = False
        btnEmissaoPropria.Enabled = False
        btnDevolucaoSimplesNacional.Enabled = False
        btnGerarEstornoE113.Enabled = False
        btnDiferencasIgnorar.Enabled = False
        btnGFE_ICMSSTvsXML.Enabled = False
        btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Enabled = False
        btnGFE_ICMSSTNaoCalculados.Enabled = False
        btnGFE_NFeSaiCompl.Enabled = False
        btnGFE_NFeSaiSimpl.Enabled = False
        btnGFE_ValEntSimpl.Enabled = False
        btnICMSSTEstadual.Enabled = False
        btnICMSSTInterEstadual.Enabled = False
        btnInterestaduaisUso3_4.Enabled = False
        btnInterestaduaisUso3_4_7_A.Enabled = False
        btnMapaResumo.Enabled = False
        btnMapaResumoNovo.Enabled = False
        btnRelAuxFaturamentoSAT_Novo.Enabled = False
        btnRelAuxFaturamentoSAT_Novo_Totais.Enabled = False
        btnNaoInterUF.Enabled = False
        btnProdutoFiltro.Enabled = False
        btnNecessitamNotaComplementar.Enabled = False
        btnReducCAD.Enabled = False
        btnReducXML.Enabled = False
        btnSomenteDivergenciaEstorno.Enabled = False
        btnSomenteDivergenciaEstornoXML.Enabled = False
        btnSomenteQuebras.Enabled = False
        btnTipoItem278.Enabled = False
        btnDevolucao_ST.Enabled = False
        btnNFsVendasCarne.Enabled = False
        btnRelFCPRJ.Enabled = False
        btnComplementarCIAP.Enabled = False
        btnCreditoSimplesNacional.Enabled = False
        btnAnaliseICMSProprio.Enabled = False
        mnuGFE_NFeEntrValidadas.Enabled = False

        btnSomenteDivergenciaEstorno.Checked = False
        btnMapaResumo.Checked = False
        btnMapaResumoNovo.Checked = False
        btnRelAuxFaturamentoSAT_Novo.Checked = False
        btnRelAuxFaturamentoSAT_Novo_Totais.Checked = False

        btnEstornoICMSProprio.Enabled = False
        btnSAT_EmissaoPropria.Enabled = False
        btnSAT_EscrituracaoVsCadastro.Enabled = False
        btnNotasEmitidasSaidas.Enabled = False
        btnNFSaidasMateriaPrima.Enabled = False

        ' Imprimir is the only button set to enabled here, while Excel is made visible rather than
        ' enabled.
        btnImprimir.Enabled = True
        btnOpcoes.Enabled = False
        btnFiltros.Enabled = False
        btnExcel.Visible = True
    End Sub

    ''' <summary>
    ''' sender is typed as Object, so sender.Name is resolved late-bound at run time; renaming
    ''' either control makes its branch silently stop matching.
    ''' </summary>
    Private Sub optSATImportado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSATImportado.Click, optSATNaoImportado.Click
        ' LimpaGrid runs on every click, before any toggle, whichever option was clicked.
        LimpaGrid()

        ' Only the clicked option's Checked value is inverted; the other option is not touched
        ' here, so both can end up checked or both unchecked.
        If sender.Name = "optSATImportado" Then
            If optSATImportado.Checked Then
                optSATImportado.Checked = False
            Else
                optSATImportado.Checked = True
            End If
        ElseIf sender.Name = "optSATNaoImportado" Then
            If optSATNaoImportado.Checked Then
                optSATNaoImportado.Checked = False
            Else
                optSATNaoImportado.Checked = True
            End If
        End If
    End Sub
End Class
