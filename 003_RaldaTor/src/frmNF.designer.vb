Partial Class frmNF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNF))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Toolbar = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNumero = New System.Windows.Forms.ToolStripButton()
        Me.btnChaveAcesso = New System.Windows.Forms.ToolStripButton()
        Me.btnFiltroRazao = New System.Windows.Forms.ToolStripButton()
        Me.btbInformacoes = New System.Windows.Forms.ToolStripButton()
        Me.btnProdEfetivado = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.opcZALSALIX = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnVisualizarXMLNFE = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnVisualizarXMLCadEmit = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDANFE2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNumerosInutilizados = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNFEInutilizadasPortalSefaz = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarDataInutilizada = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNumeroNFInexistentes = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepSalvarComoMod1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarComoMod1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRelatorioGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepValidarAutenticar = New System.Windows.Forms.ToolStripSeparator()
        Me.btnValidarAutenticar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCalcularGNRE = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepOpcoesParaSped = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAplicarProdutoEmitentePendente = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMarcarReimportarSPED = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnStatusX = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGerarTicketTSPED = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepBuscarEventosSefaz = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBuscarEventosSefaz = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnConsultaEmitente = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAusenciaFCI = New System.Windows.Forms.ToolStripMenuItem()
        Me.opcZALSALIXLight = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnVisualizarXMLNFE2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDANFE22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNumerosInutilizados2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNFEInutilizadasPortalSefaz2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarDataInutilizada2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNumeroNFInexistentes2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcel2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRelatorioGrid2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExportarXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepBuscarEventosSefazZALSALIXLight = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBuscarEventosSefazZALSALIXLight = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorbtnOpcoes = New System.Windows.Forms.ToolStripSeparator()
        Me.Label111 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbTipoMovimento = New System.Windows.Forms.ToolStripComboBox()
        Me.cmbFiltroValidacoes = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblStatus = New System.Windows.Forms.ToolStripLabel()
        Me.cmbStatus = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tabDadosNF = New System.Windows.Forms.TabControl()
        Me.tabIdentificacao = New System.Windows.Forms.TabPage()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.cmbIndFinal = New System.Windows.Forms.ComboBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.cmbIndPres = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbFinalidadeNFE = New System.Windows.Forms.ComboBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.txtIndicadorCredenciamentoNFE = New System.Windows.Forms.TextBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.txtSituacaoContribuinteNaSefaz = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.chkIPInoICMS = New System.Windows.Forms.CheckBox()
        Me.txtTelefone = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtSuframa = New System.Windows.Forms.TextBox()
        Me.txtPais = New System.Windows.Forms.TextBox()
        Me.txtCodigoPais = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtComplemento = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigoCidade = New System.Windows.Forms.TextBox()
        Me.txtIESubst = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtIE = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCnpjCpf = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCidade = New System.Windows.Forms.TextBox()
        Me.cmbUF = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCep = New System.Windows.Forms.TextBox()
        Me.txtBairro = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNro = New System.Windows.Forms.TextBox()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtRazaoSocial = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtNaturezaOperacao = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.optI = New System.Windows.Forms.RadioButton()
        Me.optR = New System.Windows.Forms.RadioButton()
        Me.optN = New System.Windows.Forms.RadioButton()
        Me.optC = New System.Windows.Forms.RadioButton()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtNumeroNFE = New System.Windows.Forms.TextBox()
        Me.txtMotivoCancelamento = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDataEmissao = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.txtSerie = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.optOutros = New System.Windows.Forms.RadioButton()
        Me.optPrazo = New System.Windows.Forms.RadioButton()
        Me.optAvista = New System.Windows.Forms.RadioButton()
        Me.txtCondicaoPagto = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmbCFOP = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDataEntradaSaida = New System.Windows.Forms.MaskedTextBox()
        Me.lblDataEntradaSaida = New System.Windows.Forms.Label()
        Me.optS = New System.Windows.Forms.RadioButton()
        Me.optE = New System.Windows.Forms.RadioButton()
        Me.tabItens = New System.Windows.Forms.TabPage()
        Me.DataGridItens = New System.Windows.Forms.DataGridView()
        Me.tabTotais = New System.Windows.Forms.TabPage()
        Me.txtvTotTrib = New System.Windows.Forms.TextBox()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.txtValorTotal = New System.Windows.Forms.TextBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.txtTotalValorDespAdu = New System.Windows.Forms.TextBox()
        Me.txtTotalValorBaseII = New System.Windows.Forms.TextBox()
        Me.txtTotalValorIOFII = New System.Windows.Forms.TextBox()
        Me.txtTotalValorII = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.frmSuframa = New System.Windows.Forms.GroupBox()
        Me.label86 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtSuframaAliqDescPISCofins = New System.Windows.Forms.TextBox()
        Me.txtSuframaAliqDescSefaz = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtSuframaAliqBonif = New System.Windows.Forms.TextBox()
        Me.chkSuframaIPI = New System.Windows.Forms.CheckBox()
        Me.chkSuframaICMS = New System.Windows.Forms.CheckBox()
        Me.txtSuframaValDescPISCofins = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtSuframaValDescSefaz = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtSuframaValBonif = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.txtValorRetidoPrev = New System.Windows.Forms.TextBox()
        Me.txtBaseRetidoPrev = New System.Windows.Forms.TextBox()
        Me.txtValorRetidoIRRF = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtBaseIRRF = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtValorRetidoCSLL = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtValorRetidoCOFINS = New System.Windows.Forms.TextBox()
        Me.txtValorRetidoPIS = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtTotalServicos = New System.Windows.Forms.TextBox()
        Me.txtValorISS = New System.Windows.Forms.TextBox()
        Me.txtTotalPISServicos = New System.Windows.Forms.TextBox()
        Me.txtTotalCOFINSServicos = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.txtValorOutras = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtDesconto = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtValorSeguro = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtValorFrete = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.txtTotalPIS = New System.Windows.Forms.TextBox()
        Me.txtTotalCOFINS = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtTotalIPI = New System.Windows.Forms.TextBox()
        Me.txtTotalProduto = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.txtBaseICMSSubsFCP = New System.Windows.Forms.TextBox()
        Me.txtValorICMSSubsFCP = New System.Windows.Forms.TextBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.txtBaseICMSFCP = New System.Windows.Forms.TextBox()
        Me.txtValorICMSFCP = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.txtvICMSDeson = New System.Windows.Forms.TextBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.txtBaseICMSSubs = New System.Windows.Forms.TextBox()
        Me.txtBaseICMS = New System.Windows.Forms.TextBox()
        Me.txtValorICMSSubs = New System.Windows.Forms.TextBox()
        Me.txtValorICMS = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tabEnderecos = New System.Windows.Forms.TabPage()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.txtConsultaCadEmitXML = New System.Windows.Forms.TextBox()
        Me.txtConteudoXML = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.txtExportaLocal = New System.Windows.Forms.TextBox()
        Me.cmbExportaUF = New System.Windows.Forms.ComboBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.txtEntregaComplemento = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtEntregaCodigoCidade = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtEntregaCNPJ = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtEntregaCidade = New System.Windows.Forms.TextBox()
        Me.cmbEntregaUF = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtEntregaBairro = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtEntregaNro = New System.Windows.Forms.TextBox()
        Me.txtEntregaEndereco = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.txtRetiradaComplemento = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtRetiradaCodigoCidade = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtRetiradaCNPJ = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtRetiradaCidade = New System.Windows.Forms.TextBox()
        Me.cmbRetiradaUF = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtRetiradaBairro = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtRetiradaNro = New System.Windows.Forms.TextBox()
        Me.txtRetiradaEndereco = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.tabTransporte = New System.Windows.Forms.TabPage()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.txtUFTransp = New System.Windows.Forms.TextBox()
        Me.txtIETransp = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtCGCTransp = New System.Windows.Forms.TextBox()
        Me.txtCidadeTransp = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtEnderecoTransp = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtTransportador = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.txtCodObsFisco = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtObsContribuinte = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtObsFisco = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbIND_FRT = New System.Windows.Forms.ComboBox()
        Me.optSemFrete = New System.Windows.Forms.RadioButton()
        Me.optTerceiros = New System.Windows.Forms.RadioButton()
        Me.optDestinatario = New System.Windows.Forms.RadioButton()
        Me.optEmitente = New System.Windows.Forms.RadioButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txtPesoBruto = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtPesoLiquido = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtNumeroVolume = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtMarcaVolume = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtEspecieVolume = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtQtdeVolume = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtANTTPlaca = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtUFPlaca = New System.Windows.Forms.TextBox()
        Me.txtPlacaTransp = New System.Windows.Forms.TextBox()
        Me.tabInfReferenciadas = New System.Windows.Forms.TabPage()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.txtFoiDevolConsumidor = New System.Windows.Forms.TextBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.txtNFEReferenciadas = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.txtECFCupons = New System.Windows.Forms.TextBox()
        Me.txtChaveAcessoNFE = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.DataGridFaturas = New System.Windows.Forms.DataGridView()
        Me.txtFaturas = New System.Windows.Forms.TextBox()
        Me.tabEmissor = New System.Windows.Forms.TabPage()
        Me.grpDadosValidacao = New System.Windows.Forms.GroupBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.txtTipoValidacao = New System.Windows.Forms.TextBox()
        Me.txtIdentificacaoUsuarioConsultaNFe = New System.Windows.Forms.TextBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.btnSalvarDataEntradaApuracao = New System.Windows.Forms.Button()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.txtUsuarioImpSPED = New System.Windows.Forms.TextBox()
        Me.txtTudoCertoParaSPED = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.txtDataHoraImpSPED = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtDataEntradaSaidaApuracao = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.txtDataHoraConsultaNFe = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.txtUsuarioConsultaNFe = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtStatusConsultaNFe = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.grpEmissor = New System.Windows.Forms.GroupBox()
        Me.txtUFEmitente = New System.Windows.Forms.TextBox()
        Me.txtComplementoEmitente = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtCodigoCidadeEmitente = New System.Windows.Forms.TextBox()
        Me.txtIEEmitente = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtCNPJCPFEmitente = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtCidadeEmitente = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.txtCEPEmitente = New System.Windows.Forms.TextBox()
        Me.txtBairroEmitente = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.txtNroEmitente = New System.Windows.Forms.TextBox()
        Me.txtEnderecoEmitente = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.txtRazaoSocialEmitente = New System.Windows.Forms.TextBox()
        Me.tabDocReferenciado = New System.Windows.Forms.TabPage()
        Me.grpDocReferenciado = New System.Windows.Forms.GroupBox()
        Me.txtC112_VL_JUROS_DA = New System.Windows.Forms.TextBox()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.txtC112_VL_MULTA_DA = New System.Windows.Forms.TextBox()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.txtC112_VL_TOT_DA = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.txtC112_COD_REC = New System.Windows.Forms.TextBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.txtC112_COD_AUT = New System.Windows.Forms.TextBox()
        Me.btnSalvaDocReferenciado = New System.Windows.Forms.Button()
        Me.txtC112_NUM_DA = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.txtC112_DT_PGTO = New System.Windows.Forms.DateTimePicker()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.txtC112_DT_VCTO = New System.Windows.Forms.DateTimePicker()
        Me.txtC112_VL_DA = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.cmbC112_COD_DA = New System.Windows.Forms.ComboBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.cmbC112_UF = New System.Windows.Forms.ComboBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.tabEventos = New System.Windows.Forms.TabPage()
        Me.grpEventoInsucessoEntrega = New System.Windows.Forms.GroupBox()
        Me.btnCancelarEnvioEventoInsucessoEntrega = New System.Windows.Forms.Button()
        Me.btnEnviarEventoInsucessoEntrega = New System.Windows.Forms.Button()
        Me.nudTentativaEntrega = New System.Windows.Forms.NumericUpDown()
        Me.cmbMotivoInsucessoEntrega = New System.Windows.Forms.ComboBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.dtpDataHoraTentativaEntrega = New System.Windows.Forms.DateTimePicker()
        Me.txtJustificativaMotivoInsucessoEntrega = New System.Windows.Forms.TextBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.grpManifestacao = New System.Windows.Forms.GroupBox()
        Me.grpPorResponsabilidade = New System.Windows.Forms.GroupBox()
        Me.btnConfirmarOperacaoPorResponsabilidade = New System.Windows.Forms.Button()
        Me.btnCancelamentoPorResponsabilidade = New System.Windows.Forms.Button()
        Me.ChkPorResponsabilidade = New System.Windows.Forms.CheckBox()
        Me.chkManifestacaoItWorks = New System.Windows.Forms.CheckBox()
        Me.btnCancelamentoInsucessoEntrega = New System.Windows.Forms.Button()
        Me.btnInsucessoEntrega = New System.Windows.Forms.Button()
        Me.btnConfirmar = New System.Windows.Forms.Button()
        Me.grpManifITWorks = New System.Windows.Forms.GroupBox()
        Me.DataGridRelatarManifest = New System.Windows.Forms.DataGridView()
        Me.TooBarManifestacao = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtProtocoloSefaz = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblSeparador = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPlanilhaManifestar = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnPlanilhaManifestGerar = New System.Windows.Forms.ToolStripButton()
        Me.btnPlanilhaManifestGerarGrid = New System.Windows.Forms.ToolStripButton()
        Me.SeparadorbtnImportar = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPlanilhaManifestImportar = New System.Windows.Forms.ToolStripButton()
        Me.btnPlanilhaManifestValidar = New System.Windows.Forms.ToolStripButton()
        Me.btnPlanilhaManifestSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPlanilhaManifestAplicarFiltro = New System.Windows.Forms.ToolStripButton()
        Me.txtJustificativaManual = New System.Windows.Forms.TextBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.btnVisualizarXMLEvento = New System.Windows.Forms.Button()
        Me.btnCiencia = New System.Windows.Forms.Button()
        Me.btnDesconhecimento = New System.Windows.Forms.Button()
        Me.btnNaoRealizada = New System.Windows.Forms.Button()
        Me.DataGridEventos = New System.Windows.Forms.DataGridView()
        Me.tabTimeLine = New System.Windows.Forms.TabPage()
        Me.DataGridTimeLine = New System.Windows.Forms.DataGridView()
        Me.txtAte = New System.Windows.Forms.DateTimePicker()
        Me.txtDe = New System.Windows.Forms.DateTimePicker()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BarraStatus = New System.Windows.Forms.StatusStrip()
        Me.lblStatusProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Toolbar.SuspendLayout()
        Me.tabDadosNF.SuspendLayout()
        Me.tabIdentificacao.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tabItens.SuspendLayout()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTotais.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.frmSuframa.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.tabEnderecos.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.tabTransporte.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.tabInfReferenciadas.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        CType(Me.DataGridFaturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabEmissor.SuspendLayout()
        Me.grpDadosValidacao.SuspendLayout()
        Me.grpEmissor.SuspendLayout()
        Me.tabDocReferenciado.SuspendLayout()
        Me.grpDocReferenciado.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.tabEventos.SuspendLayout()
        Me.grpEventoInsucessoEntrega.SuspendLayout()
        CType(Me.nudTentativaEntrega, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpManifestacao.SuspendLayout()
        Me.grpPorResponsabilidade.SuspendLayout()
        Me.grpManifITWorks.SuspendLayout()
        CType(Me.DataGridRelatarManifest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TooBarManifestacao.SuspendLayout()
        CType(Me.DataGridEventos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTimeLine.SuspendLayout()
        CType(Me.DataGridTimeLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BarraStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(5, 30)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1063, 268)
        Me.DataGridView1.TabIndex = 0
        '
        'Toolbar
        '
        Me.Toolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator15, Me.btnNumero, Me.btnChaveAcesso, Me.btnFiltroRazao, Me.btbInformacoes, Me.btnProdEfetivado, Me.ToolStripSeparator6, Me.opcZALSALIX, Me.opcZALSALIXLight, Me.SeparatorbtnOpcoes, Me.Label111, Me.cmbTipoMovimento, Me.cmbFiltroValidacoes, Me.ToolStripSeparator2, Me.lblStatus, Me.cmbStatus, Me.ToolStripSeparator3})
        Me.Toolbar.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(1077, 25)
        Me.Toolbar.TabIndex = 1
        Me.Toolbar.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = CType(resources.GetObject("btnSair.Image"), System.Drawing.Image)
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'btnNumero
        '
        Me.btnNumero.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNumero.Image = My.Resources.Resources.compareversionsHS
        Me.btnNumero.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNumero.Name = "btnNumero"
        Me.btnNumero.Size = New System.Drawing.Size(23, 22)
        Me.btnNumero.Text = "ToolStripButton1"
        Me.btnNumero.ToolTipText = "Procurar um Número de NF Específico"
        '
        'btnChaveAcesso
        '
        Me.btnChaveAcesso.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnChaveAcesso.Image = My.Resources.Resources.FindHS
        Me.btnChaveAcesso.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnChaveAcesso.Name = "btnChaveAcesso"
        Me.btnChaveAcesso.Size = New System.Drawing.Size(23, 22)
        Me.btnChaveAcesso.Text = "ToolStripButton1"
        Me.btnChaveAcesso.ToolTipText = "Procurar Chave de Acesso Específica"
        '
        'btnFiltroRazao
        '
        Me.btnFiltroRazao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFiltroRazao.Image = My.Resources.Resources.CheckSpellingHS
        Me.btnFiltroRazao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFiltroRazao.Name = "btnFiltroRazao"
        Me.btnFiltroRazao.Size = New System.Drawing.Size(23, 22)
        Me.btnFiltroRazao.Text = "ToolStripButton1"
        Me.btnFiltroRazao.ToolTipText = "Procurar NF por Razão Social (Emitente/Destinatário)"
        '
        'btbInformacoes
        '
        Me.btbInformacoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btbInformacoes.Image = My.Resources.Resources.CheckSpellingHS
        Me.btbInformacoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btbInformacoes.Name = "btbInformacoes"
        Me.btbInformacoes.Size = New System.Drawing.Size(23, 22)
        Me.btbInformacoes.Text = "ToolStripButton1"
        Me.btbInformacoes.ToolTipText = "Procurar NF por Informações Complementares"
        '
        'btnProdEfetivado
        '
        Me.btnProdEfetivado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnProdEfetivado.Image = My.Resources.Resources.compareversionsHS
        Me.btnProdEfetivado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnProdEfetivado.Name = "btnProdEfetivado"
        Me.btnProdEfetivado.Size = New System.Drawing.Size(23, 22)
        Me.btnProdEfetivado.Text = "Filtrar Produto Efetivado ou EAN NFE"
        Me.btnProdEfetivado.ToolTipText = "Filtrar Produto Efetivado ou EAN NFE"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'opcZALSALIX
        '
        Me.opcZALSALIX.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.opcZALSALIX.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnVisualizarXMLNFE, Me.btnVisualizarXMLCadEmit, Me.btnDANFE2, Me.ToolStripMenuItem1, Me.mnuNumerosInutilizados, Me.btnNumeroNFInexistentes, Me.sepSalvarComoMod1, Me.btnSalvarComoMod1, Me.ToolStripMenuItem2, Me.btnExcel, Me.ToolStripMenuItem5, Me.btnRelatorioGrid, Me.sepValidarAutenticar, Me.btnValidarAutenticar, Me.btnCalcularGNRE, Me.sepOpcoesParaSped, Me.btnAplicarProdutoEmitentePendente, Me.btnMarcarReimportarSPED, Me.btnStatusX, Me.btnGerarTicketTSPED, Me.sepBuscarEventosSefaz, Me.btnBuscarEventosSefaz, Me.btnConsultaEmitente, Me.ToolStripSeparator14, Me.mnuAusenciaFCI})
        Me.opcZALSALIX.Image = CType(resources.GetObject("opcZALSALIX.Image"), System.Drawing.Image)
        Me.opcZALSALIX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.opcZALSALIX.Name = "opcZALSALIX"
        Me.opcZALSALIX.Size = New System.Drawing.Size(29, 22)
        Me.opcZALSALIX.Text = "ToolStripDropDownButton1"
        Me.opcZALSALIX.ToolTipText = "Opções..."
        '
        'btnVisualizarXMLNFE
        '
        Me.btnVisualizarXMLNFE.Image = CType(resources.GetObject("btnVisualizarXMLNFE.Image"), System.Drawing.Image)
        Me.btnVisualizarXMLNFE.Name = "btnVisualizarXMLNFE"
        Me.btnVisualizarXMLNFE.Size = New System.Drawing.Size(426, 22)
        Me.btnVisualizarXMLNFE.Text = "Visualizar XML Enviado à SEFAZ"
        Me.btnVisualizarXMLNFE.ToolTipText = "Visualizar o Conteudo do XML que Foi Gerado e Enviado"
        '
        'btnVisualizarXMLCadEmit
        '
        Me.btnVisualizarXMLCadEmit.Image = CType(resources.GetObject("btnVisualizarXMLCadEmit.Image"), System.Drawing.Image)
        Me.btnVisualizarXMLCadEmit.Name = "btnVisualizarXMLCadEmit"
        Me.btnVisualizarXMLCadEmit.Size = New System.Drawing.Size(426, 22)
        Me.btnVisualizarXMLCadEmit.Text = "Visualizar XML Consulta Cadastro Emitente na SEFAZ"
        Me.btnVisualizarXMLCadEmit.ToolTipText = "Visualizar o Conteudo do XML que Foi Gerado e Enviado"
        '
        'btnDANFE2
        '
        Me.btnDANFE2.Image = CType(resources.GetObject("btnDANFE2.Image"), System.Drawing.Image)
        Me.btnDANFE2.Name = "btnDANFE2"
        Me.btnDANFE2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.btnDANFE2.Size = New System.Drawing.Size(426, 22)
        Me.btnDANFE2.Text = "Visualizar a DANFES"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(423, 6)
        '
        'mnuNumerosInutilizados
        '
        Me.mnuNumerosInutilizados.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNFEInutilizadasPortalSefaz, Me.ToolStripMenuItem4, Me.btnSalvarDataInutilizada})
        Me.mnuNumerosInutilizados.Name = "mnuNumerosInutilizados"
        Me.mnuNumerosInutilizados.Size = New System.Drawing.Size(426, 22)
        Me.mnuNumerosInutilizados.Text = "Números Inutilizados"
        '
        'btnNFEInutilizadasPortalSefaz
        '
        Me.btnNFEInutilizadasPortalSefaz.Image = My.Resources.Resources.AddTableHS
        Me.btnNFEInutilizadasPortalSefaz.Name = "btnNFEInutilizadasPortalSefaz"
        Me.btnNFEInutilizadasPortalSefaz.Size = New System.Drawing.Size(339, 22)
        Me.btnNFEInutilizadasPortalSefaz.Text = "Buscar NFE-s Inutilizadas no Portal SEFAZ"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(336, 6)
        '
        'btnSalvarDataInutilizada
        '
        Me.btnSalvarDataInutilizada.Image = My.Resources.Resources.saveHS
        Me.btnSalvarDataInutilizada.Name = "btnSalvarDataInutilizada"
        Me.btnSalvarDataInutilizada.Size = New System.Drawing.Size(339, 22)
        Me.btnSalvarDataInutilizada.Text = "Salvar Nova Data de Emissão Número Selecionado"
        '
        'btnNumeroNFInexistentes
        '
        Me.btnNumeroNFInexistentes.Image = CType(resources.GetObject("btnNumeroNFInexistentes.Image"), System.Drawing.Image)
        Me.btnNumeroNFInexistentes.Name = "btnNumeroNFInexistentes"
        Me.btnNumeroNFInexistentes.Size = New System.Drawing.Size(426, 22)
        Me.btnNumeroNFInexistentes.Text = "Verificar Número NFe  Inexistente"
        '
        'sepSalvarComoMod1
        '
        Me.sepSalvarComoMod1.Name = "sepSalvarComoMod1"
        Me.sepSalvarComoMod1.Size = New System.Drawing.Size(423, 6)
        '
        'btnSalvarComoMod1
        '
        Me.btnSalvarComoMod1.Image = My.Resources.Resources.ImportXMLHS
        Me.btnSalvarComoMod1.Name = "btnSalvarComoMod1"
        Me.btnSalvarComoMod1.Size = New System.Drawing.Size(426, 22)
        Me.btnSalvarComoMod1.Text = "Salvar NFE como Modelo 01 de Entrada"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(423, 6)
        '
        'btnExcel
        '
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(426, 22)
        Me.btnExcel.Text = "Exportar GRID para o Excel"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(423, 6)
        '
        'btnRelatorioGrid
        '
        Me.btnRelatorioGrid.Image = CType(resources.GetObject("btnRelatorioGrid.Image"), System.Drawing.Image)
        Me.btnRelatorioGrid.Name = "btnRelatorioGrid"
        Me.btnRelatorioGrid.Size = New System.Drawing.Size(426, 22)
        Me.btnRelatorioGrid.Text = "Gerar Relatorio Conteudo da Grid"
        Me.btnRelatorioGrid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sepValidarAutenticar
        '
        Me.sepValidarAutenticar.Name = "sepValidarAutenticar"
        Me.sepValidarAutenticar.Size = New System.Drawing.Size(423, 6)
        '
        'btnValidarAutenticar
        '
        Me.btnValidarAutenticar.Image = CType(resources.GetObject("btnValidarAutenticar.Image"), System.Drawing.Image)
        Me.btnValidarAutenticar.Name = "btnValidarAutenticar"
        Me.btnValidarAutenticar.Size = New System.Drawing.Size(426, 22)
        Me.btnValidarAutenticar.Text = "(C110) - Validar && Autenticar NFe Selecionada"
        '
        'btnCalcularGNRE
        '
        Me.btnCalcularGNRE.Image = My.Resources.Resources.compareversionsHS
        Me.btnCalcularGNRE.Name = "btnCalcularGNRE"
        Me.btnCalcularGNRE.Size = New System.Drawing.Size(426, 22)
        Me.btnCalcularGNRE.Text = "(C113) - Cálculo da Antecipação Tributaria  GNRE"
        '
        'sepOpcoesParaSped
        '
        Me.sepOpcoesParaSped.Name = "sepOpcoesParaSped"
        Me.sepOpcoesParaSped.Size = New System.Drawing.Size(423, 6)
        '
        'btnAplicarProdutoEmitentePendente
        '
        Me.btnAplicarProdutoEmitentePendente.Name = "btnAplicarProdutoEmitentePendente"
        Me.btnAplicarProdutoEmitentePendente.Size = New System.Drawing.Size(426, 22)
        Me.btnAplicarProdutoEmitentePendente.Text = "Aplicar Relacionamento Produto Emitente à XML Pendentes"
        '
        'btnMarcarReimportarSPED
        '
        Me.btnMarcarReimportarSPED.Name = "btnMarcarReimportarSPED"
        Me.btnMarcarReimportarSPED.Size = New System.Drawing.Size(426, 22)
        Me.btnMarcarReimportarSPED.Text = "Liberar Importados SPED para Revalidar e Re-importar posterior"
        '
        'btnStatusX
        '
        Me.btnStatusX.Name = "btnStatusX"
        Me.btnStatusX.Size = New System.Drawing.Size(426, 22)
        Me.btnStatusX.Text = "Enviar Notas Selecionadas Para o Status 'X'"
        '
        'btnGerarTicketTSPED
        '
        Me.btnGerarTicketTSPED.Name = "btnGerarTicketTSPED"
        Me.btnGerarTicketTSPED.Size = New System.Drawing.Size(426, 22)
        Me.btnGerarTicketTSPED.Text = "(C154) - Gerar Ticket Importação NFE TurboSped"
        '
        'sepBuscarEventosSefaz
        '
        Me.sepBuscarEventosSefaz.Name = "sepBuscarEventosSefaz"
        Me.sepBuscarEventosSefaz.Size = New System.Drawing.Size(423, 6)
        '
        'btnBuscarEventosSefaz
        '
        Me.btnBuscarEventosSefaz.Image = My.Resources.Resources.AddToFavoritesHS
        Me.btnBuscarEventosSefaz.Name = "btnBuscarEventosSefaz"
        Me.btnBuscarEventosSefaz.Size = New System.Drawing.Size(426, 22)
        Me.btnBuscarEventosSefaz.Text = "Buscar Eventos de Carta de Correção e/ou Cancelamento na SEFAZ"
        '
        'btnConsultaEmitente
        '
        Me.btnConsultaEmitente.Image = My.Resources.Resources.FindHS
        Me.btnConsultaEmitente.Name = "btnConsultaEmitente"
        Me.btnConsultaEmitente.Size = New System.Drawing.Size(426, 22)
        Me.btnConsultaEmitente.Text = "Consulta Situação Emitente no Cadastro da SEFAZ"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(423, 6)
        '
        'mnuAusenciaFCI
        '
        Me.mnuAusenciaFCI.Image = My.Resources.Resources.PrintHS
        Me.mnuAusenciaFCI.Name = "mnuAusenciaFCI"
        Me.mnuAusenciaFCI.Size = New System.Drawing.Size(426, 22)
        Me.mnuAusenciaFCI.Text = "Relatório de Ausência de FCI"
        '
        'opcZALSALIXLight
        '
        Me.opcZALSALIXLight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.opcZALSALIXLight.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnVisualizarXMLNFE2, Me.btnDANFE22, Me.ToolStripSeparator8, Me.mnuNumerosInutilizados2, Me.btnNumeroNFInexistentes2, Me.ToolStripSeparator11, Me.btnExcel2, Me.ToolStripSeparator12, Me.btnRelatorioGrid2, Me.ToolStripSeparator10, Me.btnExportarXML, Me.sepBuscarEventosSefazZALSALIXLight, Me.btnBuscarEventosSefazZALSALIXLight})
        Me.opcZALSALIXLight.Image = CType(resources.GetObject("opcZALSALIXLight.Image"), System.Drawing.Image)
        Me.opcZALSALIXLight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.opcZALSALIXLight.Name = "opcZALSALIXLight"
        Me.opcZALSALIXLight.Size = New System.Drawing.Size(29, 22)
        Me.opcZALSALIXLight.Text = "ToolStripDropDownButton1"
        Me.opcZALSALIXLight.ToolTipText = "Opções..."
        '
        'btnVisualizarXMLNFE2
        '
        Me.btnVisualizarXMLNFE2.Image = CType(resources.GetObject("btnVisualizarXMLNFE2.Image"), System.Drawing.Image)
        Me.btnVisualizarXMLNFE2.Name = "btnVisualizarXMLNFE2"
        Me.btnVisualizarXMLNFE2.Size = New System.Drawing.Size(426, 22)
        Me.btnVisualizarXMLNFE2.Text = "Visualizar XML Enviado à SEFAZ"
        Me.btnVisualizarXMLNFE2.ToolTipText = "Visualizar o Conteudo do XML que Foi Gerado e Enviado"
        '
        'btnDANFE22
        '
        Me.btnDANFE22.Image = CType(resources.GetObject("btnDANFE22.Image"), System.Drawing.Image)
        Me.btnDANFE22.Name = "btnDANFE22"
        Me.btnDANFE22.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.btnDANFE22.Size = New System.Drawing.Size(426, 22)
        Me.btnDANFE22.Text = "Visualizar a DANFES"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(423, 6)
        '
        'mnuNumerosInutilizados2
        '
        Me.mnuNumerosInutilizados2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNFEInutilizadasPortalSefaz2, Me.ToolStripSeparator9, Me.btnSalvarDataInutilizada2})
        Me.mnuNumerosInutilizados2.Name = "mnuNumerosInutilizados2"
        Me.mnuNumerosInutilizados2.Size = New System.Drawing.Size(426, 22)
        Me.mnuNumerosInutilizados2.Text = "Números Inutilizados"
        '
        'btnNFEInutilizadasPortalSefaz2
        '
        Me.btnNFEInutilizadasPortalSefaz2.Image = My.Resources.Resources.AddTableHS
        Me.btnNFEInutilizadasPortalSefaz2.Name = "btnNFEInutilizadasPortalSefaz2"
        Me.btnNFEInutilizadasPortalSefaz2.Size = New System.Drawing.Size(339, 22)
        Me.btnNFEInutilizadasPortalSefaz2.Text = "Buscar NFE-s Inutilizadas no Portal SEFAZ"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(336, 6)
        '
        'btnSalvarDataInutilizada2
        '
        Me.btnSalvarDataInutilizada2.Image = My.Resources.Resources.saveHS
        Me.btnSalvarDataInutilizada2.Name = "btnSalvarDataInutilizada2"
        Me.btnSalvarDataInutilizada2.Size = New System.Drawing.Size(339, 22)
        Me.btnSalvarDataInutilizada2.Text = "Salvar Nova Data de Emissão Número Selecionado"
        '
        'btnNumeroNFInexistentes2
        '
        Me.btnNumeroNFInexistentes2.Image = CType(resources.GetObject("btnNumeroNFInexistentes2.Image"), System.Drawing.Image)
        Me.btnNumeroNFInexistentes2.Name = "btnNumeroNFInexistentes2"
        Me.btnNumeroNFInexistentes2.Size = New System.Drawing.Size(426, 22)
        Me.btnNumeroNFInexistentes2.Text = "Verificar Número NFe  Inexistente"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(423, 6)
        '
        'btnExcel2
        '
        Me.btnExcel2.Image = CType(resources.GetObject("btnExcel2.Image"), System.Drawing.Image)
        Me.btnExcel2.Name = "btnExcel2"
        Me.btnExcel2.Size = New System.Drawing.Size(426, 22)
        Me.btnExcel2.Text = "Exportar GRID para o Excel"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(423, 6)
        '
        'btnRelatorioGrid2
        '
        Me.btnRelatorioGrid2.Image = CType(resources.GetObject("btnRelatorioGrid2.Image"), System.Drawing.Image)
        Me.btnRelatorioGrid2.Name = "btnRelatorioGrid2"
        Me.btnRelatorioGrid2.Size = New System.Drawing.Size(426, 22)
        Me.btnRelatorioGrid2.Text = "Gerar Relatorio Conteudo da Grid"
        Me.btnRelatorioGrid2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(423, 6)
        '
        'btnExportarXML
        '
        Me.btnExportarXML.Image = My.Resources.Resources.openHS
        Me.btnExportarXML.Name = "btnExportarXML"
        Me.btnExportarXML.Size = New System.Drawing.Size(426, 22)
        Me.btnExportarXML.Text = "Exportar XMLs Selecionados para Uma Pasta"
        '
        'sepBuscarEventosSefazZALSALIXLight
        '
        Me.sepBuscarEventosSefazZALSALIXLight.Name = "sepBuscarEventosSefazZALSALIXLight"
        Me.sepBuscarEventosSefazZALSALIXLight.Size = New System.Drawing.Size(423, 6)
        '
        'btnBuscarEventosSefazZALSALIXLight
        '
        Me.btnBuscarEventosSefazZALSALIXLight.Image = My.Resources.Resources.AddToFavoritesHS
        Me.btnBuscarEventosSefazZALSALIXLight.Name = "btnBuscarEventosSefazZALSALIXLight"
        Me.btnBuscarEventosSefazZALSALIXLight.Size = New System.Drawing.Size(426, 22)
        Me.btnBuscarEventosSefazZALSALIXLight.Text = "Buscar Eventos de Carta de Correção e/ou Cancelamento na SEFAZ"
        '
        'SeparatorbtnOpcoes
        '
        Me.SeparatorbtnOpcoes.Name = "SeparatorbtnOpcoes"
        Me.SeparatorbtnOpcoes.Size = New System.Drawing.Size(6, 25)
        '
        'Label111
        '
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(71, 22)
        Me.Label111.Text = "Tipo Movto:"
        '
        'cmbTipoMovimento
        '
        Me.cmbTipoMovimento.AutoSize = False
        Me.cmbTipoMovimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoMovimento.Name = "cmbTipoMovimento"
        Me.cmbTipoMovimento.Size = New System.Drawing.Size(70, 23)
        Me.cmbTipoMovimento.ToolTipText = "Filtrar por Nro. de Fabricação da ECF"
        '
        'cmbFiltroValidacoes
        '
        Me.cmbFiltroValidacoes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroValidacoes.Items.AddRange(New Object() {""})
        Me.cmbFiltroValidacoes.Name = "cmbFiltroValidacoes"
        Me.cmbFiltroValidacoes.Size = New System.Drawing.Size(260, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(42, 22)
        Me.lblStatus.Text = "Status:"
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(190, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tabDadosNF
        '
        Me.tabDadosNF.Controls.Add(Me.tabIdentificacao)
        Me.tabDadosNF.Controls.Add(Me.tabItens)
        Me.tabDadosNF.Controls.Add(Me.tabTotais)
        Me.tabDadosNF.Controls.Add(Me.tabEnderecos)
        Me.tabDadosNF.Controls.Add(Me.tabTransporte)
        Me.tabDadosNF.Controls.Add(Me.tabInfReferenciadas)
        Me.tabDadosNF.Controls.Add(Me.tabEmissor)
        Me.tabDadosNF.Controls.Add(Me.tabDocReferenciado)
        Me.tabDadosNF.Controls.Add(Me.tabEventos)
        Me.tabDadosNF.Controls.Add(Me.tabTimeLine)
        Me.tabDadosNF.Location = New System.Drawing.Point(8, 304)
        Me.tabDadosNF.Name = "tabDadosNF"
        Me.tabDadosNF.SelectedIndex = 0
        Me.tabDadosNF.Size = New System.Drawing.Size(1059, 380)
        Me.tabDadosNF.TabIndex = 57
        '
        'tabIdentificacao
        '
        Me.tabIdentificacao.BackColor = System.Drawing.Color.Transparent
        Me.tabIdentificacao.Controls.Add(Me.GroupBox29)
        Me.tabIdentificacao.Controls.Add(Me.GroupBox24)
        Me.tabIdentificacao.Controls.Add(Me.GroupBox3)
        Me.tabIdentificacao.Controls.Add(Me.GroupBox18)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub

End Class
