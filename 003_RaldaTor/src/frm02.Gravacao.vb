' Saves the company record edited on frm02, either inserting a new one or altering an existing
' one, when the save button is clicked. The handler first runs its guards in order: no grid cell
' still being edited, options already applied, Consistencias passes, and the user confirms. It
' then copies the form's controls into a new TORROREXFuncoes.CaixaEntrada and passes it to
' IncluirRegistro or AlterarRegistro. Whether it inserts or alters depends only on whether
' txtIdentificacao is enabled. A successful save appends to confirmation lists kept outside this
' handler. Every attempt that reaches the save then writes a daily operation log and reloads the
' form through btnRefresh_Click.
Imports TORROREXFuncoes.CaixaEntrada
Imports System.Data.SqlClient

Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        ' A cell still in edit mode has not committed its value to the grid, and DataGridView2 is
        ' later handed whole to AlterarRegistro. Stopping here means a half-typed state substitute
        ' IE is never left out of the save.
        If DataGridView2.IsCurrentCellInEditMode Then
            MsgBox("Conclua a Digitação das Inscrições Estaduais Substituto Tributário.", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        Dim TipoAcao As String = ""
        ' The log file name and log text are only filled at the end, after the include or alter
        ' call has run.
        Dim strNomeLog As String = ""
        Dim TextoLogOperacao As String = ""
        ' An editable identification field marks a new record ("I"); a locked one marks an
        ' existing record ("A"). This one code is passed to Consistencias and later chooses
        ' between IncluirRegistro and AlterarRegistro.
        If txtIdentificacao.Enabled = True Then
            TipoAcao = "I"
        Else
            TipoAcao = "A"
            ' While this button is enabled, the ECF, NF1, NFVC, NFE, ZALSALIX and SPED indicators have
            ' not been applied, so saving is blocked until the user clicks it.
            If btnAtualizarOpcoes.Enabled = True Then
                MsgBox("Clique Primeiro no Botão 'Atualizar Opções' Para os Indicadores ECF, NF1, NFVC, NFE, ZALSALIX e SPED", vbCritical, "MENSAGEM")
                Exit Sub
            End If
        End If

        ' Validation runs before the confirmation prompt and before any CaixaEntrada is built, so
        ' a failed check leaves nothing half-assigned.
        If Not Consistencias(TipoAcao) Then Exit Sub

        If MsgBox("Deseja Salvar o Registro?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        ' A fresh instance is created on every save and receives both connection strings from the
        ' settings. Any property not assigned below keeps whatever value CaixaEntrada starts with.
        Dim CX As TORROREXFuncoes.CaixaEntrada = New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)

        CX.Identificacao = txtIdentificacao.Text
        CX.CodigoAcesso = txtCodigoAcesso.Text
        CX.Nome = txtNome.Text
        CX.Endereco = txtEndereco.Text
        CX.Bairro = txtBairro.Text
        CX.Nro = txtNro.Text
        CX.Complemento = txtComplemento.Text
        CX.IE = txtIE.Text
        CX.CNAE = txtCNAE.Text
        CX.DataAberturaCNPJ = txtDataAberturaCNPJ.Text
        ' The slashes are stripped before the emptiness test, so an untouched date mask counts as
        ' no date. For example, "  /  /" becomes "    ", which trims to length 0 and stores "". A
        ' typed date such as "15/03/2020" is stored exactly as shown.
        CX.DataBaixaCNPJ = IIf(txtDataBaixaCNPJ.Text.Replace("/", "").Trim.Length > 0, txtDataBaixaCNPJ.Text, "")
        CX.Dt_vencimento = txtDt_Vencimento.Text.Trim
        CX.Cod_Receita = txtCod_Receita.Text.Trim
        ' Each adjustment code is stored from SelectedValue, the value bound to the chosen item
        ' rather than its displayed text. When the combo's visible text is blank, an empty string
        ' is stored instead of whatever SelectedValue still holds.
        If cmbCodAjuste_11.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_11 = cmbCodAjuste_11.SelectedValue Else CX.COD_AJ_APUR_11 = ""
        If cmbCodAjuste_12.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_12 = cmbCodAjuste_12.SelectedValue Else CX.COD_AJ_APUR_12 = ""
        If cmbCodAjuste_13.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_13 = cmbCodAjuste_13.SelectedValue Else CX.COD_AJ_APUR_13 = ""
        If cmbCodAjuste_15.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_15 = cmbCodAjuste_15.SelectedValue Else CX.COD_AJ_APUR_15 = ""
        If cmbCodAjuste_16.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_16 = cmbCodAjuste_16.SelectedValue Else CX.COD_AJ_APUR_16 = ""
        If cmbCodAjuste_17.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_17 = cmbCodAjuste_17.SelectedValue Else CX.COD_AJ_APUR_17 = ""
        If cmbCodAjuste_18.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_18 = cmbCodAjuste_18.SelectedValue Else CX.COD_AJ_APUR_18 = ""
        If cmbCodAjuste_19.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_19 = cmbCodAjuste_19.SelectedValue Else CX.COD_AJ_APUR_19 = ""
        If cmbCodAjuste_20.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_20 = cmbCodAjuste_20.SelectedValue Else CX.COD_AJ_APUR_20 = ""
        If cmbCodAjuste_21.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_21 = cmbCodAjuste_21.SelectedValue Else CX.COD_AJ_APUR_21 = ""
        If cmbCodAjuste_22.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_22 = cmbCodAjuste_22.SelectedValue Else CX.COD_AJ_APUR_22 = ""
        If cmbCodAjuste_23.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_23 = cmbCodAjuste_23.SelectedValue Else CX.COD_AJ_APUR_23 = ""
        If cmbCodAjuste_24.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_24 = cmbCodAjuste_24.SelectedValue Else CX.COD_AJ_APUR_24 = ""
        If cmbCodAjuste_25.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_25 = cmbCodAjuste_25.SelectedValue Else CX.COD_AJ_APUR_25 = ""
        If cmbCodAjuste_26.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_26 = cmbCodAjuste_26.SelectedValue Else CX.COD_AJ_APUR_26 = ""
        If cmbCodAjuste_27.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_27 = cmbCodAjuste_27.SelectedValue Else CX.COD_AJ_APUR_27 = ""
        If cmbCodAjuste_28.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_28 = cmbCodAjuste_28.SelectedValue Else CX.COD_AJ_APUR_28 = ""
        If cmbCodAjuste_29.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_29 = cmbCodAjuste_29.SelectedValue Else CX.COD_AJ_APUR_29 = ""
        If cmbCodAjuste_30.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_30 = cmbCodAjuste_30.SelectedValue Else CX.COD_AJ_APUR_30 = ""
        If cmbCodAjuste_31.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_31 = cmbCodAjuste_31.SelectedValue Else CX.COD_AJ_APUR_31 = ""
        If cmbCodAjuste_32.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_32 = cmbCodAjuste_32.SelectedValue Else CX.COD_AJ_APUR_32 = ""
        If cmbCodAjuste_33.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_33 = cmbCodAjuste_33.SelectedValue Else CX.COD_AJ_APUR_33 = ""
        If cmbCodAjuste_34.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_34 = cmbCodAjuste_34.SelectedValue Else CX.COD_AJ_APUR_34 = ""
        If cmbCodAjuste_35.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_35 = cmbCodAjuste_35.SelectedValue Else CX.COD_AJ_APUR_35 = ""
        If cmbCodAjuste_36.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_36 = cmbCodAjuste_36.SelectedValue Else CX.COD_AJ_APUR_36 = ""
        If cmbCodAjuste_37.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_37 = cmbCodAjuste_37.SelectedValue Else CX.COD_AJ_APUR_37 = ""
        If cmbCodAjuste_38.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_38 = cmbCodAjuste_38.SelectedValue Else CX.COD_AJ_APUR_38 = ""
        If cmbCodAjuste_39.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_39 = cmbCodAjuste_39.SelectedValue Else CX.COD_AJ_APUR_39 = ""
        If cmbCodAjuste_40.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_40 = cmbCodAjuste_40.SelectedValue Else CX.COD_AJ_APUR_40 = ""
        If cmbCodAjuste_41.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_41 = cmbCodAjuste_41.SelectedValue Else CX.COD_AJ_APUR_41 = ""
        If cmbCodAjuste_42.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_42 = cmbCodAjuste_42.SelectedValue Else CX.COD_AJ_APUR_42 = ""
        If cmbCodAjuste_43.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_43 = cmbCodAjuste_43.SelectedValue Else CX.COD_AJ_APUR_43 = ""
        If cmbCodAjuste_44.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_44 = cmbCodAjuste_44.SelectedValue Else CX.COD_AJ_APUR_44 = ""
        If cmbCodAjuste_45.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_45 = cmbCodAjuste_45.SelectedValue Else CX.COD_AJ_APUR_45 = ""
        If cmbCodAjuste_46.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_46 = cmbCodAjuste_46.SelectedValue Else CX.COD_AJ_APUR_46 = ""
        If cmbCodAjuste_47.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_47 = cmbCodAjuste_47.SelectedValue Else CX.COD_AJ_APUR_47 = ""
        If cmbCodAjuste_48.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_48 = cmbCodAjuste_48.SelectedValue Else CX.COD_AJ_APUR_48 = ""
        If cmbCodAjuste_49.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_49 = cmbCodAjuste_49.SelectedValue Else CX.COD_AJ_APUR_49 = ""
        If cmbCodAjuste_50.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_50 = cmbCodAjuste_50.SelectedValue Else CX.COD_AJ_APUR_50 = ""
        CX.VL_PADRAO_DIVERGENCIA = txtVL_PADRAO_DIVERGENCIA.Text.Trim
        ' Some flags are passed as "S"/"N" strings built with IIf, while others, such as
        ' FlagCod9999, are passed as the Boolean Checked value directly. A new flag must follow
        ' the type of its CaixaEntrada property.
        CX.IncluirSTLivroFiscal = IIf(ChkIncluirSTLivroFiscal.Checked, "S", "N")
        CX.LimparCod_CTA = IIf(chkLimparCOD_CTA.Checked, "S", "N")
        CX.LimparCod_CTA = IIf(chkLimparCOD_CTA.Checked, "S", "N")
        CX.ConsiderarComoMatrizFederal = IIf(chkConsiderarComoMatrizFederal.Checked, "S", "N")
        CX.GerarCadastroTipoItemDefault = IIf(chkGerarCadastroTipoItemDefault.Checked, "S", "N")
        CX.SATComVisaoXML = IIf(chkSATComVisaoXML.Checked, "S", "N")
        CX.DesconsideraRateio = IIf(chkDesconsideraRateio.Checked, "S", "N")
        CX.ConsideraBaseComoReceita = IIf(chkConsideraBaseComoReceita.Checked, "S", "N")
        CX.GerarEstornoDevulucaoVendas = IIf(chkGerarEstornoDevulucaoVendas.Checked, "S", "N")
        CX.IgnoraRegraImportacao = IIf(chkIgnoraRegraImportacao.Checked, "S", "N")
        CX.BasePisCofinsXML = IIf(chkBasePisCofinsXML.Checked, "S", "N")
        CX.COD_CTA = txtCOD_CTA.Text.ToString.Trim
        ' The same txtEmail value is assigned to both EMailResponsavel and, further down, Email.
        CX.CpfResponsavel = txtCpfResponsavel.Text
        CX.NomeResponsavel = txtNomeResponsavel.Text
        CX.EMailResponsavel = txtEmail.Text
        CX.CodigoUsuario = txtCodigoUsuario.Text
        CX.CodigoContribuinte = txtCodigoContribuinte.Text
        CX.CodRecM205_08 = txtCodRecM205_08.Text.Trim
        CX.CodRecM205_12 = txtCodRecM205_12.Text.Trim
        CX.CodRecM605_08 = txtCodRecM605_08.Text.Trim
        CX.CodRecM605_12 = txtCodRecM605_12.Text.Trim
        CX.Cidade = txtCidade.Text
        CX.CodigoCidade = txtCodigoCidade.Text
        CX.UF = cmbUF.Text
        CX.CEP = txtCEP.Text
        CX.Telefone = txtTelefone.Text
        CX.Contato = txtContato.Text
        CX.NomeRegraConversaoICMS = cmbNomeRegraConversaoICMS.Text.Trim
        ' The IPI conversion rule is stored only while its combo is enabled. Otherwise it is
        ' cleared, even if the combo still shows a rule.
        If cmbNomeRegraConversaoIPI.Enabled Then CX.NomeRegraConversaoIPI = cmbNomeRegraConversaoIPI.Text.Trim Else CX.NomeRegraConversaoIPI = ""
        CX.NomeRegraConversaoPISCOFINS = cmbNomeRegraConversaoPISCOFINS.Text.Trim
        CX.RegraConversaoCadProdutos = cmbRegraConversaoCadProdutos.SelectedValue
        CX.RegraConversaoCadProdutosSaida = cmbRegraConversaoCadProdutosSaida.SelectedValue
        CX.AssumirZerosPLU = IIf(chkAssumirZerosPLU.Checked, "S", "N")
        CX.FlagCod9999 = chkFlagCod9999.Checked
        CX.ObrigatorioProdutoValidacao = chkObrigatorioProdutoValidacao.Checked
        CX.ImportarAutomaticoNoErroValidacao = chkImportarAutomaticoNoErroValidacao.Checked
        CX.Manifestacao = chkManifestacao.Checked
        CX.RelacionarProdutosNaoCadastrados = IIf(ckbRelacionarProdutosNaoCadastrados.Checked, "S", "N")
        CX.ImportarNotasBarradasProxDiaUtil = IIf(ckbImportarNotasBarradasProxDiaUtil.Checked, "S", "N")
        CX.RegimeBenefEspICMS = chkRegimeBenefEspICMS.Checked
        CX.IntervencaoCSTProduto = chkIntervencaoCSTProduto.Checked
        CX.RegraCestaBasicaRJ = ChkRegraCestaBasicaRJ.Checked
        CX.GeraCreditoCombustivel = chkGeraCreditoCombustivel.Checked
        CX.CentralizaValores = chkCentralizaValores.Checked
        CX.ApuracaoCentralizada = chkApuracaoCentralizada.Checked
        CX.ProdutoInsumoConsumoCreditoICMS = IIf(chkProdInsConsICMS.Checked, "S", "N")
        CX.ObrigatorioDigitarDataApuracao = chkObrigatorioDigitarDataApuracao.Checked
        ' Only the first character of the displayed text is stored. Mid returns "" when the text
        ' is empty, so an unselected combo stores an empty code.
        CX.VinculaManifestacaoValidacao = Mid(cmbValidacaoManifestacao.Text, 1, 1)
        CX.ObrigatorioValidarDuplicata = chkObrigatorioValidarDuplicata.Checked
        CX.BloqueiaSemReferenciada = chkBloqueiaSemReferenciada.Checked
        CX.BloqueiaSemGNRE = chkBloqueiaSemGNRE.Checked
        CX.BloqueiaProdutorRural = chkBloqueiaProdutorRural.Checked
        CX.AliqPISDefault = txtAliqPISDefault.Text.Trim
        CX.AliqCOFINSDefault = txtAliqCOFINSDefault.Text.Trim
        CX.UsuarioSefaz = txtUsuarioSefaz.Text
        CX.SenhaSefaz = txtSenhaSefaz.Text
        ' A SelectedIndex of -1 means nothing is chosen, and then an empty category is stored
        ' instead of reading SelectedValue.
        If cmbCategoriaUsuarioSefaz.SelectedIndex = -1 Then CX.CategoriaUsuarioSefaz = "" Else CX.CategoriaUsuarioSefaz = cmbCategoriaUsuarioSefaz.SelectedValue
        CX.Obs = txtObs.Text
        CX.Email = txtEmail.Text
        CX.TipoArmazenagemECF = cmbTipoArmazenagemECF.SelectedValue
        CX.BlocoP = chkBlocoP.Checked
        CX.COD_ATIV_ECON = txtCOD_ATIV_ECON.Text.Trim
        CX.CodigoGenericoNFServico = txtCodigoGenericoNFServico.Text.Trim
        CX.CodigoGenericoNFServicoContratado = txtCodigoGenericoNFServicoContratado.Text.Trim
        CX.CodigoGenericoCTEOS = txtCodigoGenericoCTEOS.Text.Trim
        CX.IgnorarSPEDSefaz = chkIgnorarSPEDSefaz.Checked
        CX.IgnoraLMC = chkIgnoraLmc.Checked
        CX.ConsiderarIPInoPISCOFINS = chkConsiderarIPInoPISCOFINS.Checked
        CX.LiminarEnergia = chkLiminarEnergia.Checked
        CX.flagGeraNCM_Branco_TipoItemUsoConsumo = chkflagGeraNCM_Branco_TipoItemUsoConsumo.Checked
        CX.IntervencaoFatorConversaoXML = chkIntervencaoFatorConversaoXML.Checked
        CX.IntervencaoCFOPTipoItem = chkIntervencaoCFOPTipoItem.Checked
        CX.IntervencaoCFOPTipoItemSaida = chkIntervencaoCFOPTipoItemSaida.Checked
        CX.IntervencaoValorContabilDiferente = chkIntervencaoValorContabilDiferente.Checked
        CX.IntervencaoAtividadeEmBranco = ckbIntervencaoAtividadeEmBranco.Checked
        CX.IntervencaoIEParticipanteDivergeIEXML = ckbIntervencaoIEParticipanteDivergeIEXML.Checked
        CX.IntervencaoTamanhoIEParticipanteDivergenteUF = ckbIntervencaoTamanhoIEParticipanteDivergenteUF.Checked
        CX.Assumir70_PisCofins_ProdutorRural = chkAssumir70_PisCofins_ProdutorRural.Checked
        CX.AssumirCNPJPLU = chkAssumirCNPJPLU.Checked
        CX.NaoAplicarMateriaPrima0002 = chkNaoAplicarMateriaPrima0002.Checked
        CX.RelacionarProdutoPeloEAN = chkRelacionarProdutoPeloEAN.Checked
        CX.IntervensaoEmissaoPropriaICMS = chkIntervensaoEmissaoPropriaICMS.Checked
        CX.IntervensaoEmissaoPropriaPISCOFINS = chkIntervensaoEmissaoPropriaPISCOFINS.Checked
        CX.RegimeEspecialICMS = chkRegimeEspecialICMS.Checked
        CX.RegimeEspecialICMSDePara = chkRegimeEspecialICMSDePara.Checked
        CX.RegimeEspecialICMS2 = chkRegimeEspecialICMS2.Checked
        CX.DataRegimeEspecialICMS2 = txtDataRegimeEspecialICMS2.Text
        CX.CreditoOutorgado = chkCreditoOutorgado.Checked
        ' The initial-date box showing only its separators "  /  /" counts as no validity period.
        ' In that case both the initial and final dates are stored empty, even if a final date was
        ' typed.
        If txtVigenciaInicialCreditoOutorgado.Text = "  /  /" Then
            CX.VigenciaInicialCreditoOutorgado = ""
            CX.VigenciaFinalCreditoOutorgado = ""
        Else
            CX.VigenciaInicialCreditoOutorgado = txtVigenciaInicialCreditoOutorgado.Text
            CX.VigenciaFinalCreditoOutorgado = txtVigenciaFinalCreditoOutorgado.Text
        End If
        CX.LimiteCredito = chkLimiteCredito.Checked
        CX.VigenciaInicialLimiteCredito = txtVigenciaInicialLimiteCredito.Text
        CX.VigenciaFinalLimiteCredito = txtVigenciaFinalLimiteCredito.Text
        CX.Ativo = chkAtivo.Checked
        CX.ECF = chkECF.Checked
        CX.NFVC = chkNFVC.Checked
        CX.NF1 = chkNF1.Checked
        CX.NFE = chkNFE.Checked
        CX.BAK = chkBAK.Checked
        CX.TORROREXWeb = chkTORROREXWeb.Checked
        CX.Notificacao = chkNotificacao.Checked
        CX.CodigoServicoISS = txtCodigoServicoISS.Text.Trim
        CX.InscricaoMunicipal = txtInscricaoMunicipal.Text.Trim
        CX.SerieRPS = txtSerieRPS.Text.Trim
        CX.CFOPIsentasTrib = txtCFOPIsentasTrib.Text
        CX.CFOPSubs = txtCFOPSubs.Text
        CX.LimiteDiasManifestValidEstadual = txtLimiteDiasManifestValidEstadual.Text
        CX.LimiteDiasManifestValidInterEstadual = txtLimiteDiasManifestValidInterEstadual.Text
        CX.DiasManifestNRealizadaEstadual = txtDiasManifestNRealizadaEstadual.Text
        CX.DiasManifestNRealizadaInterEstadual = txtDiasManifestNRealizadaInterEstadual.Text
        CX.GrupoEconomico = txtGrupoEconomico.Text
        CX.CaixaEntradaBaseRelacionaProduto = txtCaixaEntradaBaseRelacionaProduto.Text
        ' Commas are removed from the certificate subject. For example, "CN=A, O=B" is stored as
        ' "CN=A O=B".
        CX.CertificadoSubject = txtCertificadoSubject.Text.Trim.Replace(",", "")
        CX.CertificadoSerial = txtCertificadoSerial.Text.Trim
        CX.Suframa = txtSuframa.Text.Trim
        CX.Perfil = cmbPerfil.SelectedValue
        CX.IndAtiv = cmbIndAtiv.SelectedValue
        CX.CLAS_ESTAB_IND = cmbCLAS_ESTAB_IND.SelectedValue
        CX.IndAtivSPEDFederal = cmbIndAtivSPEDFederal.SelectedValue
        CX.PresuncaoIRPJComercio = cmbPresuncaoIRPJComercio.Text
        CX.PresuncaoIRPJServico = cmbPresuncaoIRPJServico.Text
        CX.PresuncaoCSLL = cmbPresuncaoCSLL.Text
        ' Only the annex texts III to VI map to a code, as "3" to "6". Any other text assigns
        ' nothing here.
        If cmbAnexo.Text = "III" Then CX.IndAtivAnexo = "3"
        If cmbAnexo.Text = "IV" Then CX.IndAtivAnexo = "4"
        If cmbAnexo.Text = "V" Then CX.IndAtivAnexo = "5"
        If cmbAnexo.Text = "VI" Then CX.IndAtivAnexo = "6"
        CX.SeparaDAS = ckbSeparaDAS.Checked
        CX.FatorR = ckbFatorR.Checked
        CX.CPFResponsavelSimplesNacional = txtCPFResponsavelSimplesNacional.Text.Trim
        CX.CodigoAcessoSimplesNacional = txtCodigoAcessoSimplesNacional.Text.Trim
        CX.CodIncTrib = cmbCodIncTrib.SelectedValue
        CX.IndAproCred = cmbIndAproCred.SelectedValue
        CX.CodTipoCont = cmbCodTipoCont.SelectedValue
        ' The contribution code is the first two characters of the displayed text. For example,
        ' text starting "01" stores "01".
        CX.CodContribuicao = Mid(cmbCodContribuicao.Text, 1, 2)
        CX.DefaulUsoNFEntrada = cmbDefaulUsoNFEntrada.SelectedValue
        ' This check runs after the object is filled but before anything is written. Exiting here
        ' discards CX, so no partial record reaches the database.
        If grtpNomeRegraConversao.Visible Then
            If cmbDefaulUsoNFEntrada.Text.Trim.Length = 0 Then
                MsgBox("Obrigatório Informar a Aplicação Default dos Produtos na Entrada", vbExclamation, "MENSAGEM")
                Exit Sub
            End If
        End If
        CX.OptanteSimplesNacional = cmbOptanteSimplesNacional.SelectedValue
        CX.RegimeTributario = cmbRegimeTributario.SelectedValue
        CX.CNPJInterventor = txtCNPJInterventor.Text
        CX.NomeInterventor = txtNomeInterventor.Text
        CX.IEInterventor = txtIEInterventor.Text
        CX.IMInterventor = txtIMInterventor.Text
        CX.EnderecoInterventor = txtEnderecoInterventor.Text
        CX.UFInterventor = txtUFInterventor.Text
        CX.ChaveConsultaSATSefaz = txtChaveConsultaSATSefaz.Text
        ' Both inventory options keep only the first character of their displayed text, as in the
        ' manifest-validation combo above.
        CX.FlagAjustePerdaMesPosterior = Mid(cmbCacularAjusteInventario.Text, 1, 1)
        CX.PermiteCalculoInventario = Mid(cmbPermiteCalculoInventario.Text, 1, 1)
        CX.CContabilInventario = txtCContabilInventario.Text.Trim
        ' These lines reassign the credit-granted and credit-limit fields from the same controls
        ' and the same empty-mask test as the block above. The values sent are therefore the same
        ' either way.
        CX.CreditoOutorgado = chkCreditoOutorgado.Checked
        CX.VigenciaInicialCreditoOutorgado = IIf(txtVigenciaInicialCreditoOutorgado.Text = "  /  /", "", txtVigenciaInicialCreditoOutorgado.Text)
        CX.VigenciaFinalCreditoOutorgado = IIf(txtVigenciaInicialCreditoOutorgado.Text = "  /  /", "", txtVigenciaFinalCreditoOutorgado.Text)
        CX.LimiteCredito = chkLimiteCredito.Checked
        CX.VigenciaInicialLimiteCredito = txtVigenciaInicialLimiteCredito.Text
        CX.VigenciaFinalLimiteCredito = txtVigenciaFinalLimiteCredito.Text
        CX.IncluirIPISTLivroFiscalRJ = IIf(chkIncluirIPISTLivroFiscalRJ.Checked, "S", "N")
        CX.AjusteUnidC220 = IIf(chkAjusteUnidC220.Checked, "S", "N")
        CX.RevalidarNotasJaImportadasTSPED = IIf(chkRevalidarNotasJaImportadasTSPED.Checked, "S", "N")
        CX.IgnorarZerosEsquerdaCodigoProduto = IIf(chkIgnorarZerosEsquerdaCodigoProduto.Checked, "S", "N")
        CX.CIAPCentroCusto = txtCIAPCentroCusto.Text
        CX.CIAPDescricaoCusto = txtCIAPDescricaoCusto.Text
        CX.LaudoGas55_CodigoProduto = txtLaudoGas55_CodigoProduto.Text
        CX.LaudoGas55_ReducaoICMS = txtLaudoGas55_ReducaoICMS.Text
        CX.LaudoGas66_CodigoProduto = txtLaudoGas66_CodigoProduto.Text
        CX.LaudoGas66_ReducaoICMS = txtLaudoGas66_ReducaoICMS.Text
        If cmbCodAjuste_51.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_51 = cmbCodAjuste_51.SelectedValue Else CX.COD_AJ_APUR_51 = ""
        If cmbCodAjuste_52.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_52 = cmbCodAjuste_52.SelectedValue Else CX.COD_AJ_APUR_52 = ""
        If cmbCodAjuste_53.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_53 = cmbCodAjuste_53.SelectedValue Else CX.COD_AJ_APUR_53 = ""
        If cmbCodAjuste_54.Text.Trim.Length <> 0 Then CX.COD_AJ_APUR_54 = cmbCodAjuste_54.SelectedValue Else CX.COD_AJ_APUR_54 = ""
        ' The R-1050 indicators take the first two characters of the selected item. They are
        ' assigned only when the combo shows text; otherwise the property is not assigned at all.
        If cmbR1050_Ind_Nat_Ajuste_BC.Text.Length > 0 Then CX.R1050_IND_AJ_BC = Mid(cmbR1050_Ind_Nat_Ajuste_BC.SelectedItem.ToString, 1, 2)
        If cmbR1050_Ind_Aprop_Ajuste.Text.Length > 0 Then CX.R1050_IND_APROP = Mid(cmbR1050_Ind_Aprop_Ajuste.SelectedItem.ToString, 1, 2)
        CX.R1050_NUM_REC = txtR1050_Num_Recibo.Text
        CX.R1050_INFO_COMPL = txtR1050_Info_Complementar.Text
        CX.TipoLeiauteK010 = Mid(cmbTipoLeiauteK010.Text, 1, 1)
        CX.NatRendPadraoR4080 = cmbNatRendPadraoR4080.SelectedValue
        ' These log-field builders run on every attempt that gets this far, before the include or
        ' alter call and whatever its result. They therefore see the form as it stands before the
        ' refresh at the end.
        MontaCamposLogAlteracaoDadosCadastrais()
        MontaCamposLogAlteracaoDadosIntegracao()
        MontaCamposLogAlteracaoDadosInscSubstTributario()
        MontaCamposLogAlteracaoDadosComplementares()
        MontaCamposLogAlteracaoDadosSPEDFederal()
        MontaCamposLogAlteracaoDadosSPEDSefaz()
        MontaCamposLogAlteracaoDadosSPEDSefaz2()
        MontaCamposLogAlteracaoDadosCodAjuste1()
        MontaCamposLogAlteracaoDadosCodAjuste2()
        MontaCamposLogAlteracaoDadosCodAjuste3()
        MontaCamposLogAlteracaoDadosCodAjuste4()
        MontaCamposLogAlteracaoDadosCodAjuste5()


        ' Insert path. The centralizer ID and client origin from the settings are passed with the
        ' record.
        If TipoAcao = "I" Then
            If Not CX.IncluirRegistro(My.Settings.IDCentralizador, My.Settings.OrigemClienteCentralizador) Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                MsgBox("Inclusão Efetuada Com Sucesso!", vbInformation, "MENSAGEM")
                ' On success, the HTML unlock list gains two <BR>-terminated lines: the ID and
                ' name, then the e-mail the confirmation goes to.
                ListaDesbloqueioInsercao = ListaDesbloqueioInsercao & "Identificacao: " & txtIdentificacao.Text & " - " & Trim(txtNome.Text) & "<BR>"
                ListaDesbloqueioInsercao = ListaDesbloqueioInsercao & "Enviado Email de Confirmação para: " & txtEmail.Text & "<BR><BR>"
                ' The three pipe-delimited lists grow by one entry each, so the nth entry of each
                ' refers to the same record. For example, name "Loja A", ID "123" and e-mail "a@b"
                ' add "Loja A (123)|", "123|" and "a@b|".
                ListaConfirmacao = ListaConfirmacao & Trim(txtNome.Text) & " (" & txtIdentificacao.Text & ")|"
                ListaIDConfirmacao = ListaIDConfirmacao & txtIdentificacao.Text & "|"
                ListaEmailConfirmacao = ListaEmailConfirmacao & Trim(txtEmail.Text) & "|"

            End If
        Else
            Dim vRetorno As Boolean

            ' The alter path also receives the substitute IE grid and the logged-in user's login
            ' and name.
            vRetorno = CX.AlterarRegistro(DataGridView2, My.Settings.IDCentralizador, My.Settings.UsuarioLogin, My.Settings.UsuarioNome)

            If vRetorno = False Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                MsgBox("Alteração Efetuada com Sucesso!", vbInformation, "MENSAGEM")
            End If

            If vRetorno AndAlso EmailAnterior.Trim.ToUpper <> txtEmail.Text.Trim.ToUpper Then
                ListaConfirmacao = ListaConfirmacao & Trim(txtNome.Text) & "(" & txtIdentificacao.Text & ")|"
                ListaIDConfirmacao = ListaIDConfirmacao & txtIdentificacao.Text & "|"
                ListaEmailConfirmacao = ListaEmailConfirmacao & Trim(txtEmail.Text) & "|"
            End If

        End If

        ' The file name carries the current date as yyyyMMdd, so every save on the same day
        ' appends to one log file.
        strNomeLog = "LogOperacao_CaixaEntrada_" & Format(Now(), "yyyyMMdd") & ".txt"
        TextoLogOperacao = ""

        TextoLogOperacao = MontaStringLogCaixaEntrada()

        ' The log is written whether the include or alter succeeded or failed.
        Funcoes.GravaLogOperacao("", txtIdentificacao.Text, TextoLogOperacao, strNomeLog)

        ' Reloading through the refresh handler makes the form show the record as stored after the
        ' save.
        btnRefresh_Click(sender, e)
    End Sub


End Class
