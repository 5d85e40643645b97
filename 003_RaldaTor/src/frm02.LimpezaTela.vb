' Returns form frm02 to its blank default state and wires the enable state of one panel to the
' chkAtivo check box. LimpaTela clears every text box, deselects or preselects each combo box,
' resets the check and radio buttons and the form-level flags, and then refreshes the dependent
' controls. To do that it calls chkAtivo_CheckedChanged directly, rebuilds the cmbCodContribuicao
' list through Funcoes.CriaTabela_435, reloads the IE grid with CarregaGridIESubs and disables
' three action buttons. The delete button's handler only shows a notice, and
' chkAtivo_CheckedChanged runs both on user clicks and when LimpaTela calls it.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports System.Net.Mail
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the standard event signature but has no Handles clause, so it only runs where other
    ''' code calls it or attaches it. It uses e solely to pass it on to chkAtivo_CheckedChanged. The
    ''' steps run in order, and the later ones depend on controls reset earlier, so do not move the
    ''' helper calls at the end above the field resets.
    ''' </summary>
    Private Sub LimpaTela(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.txtIdentificacao.Text = ""
        Me.txtCodigoAcesso.Text = ""
        Me.txtNome.Text = ""
        Me.txtEndereco.Text = ""
        Me.txtBairro.Text = ""
        Me.txtNro.Text = ""
        Me.txtComplemento.Text = ""
        Me.txtIE.Text = ""
        Me.txtCNAE.Text = ""
        Me.lblCNAEDescricao.Text = ""
        Me.txtDataAberturaCNPJ.Text = ""
        Me.txtDataBaixaCNPJ.Text = ""

        Me.txtDt_Vencimento.Text = ""
        Me.txtCod_Receita.Text = ""

        ' A SelectedIndex of -1 leaves a combo with no item chosen, so each adjustment-code list
        ' starts empty rather than on its first entry.
        Me.cmbCodAjuste_11.SelectedIndex = -1
        Me.cmbCodAjuste_12.SelectedIndex = -1
        Me.cmbCodAjuste_13.SelectedIndex = -1
        Me.cmbCodAjuste_15.SelectedIndex = -1
        Me.cmbCodAjuste_16.SelectedIndex = -1
        Me.cmbCodAjuste_17.SelectedIndex = -1
        Me.cmbCodAjuste_18.SelectedIndex = -1
        Me.cmbCodAjuste_19.SelectedIndex = -1
        Me.cmbCodAjuste_20.SelectedIndex = -1
        Me.cmbCodAjuste_21.SelectedIndex = -1
        Me.cmbCodAjuste_22.SelectedIndex = -1
        Me.cmbCodAjuste_23.SelectedIndex = -1
        Me.cmbCodAjuste_24.SelectedIndex = -1
        Me.cmbCodAjuste_25.SelectedIndex = -1
        Me.cmbCodAjuste_26.SelectedIndex = -1
        Me.cmbCodAjuste_27.SelectedIndex = -1
        Me.cmbCodAjuste_28.SelectedIndex = -1
        Me.cmbCodAjuste_29.SelectedIndex = -1
        Me.cmbCodAjuste_30.SelectedIndex = -1
        Me.cmbCodAjuste_31.SelectedIndex = -1
        Me.cmbCodAjuste_32.SelectedIndex = -1
        Me.cmbCodAjuste_33.SelectedIndex = -1
        Me.cmbCodAjuste_34.SelectedIndex = -1
        Me.cmbCodAjuste_35.SelectedIndex = -1
        Me.cmbCodAjuste_36.SelectedIndex = -1
        Me.cmbCodAjuste_37.SelectedIndex = -1
        Me.cmbCodAjuste_38.SelectedIndex = -1
        Me.cmbCodAjuste_39.SelectedIndex = -1
        Me.cmbCodAjuste_40.SelectedIndex = -1

        Me.cmbCodAjuste_41.SelectedIndex = -1
        Me.cmbCodAjuste_42.SelectedIndex = -1
        Me.cmbCodAjuste_43.SelectedIndex = -1
        Me.cmbCodAjuste_44.SelectedIndex = -1
        Me.cmbCodAjuste_45.SelectedIndex = -1
        Me.cmbCodAjuste_46.SelectedIndex = -1
        Me.cmbCodAjuste_47.SelectedIndex = -1
        Me.cmbCodAjuste_48.SelectedIndex = -1
        Me.cmbCodAjuste_49.SelectedIndex = -1
        Me.cmbCodAjuste_50.SelectedIndex = -1
        Me.cmbCodAjuste_51.SelectedIndex = -1
        Me.cmbCodAjuste_52.SelectedIndex = -1
        Me.cmbCodAjuste_53.SelectedIndex = -1
        Me.cmbCodAjuste_54.SelectedIndex = -1

        Me.txtVL_PADRAO_DIVERGENCIA.Text = ""

        Me.ChkIncluirSTLivroFiscal.Checked = False

        Me.txtDeduzirICMSdePisConfins_VigenciaInicialSaidas.Text = ""
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalSaidas.Text = ""
        Me.cmbDeduzirICMSdePisConfinsNFESaidas.SelectedIndex = -1
        Me.cmbDeduzirICMSdePisConfinsSATNFC.SelectedIndex = -1
        Me.cmbDeduzirICMSdePisConfinsECF.SelectedIndex = -1
        Me.cmbDeduzirICMSdePisConfinsCTESaidas.SelectedIndex = -1
        Me.cmbDeduzirICMSdePisConfinsDevolucoesSaidas.SelectedIndex = -1

        Me.txtDeduzirICMSdePisConfins_VigenciaInicialEntradas.Text = ""
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalEntradas.Text = ""
        ' Both options of this pair are unchecked, which leaves neither the escriturado nor the
        ' XML source chosen until the user picks one.
        Me.RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.Checked = False
        Me.RDDeduzirICMSdePisConfinsNFEEntradasXML.Checked = False
        Me.cmbDeduzirICMSdePisConfinsNFEEntradas.SelectedIndex = -1
        Me.cmbDeduzirICMSdePisConfinsDevolucoesEntradas.SelectedIndex = -1

        Me.txtNUM_PROC.Text = ""
        Me.txtID_SEC_JUD.Text = ""
        Me.txtID_VARA.Text = ""
        Me.cmbR1010NatAcaoJudicial.SelectedIndex = -1
        Me.txtDESC_DEC_JUD.Text = ""
        Me.txtR1010VigenciaInicial.Text = ""
        Me.txtR1010VigenciaFinal.Text = ""

        Me.ChkDetalharR1011.Checked = False

        Me.cmbR1050_Ind_Nat_Ajuste_BC.SelectedIndex = -1
        Me.cmbR1050_Ind_Aprop_Ajuste.SelectedIndex = -1
        Me.txtR1050_Num_Recibo.Text = ""
        Me.txtR1050_Info_Complementar.Text = ""

        Me.chkLimparCOD_CTA.Checked = False
        Me.chkConsiderarComoMatrizFederal.Checked = False
        Me.chkGerarCadastroTipoItemDefault.Checked = False
        Me.chkSATComVisaoXML.Checked = False

        Me.chkDesconsideraRateio.Checked = False

        chkConsideraBaseComoReceita.Checked = False

        Me.chkGerarEstornoDevulucaoVendas.Checked = False

        Me.chkBasePisCofinsXML.Checked = False
        Me.chkBasePisCofinsXMLSaidas.Checked = False
        Me.chkIgnoraRegraImportacao.Checked = False

        Me.txtCOD_CTA.Text = ""

        Me.txtCpfResponsavel.Text = ""
        Me.txtNomeResponsavel.Text = ""
        Me.txtEMailResponsavel.Text = ""
        Me.txtCodigoUsuario.Text = ""
        Me.txtCodigoContribuinte.Text = ""
        Me.txtCodigoCidade.Text = ""
        Me.txtCidade.Text = ""
        ' Unlike the other combos, the state list is preselected from the UFCentralizador setting.
        ' FindStringExact returns -1 when no item matches exactly, so an unmatched setting simply
        ' leaves cmbUF with nothing selected.
        Me.cmbUF.SelectedIndex = cmbUF.FindStringExact(My.Settings.UFCentralizador)
        Me.txtCEP.Text = ""
        Me.txtTelefone.Text = ""
        txtContato.Text = ""



        Me.cmbNomeRegraConversaoICMS.SelectedIndex = -1
        Me.cmbNomeRegraConversaoIPI.SelectedIndex = -1
        Me.cmbNomeRegraConversaoPISCOFINS.SelectedIndex = -1
        Me.cmbRegraConversaoCadProdutos.SelectedIndex = -1
        Me.cmbRegraConversaoCadProdutosSaida.SelectedIndex = -1
        Me.chkAssumirZerosPLU.Checked = False
        Me.chkObrigatorioDigitarDataApuracao.Checked = False

        Me.cmbValidacaoManifestacao.SelectedIndex = -1
        Me.chkObrigatorioValidarDuplicata.Checked = False
        Me.chkBloqueiaSemGNRE.Checked = False
        Me.chkBloqueiaSemReferenciada.Checked = False
        Me.chkBloqueiaProdutorRural.Checked = False
        Me.chkObrigatorioProdutoValidacao.Checked = False
        Me.chkImportarAutomaticoNoErroValidacao.Checked = False

        Me.chkManifestacao.Checked = False

        Me.chkRegimeBenefEspICMS.Checked = False

        Me.chkIntervencaoCSTProduto.Checked = False
        Me.ChkRegraCestaBasicaRJ.Checked = False

        Me.chkGeraCreditoCombustivel.Checked = False
        Me.chkCentralizaValores.Checked = False
        Me.chkApuracaoCentralizada.Checked = False
        Me.chkProdInsConsICMS.Checked = False

        Me.ckbRelacionarProdutosNaoCadastrados.Checked = False
        Me.ckbImportarNotasBarradasProxDiaUtil.Checked = False

        Me.txtAliqPISDefault.Text = ""
        Me.txtAliqCOFINSDefault.Text = ""

        Me.txtUsuarioSefaz.Text = ""
        Me.txtSenhaSefaz.Text = ""
        ' Restores masking on the SEFAZ password box whatever its PasswordChar was before, so a
        ' reset form never shows the password in clear.
        Me.txtSenhaSefaz.PasswordChar = "*"c
        Me.cmbCategoriaUsuarioSefaz.SelectedIndex = -1
        Me.cmbRegimeTributario.SelectedIndex = -1
        ' Defaults to the third item instead of clearing the selection. The list must therefore
        ' hold at least three entries, or setting the index raises an ArgumentOutOfRangeException.
        Me.cmbOptanteSimplesNacional.SelectedIndex = 2

        Me.txtObs.Text = ""


        Me.txtEmail.Text = ""
        ' Clears the EmailAnterior field together with txtEmail so the two stay in step after a
        ' reset.
        Me.EmailAnterior = ""
        Me.chkBlocoP.Checked = False

        Me.txtCOD_ATIV_ECON.Text = ""
        Me.txtCodigoGenericoNFServico.Text = ""
        Me.txtCodigoGenericoNFServicoContratado.Text = ""
        Me.txtCodigoGenericoCTEOS.Text = ""

        Me.chkIgnorarSPEDSefaz.Checked = False
        chkIgnoraLmc.Checked = False
        chkConsiderarIPInoPISCOFINS.Checked = False
        chkLiminarEnergia.Checked = False
        chkflagGeraNCM_Branco_TipoItemUsoConsumo.Checked = False
        chkIntervencaoFatorConversaoXML.Checked = False
        chkIntervencaoCFOPTipoItem.Checked = False
        chkIntervencaoCFOPTipoItemSaida.Checked = False
        chkIntervencaoValorContabilDiferente.Checked = False
        ckbIntervencaoAtividadeEmBranco.Checked = False
        ckbIntervencaoIEParticipanteDivergeIEXML.Checked = False
        ckbIntervencaoTamanhoIEParticipanteDivergenteUF.Checked = False
        chkAssumir70_PisCofins_ProdutorRural.Checked = False
        chkAssumirCNPJPLU.Checked = False
        chkNaoAplicarMateriaPrima0002.Checked = False
        chkRelacionarProdutoPeloEAN.Checked = False
        chkIntervensaoEmissaoPropriaICMS.Checked = False
        chkIntervensaoEmissaoPropriaPISCOFINS.Checked = False

        Me.chkRegimeEspecialICMS.Checked = False
        Me.chkRegimeEspecialICMSDePara.Checked = False
        Me.chkRegimeEspecialICMS2.Checked = False
        Me.txtDataRegimeEspecialICMS2.Text = ""
        Me.chkCreditoOutorgado.Checked = False
        Me.txtVigenciaInicialCreditoOutorgado.Text = ""
        Me.txtVigenciaFinalCreditoOutorgado.Text = ""
        Me.chkLimiteCredito.Checked = False
        Me.txtVigenciaInicialLimiteCredito.Text = ""
        Me.txtVigenciaFinalLimiteCredito.Text = ""
        Me.chkIncluirIPISTLivroFiscalRJ.Checked = False
        ' One of the few boxes whose default is checked, so a new entry starts with this option
        ' on.
        Me.chkAjusteUnidC220.Checked = True
        Me.chkRevalidarNotasJaImportadasTSPED.Checked = False
        Me.chkIgnorarZerosEsquerdaCodigoProduto.Checked = False

        ' The record starts active. The four form-level flags below are also reset here, to False,
        ' alongside the file-type check boxes.
        Me.chkAtivo.Checked = True
        Me.chkECF.Checked = False
        Me.chkNFVC.Checked = False
        Me.chkNF1.Checked = False
        Me.chkNFE.Checked = False
        Me.chkBAK.Checked = False
        INTE = False
        GCD = False
        TSPED = False
        SPK = False


        Me.chkNotificacao.Checked = False
        ' The handler is called explicitly because CheckedChanged fires only when the value
        ' actually changes. If chkAtivo was already checked, setting it to True above raises no
        ' event, and panArquivo could keep a stale Enabled state. For example, if it was True
        ' before, no event fires, but this call still enables the panel.
        chkAtivo_CheckedChanged(chkAtivo, e)

        ' The ECF storage type is forced to its first item and locked, so it cannot be edited
        ' after a reset.
        Me.cmbTipoArmazenagemECF.SelectedIndex = 0
        Me.cmbTipoArmazenagemECF.Enabled = False

        Me.txtCodigoServicoISS.Text = ""
        Me.txtInscricaoMunicipal.Text = ""
        Me.txtSerieRPS.Text = ""
        Me.txtCFOPIsentasTrib.Text = ""
        Me.txtCFOPSubs.Text = ""

        Me.txtLimiteDiasManifestValidEstadual.Text = ""
        Me.txtLimiteDiasManifestValidInterEstadual.Text = ""

        Me.txtDiasManifestNRealizadaEstadual.Text = ""
        Me.txtDiasManifestNRealizadaInterEstadual.Text = ""

        txtGrupoEconomico.Text = ""
        Me.txtCaixaEntradaBaseRelacionaProduto.Text = ""
        Me.txtCaixaEntradaBaseRelacionaProdutoOld.Text = ""

        Me.txtCertificadoSubject.Text = ""
        Me.txtCertificadoSerial.Text = ""

        Me.txtSuframa.Text = ""
        ' cmbPerfil, cmbCLAS_ESTAB_IND, cmbIndAproCred and cmbNatRendPadraoR4080 default to index
        ' 0 rather than -1. Each of them must contain at least one item when this runs.
        Me.cmbPerfil.SelectedIndex = 0
        Me.cmbIndAtiv.SelectedIndex = -1
        Me.cmbCLAS_ESTAB_IND.SelectedIndex = 0
        Me.cmbIndAtivSPEDFederal.SelectedIndex = -1
        Me.cmbPresuncaoIRPJComercio.SelectedIndex = -1
        Me.cmbPresuncaoIRPJServico.SelectedIndex = -1
        Me.cmbPresuncaoCSLL.SelectedIndex = -1
        Me.cmbAnexo.SelectedIndex = -1
        Me.ckbSeparaDAS.Checked = False
        ' The DAS separation box and the Simples Nacional CNPJ field start both cleared and
        ' disabled.
        Me.ckbSeparaDAS.Enabled = False
        Me.ckbFatorR.Checked = False
        Me.txtCNPJSimplesNacional.Enabled = False
        Me.txtCNPJSimplesNacional.Text = ""
        Me.txtCPFResponsavelSimplesNacional.Text = ""
        Me.txtCodigoAcessoSimplesNacional.Text = ""

        Me.cmbCodIncTrib.SelectedIndex = -1
        Me.cmbIndAproCred.SelectedIndex = 0
        Me.cmbCodTipoCont.SelectedIndex = -1
        ' Rebuilds cmbCodContribuicao from the first character of cmbRegimeTributario's current
        ' text, via Mid(text, 1, 1). The regime combo was already deselected earlier in this
        ' method, so this list reflects the reset regime and not the previous record's. Keep this
        ' call after that reset.
        Funcoes.CriaTabela_435(Me.cmbCodContribuicao, False, Mid(Me.cmbRegimeTributario.Text, 1, 1))
        Me.cmbNatRendPadraoR4080.SelectedIndex = 0

        Me.cmbDefaulUsoNFEntrada.SelectedIndex = -1
        Me.txtCNPJInterventor.Text = ""
        Me.txtNomeInterventor.Text = ""
        Me.txtIEInterventor.Text = ""
        Me.txtIMInterventor.Text = ""
        Me.txtEnderecoInterventor.Text = ""
        Me.txtUFInterventor.Text = ""
        Me.txtChaveConsultaSATSefaz.Text = ""

        Me.txtCodRecM205_08.Text = ""
        Me.txtCodRecM205_12.Text = ""
        Me.txtCodRecM605_08.Text = ""
        Me.txtCodRecM605_12.Text = ""

        Me.txtCIAPCentroCusto.Text = ""
        Me.txtCIAPDescricaoCusto.Text = ""

        Me.txtLaudoGas55_CodigoProduto.Text = ""
        Me.txtLaudoGas55_ReducaoICMS.Text = ""
        Me.txtLaudoGas66_CodigoProduto.Text = ""
        Me.txtLaudoGas66_ReducaoICMS.Text = ""
        ' Checking this option also clears any sibling radio buttons that share its container and
        ' auto-check, so block G starts on the "does not calculate" choice.
        Me.rdbBlocoGNaoCalcula.Checked = True

        Me.txtVigenciaCIAPDe.Text = ""
        Me.txtVigenciaCIAPAte.Text = ""

        ' Cleared only after cmbRegimeTributario has been deselected and the contribution list
        ' rebuilt. Whatever those steps trigger, the flag therefore ends as False once the reset
        ' is done.
        RegimeTributarioAlterado = False

        ' The IE grid is reloaded after all the fields are blank, so it is refreshed against the
        ' reset state of the form.
        CarregaGridIESubs()

        ' The delete, associate and update-options buttons stay disabled after a reset until other
        ' code enables them again.
        btnExcluir.Enabled = False
        btnAssociar.Enabled = False
        btnAtualizarOpcoes.Enabled = False


    End Sub
    ''' <summary>
    ''' Only shows an informational "not available" message and performs no deletion. The button is
    ''' also disabled by LimpaTela.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        MsgBox("Função Não Disponível", MsgBoxStyle.Information, "MENSAGEM")
    End Sub

    ''' <summary>
    ''' Mirrors chkAtivo onto panArquivo: the panel and all its child controls are usable only while
    ''' the box is checked. It runs on user clicks, and LimpaTela also calls it directly so the
    ''' panel matches the reset value even when no change event fired.
    ''' </summary>
    Private Sub chkAtivo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAtivo.CheckedChanged

        If chkAtivo.Checked = True Then
            Me.panArquivo.Enabled = True
        Else
            Me.panArquivo.Enabled = False
        End If
    End Sub

End Class
