''' <summary>
''' One inbox (caixa de entrada: a company's CNPJ) of a centralizer: its row of TORROREXCaixaEntrada
''' in the centralizer's base, reached through DB (set to ConnectionStringDB when the object is made;
''' callers may point it elsewhere), with its registration, its SPED settings and its default
''' adjustment codes; the contract options kept for it in the central base (ConnectionStringDB2);
''' its state registrations as tax substitute (TORROREXCaixaEntradaUFSubs) and the log of changes
''' (TORROREXCaixaEntrada_LogAlteracao). Flags are kept in the bases as "S"/"N"; each member keeps
''' the form its callers use ("S"/"N" text or Boolean). A few flags are read as Boolean and set as
''' "S"/"N" text by the inbox screen: they take either and give back a Boolean.
''' </summary>
Public Class CaixaEntrada

    Private ConnectionStringDB2 As String = ""
    Private ConnectionStringDB As String = ""
    Private _DB As System.Data.OleDb.OleDbConnection

    ''' <summary>The connection to the inbox's base; made on first use, so that an object that
    ''' only holds values needs no database driver.</summary>
    Public ReadOnly Property DB() As System.Data.OleDb.OleDbConnection
        Get
            If _DB Is Nothing Then _DB = New System.Data.OleDb.OleDbConnection(ConnectionStringDB)
            Return _DB
        End Get
    End Property

    Private Function StringConexaoDB() As String
        If _DB Is Nothing Then Return ConnectionStringDB
        Return _DB.ConnectionString
    End Function

    Public Identificacao As String = ""

    ''' <summary>Contract options of the central base, read by TrazOpcoesContrato.</summary>
    Public TSPED As Boolean
    Public GCD As Boolean
    Public SPK As Boolean
    Public INTE As Boolean
    Public RFDWeb As Boolean

    ''' <summary>Who changed the row last and when, and the product base the row had when read.</summary>
    Public UusarioAlteracao As String = ""
    Public DatahoraAlteracao As String = ""
    Public CaixaEntradaBaseRelacionaProdutoOld As String = ""

    Public AliqCOFINSDefault As String = ""
    Public AliqPISDefault As String = ""
    Public ApuracaoCentralizada As Boolean
    Public Assumir70_PisCofins_ProdutorRural As Boolean
    Public AssumirCNPJPLU As Boolean
    Public AssumirZerosPLU As String = ""
    Public Ativo As Boolean
    Public Bairro As String = ""
    Public BAK As Boolean
    Public BasePisCofinsXML As String = ""
    Public BlocoP As Boolean
    Public BloqueiaProdutorRural As Boolean
    Public BloqueiaSemGNRE As Boolean
    Public BloqueiaSemReferenciada As Boolean
    Public CaixaEntradaBaseRelacionaProduto As String = ""
    Public CategoriaUsuarioSefaz As String = ""
    Public CContabilInventario As String = ""
    Public CentralizaValores As Boolean
    Public CEP As String = ""
    Public CertificadoSerial As String = ""
    Public CertificadoSubject As String = ""
    Public CFOPIsentasTrib As String = ""
    Public CFOPSubs As String = ""
    Public ChaveConsultaSATSefaz As String = ""
    Public CIAPCentroCusto As String = ""
    Public CIAPDescricaoCusto As String = ""
    Public Cidade As String = ""
    Public CLAS_ESTAB_IND As String = ""
    Public CNAE As String = ""
    Public CNPJInterventor As String = ""
    Public COD_AJ_APUR_11 As String = ""
    Public COD_AJ_APUR_12 As String = ""
    Public COD_AJ_APUR_13 As String = ""
    Public COD_AJ_APUR_15 As String = ""
    Public COD_AJ_APUR_16 As String = ""
    Public COD_AJ_APUR_17 As String = ""
    Public COD_AJ_APUR_18 As String = ""
    Public COD_AJ_APUR_19 As String = ""
    Public COD_AJ_APUR_20 As String = ""
    Public COD_AJ_APUR_21 As String = ""
    Public COD_AJ_APUR_22 As String = ""
    Public COD_AJ_APUR_23 As String = ""
    Public COD_AJ_APUR_24 As String = ""
    Public COD_AJ_APUR_25 As String = ""
    Public COD_AJ_APUR_26 As String = ""
    Public COD_AJ_APUR_27 As String = ""
    Public COD_AJ_APUR_28 As String = ""
    Public COD_AJ_APUR_29 As String = ""
    Public COD_AJ_APUR_30 As String = ""
    Public COD_AJ_APUR_31 As String = ""
    Public COD_AJ_APUR_32 As String = ""
    Public COD_AJ_APUR_33 As String = ""
    Public COD_AJ_APUR_34 As String = ""
    Public COD_AJ_APUR_35 As String = ""
    Public COD_AJ_APUR_36 As String = ""
    Public COD_AJ_APUR_37 As String = ""
    Public COD_AJ_APUR_38 As String = ""
    Public COD_AJ_APUR_39 As String = ""
    Public COD_AJ_APUR_40 As String = ""
    Public COD_AJ_APUR_41 As String = ""
    Public COD_AJ_APUR_42 As String = ""
    Public COD_AJ_APUR_43 As String = ""
    Public COD_AJ_APUR_44 As String = ""
    Public COD_AJ_APUR_45 As String = ""
    Public COD_AJ_APUR_46 As String = ""
    Public COD_AJ_APUR_47 As String = ""
    Public COD_AJ_APUR_48 As String = ""
    Public COD_AJ_APUR_49 As String = ""
    Public COD_AJ_APUR_50 As String = ""
    Public COD_AJ_APUR_51 As String = ""
    Public COD_AJ_APUR_52 As String = ""
    Public COD_AJ_APUR_53 As String = ""
    Public COD_AJ_APUR_54 As String = ""
    Public COD_ATIV_ECON As String = ""
    Public COD_CTA As String = ""
    Public Cod_Receita As String = ""
    Public CodContribuicao As String = ""
    Public CodigoAcesso As String = ""
    Public CodigoAcessoSimplesNacional As String = ""
    Public CodigoCidade As String = ""
    Public CodigoContribuinte As String = ""
    Public CodigoGenericoCTEOS As String = ""
    Public CodigoGenericoNFServico As String = ""
    Public CodigoGenericoNFServicoContratado As String = ""
    Public CodigoServicoISS As String = ""
    Public CodigoUsuario As String = ""
    Public CodIncTrib As String = ""
    Public CodRecM205_08 As String = ""
    Public CodRecM205_12 As String = ""
    Public CodRecM605_08 As String = ""
    Public CodRecM605_12 As String = ""
    Public CodTipoCont As String = ""
    Public Complemento As String = ""
    Public ComplementoHistoricoPadraoICMSSTTotalCompensar As String = ""
    Public ComplementoHistoricoPadraoICMSSTTotalCreditos As String = ""
    Public ComplementoHistoricoPadraoICMSSTTotalDebitos As String = ""
    Public ComplementoHistoricoPadraoICMSSTTotalRecolher As String = ""
    Public ConsideraBaseComoReceita As String = ""
    Public ConsiderarComoMatrizFederal As String = ""
    Public ConsiderarIPInoPISCOFINS As Boolean
    Public ContaContabilCreditoICMSSTTotalCompensar As String = ""
    Public ContaContabilCreditoICMSSTTotalCreditos As String = ""
    Public ContaContabilCreditoICMSSTTotalDebitos As String = ""
    Public ContaContabilCreditoICMSSTTotalRecolher As String = ""
    Public ContaContabilDebitoICMSSTTotalCompensar As String = ""
    Public ContaContabilDebitoICMSSTTotalCreditos As String = ""
    Public ContaContabilDebitoICMSSTTotalDebitos As String = ""
    Public ContaContabilDebitoICMSSTTotalRecolher As String = ""
    Public Contato As String = ""
    Public CpfResponsavel As String = ""
    Public CPFResponsavelSimplesNacional As String = ""
    Public CreditoOutorgado As Boolean
    Public CriterioPeriodoCalculoBlocoG As String = ""
    Public DataAberturaCNPJ As String = ""
    Public DataBaixaCNPJ As String = ""
    Public DataRegimeEspecialICMS2 As String = ""
    Public DeduzirICMSdePisConfins As String = ""
    Public DeduzirICMSdePisConfins_VigenciaFinalEntradas As String = ""
    Public DeduzirICMSdePisConfins_VigenciaFinalSaidas As String = ""
    Public DeduzirICMSdePisConfins_VigenciaInicialEntradas As String = ""
    Public DeduzirICMSdePisConfins_VigenciaInicialSaidas As String = ""
    Public DeduzirICMSdePisConfinsCTESaidas As String = ""
    Public DeduzirICMSdePisConfinsDevolucoesEntradas As String = ""
    Public DeduzirICMSdePisConfinsDevolucoesSaidas As String = ""
    Public DeduzirICMSdePisConfinsECF As String = ""
    Public DeduzirICMSdePisConfinsNFEEntradas As String = ""
    Public DeduzirICMSdePisConfinsNFESaidas As String = ""
    Public DeduzirICMSdePisConfinsSATNFC As String = ""
    Public DefaulUsoNFEntrada As String = ""
    Public DesconsideraRateio As String = ""
    Public DiasManifestNRealizadaEstadual As String = ""
    Public DiasManifestNRealizadaInterEstadual As String = ""
    Public Dt_vencimento As String = ""
    Public ECF As Boolean
    Public Email As String = ""
    Public EMailResponsavel As String = ""
    Public Endereco As String = ""
    Public EnderecoInterventor As String = ""
    Public ExclusaoICMSEntradasXML As String = ""
    Public FlagAjustePerdaMesPosterior As String = ""
    Public FlagCod9999 As Boolean
    Public flagGeraNCM_Branco_TipoItemUsoConsumo As Boolean
    Public GeraCreditoCombustivel As Boolean
    Public GerarCadastroTipoItemDefault As String = ""
    Public GerarEstornoDevulucaoVendas As String = ""
    Public GrupoEconomico As String = ""
    Public HistoricoICMSSTTotalCompensar As String = ""
    Public HistoricoICMSSTTotalCreditos As String = ""
    Public HistoricoICMSSTTotalDebitos As String = ""
    Public HistoricoICMSSTTotalRecolher As String = ""
    Public IE As String = ""
    Public IEInterventor As String = ""
    Public IgnoraLMC As Boolean
    Public IgnoraRegraImportacao As String = ""
    Public IgnorarSPEDSefaz As Boolean
    Public IMInterventor As String = ""
    Public ImportarAutomaticoNoErroValidacao As Boolean
    Public IncluirSTLivroFiscal As String = ""
    Public IndAproCred As String = ""
    Public IndAtiv As String = ""
    Public IndAtivAnexo As String = ""
    Public IndAtivSPEDFederal As String = ""
    Public InscricaoMunicipal As String = ""
    Public IntervencaoAtividadeEmBranco As Boolean
    Public IntervencaoCFOPTipoItem As Boolean
    Public IntervencaoCFOPTipoItemSaida As Boolean
    Public IntervencaoCSTProduto As Boolean
    Public IntervencaoFatorConversaoXML As Boolean
    Public IntervencaoIEParticipanteDivergeIEXML As Boolean
    Public IntervencaoTamanhoIEParticipanteDivergenteUF As Boolean
    Public IntervencaoValorContabilDiferente As Boolean
    Public IntervensaoEmissaoPropriaICMS As Boolean
    Public IntervensaoEmissaoPropriaPISCOFINS As Boolean
    Public LaudoGas55_CodigoProduto As String = ""
    Public LaudoGas55_ReducaoICMS As String = ""
    Public LaudoGas66_CodigoProduto As String = ""
    Public LaudoGas66_ReducaoICMS As String = ""
    Public LiminarEnergia As Boolean
    Public LimiteCredito As Boolean
    Public LimiteDiasManifestValidEstadual As String = ""
    Public LimiteDiasManifestValidInterEstadual As String = ""
    Public LimparCod_CTA As String = ""
    Public Manifestacao As Boolean
    Public NaoAplicarMateriaPrima0002 As Boolean
    Public NatRendPadraoR4080 As String = ""
    Public NF1 As Boolean
    Public NFE As Boolean
    Public NFVC As Boolean
    Public Nome As String = ""
    Public NomeInterventor As String = ""
    Public NomeRegraConversaoICMS As String = ""
    Public NomeRegraConversaoIPI As String = ""
    Public NomeRegraConversaoPISCOFINS As String = ""
    Public NomeResponsavel As String = ""
    Public Notificacao As Boolean
    Public Nro As String = ""
    Public ObrigatorioDigitarDataApuracao As Boolean
    Public ObrigatorioProdutoValidacao As Boolean
    Public ObrigatorioValidarDuplicata As Boolean
    Public Obs As String = ""
    Public OptanteSimplesNacional As String = ""
    Public Perfil As String = ""
    Public PermiteCalculoInventario As String = ""
    Public PresuncaoCSLL As String = ""
    Public PresuncaoIRPJComercio As String = ""
    Public PresuncaoIRPJServico As String = ""
    Public ProdutoInsumoConsumoCreditoICMS As String = ""
    Public R1050_IND_AJ_BC As String = ""
    Public R1050_IND_APROP As String = ""
    Public R1050_INFO_COMPL As String = ""
    Public R1050_NUM_REC As String = ""
    Public RegimeBenefEspICMS As Boolean
    Public RegimeEspecialICMS As Boolean
    Public RegimeEspecialICMS2 As Boolean
    Public RegimeEspecialICMSDePara As Boolean
    Public RegimeTributario As String = ""
    Public RegraCestaBasicaRJ As Boolean
    Public RegraConversaoCadProdutos As String = ""
    Public RegraConversaoCadProdutosSaida As String = ""
    Public RelacionarProdutoPeloEAN As Boolean
    Public SATComVisaoXML As String = ""
    Public SenhaSefaz As String = ""
    Public SerieRPS As String = ""
    Public Suframa As String = ""
    Public Telefone As String = ""
    Public TipoArmazenagemECF As String = ""
    Public TipoLeiauteK010 As String = ""
    Public TORROREXWeb As Boolean
    Public UF As String = ""
    Public UFInterventor As String = ""
    Public UsuarioSefaz As String = ""
    Public VigenciaCIAPAte As String = ""
    Public VigenciaCIAPDe As String = ""
    Public VigenciaFinalCreditoOutorgado As String = ""
    Public VigenciaFinalLimiteCredito As String = ""
    Public VigenciaInicialCreditoOutorgado As String = ""
    Public VigenciaInicialLimiteCredito As String = ""
    Public VinculaManifestacaoValidacao As String = ""
    Public VL_PADRAO_DIVERGENCIA As String = ""

    Private _ImportarNotasBarradasProxDiaUtil As Boolean
    Public Property ImportarNotasBarradasProxDiaUtil() As Object
        Get
            Return _ImportarNotasBarradasProxDiaUtil
        End Get
        Set(ByVal Valor As Object)
            _ImportarNotasBarradasProxDiaUtil = Seguranca.ValorVerdadeiro(Valor)
        End Set
    End Property
    Private _RelacionarProdutosNaoCadastrados As Boolean
    Public Property RelacionarProdutosNaoCadastrados() As Object
        Get
            Return _RelacionarProdutosNaoCadastrados
        End Get
        Set(ByVal Valor As Object)
            _RelacionarProdutosNaoCadastrados = Seguranca.ValorVerdadeiro(Valor)
        End Set
    End Property
    Private _IncluirIPISTLivroFiscalRJ As Boolean
    Public Property IncluirIPISTLivroFiscalRJ() As Object
        Get
            Return _IncluirIPISTLivroFiscalRJ
        End Get
        Set(ByVal Valor As Object)
            _IncluirIPISTLivroFiscalRJ = Seguranca.ValorVerdadeiro(Valor)
        End Set
    End Property
    Private _AjusteUnidC220 As Boolean
    Public Property AjusteUnidC220() As Object
        Get
            Return _AjusteUnidC220
        End Get
        Set(ByVal Valor As Object)
            _AjusteUnidC220 = Seguranca.ValorVerdadeiro(Valor)
        End Set
    End Property
    Private _RevalidarNotasJaImportadasTSPED As Boolean
    Public Property RevalidarNotasJaImportadasTSPED() As Object
        Get
            Return _RevalidarNotasJaImportadasTSPED
        End Get
        Set(ByVal Valor As Object)
            _RevalidarNotasJaImportadasTSPED = Seguranca.ValorVerdadeiro(Valor)
        End Set
    End Property
    Private _IgnorarZerosEsquerdaCodigoProduto As Boolean
    Public Property IgnorarZerosEsquerdaCodigoProduto() As Object
        Get
            Return _IgnorarZerosEsquerdaCodigoProduto
        End Get
        Set(ByVal Valor As Object)
            _IgnorarZerosEsquerdaCodigoProduto = Seguranca.ValorVerdadeiro(Valor)
        End Set
    End Property
    Private _DetalharR1011 As Boolean
    Public Property DetalharR1011() As Object
        Get
            Return _DetalharR1011
        End Get
        Set(ByVal Valor As Object)
            _DetalharR1011 = Seguranca.ValorVerdadeiro(Valor)
        End Set
    End Property
    Private _FatorR As String = "N"
    Public Property FatorR() As String
        Get
            Return _FatorR
        End Get
        Set(ByVal Valor As String)
            _FatorR = If(Seguranca.ValorVerdadeiro(Valor), "S", "N")
        End Set
    End Property
    Private _SeparaDAS As String = "N"
    Public Property SeparaDAS() As String
        Get
            Return _SeparaDAS
        End Get
        Set(ByVal Valor As String)
            _SeparaDAS = If(Seguranca.ValorVerdadeiro(Valor), "S", "N")
        End Set
    End Property

    Public Shared ReadOnly Colunas() As String = { _
        "AjusteUnidC220", "AliqCOFINSDefault", "AliqPISDefault", "ApuracaoCentralizada", "Assumir70_PisCofins_ProdutorRural", "AssumirCNPJPLU", _
        "AssumirZerosPLU", "Ativo", "Bairro", "BAK", "BasePisCofinsXML", "BlocoP", "BloqueiaProdutorRural", "BloqueiaSemGNRE", _
        "BloqueiaSemReferenciada", "CaixaEntradaBaseRelacionaProduto", "CategoriaUsuarioSefaz", "CContabilInventario", "CentralizaValores", "CEP", _
        "CertificadoSerial", "CertificadoSubject", "CFOPIsentasTrib", "CFOPSubs", "ChaveConsultaSATSefaz", "CIAPCentroCusto", "CIAPDescricaoCusto", _
        "Cidade", "CLAS_ESTAB_IND", "CNAE", "CNPJInterventor", "COD_AJ_APUR_11", "COD_AJ_APUR_12", "COD_AJ_APUR_13", "COD_AJ_APUR_15", _
        "COD_AJ_APUR_16", "COD_AJ_APUR_17", "COD_AJ_APUR_18", "COD_AJ_APUR_19", "COD_AJ_APUR_20", "COD_AJ_APUR_21", "COD_AJ_APUR_22", _
        "COD_AJ_APUR_23", "COD_AJ_APUR_24", "COD_AJ_APUR_25", "COD_AJ_APUR_26", "COD_AJ_APUR_27", "COD_AJ_APUR_28", "COD_AJ_APUR_29", _
        "COD_AJ_APUR_30", "COD_AJ_APUR_31", "COD_AJ_APUR_32", "COD_AJ_APUR_33", "COD_AJ_APUR_34", "COD_AJ_APUR_35", "COD_AJ_APUR_36", _
        "COD_AJ_APUR_37", "COD_AJ_APUR_38", "COD_AJ_APUR_39", "COD_AJ_APUR_40", "COD_AJ_APUR_41", "COD_AJ_APUR_42", "COD_AJ_APUR_43", _
        "COD_AJ_APUR_44", "COD_AJ_APUR_45", "COD_AJ_APUR_46", "COD_AJ_APUR_47", "COD_AJ_APUR_48", "COD_AJ_APUR_49", "COD_AJ_APUR_50", _
        "COD_AJ_APUR_51", "COD_AJ_APUR_52", "COD_AJ_APUR_53", "COD_AJ_APUR_54", "COD_ATIV_ECON", "COD_CTA", "Cod_Receita", "CodContribuicao", _
        "CodigoAcesso", "CodigoAcessoSimplesNacional", "CodigoCidade", "CodigoContribuinte", "CodigoGenericoCTEOS", "CodigoGenericoNFServico", _
        "CodigoGenericoNFServicoContratado", "CodigoServicoISS", "CodigoUsuario", "CodIncTrib", "CodRecM205_08", "CodRecM205_12", "CodRecM605_08", _
        "CodRecM605_12", "CodTipoCont", "Complemento", "ComplementoHistoricoPadraoICMSSTTotalCompensar", _
        "ComplementoHistoricoPadraoICMSSTTotalCreditos", "ComplementoHistoricoPadraoICMSSTTotalDebitos", _
        "ComplementoHistoricoPadraoICMSSTTotalRecolher", "ConsideraBaseComoReceita", "ConsiderarComoMatrizFederal", "ConsiderarIPInoPISCOFINS", _
        "ContaContabilCreditoICMSSTTotalCompensar", "ContaContabilCreditoICMSSTTotalCreditos", "ContaContabilCreditoICMSSTTotalDebitos", _
        "ContaContabilCreditoICMSSTTotalRecolher", "ContaContabilDebitoICMSSTTotalCompensar", "ContaContabilDebitoICMSSTTotalCreditos", _
        "ContaContabilDebitoICMSSTTotalDebitos", "ContaContabilDebitoICMSSTTotalRecolher", "Contato", "CpfResponsavel", _
        "CPFResponsavelSimplesNacional", "CreditoOutorgado", "CriterioPeriodoCalculoBlocoG", "DataAberturaCNPJ", "DataBaixaCNPJ", _
        "DataRegimeEspecialICMS2", "DeduzirICMSdePisConfins", "DeduzirICMSdePisConfins_VigenciaFinalEntradas", _
        "DeduzirICMSdePisConfins_VigenciaFinalSaidas", "DeduzirICMSdePisConfins_VigenciaInicialEntradas", _
        "DeduzirICMSdePisConfins_VigenciaInicialSaidas", "DeduzirICMSdePisConfinsCTESaidas", "DeduzirICMSdePisConfinsDevolucoesEntradas", _
        "DeduzirICMSdePisConfinsDevolucoesSaidas", "DeduzirICMSdePisConfinsECF", "DeduzirICMSdePisConfinsNFEEntradas", _
        "DeduzirICMSdePisConfinsNFESaidas", "DeduzirICMSdePisConfinsSATNFC", "DefaulUsoNFEntrada", "DesconsideraRateio", "DetalharR1011", _
        "DiasManifestNRealizadaEstadual", "DiasManifestNRealizadaInterEstadual", "Dt_vencimento", "ECF", "Email", "EMailResponsavel", "Endereco", _
        "EnderecoInterventor", "ExclusaoICMSEntradasXML", "FatorR", "FlagAjustePerdaMesPosterior", "FlagCod9999", _
        "flagGeraNCM_Branco_TipoItemUsoConsumo", "GeraCreditoCombustivel", "GerarCadastroTipoItemDefault", "GerarEstornoDevulucaoVendas", _
        "GrupoEconomico", "HistoricoICMSSTTotalCompensar", "HistoricoICMSSTTotalCreditos", "HistoricoICMSSTTotalDebitos", _
        "HistoricoICMSSTTotalRecolher", "IE", "IEInterventor", "IgnoraLMC", "IgnoraRegraImportacao", "IgnorarSPEDSefaz", _
        "IgnorarZerosEsquerdaCodigoProduto", "IMInterventor", "ImportarAutomaticoNoErroValidacao", "ImportarNotasBarradasProxDiaUtil", _
        "IncluirIPISTLivroFiscalRJ", "IncluirSTLivroFiscal", "IndAproCred", "IndAtiv", "IndAtivAnexo", "IndAtivSPEDFederal", "InscricaoMunicipal", _
        "IntervencaoAtividadeEmBranco", "IntervencaoCFOPTipoItem", "IntervencaoCFOPTipoItemSaida", "IntervencaoCSTProduto", _
        "IntervencaoFatorConversaoXML", "IntervencaoIEParticipanteDivergeIEXML", "IntervencaoTamanhoIEParticipanteDivergenteUF", _
        "IntervencaoValorContabilDiferente", "IntervensaoEmissaoPropriaICMS", "IntervensaoEmissaoPropriaPISCOFINS", "LaudoGas55_CodigoProduto", _
        "LaudoGas55_ReducaoICMS", "LaudoGas66_CodigoProduto", "LaudoGas66_ReducaoICMS", "LiminarEnergia", "LimiteCredito", _
        "LimiteDiasManifestValidEstadual", "LimiteDiasManifestValidInterEstadual", "LimparCod_CTA", "Manifestacao", "NaoAplicarMateriaPrima0002", _
        "NatRendPadraoR4080", "NF1", "NFE", "NFVC", "Nome", "NomeInterventor", "NomeRegraConversaoICMS", "NomeRegraConversaoIPI", _
        "NomeRegraConversaoPISCOFINS", "NomeResponsavel", "Notificacao", "Nro", "ObrigatorioDigitarDataApuracao", "ObrigatorioProdutoValidacao", _
        "ObrigatorioValidarDuplicata", "Obs", "OptanteSimplesNacional", "Perfil", "PermiteCalculoInventario", "PresuncaoCSLL", _
        "PresuncaoIRPJComercio", "PresuncaoIRPJServico", "ProdutoInsumoConsumoCreditoICMS", "R1050_IND_AJ_BC", "R1050_IND_APROP", "R1050_INFO_COMPL", _
        "R1050_NUM_REC", "RegimeBenefEspICMS", "RegimeEspecialICMS", "RegimeEspecialICMS2", "RegimeEspecialICMSDePara", "RegimeTributario", _
        "RegraCestaBasicaRJ", "RegraConversaoCadProdutos", "RegraConversaoCadProdutosSaida", "RelacionarProdutoPeloEAN", _
        "RelacionarProdutosNaoCadastrados", "RevalidarNotasJaImportadasTSPED", "SATComVisaoXML", "SenhaSefaz", "SeparaDAS", "SerieRPS", "Suframa", _
        "Telefone", "TipoArmazenagemECF", "TipoLeiauteK010", "TORROREXWeb", "UF", "UFInterventor", "UsuarioSefaz", "VigenciaCIAPAte", _
        "VigenciaCIAPDe", "VigenciaFinalCreditoOutorgado", "VigenciaFinalLimiteCredito", "VigenciaInicialCreditoOutorgado", _
        "VigenciaInicialLimiteCredito", "VinculaManifestacaoValidacao", "VL_PADRAO_DIVERGENCIA"}


    Public Sub New(ByVal ConnectionStringDB2 As String, ByVal ConnectionStringDB As String)
        Me.ConnectionStringDB2 = ConnectionStringDB2
        Me.ConnectionStringDB = ConnectionStringDB
    End Sub

    ''' <summary>The inbox's city code, as the services invoices name it.</summary>
    Public ReadOnly Property CodigoCidadeCaixaEntrada() As String
        Get
            Return CodigoCidade
        End Get
    End Property

    ''' <summary>Whether the inbox takes part in a centralized process (centralized assessment or values).</summary>
    Public ReadOnly Property ProcessoCentralizado() As Boolean
        Get
            Return ApuracaoCentralizada OrElse CentralizaValores
        End Get
    End Property

