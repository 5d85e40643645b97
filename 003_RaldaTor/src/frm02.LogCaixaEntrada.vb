' Flattens the current contents of the frm02 editing controls into one line of "Label = value | "
' pairs, in a fixed top-to-bottom order, and appends the logged-in user from My.Settings and the
' current time last. The single function reads only control state and that setting, changes
' nothing on the form, and returns the string. The result therefore reflects whatever the controls
' hold at the moment of the call. Text boxes contribute their typed text, combos either their
' SelectedValue or their display text, and check boxes either "S"/"N" or "True"/"False" depending
' on the line. Two secret fields are replaced by a fixed mask instead of their contents.
Imports System.Math
Imports RaldaTor.TORROREXGeral
Imports RaldaTor.DAO
Imports HtmlAgilityPack
Imports RaldaTor.Shared
Imports RaldaTor.Service

Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the text by repeated concatenation onto DescricaoLog. Every entry, including the
    ''' last, ends with " | ", so splitting the result on " | " yields one trailing empty element.
    ''' Values are inserted verbatim, without escaping of the " = " or " | " separators. The labels
    ''' are literals and do not always match control names; for example, CodigoGenericoOS comes from
    ''' txtCodigoGenericoCTEOS. Renaming a control therefore leaves the output unchanged, while
    ''' editing a label changes it.
    ''' </summary>
    Private Function MontaStringLogCaixaEntrada() As String
        ' Starts empty so the first pair opens the string with no leading separator.
        Dim DescricaoLog As String = ""

        ' Plain text boxes are taken exactly as typed, with leading and trailing spaces kept. Only
        ' the entries that call Trim, such as the dates and codes below, drop surrounding
        ' whitespace, so the same input can log differently depending on the line.
        DescricaoLog = DescricaoLog & "ChaveAcessoNFE = " & Me.txtCodigoAcesso.Text & " | "
        DescricaoLog = DescricaoLog & "Nome = " & Me.txtNome.Text & " | "
        DescricaoLog = DescricaoLog & "Endereco = " & Me.txtEndereco.Text & " | "
        DescricaoLog = DescricaoLog & "Bairro = " & Me.txtBairro.Text & " | "
        DescricaoLog = DescricaoLog & "Nro = " & Me.txtNro.Text & " | "
        DescricaoLog = DescricaoLog & "Complemento = " & Me.txtComplemento.Text & " | "
        DescricaoLog = DescricaoLog & "IE = " & Me.txtIE.Text & " | "
        DescricaoLog = DescricaoLog & "CNAE = " & Me.txtCNAE.Text & " | "
        ' Trim here means a date box holding only spaces logs as an empty value rather than as
        ' blanks.
        DescricaoLog = DescricaoLog & "DataAberturaCNPJ = " & Me.txtDataAberturaCNPJ.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "DataBaixaCNPJ = " & Me.txtDataBaixaCNPJ.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "Dt_vencimento = " & Me.txtDt_Vencimento.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "Cod_Receita = " & Me.txtCod_Receita.Text.Trim & " | "
        ' SelectedValue is an Object, so the & operator converts it to its string form. The series
        ' from 11 through 50 has one combo per number, and each logs the bound value rather than
        ' the text the user sees.
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_11 = " & Me.cmbCodAjuste_11.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_12 = " & Me.cmbCodAjuste_12.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_13 = " & Me.cmbCodAjuste_13.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_15 = " & Me.cmbCodAjuste_15.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_17 = " & Me.cmbCodAjuste_17.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_18 = " & Me.cmbCodAjuste_18.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_19 = " & Me.cmbCodAjuste_19.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_20 = " & Me.cmbCodAjuste_20.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_21 = " & Me.cmbCodAjuste_21.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_22 = " & Me.cmbCodAjuste_22.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_23 = " & Me.cmbCodAjuste_23.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_24 = " & Me.cmbCodAjuste_24.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_25 = " & Me.cmbCodAjuste_25.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_26 = " & Me.cmbCodAjuste_26.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_27 = " & Me.cmbCodAjuste_27.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_28 = " & Me.cmbCodAjuste_28.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_29 = " & Me.cmbCodAjuste_29.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_30 = " & Me.cmbCodAjuste_30.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_31 = " & Me.cmbCodAjuste_31.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_32 = " & Me.cmbCodAjuste_32.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_33 = " & Me.cmbCodAjuste_33.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_34 = " & Me.cmbCodAjuste_34.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_35 = " & Me.cmbCodAjuste_35.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_36 = " & Me.cmbCodAjuste_36.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_37 = " & Me.cmbCodAjuste_37.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_38 = " & Me.cmbCodAjuste_38.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_39 = " & Me.cmbCodAjuste_39.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_40 = " & Me.cmbCodAjuste_40.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_41 = " & Me.cmbCodAjuste_41.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_42 = " & Me.cmbCodAjuste_42.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_43 = " & Me.cmbCodAjuste_43.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_44 = " & Me.cmbCodAjuste_44.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_45 = " & Me.cmbCodAjuste_45.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_46 = " & Me.cmbCodAjuste_46.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_47 = " & Me.cmbCodAjuste_47.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_48 = " & Me.cmbCodAjuste_48.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_49 = " & Me.cmbCodAjuste_49.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "COD_AJ_APUR_50 = " & Me.cmbCodAjuste_50.SelectedValue & " | "
        ' IIf maps the check state to "S" or "N". Both branches are constants, so IIf evaluating
        ' both arguments has no side effect here.
        DescricaoLog = DescricaoLog & "SATComVisaoXML = " & IIf(Me.chkSATComVisaoXML.Checked, "S", "N") & " | "
        DescricaoLog = DescricaoLog & "VL_PADRAO_DIVERGENCIA = " & Me.txtVL_PADRAO_DIVERGENCIA.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "IncluirSTLivroFiscal = " & IIf(Me.ChkIncluirSTLivroFiscal.Checked, "S", "N") & " | "
        DescricaoLog = DescricaoLog & "LimparCod_CTA = " & IIf(Me.chkLimparCOD_CTA.Checked, "S", "N") & " | "
        DescricaoLog = DescricaoLog & "DeduzirICMSdePisConfinsNFESaidas = " & Me.cmbDeduzirICMSdePisConfinsNFESaidas.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "DeduzirICMSdePisConfinsSATNFC = " & Me.cmbDeduzirICMSdePisConfinsSATNFC.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "DeduzirICMSdePisConfinsECF = " & Me.cmbDeduzirICMSdePisConfinsECF.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "DeduzirICMSdePisConfinsNFEEntradas = " & Me.cmbDeduzirICMSdePisConfinsNFEEntradas.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "ConsiderarComoMatrizFederal = " & IIf(Me.chkConsiderarComoMatrizFederal.Checked, "S", "N") & " | "
        DescricaoLog = DescricaoLog & "GerarCadastroTipoItemDefault = " & IIf(Me.chkGerarCadastroTipoItemDefault.Checked, "S", "N") & " | "
        DescricaoLog = DescricaoLog & "CodRecM205_08 = " & Me.txtCodRecM205_08.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "CodRecM205_12 = " & Me.txtCodRecM205_12.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "CodRecM605_08 = " & Me.txtCodRecM605_08.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "CodRecM605_12 = " & Me.txtCodRecM605_12.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "Cidade = " & Me.txtCidade.Text & " | "
        DescricaoLog = DescricaoLog & "CodigoCidade = " & Me.txtCodigoCidade.Text & " | "
        ' UF logs the combo's displayed Text, not a SelectedValue, so it records exactly what is
        ' shown in the box.
        DescricaoLog = DescricaoLog & "UF = " & Me.cmbUF.Text & " | "
        DescricaoLog = DescricaoLog & "CEP = " & Me.txtCEP.Text & " | "
        DescricaoLog = DescricaoLog & "Telefone = " & Me.txtTelefone.Text & " | "
        DescricaoLog = DescricaoLog & "Contato = " & Me.txtContato.Text & " | "
        ' These rule names come from the combos' display text, trimmed, rather than from a bound
        ' value.
        DescricaoLog = DescricaoLog & "NomeRegraConversaoICMS = " & Me.cmbNomeRegraConversaoICMS.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "NomeRegraConversaoIPI = " & Me.cmbNomeRegraConversaoIPI.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "NomeRegraConversaoPISCOFINS = " & Me.cmbNomeRegraConversaoPISCOFINS.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "RegraConversaoCadProdutos = " & Me.cmbRegraConversaoCadProdutos.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "RegraConversaoCadProdutosSaida = " & Me.cmbRegraConversaoCadProdutosSaida.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "AssumirZerosPLU = " & IIf(Me.chkAssumirZerosPLU.Checked, "S", "N") & " | "
        ' A Boolean joined with & converts to "True" or "False". This block of check boxes
        ' therefore logs in a different format from the "S"/"N" entries produced through IIf
        ' above, and anything reading the text must accept both forms.
        DescricaoLog = DescricaoLog & "FlagCod9999 = " & Me.chkFlagCod9999.Checked & " | "
        DescricaoLog = DescricaoLog & "ObrigatorioProdutoValidacao = " & Me.chkObrigatorioProdutoValidacao.Checked & " | "
        DescricaoLog = DescricaoLog & "ImportarAutomaticoNoErroValidacao = " & Me.chkImportarAutomaticoNoErroValidacao.Checked & " | "
        DescricaoLog = DescricaoLog & "Manifestacao = " & Me.chkManifestacao.Checked & " | "

        ' These flags switch back to the IIf "S"/"N" form, unlike the raw Booleans just above.
        DescricaoLog = DescricaoLog & "RegimeBenefEspICMS = " & IIf(Me.chkRegimeBenefEspICMS.Checked, "S", "N") & " | "
        DescricaoLog = DescricaoLog & "IntervencaoCSTProduto = " & IIf(Me.chkIntervencaoCSTProduto.Checked, "S", "N") & " | "
        DescricaoLog = DescricaoLog & "RegraCestaBasicaRJ = " & IIf(Me.ChkRegraCestaBasicaRJ.Checked, "S", "N") & " | "
        DescricaoLog = DescricaoLog & "ObrigatorioDigitarDataApuracao = " & Me.chkObrigatorioDigitarDataApuracao.Checked & " | "
        ' Mid(text, 1, 1) keeps only the first character of the displayed option, and an empty
        ' combo text yields an empty string. For example, a display text beginning with "S" logs
        ' as "S".
        DescricaoLog = DescricaoLog & "VinculaManifestacaoValidacao = " & Mid(Me.cmbValidacaoManifestacao.Text, 1, 1) & " | "
        DescricaoLog = DescricaoLog & "ObrigatorioValidarDuplicata = " & Me.chkObrigatorioValidarDuplicata.Checked & " | "
        DescricaoLog = DescricaoLog & "BloqueiaSemGNRE = " & Me.chkBloqueiaSemGNRE.Checked & " | "
        DescricaoLog = DescricaoLog & "BloqueiaSemReferenciada = " & Me.chkBloqueiaSemReferenciada.Checked & " | "
        DescricaoLog = DescricaoLog & "BloqueiaProdutorRural = " & Me.chkBloqueiaProdutorRural.Checked & " | "
        DescricaoLog = DescricaoLog & "AliqPISDefault = " & Me.txtAliqPISDefault.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "AliqCOFINSDefault = " & Me.txtAliqCOFINSDefault.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "UsuarioSefaz = " & Me.txtUsuarioSefaz.Text & " | "
        ' The password itself never enters the string. An empty box logs as empty, and any other
        ' content, even spaces alone, logs as eight asterisks, so the text shows only whether a
        ' password was set.
        DescricaoLog = DescricaoLog & "SenhaSefaz = " & IIf(Me.txtSenhaSefaz.Text = "", "", "********") & " | "
        DescricaoLog = DescricaoLog & "CategoriaUsuarioSefaz = " & Me.cmbCategoriaUsuarioSefaz.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "Obs = " & Me.txtObs.Text & " | "
        DescricaoLog = DescricaoLog & "Email = " & Me.txtEmail.Text & " | "
        DescricaoLog = DescricaoLog & "TipoArmazenagemECF = " & Me.cmbTipoArmazenagemECF.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "BlocoP = " & Me.chkBlocoP.Checked & " | "
        DescricaoLog = DescricaoLog & "COD_ATIV_ECON = " & Me.txtCOD_ATIV_ECON.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "CodigoGenericoNFServico = " & Me.txtCodigoGenericoNFServico.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "CodigoGenericoNFServicoCotratado = " & Me.txtCodigoGenericoNFServicoContratado.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "CodigoGenericoOS = " & Me.txtCodigoGenericoCTEOS.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "IgnorarSPEDSefaz = " & Me.chkIgnorarSPEDSefaz.Checked & " | "
        DescricaoLog = DescricaoLog & "IgnoraLMC = " & Me.chkIgnoraLmc.Checked & " | "
        DescricaoLog = DescricaoLog & "ConsiderarIPInoPISCOFINS = " & Me.chkConsiderarIPInoPISCOFINS.Checked & " | "
        DescricaoLog = DescricaoLog & "IntervensaoEmissaoPropriaICMS = " & Me.chkIntervensaoEmissaoPropriaICMS.Checked & " | "
        DescricaoLog = DescricaoLog & "IntervensaoEmissaoPropriaPISCOFINS = " & Me.chkIntervensaoEmissaoPropriaPISCOFINS.Checked & " | "
        DescricaoLog = DescricaoLog & "RegimeEspecialICMS = " & Me.chkRegimeEspecialICMS.Checked & " | "
        DescricaoLog = DescricaoLog & "RegimeEspecialICMS2 = " & Me.chkRegimeEspecialICMS2.Checked & " | "
        DescricaoLog = DescricaoLog & "DataRegimeEspecialICMS2 = " & Me.txtDataRegimeEspecialICMS2.Text & " | "
        DescricaoLog = DescricaoLog & "Ativo = " & Me.chkAtivo.Checked & " | "
        DescricaoLog = DescricaoLog & "ECF = " & Me.chkECF.Checked & " | "
        DescricaoLog = DescricaoLog & "NFVC = " & Me.chkNFVC.Checked & " | "
        DescricaoLog = DescricaoLog & "NF1 = " & Me.chkNF1.Checked & " | "
        DescricaoLog = DescricaoLog & "NFE = " & Me.chkNFE.Checked & " | "
        DescricaoLog = DescricaoLog & "BAK = " & Me.chkBAK.Checked & " | "
        DescricaoLog = DescricaoLog & "TORROREXWeb = " & Me.chkTORROREXWeb.Checked & " | "
        DescricaoLog = DescricaoLog & "Notificacao = " & Me.chkNotificacao.Checked & " | "
        DescricaoLog = DescricaoLog & "CodigoServicoISS = " & Me.txtCodigoServicoISS.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "InscricaoMunicipal = " & Me.txtInscricaoMunicipal.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "SerieRPS = " & Me.txtSerieRPS.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "CFOPIsentasTrib = " & Me.txtCFOPIsentasTrib.Text & " | "
        DescricaoLog = DescricaoLog & "CFOPSubs = " & Me.txtCFOPSubs.Text & " | "
        DescricaoLog = DescricaoLog & "LimiteDiasManifestValidEstadual = " & Me.txtLimiteDiasManifestValidEstadual.Text & " | "
        DescricaoLog = DescricaoLog & "LimiteDiasManifestValidInterEstadual = " & Me.txtLimiteDiasManifestValidInterEstadual.Text & " | "
        DescricaoLog = DescricaoLog & "DiasManifestNRealizadaEstadual = " & Me.txtDiasManifestNRealizadaEstadual.Text & " | "
        DescricaoLog = DescricaoLog & "DiasManifestNRealizadaInterEstadual = " & Me.txtDiasManifestNRealizadaInterEstadual.Text & " | "
        DescricaoLog = DescricaoLog & "GrupoEconomico = " & Me.txtGrupoEconomico.Text & " | "
        DescricaoLog = DescricaoLog & "CaixaEntradaBaseRelacionaProduto = " & Me.txtCaixaEntradaBaseRelacionaProduto.Text & " | "
        ' Besides trimming, every comma is removed from the certificate subject, so a subject
        ' typed as "CN=A, O=B" logs as "CN=A O=B".
        DescricaoLog = DescricaoLog & "CertificadoSubject = " & Me.txtCertificadoSubject.Text.Trim.Replace(",", "") & " | "
        DescricaoLog = DescricaoLog & "CertificadoSerial = " & Me.txtCertificadoSerial.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "Suframa = " & Me.txtSuframa.Text.Trim & " | "
        DescricaoLog = DescricaoLog & "Perfil = " & Me.cmbPerfil.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "IndAtiv = " & Me.cmbIndAtiv.SelectedValue & " | "
        ' CStr turns the bound value into text before Mid keeps its first two characters. A value
        ' "1234" would log as "12", while a value of one or two characters logs whole.
        DescricaoLog = DescricaoLog & "CLAS_ESTAB_IND = " & Mid(CStr(Me.cmbCLAS_ESTAB_IND.SelectedValue), 1, 2) & " | "
        DescricaoLog = DescricaoLog & "IndAtivSPEDFederal = " & Me.cmbIndAtivSPEDFederal.SelectedValue & " | "

        ' The presumption combos and the annex combo log their display Text, not the SelectedValue
        ' used by most neighbouring combos.
        DescricaoLog = DescricaoLog & "PresuncaoIRPJComercio = " & Me.cmbPresuncaoIRPJComercio.Text & " | "
        DescricaoLog = DescricaoLog & "PresuncaoIRPJServico = " & Me.cmbPresuncaoIRPJServico.Text & " | "
        DescricaoLog = DescricaoLog & "PresuncaoCSLL = " & Me.cmbPresuncaoCSLL.Text & " | "
        DescricaoLog = DescricaoLog & "IndAtivAnexo = " & Me.cmbAnexo.Text & " | "
        DescricaoLog = DescricaoLog & "SeparaDAS = " & Me.ckbSeparaDAS.Checked & " | "
        DescricaoLog = DescricaoLog & "FatorR = " & Me.ckbFatorR.Checked & " | "
        DescricaoLog = DescricaoLog & "CPFResponsavelSimplesNacional = " & Me.txtCPFResponsavelSimplesNacional.Text.Trim & " | "
        ' Masked like the Sefaz password, except the emptiness check runs after Trim. A box
        ' containing only spaces therefore logs as empty here, while the same input in the
        ' password box above would log the mask.
        DescricaoLog = DescricaoLog & "CodigoAcessoSimplesNacional = " & IIf(Me.txtCodigoAcessoSimplesNacional.Text.Trim = "", "", "********") & " | "

        DescricaoLog = DescricaoLog & "CodIncTrib = " & Me.cmbCodIncTrib.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "IndAproCred = " & Me.cmbIndAproCred.Text & " | "
        DescricaoLog = DescricaoLog & "CodTipoCont = " & Me.cmbCodTipoCont.SelectedValue & " | "
        ' Only the first two characters of the displayed text are kept. This follows the same
        ' truncation approach as the one-character Mid used for the validation and inventory
        ' combos.
        DescricaoLog = DescricaoLog & "CodContribuicao = " & Mid(Me.cmbCodContribuicao.Text, 1, 2) & " | "
        DescricaoLog = DescricaoLog & "DefaulUsoNFEntrada = " & Me.cmbDefaulUsoNFEntrada.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "OptanteSimplesNacional = " & Me.cmbOptanteSimplesNacional.SelectedValue & " | "
        DescricaoLog = DescricaoLog & "RegimeTributario = " & Me.cmbRegimeTributario.SelectedValue & " | "


        ' The interventor fields are all taken untrimmed, straight from their text boxes.
        DescricaoLog = DescricaoLog & "CNPJInterventor = " & Me.txtCNPJInterventor.Text & " | "
        DescricaoLog = DescricaoLog & "NomeInterventor = " & Me.txtNomeInterventor.Text & " | "
        DescricaoLog = DescricaoLog & "IEInterventor = " & Me.txtIEInterventor.Text & " | "
        DescricaoLog = DescricaoLog & "IMInterventor = " & Me.txtIMInterventor.Text & " | "
        DescricaoLog = DescricaoLog & "EnderecoInterventor = " & Me.txtEnderecoInterventor.Text & " | "
        DescricaoLog = DescricaoLog & "UFInterventor = " & Me.txtUFInterventor.Text & " | "
        DescricaoLog = DescricaoLog & "ChaveConsultaSATSefaz = " & Me.txtChaveConsultaSATSefaz.Text & " | "

        ' Reduces three radio buttons to one letter. The checks run in order, so "N" applies if
        ' its button is checked, then "A". Every other state, including the case where no button
        ' is checked, falls through to "P".
        Dim CriterioPeriodoCalculoBlocoG As String = ""
        If rdbBlocoGNaoCalcula.Checked Then
            CriterioPeriodoCalculoBlocoG = "N"
        ElseIf rdbBlocoGPeriodoAnterior.Checked Then
            CriterioPeriodoCalculoBlocoG = "A"
        Else
            CriterioPeriodoCalculoBlocoG = "P"
        End If
        DescricaoLog = DescricaoLog & "CriterioPeriodoCalculoBlocoG = " & CriterioPeriodoCalculoBlocoG & " | "

        ' Logs the first character of the displayed inventory option under the
        ' FlagAjustePerdaMesPosterior label.
        DescricaoLog = DescricaoLog & "FlagAjustePerdaMesPosterior = " & Mid(Me.cmbCacularAjusteInventario.Text, 1, 1) & " | "
        DescricaoLog = DescricaoLog & "COD_CTA = " & Me.txtCOD_CTA.Text & " | "
        DescricaoLog = DescricaoLog & "CpfResponsavel = " & Me.txtCpfResponsavel.Text & " | "
        DescricaoLog = DescricaoLog & "NomeResponsavel = " & Me.txtNomeResponsavel.Text & " | "
        DescricaoLog = DescricaoLog & "EMailResponsavel = " & Me.txtEMailResponsavel.Text & " | "
        DescricaoLog = DescricaoLog & "CodigoUsuario = " & Me.txtCodigoUsuario.Text & " | "
        DescricaoLog = DescricaoLog & "CodigoContribuinte = " & Me.txtCodigoContribuinte.Text & " | "
        ' From here down, the check boxes again log as "True"/"False" through implicit Boolean
        ' conversion.
        DescricaoLog = DescricaoLog & "RelacionarProdutosNaoCadastrados = " & Me.ckbRelacionarProdutosNaoCadastrados.Checked & " | "
        DescricaoLog = DescricaoLog & "ImportarNotasBarradasProxDiaUtil = " & Me.ckbImportarNotasBarradasProxDiaUtil.Checked & " | "
        DescricaoLog = DescricaoLog & "LiminarEnergiaEletrica = " & Me.chkLiminarEnergia.Checked & " | "

        DescricaoLog = DescricaoLog & "flagGeraNCM_Branco_TipoItemUsoConsumo = " & Me.chkflagGeraNCM_Branco_TipoItemUsoConsumo.Checked & " | "
        DescricaoLog = DescricaoLog & "IntervencaoFatorConversaoXML = " & Me.chkIntervencaoFatorConversaoXML.Checked & " | "
        DescricaoLog = DescricaoLog & "IntervencaCFOPTipoItem = " & Me.chkIntervencaoCFOPTipoItem.Checked & " | "
        DescricaoLog = DescricaoLog & "IntervencaCFOPTipoItemSaida = " & Me.chkIntervencaoCFOPTipoItemSaida.Checked & " | "
        DescricaoLog = DescricaoLog & "IntervencaoValorContabilDiferente = " & Me.chkIntervencaoValorContabilDiferente.Checked & " | "
        DescricaoLog = DescricaoLog & "IntervencaoAtividadeEmBranco = " & Me.ckbIntervencaoAtividadeEmBranco.Checked & " | "
        DescricaoLog = DescricaoLog & "IntervencaoIEParticipanteDivergeIEXML = " & Me.ckbIntervencaoIEParticipanteDivergeIEXML.Checked & " | "
        DescricaoLog = DescricaoLog & "IntervencaoTamanhoIEParticipanteDivergenteUF = " & Me.ckbIntervencaoTamanhoIEParticipanteDivergenteUF.Checked & " | "
        DescricaoLog = DescricaoLog & "Assumir70_PisCofins_ProdutorRural = " & Me.chkAssumir70_PisCofins_ProdutorRural.Checked & " | "
        DescricaoLog = DescricaoLog & "AssumirCNPJPLU = " & Me.chkAssumirCNPJPLU.Checked & " | "
        DescricaoLog = DescricaoLog & "NaoAplicarMateriaPrima0002 = " & Me.chkNaoAplicarMateriaPrima0002.Checked & " | "
        DescricaoLog = DescricaoLog & "RelacionarProdutoPeloEAN = " & Me.chkRelacionarProdutoPeloEAN.Checked & " | "
        ' Like the other combo entries, a Nothing SelectedValue concatenates as an empty string
        ' when the combo has no selection.
        DescricaoLog = DescricaoLog & "NatRendPadraoR4080 = " & Me.cmbNatRendPadraoR4080.SelectedValue & " | "
        ' The user comes from application settings, not from any control, so it records whoever is
        ' stored there when the function runs.
        DescricaoLog = DescricaoLog & "UsuarioAlteracao = " & My.Settings.UsuarioLogin & " | "
        ' Now is read at call time. The pattern gives a two-digit day and month, a four-digit year
        ' and a 24-hour clock. In a .NET custom format, "/" and ":" are the culture's date and
        ' time separators, so the separators can differ on machines with other regional settings.
        DescricaoLog = DescricaoLog & "DataHoraAlteracao = " & Format(Now, "dd/MM/yyyy HH:mm:ss") & " | "


        ' Nothing is written or saved here; the function only returns the text, which still ends
        ' with " | " after the timestamp.
        Return DescricaoLog
    End Function

End Class