#Region "Registro"

    ''' <summary>
    ''' Loads the row of Identificacao into the members. A missing row is told to the user and
    ''' gives False, as does a database error.
    ''' </summary>
    Public Function SelectRegistro() As Boolean
        Try
            Dim Tabela As DataTable = AcessoBanco.Consultar(StringConexaoDB(), _
                "select * from TORROREXCaixaEntrada (nolock) where Identificacao = ?", If(Identificacao, "").Trim)
            If Tabela.Rows.Count = 0 Then Throw New Exception("Registro Não Mais Localizado Na Base de Dados")
            Dim Linha As DataRow = Tabela.Rows(0)
            For Each Coluna As DataColumn In Tabela.Columns
                Select Case Coluna.ColumnName.ToUpper
                    Case "USUARIOALTERACAO" : UusarioAlteracao = Linha(Coluna).ToString.Trim
                    Case "DATAHORAALTERACAO" : DatahoraAlteracao = Linha(Coluna).ToString.Trim
                    Case Else : DefinirMembro(Coluna.ColumnName, Linha(Coluna))
                End Select
            Next
            CaixaEntradaBaseRelacionaProdutoOld = CaixaEntradaBaseRelacionaProduto
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds the inbox to the centralizer's base with every member, and registers it in the
    ''' central base under the centralizer, with the client's origin.
    ''' </summary>
    Public Function IncluirRegistro(ByVal IDCentralizador As String, ByVal OrigemCliente As String) As Boolean
        Try
            Dim Nomes As New List(Of String) From {"Identificacao", "Centralizador"}
            Dim Valores As New List(Of Object) From {Identificacao.Trim, If(IDCentralizador, "").Trim}
            For Each Coluna As String In Colunas
                Nomes.Add(Coluna)
                Valores.Add(ValorColuna(Coluna))
            Next
            Dim Marcas As New List(Of String)
            For i As Integer = 1 To Nomes.Count
                Marcas.Add("?")
            Next
            AcessoBanco.Executar(StringConexaoDB(), "insert into TORROREXCaixaEntrada (" & String.Join(", ", Nomes.ToArray) & ", DataHoraAlteracao)" & _
                                 " values (" & String.Join(", ", Marcas.ToArray) & ", getdate())", Valores.ToArray)
            AcessoBanco.Executar(ConnectionStringDB2, _
                "if not exists (select 1 from TORROREXCaixaEntrada where Identificacao = ? and Centralizador = ?)" & _
                " insert into TORROREXCaixaEntrada (Identificacao, Centralizador, Nome, Status, OrigemCliente) values (?, ?, ?, 'A', ?)", _
                Identificacao.Trim, If(IDCentralizador, "").Trim, Identificacao.Trim, If(IDCentralizador, "").Trim, Nome.Trim, If(OrigemCliente, "").Trim)
            Return True
        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves every member of the inbox, and the state registrations as tax substitute typed in the
    ''' grid (UF, inscricaorg, VigenciaInicial, VigenciaFinal), which replace the stored ones. The
    ''' user is kept as the last to change the row.
    ''' </summary>
    Public Function AlterarRegistro(ByVal GridIESubst As DataGridView, ByVal IDCentralizador As String, ByVal UsuarioLogin As String, ByVal UsuarioNome As String) As Boolean
        Try
            Dim Atribuicoes As New List(Of String)
            Dim Valores As New List(Of Object)
            For Each Coluna As String In Colunas
                Atribuicoes.Add(Coluna & " = ?")
                Valores.Add(ValorColuna(Coluna))
            Next
            Valores.Add((If(UsuarioLogin, "").Trim & " - " & If(UsuarioNome, "").Trim).Trim(" "c, "-"c))
            Valores.Add(Identificacao.Trim)
            AcessoBanco.Executar(StringConexaoDB(), "update TORROREXCaixaEntrada set " & String.Join(", ", Atribuicoes.ToArray) & _
                                 ", UsuarioAlteracao = ?, DataHoraAlteracao = getdate() where Identificacao = ?", Valores.ToArray)

            If GridIESubst IsNot Nothing Then
                AcessoBanco.Executar(StringConexaoDB(), "delete from TORROREXCaixaEntradaUFSubs where Identificacao = ?", Identificacao.Trim)
                For Each Linha As DataGridViewRow In GridIESubst.Rows
                    If Linha.IsNewRow Then Continue For
                    Dim UFSubst As String = If(Linha.Cells("UF").Value, "").ToString.Trim
                    If UFSubst.Length = 0 Then Continue For
                    AcessoBanco.Executar(StringConexaoDB(), _
                        "insert into TORROREXCaixaEntradaUFSubs (Identificacao, UF, inscricaorg, VigenciaInicial, VigenciaFinal) values (?, ?, ?, ?, ?)", _
                        Identificacao.Trim, UFSubst, If(Linha.Cells("inscricaorg").Value, "").ToString.Trim, _
                        DataOuNulo(Linha.Cells("VigenciaInicial").Value), DataOuNulo(Linha.Cells("VigenciaFinal").Value))
                Next
            End If

            AcessoBanco.Executar(ConnectionStringDB2, "update TORROREXCaixaEntrada set Nome = ? where Identificacao = ? and Centralizador = ?", _
                                 Nome.Trim, Identificacao.Trim, If(IDCentralizador, "").Trim)
            Return True
        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves the accounting of one group of ICMS ST values of the inbox: the debit and credit
    ''' accounts, the history and its complement of the group the filter names.
    ''' </summary>
    Public Sub AlterarRegistroICMSST(ByVal Filtro As String, ByVal CaixaEntrada As String, ByVal UsuarioLogin As String, ByVal UsuarioNome As String)
        Dim Grupo As String = GrupoICMSST(Filtro)
        If Grupo.Length = 0 Then Exit Sub
        Dim Nomes() As String = {"ContaContabilDebitoICMSST" & Grupo, "ContaContabilCreditoICMSST" & Grupo, "HistoricoICMSST" & Grupo, "ComplementoHistoricoPadraoICMSST" & Grupo}
        Dim Valores As New List(Of Object)
        For Each Coluna As String In Nomes
            Valores.Add(ValorColuna(Coluna))
        Next
        Valores.Add((If(UsuarioLogin, "").Trim & " - " & If(UsuarioNome, "").Trim).Trim(" "c, "-"c))
        Valores.Add(If(CaixaEntrada, "").Trim)
        AcessoBanco.Executar(StringConexaoDB(), "update TORROREXCaixaEntrada set " & String.Join(" = ?, ", Nomes) & " = ?, UsuarioAlteracao = ?," & _
                             " DataHoraAlteracao = getdate() where Identificacao = ?", Valores.ToArray)
    End Sub

    ''' <summary>The group of ICMS ST values a filter of the accounting screen names: the end of the member names.</summary>
    Public Shared Function GrupoICMSST(ByVal Filtro As String) As String
        Select Case If(Filtro, "").Trim
            Case "<Crédito>" : Return "TotalCreditos"
            Case "<Débito>" : Return "TotalDebitos"
            Case "<Impostos a Recolher>" : Return "TotalRecolher"
            Case "<Impostos a Compensar>" : Return "TotalCompensar"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Reads the contract options of the inbox from the central base: the kinds of document
    ''' (ECF, NFVC, NF1, NFE), backup, integration, GCD, TurboSPED, SPK and the base whose products
    ''' it shares. False, with a message, when the inbox is not in the contract.
    ''' </summary>
    Public Function TrazOpcoesContrato(ByVal IDCentralizador As String, ByVal CaixaEntrada As String) As Boolean
        Try
            Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
                "select * from TORROREXCaixaEntrada (nolock) where Centralizador = ? and Identificacao = ?", If(IDCentralizador, "").Trim, If(CaixaEntrada, "").Trim)
            If Tabela.Rows.Count = 0 Then Throw New Exception("Caixa de Entrada Não Localizada no Contrato do Centralizador")
            For Each Coluna As String In {"ECF", "NFVC", "NF1", "NFE", "BAK", "INTE", "GCD", "TSPED", "SPK", "RFDWeb", "CaixaEntradaBaseRelacionaProduto"}
                If Tabela.Columns.Contains(Coluna) Then DefinirMembro(Coluna, Tabela.Rows(0)(Coluna))
            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The CNPJ taken as head office by the federal file for the inbox's company: the inbox of the
    ''' same CNPJ root marked ConsiderarComoMatrizFederal, else the inbox itself when it is the
    ''' head office (branch 0001); "" with a message when there is none.
    ''' </summary>
    Public Function TrazerCNPJConsideradoMatriz(ByVal CaixaEntradaMatriz As String) As String
        Dim Tabela As DataTable = AcessoBanco.Consultar(StringConexaoDB(), _
            "select Identificacao from TORROREXCaixaEntrada (nolock) where substring(Identificacao, 1, 8) = ? and isnull(ConsiderarComoMatrizFederal,'N') = 'S'", _
            Left(If(CaixaEntradaMatriz, "").Trim, 8))
        Dim Marcadas As New List(Of String)
        For Each Linha As DataRow In Tabela.Rows
            Marcadas.Add(Linha("Identificacao").ToString.Trim)
        Next
        Dim CNPJ As String = CNPJMatriz(CaixaEntradaMatriz, Marcadas)
        If CNPJ.Length = 0 Then MsgBox("Nenhuma Caixa de Entrada do CNPJ " & Left(If(CaixaEntradaMatriz, "").Trim, 8) & " Considerada Matriz Federal", MsgBoxStyle.Exclamation, "MENSAGEM")
        Return CNPJ
    End Function

    ''' <summary>The head office of the inbox's CNPJ from the inboxes of its root marked as such.</summary>
    Public Shared Function CNPJMatriz(ByVal CaixaEntrada As String, ByVal MarcadasComoMatriz As List(Of String)) As String
        CaixaEntrada = If(CaixaEntrada, "").Trim
        For Each Marcada As String In MarcadasComoMatriz
            If Left(Marcada, 8) = Left(CaixaEntrada, 8) Then Return Marcada
        Next
        If CaixaEntrada.Length = 14 AndAlso Mid(CaixaEntrada, 9, 4) = "0001" Then Return CaixaEntrada
        Return ""
    End Function

#End Region

#Region "Inscrições estaduais de substituto tributário"

    Public Sub PopulaGridIESubst(ByVal Grid As DataGridView)
        Grid.DataSource = AcessoBanco.Consultar(StringConexaoDB(), _
            "select UF, inscricaorg, VigenciaInicial, VigenciaFinal from TORROREXCaixaEntradaUFSubs (nolock) where Identificacao = ? order by UF, VigenciaInicial", _
            If(Identificacao, "").Trim)
    End Sub

    ''' <summary>The registration as tax substitute of the UF in force in the month; "" when none.</summary>
    Public Function SelecionaIESubsVigentePorUF(ByVal UF As String, ByVal Ano As String, ByVal Mes As String) As String
        Dim Tabela As DataTable = AcessoBanco.Consultar(StringConexaoDB(), SQLVigentes() & " and UF = ?", ParametrosVigentes(Ano, Mes, UF))
        If Tabela.Rows.Count = 0 Then Return ""
        Return Tabela.Rows(0)("inscricaorg").ToString.Trim
    End Function

    ''' <summary>The registrations as tax substitute in force in the month (UF, inscricaorg).</summary>
    Public Function SelecionaIESubsVigentes(ByVal Ano As String, ByVal Mes As String) As DataSet
        Dim Dados As New DataSet
        Dados.Tables.Add(AcessoBanco.Consultar(StringConexaoDB(), SQLVigentes() & " order by UF", ParametrosVigentes(Ano, Mes, Nothing)))
        Return Dados
    End Function

    Private Shared Function SQLVigentes() As String
        Return "select UF, inscricaorg from TORROREXCaixaEntradaUFSubs (nolock) where Identificacao = ?" & _
               " and VigenciaInicial <= ? and (VigenciaFinal is null or VigenciaFinal >= ?)"
    End Function

    Private Function ParametrosVigentes(ByVal Ano As String, ByVal Mes As String, ByVal UF As String) As Object()
        Dim Primeiro As New Date(CInt(Val(Ano)), CInt(Val(Mes)), 1)
        Dim Valores As New List(Of Object) From {If(Identificacao, "").Trim, Primeiro.AddMonths(1).AddDays(-1), Primeiro}
        If UF IsNot Nothing Then Valores.Add(UF.Trim)
        Return Valores.ToArray
    End Function

#End Region

#Region "Listas"

    ''' <summary>Every inbox of the centralizer's base.</summary>
    Public Sub PopulaGrid(ByVal Grid As DataGridView)
        Grid.Columns.Clear()
        Grid.DataSource = AcessoBanco.Consultar(StringConexaoDB(), _
            "select Identificacao, Nome, IE, UF, Cidade, GrupoEconomico, Ativo from TORROREXCaixaEntrada (nolock) order by Nome")
    End Sub

    ''' <summary>The log of the changes made to one tab of the inbox screen; False when there is none.</summary>
    Public Function PopulaGridLog(ByVal Grid As DataGridView, ByVal Aba As String) As Boolean
        Grid.Columns.Clear()
        Dim Tabela As DataTable = AcessoBanco.Consultar(StringConexaoDB(), _
            "select DataHora, Usuario, CamposAlterados, TodosCamposSalvos from TORROREXCaixaEntrada_LogAlteracao (nolock) where CaixaEntrada = ? and Aba = ? order by DataHora desc", _
            If(Identificacao, "").Trim, Aba)
        Grid.DataSource = Tabela
        Return Tabela.Rows.Count > 0
    End Function

    ''' <summary>
    ''' The inboxes of the economic group ("&lt;todos&gt;" for all) for a user without an
    ''' administrator profile: only those of CaixasEntradasRestritas when it has any ("'A','B'" or
    ''' "A|B"). Items are "Nome-Identificacao" after the option for all of them; the whole list
    ''' is kept in the combo's Tag for the "&lt;filtrar&gt;" search.
    ''' </summary>
    Public Sub PopulaComboCaixaEntrada(ByVal Combo As Object, ByVal GrupoEconomico As String, ByVal UsuarioLogin As String, ByVal IncluirInativas As Boolean, _
                                       ByVal AdminUser As String, ByVal CaixasEntradasRestritas As String, ByVal EstaServidorHistorico As String)
        PreencherComboCaixas(Combo, GrupoEconomico, IncluirInativas Or EstaServidorHistorico = "S", ListaRestrita(CaixasEntradasRestritas))
    End Sub

    ''' <summary>The same list for an administrator profile: an operational profile ("6") sees only the inboxes granted to it.</summary>
    Public Sub PopulaComboCaixaEntrada2(ByVal Combo As Object, ByVal GrupoEconomico As String, ByVal UsuarioLogin As String, ByVal IncluirInativas As Boolean, _
                                        ByVal AdminUser As String, ByVal CaixasEntradasRestritas As String, ByVal EstaServidorHistorico As String)
        PreencherComboCaixas(Combo, GrupoEconomico, IncluirInativas Or EstaServidorHistorico = "S", CaixasDoPerfil(UsuarioLogin, AdminUser))
    End Sub

    ''' <summary>The economic groups of the inboxes the user sees, after "&lt;todos&gt;" and "&lt;filtrar&gt;".</summary>
    Public Sub PopulaComboGrupoEconomicos(ByVal Combo As Object, ByVal UsuarioLogin As String, ByVal IncluirInativas As Boolean, _
                                          ByVal AdminUser As String, ByVal CaixasEntradasRestritas As String)
        PreencherComboGrupos(ComboDe(Combo), IncluirInativas, ListaRestrita(CaixasEntradasRestritas))
    End Sub

    Public Sub PopulaComboGrupoEconomicos2(ByVal Combo As Object, ByVal UsuarioLogin As String, ByVal IncluirInativas As Boolean, _
                                           ByVal AdminUser As String, ByVal CaixasEntradasRestritas As String)
        PreencherComboGrupos(ComboDe(Combo), IncluirInativas, CaixasDoPerfil(UsuarioLogin, AdminUser))
    End Sub

    ''' <summary>The inboxes of a list like "'A','B'" or "A|B"; Nothing (no limit) for an empty list.</summary>
    Public Shared Function ListaRestrita(ByVal Lista As String) As List(Of String)
        If If(Lista, "").Trim.Length = 0 Then Return Nothing
        Dim Caixas As New List(Of String)
        For Each Parte As String In Lista.Split(New Char() {","c, "|"c})
            Dim Caixa As String = Parte.Trim.Trim("'"c).Trim
            If Caixa.Length <> 0 Then Caixas.Add(Caixa)
        Next
        Return Caixas
    End Function

    ''' <summary>The ComboBox of a ComboBox or of a ToolStripComboBox.</summary>
    Private Shared Function ComboDe(ByVal Combo As Object) As ComboBox
        If TypeOf Combo Is ToolStripComboBox Then Return DirectCast(Combo, ToolStripComboBox).ComboBox
        Return DirectCast(Combo, ComboBox)
    End Function

    Private Function CaixasDoPerfil(ByVal UsuarioLogin As String, ByVal AdminUser As String) As List(Of String)
        If Not Seguranca.PerfilRestrito(AdminUser) Then Return Nothing
        Dim Caixas As New List(Of String)
        For Each Linha As DataRow In AcessoBanco.Consultar(ConnectionStringDB2, _
                "select u.CaixaEntrada from TORROREXUsuariosAdminCaixasEntradas u (nolock), TORROREXUsuariosAdmin a (nolock)" & _
                " where a.CPF = u.CPF and (a.CPF = ? or a.Usuario = ?)", If(UsuarioLogin, "").Trim, If(UsuarioLogin, "").Trim).Rows
            Caixas.Add(Linha("CaixaEntrada").ToString.Trim)
        Next
        Return Caixas
    End Function

    Private Function ConsultarCaixas(ByVal GrupoEconomico As String, ByVal IncluirInativas As Boolean, ByVal Permitidas As List(Of String)) As DataTable
        Dim Valores As New List(Of Object)
        Dim SQL As String = "select Identificacao, Nome, GrupoEconomico = isnull(GrupoEconomico,'') from TORROREXCaixaEntrada (nolock) where 1 = 1"
        If Not IncluirInativas Then SQL &= " and Ativo = 'S'"
        If If(GrupoEconomico, "").Trim.Length <> 0 And GrupoEconomico <> "<todos>" And GrupoEconomico <> "<filtrar>" Then
            SQL &= " and GrupoEconomico = ?"
            Valores.Add(GrupoEconomico.Trim)
        End If
        If Permitidas IsNot Nothing Then
            Dim Marcas As New List(Of String) From {"''"}
            For Each Caixa As String In Permitidas
                Marcas.Add("?")
                Valores.Add(Caixa)
            Next
            SQL &= " and Identificacao in (" & String.Join(", ", Marcas.ToArray) & ")"
        End If
        SQL &= " order by Nome"
        Return AcessoBanco.Consultar(StringConexaoDB(), SQL, Valores.ToArray)
    End Function

    Private Sub PreencherComboCaixas(ByVal ComboOuBarra As Object, ByVal GrupoEconomico As String, ByVal IncluirInativas As Boolean, ByVal Permitidas As List(Of String))
        Dim Combo As ComboBox = ComboDe(ComboOuBarra)
        Dim Itens As New List(Of String)
        For Each Linha As DataRow In ConsultarCaixas(GrupoEconomico, IncluirInativas, Permitidas).Rows
            Itens.Add(Global.TORROREXFuncoes.TSPED.TextoItem(Linha("Nome"), Linha("Identificacao")))
        Next
        Combo.Items.Clear()
        Combo.Items.Add("<todas as caixas de entrada que tenho permissão>")
        Combo.Items.AddRange(Itens.ToArray)
        ComboOuBarra.Tag = Itens
    End Sub

    Private Sub PreencherComboGrupos(ByVal Combo As ComboBox, ByVal IncluirInativas As Boolean, ByVal Permitidas As List(Of String))
        Combo.Items.Clear()
        Combo.Items.Add("<todos>")
        Combo.Items.Add("<filtrar>")
        Dim Grupos As New List(Of String)
        For Each Linha As DataRow In ConsultarCaixas("", IncluirInativas, Permitidas).Rows
            Dim Grupo As String = Linha("GrupoEconomico").ToString.Trim
            If Grupo.Length <> 0 AndAlso Not Grupos.Contains(Grupo) Then Grupos.Add(Grupo)
        Next
        Grupos.Sort()
        Combo.Items.AddRange(Grupos.ToArray)
    End Sub

    ''' <summary>The inboxes of the economic group (or sharing the product base) with their APDATA code, to be typed.</summary>
    Public Sub PopulaGridCodigosAPDATA(ByVal Grid As DataGridView, ByVal GrupoEconomico As String, ByVal CaixaEntradaBaseRelacionaProduto As String)
        Grid.Columns.Clear()
        Grid.DataSource = AcessoBanco.Consultar(StringConexaoDB(), _
            "select CaixaEntrada = Identificacao, Nome, CodigoAPDATA = isnull(CodigoAPDATA,'') from TORROREXCaixaEntrada (nolock)" & _
            " where (GrupoEconomico = ? and ? <> '') or CaixaEntradaBaseRelacionaProduto = ? or Identificacao = ? order by Nome", _
            If(GrupoEconomico, "").Trim, If(GrupoEconomico, "").Trim, If(CaixaEntradaBaseRelacionaProduto, "").Trim, If(CaixaEntradaBaseRelacionaProduto, "").Trim)
    End Sub

    ''' <summary>Saves the APDATA code typed for each inbox of the grid. False, with a message, on a database error.</summary>
    Public Function AtualizaCodigosAPDATATA(ByVal Grid As DataGridView, ByVal Identificacao As String, ByVal UsuarioLogin As String) As Boolean
        Try
            For Each Linha As DataGridViewRow In Grid.Rows
                If Linha.IsNewRow Then Continue For
                AcessoBanco.Executar(StringConexaoDB(), _
                    "update TORROREXCaixaEntrada set CodigoAPDATA = ?, UsuarioAlteracao = ?, DataHoraAlteracao = getdate() where Identificacao = ?", _
                    If(Linha.Cells("CodigoAPDATA").Value, "").ToString.Trim, If(UsuarioLogin, "").Trim, Linha.Cells("CaixaEntrada").Value.ToString.Trim)
            Next
            Return True
        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

#End Region

#Region "Membros e colunas"

    ''' <summary>Sets the member named like the column: a Boolean from "S" (or a bit), a text trimmed.</summary>
    Private Sub DefinirMembro(ByVal Coluna As String, ByVal Valor As Object)
        Const Procura As System.Reflection.BindingFlags = System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase
        Dim Texto As String = If(Valor Is Nothing OrElse IsDBNull(Valor), "", Valor.ToString.Trim)
        Dim Campo As System.Reflection.FieldInfo = GetType(CaixaEntrada).GetField(Coluna, Procura)
        If Campo IsNot Nothing Then
            If Campo.FieldType Is GetType(Boolean) Then
                Campo.SetValue(Me, Seguranca.ValorVerdadeiro(Valor))
            ElseIf Campo.FieldType Is GetType(String) Then
                Campo.SetValue(Me, Texto)
            End If
            Exit Sub
        End If
        Dim Propriedade As System.Reflection.PropertyInfo = GetType(CaixaEntrada).GetProperty(Coluna, Procura)
        If Propriedade IsNot Nothing AndAlso Propriedade.CanWrite Then Propriedade.SetValue(Me, Texto, Nothing)
    End Sub

    ''' <summary>The value a member is saved with: "S"/"N" for a flag, the text otherwise.</summary>
    Public Function ValorColuna(ByVal Coluna As String) As Object
        Dim Membro As Object
        Dim Campo As System.Reflection.FieldInfo = GetType(CaixaEntrada).GetField(Coluna)
        If Campo IsNot Nothing Then
            Membro = Campo.GetValue(Me)
        Else
            Membro = GetType(CaixaEntrada).GetProperty(Coluna).GetValue(Me, Nothing)
        End If
        If TypeOf Membro Is Boolean Then Return If(CBool(Membro), "S", "N")
        Return If(Membro, "").ToString
    End Function

    ''' <summary>A date typed in a grid cell, or DBNull when the cell holds none.</summary>
    Private Shared Function DataOuNulo(ByVal Valor As Object) As Object
        If Valor Is Nothing OrElse IsDBNull(Valor) OrElse Not IsDate(Valor) Then Return DBNull.Value
        Return CDate(Valor)
    End Function

#End Region

End Class
