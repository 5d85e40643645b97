Partial Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGadgetMenu))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pctPowered = New System.Windows.Forms.PictureBox()
        Me.BarraStatus = New System.Windows.Forms.StatusStrip()
        Me.lblInstancia = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblWorkstation = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblVersao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblDataHoraUltimoPacoteSetupAtualizacao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblServidorValidacao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblAmbienteLogado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblMensagemCaixaBloqueada = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.mnuArquivos = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnManutCadProd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManutProdutoEmitente = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCadastroProdutos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuParticipante = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCentralLogs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSincronizacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImpExp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuIntFisc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuConversaoSintegra = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRegraConversaoOrigemMercadoria = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRegistro0500 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnParametrosContasSpedCFOP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCadastroFeriados = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuIntervencaoCFOPTipoItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIntervencaoCFOPTipoItemSaida = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSair = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPEDReverso = New System.Windows.Forms.ToolStripMenuItem()
        Me.TicktsImportacao_SPEDReverso = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMovimentacaoSPED = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGFEDImpDOC = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnZalsaLixImpMovDOC = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNF1Digitar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNFServico = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConfrontarPlanilha = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGestaoCompTSPED = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConfrontarLivroApuracao = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSPEDSefaz = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInventario = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBlocoH = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBlocoK = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.LançamentosDiretoDeAjustesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTabelaObsAjustes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLanctoC197 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLanctoC597 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLanctoD197 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLanctoD737 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAjusteCreditoPerdas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLanctoC857 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLanctoC897 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuE111 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuE220 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepSubApuracao = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu1921 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu1925 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu1926 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInfoSobreValoresAgregados = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTotaisOperacoesCartoes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR1601 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu1200ControleCreditosFiscaisICMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGIA = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuApuracaoCentralizada = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuApuracaoICMSDetalhamentoCFOP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPVASefaz = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGeraGIA = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuApuracaoImpostos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeclan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSPEDFederal = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuF100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuF120 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuF130 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuF150 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuF600 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuF700 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuF800 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ComplementosDaEscrituraçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu1300 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu1700 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuP100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR1010 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPISCOFINS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPVAFederal = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepApuracaoImpCSLL = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuApuracaoImpCSLL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAuditoria = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDivergenciasICMSHomologacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDivergenciasIPI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDivergencias = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuCreditoOrtogado = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuGestaoCreditoOutorgado = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEventos = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCalculoFEEF = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDivergenciasProdutorRural = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDivergenciasProdutorRuralNovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRelNFArmazenGeral = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLivrosFiscais = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRelatorioDiferencialSN = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNovoLivrosFiscais = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuRelatorioFaturamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuGuiasRecolhimento = New System.Windows.Forms.ToolStripMenuItem()
        Me.DARFIPI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDARFPISCOFINS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuGARE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuGAREST = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEvolucaoImpostosSefaz = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEvolucaoImpostosFederal = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
        Me.FaturamentoConsolidadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatoriosDeServicosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInvFiscal = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInvFiscalGestao = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnInvFiscalEditar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInvFiscalAjuste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnInvRel = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInvRelPosicao = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInvRelMovto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnInvFiscalManutCFOP = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGestaoAppFilas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAcompanhamentoTicketTurboSPED = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAcompanhamentoTicketTurboSPEDNFEEnt = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAcompanhamentoPVAServidorAPP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBloqueioTicketsTurboSped = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMovtoSPED = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSimplesNacional = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnConsultaDeAnexos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCalculoSimplesNacional = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuParametrosSN = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuREINF = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu711 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuR1050 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR1070 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuR2010 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR2020 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR2055 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR2060 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR2070 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuR4010 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR4020 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR4040 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR4080 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCIAP = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNovoCIAP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNotificacoes = New System.Windows.Forms.ToolStripButton()
        Me.sepAtalhos = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCentralizador = New System.Windows.Forms.ToolStripButton()
        Me.lblCentralizador = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbGrupoEconomico = New System.Windows.Forms.ToolStripComboBox()
        Me.cmbCaixaEntrada = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnHelpCaixasEntrada = New System.Windows.Forms.ToolStripButton()
        Me.TimerVerificaBaseParada = New System.Windows.Forms.Timer(Me.components)
        Me.pnlConsultaCaixaEntrada = New System.Windows.Forms.Panel()
        Me.btnFecharConsultaCaixaEntrada = New System.Windows.Forms.Button()
        Me.btnOKCaixaEntrada = New System.Windows.Forms.Button()
        Me.txtCaixaEntrada = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbUsuarios = New System.Windows.Forms.ComboBox()
        Me.pnlAlertaHomologacao = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tmrPiscarBotao = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pctPowered, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BarraStatus.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.pnlConsultaCaixaEntrada.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnlAlertaHomologacao.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'pctPowered
        '
        Me.pctPowered.BackColor = System.Drawing.Color.Transparent
        Me.pctPowered.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pctPowered.Image = CType(resources.GetObject("pctPowered.Image"), System.Drawing.Image)
        Me.pctPowered.Location = New System.Drawing.Point(829, 398)
        Me.pctPowered.Name = "pctPowered"
        Me.pctPowered.Size = New System.Drawing.Size(138, 48)
        Me.pctPowered.TabIndex = 24
        Me.pctPowered.TabStop = False
        '
        'BarraStatus
        '
        Me.BarraStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblInstancia, Me.lblWorkstation, Me.lblVersao, Me.lblDataHoraUltimoPacoteSetupAtualizacao, Me.lblServidorValidacao, Me.lblAmbienteLogado, Me.lblMensagemCaixaBloqueada})
        Me.BarraStatus.Location = New System.Drawing.Point(0, 579)
        Me.BarraStatus.Name = "BarraStatus"
        Me.BarraStatus.Size = New System.Drawing.Size(1171, 24)
        Me.BarraStatus.TabIndex = 28
        Me.BarraStatus.Text = "StatusStrip1"
        '
        'lblInstancia
        '
        Me.lblInstancia.BackColor = System.Drawing.Color.White
        Me.lblInstancia.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblInstancia.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblInstancia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblInstancia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblInstancia.Name = "lblInstancia"
        Me.lblInstancia.Size = New System.Drawing.Size(73, 19)
        Me.lblInstancia.Text = "lblInstancia"
        '
        'lblWorkstation
        '
        Me.lblWorkstation.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblWorkstation.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblWorkstation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblWorkstation.Name = "lblWorkstation"
        Me.lblWorkstation.Size = New System.Drawing.Size(88, 19)
        Me.lblWorkstation.Text = "lblWorkstation"
        '
        'lblVersao
        '
        Me.lblVersao.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblVersao.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblVersao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(58, 19)
        Me.lblVersao.Text = "lblVersao"
        '
        'lblDataHoraUltimoPacoteSetupAtualizacao
        '
        Me.lblDataHoraUltimoPacoteSetupAtualizacao.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblDataHoraUltimoPacoteSetupAtualizacao.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblDataHoraUltimoPacoteSetupAtualizacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblDataHoraUltimoPacoteSetupAtualizacao.Name = "lblDataHoraUltimoPacoteSetupAtualizacao"
        Me.lblDataHoraUltimoPacoteSetupAtualizacao.Size = New System.Drawing.Size(237, 19)
        Me.lblDataHoraUltimoPacoteSetupAtualizacao.Text = "lblDataHoraUltimoPacoteSetupAtualizacao"
        '
        'lblServidorValidacao
        '
        Me.lblServidorValidacao.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblServidorValidacao.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblServidorValidacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblServidorValidacao.Name = "lblServidorValidacao"
        Me.lblServidorValidacao.Size = New System.Drawing.Size(117, 19)
        Me.lblServidorValidacao.Text = "lblServidorValidacao"
        '
        'lblAmbienteLogado
        '
        Me.lblAmbienteLogado.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblAmbienteLogado.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblAmbienteLogado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblAmbienteLogado.Name = "lblAmbienteLogado"
        Me.lblAmbienteLogado.Size = New System.Drawing.Size(116, 19)
        Me.lblAmbienteLogado.Text = "lblAmbienteLogado"
        '
        'lblMensagemCaixaBloqueada
        '
        Me.lblMensagemCaixaBloqueada.BackColor = System.Drawing.Color.Yellow
        Me.lblMensagemCaixaBloqueada.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblMensagemCaixaBloqueada.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblMensagemCaixaBloqueada.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblMensagemCaixaBloqueada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMensagemCaixaBloqueada.ForeColor = System.Drawing.Color.Red
        Me.lblMensagemCaixaBloqueada.Name = "lblMensagemCaixaBloqueada"
        Me.lblMensagemCaixaBloqueada.Size = New System.Drawing.Size(252, 19)
        Me.lblMensagemCaixaBloqueada.Text = "Caixa de Entrada Bloqueada/Sem Permissão"
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArquivos, Me.mnuMovimentacaoSPED, Me.mnuSPEDSefaz, Me.mnuSPEDFederal, Me.mnuAuditoria, Me.btnInvFiscal, Me.btnGestaoAppFilas, Me.mnuSimplesNacional, Me.mnuREINF, Me.mnuCIAP})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1171, 24)
        Me.MenuStrip.TabIndex = 30
        Me.MenuStrip.Text = "MenuStrip"
        '
        'mnuArquivos
        '
        Me.mnuArquivos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnManutCadProd, Me.mnuManutProdutoEmitente, Me.mnuCadastroProdutos, Me.ToolStripMenuItem4, Me.mnuParticipante, Me.ToolStripMenuItem1, Me.btnCentralLogs, Me.ToolStripSeparator6, Me.mnuSincronizacao, Me.mnuImpExp, Me.ToolStripMenuItem11, Me.mnuIntFisc, Me.ToolStripMenuItem5, Me.mnuConversaoSintegra, Me.ToolStripSeparator20, Me.mnuRegraConversaoOrigemMercadoria, Me.ToolStripSeparator25, Me.mnuRegistro0500, Me.btnParametrosContasSpedCFOP, Me.ToolStripSeparator17, Me.mnuCadastroFeriados, Me.ToolStripSeparator23, Me.mnuIntervencaoCFOPTipoItem, Me.mnuIntervencaoCFOPTipoItemSaida, Me.ToolStripSeparator18, Me.mnuSair, Me.SPEDReverso, Me.TicktsImportacao_SPEDReverso})
        Me.mnuArquivos.Name = "mnuArquivos"
        Me.mnuArquivos.Size = New System.Drawing.Size(71, 20)
        Me.mnuArquivos.Text = "&Cadastros"
        '
        'btnManutCadProd
        '
        Me.btnManutCadProd.Name = "btnManutCadProd"
        Me.btnManutCadProd.Size = New System.Drawing.Size(439, 22)
        Me.btnManutCadProd.Text = "(G001) - Manutenção Cadastro Simplificado de Produtos"
        '
        'mnuManutProdutoEmitente
        '
        Me.mnuManutProdutoEmitente.Name = "mnuManutProdutoEmitente"
        Me.mnuManutProdutoEmitente.Size = New System.Drawing.Size(439, 22)
        Me.mnuManutProdutoEmitente.Text = "(G002) - Manutenção Relacionamento Produto x Emitente"
        '
        'mnuCadastroProdutos
        '
        Me.mnuCadastroProdutos.Name = "mnuCadastroProdutos"
        Me.mnuCadastroProdutos.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuCadastroProdutos.Size = New System.Drawing.Size(439, 22)
        Me.mnuCadastroProdutos.Text = "(T001) - Cadastro de Produtos"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(436, 6)
        '
        'mnuParticipante
        '
        Me.mnuParticipante.Name = "mnuParticipante"
        Me.mnuParticipante.Size = New System.Drawing.Size(439, 22)
        Me.mnuParticipante.Text = "(T002) - Manutenção Cadastro de Fornecedores/Clientes"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(436, 6)
        '
        'btnCentralLogs
        '
        Me.btnCentralLogs.Image = CType(resources.GetObject("btnCentralLogs.Image"), System.Drawing.Image)
        Me.btnCentralLogs.Name = "btnCentralLogs"
        Me.btnCentralLogs.Size = New System.Drawing.Size(439, 22)
        Me.btnCentralLogs.Text = "(L001) - Central de LOGs"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(436, 6)
        '
        'mnuSincronizacao
        '
        Me.mnuSincronizacao.Image = CType(resources.GetObject("mnuSincronizacao.Image"), System.Drawing.Image)
        Me.mnuSincronizacao.Name = "mnuSincronizacao"
        Me.mnuSincronizacao.Size = New System.Drawing.Size(439, 22)
        Me.mnuSincronizacao.Text = "(T003) - Sincronização de Tabelas ..."
        '
        'mnuImpExp
        '
        Me.mnuImpExp.Image = CType(resources.GetObject("mnuImpExp.Image"), System.Drawing.Image)
        Me.mnuImpExp.Name = "mnuImpExp"
        Me.mnuImpExp.Size = New System.Drawing.Size(439, 22)
        Me.mnuImpExp.Text = "(T004) - Importação/Exportação"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(436, 6)
        '
        'mnuIntFisc
        '
        Me.mnuIntFisc.Name = "mnuIntFisc"
        Me.mnuIntFisc.Size = New System.Drawing.Size(439, 22)
        Me.mnuIntFisc.Text = "(T005) - Integração Com Sistemas Fiscais de Terceiros"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(436, 6)
        '
        'mnuConversaoSintegra
        '
        Me.mnuConversaoSintegra.Name = "mnuConversaoSintegra"
        Me.mnuConversaoSintegra.Size = New System.Drawing.Size(439, 22)
        Me.mnuConversaoSintegra.Text = "(C306) - Regra DE/PARA CFOPs"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(436, 6)
        '
        'mnuRegraConversaoOrigemMercadoria
        '
        Me.mnuRegraConversaoOrigemMercadoria.Name = "mnuRegraConversaoOrigemMercadoria"
        Me.mnuRegraConversaoOrigemMercadoria.Size = New System.Drawing.Size(439, 22)
        Me.mnuRegraConversaoOrigemMercadoria.Text = "(T906) - Regra de Conversão Origem da Mercadoria (Entradas)"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(436, 6)
        '
        'mnuRegistro0500
        '
        Me.mnuRegistro0500.Name = "mnuRegistro0500"
        Me.mnuRegistro0500.Size = New System.Drawing.Size(439, 22)
        Me.mnuRegistro0500.Text = "(T107) - Plano de Contas Contábeis (0500)"
        '
        'btnParametrosContasSpedCFOP
        '
        Me.btnParametrosContasSpedCFOP.Name = "btnParametrosContasSpedCFOP"
        Me.btnParametrosContasSpedCFOP.Size = New System.Drawing.Size(439, 22)
        Me.btnParametrosContasSpedCFOP.Text = "(C302) - Contas Contábeis das CFOPs para Escrituração SPED"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(436, 6)
        '
        'mnuCadastroFeriados
        '
        Me.mnuCadastroFeriados.Name = "mnuCadastroFeriados"
        Me.mnuCadastroFeriados.Size = New System.Drawing.Size(439, 22)
        Me.mnuCadastroFeriados.Text = "(T108) - Cadastro de Feriados"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(436, 6)
        '
        'mnuIntervencaoCFOPTipoItem
        '
        Me.mnuIntervencaoCFOPTipoItem.Name = "mnuIntervencaoCFOPTipoItem"
        Me.mnuIntervencaoCFOPTipoItem.Size = New System.Drawing.Size(439, 22)
        Me.mnuIntervencaoCFOPTipoItem.Text = "(T109) - Intervenção CFOP x Tipo Item Cadastro x Uso Item (Entradas)"
        '
        'mnuIntervencaoCFOPTipoItemSaida
        '
        Me.mnuIntervencaoCFOPTipoItemSaida.Name = "mnuIntervencaoCFOPTipoItemSaida"
        Me.mnuIntervencaoCFOPTipoItemSaida.Size = New System.Drawing.Size(439, 22)
        Me.mnuIntervencaoCFOPTipoItemSaida.Text = "(T911) - Intervenção CFOP x Tipo Item Cadastro (Saídas) "
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(436, 6)
        '
        'mnuSair
        '
        Me.mnuSair.Image = CType(resources.GetObject("mnuSair.Image"), System.Drawing.Image)
        Me.mnuSair.Name = "mnuSair"
        Me.mnuSair.Size = New System.Drawing.Size(439, 22)
        Me.mnuSair.Text = "&Sair"
        '
        'SPEDReverso
        '
        Me.SPEDReverso.Name = "SPEDReverso"
        Me.SPEDReverso.Size = New System.Drawing.Size(439, 22)
        Me.SPEDReverso.Text = "SPED Reverso"
        '
        'TicktsImportacao_SPEDReverso
        '
        Me.TicktsImportacao_SPEDReverso.Name = "TicktsImportacao_SPEDReverso"
        Me.TicktsImportacao_SPEDReverso.Size = New System.Drawing.Size(439, 22)
        Me.TicktsImportacao_SPEDReverso.Text = "Tickets de Importação Automática - SPED Reverso"
        '
        'mnuMovimentacaoSPED
        '
        Me.mnuMovimentacaoSPED.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGFEDImpDOC, Me.btnZalsaLixImpMovDOC, Me.ToolStripSeparator8, Me.mnuNF1Digitar, Me.mnuNFServico, Me.ToolStripMenuItem9, Me.btnConfrontarPlanilha, Me.ToolStripMenuItem2, Me.btnGestaoCompTSPED, Me.ToolStripMenuItem22, Me.btnConfrontarLivroApuracao})
        Me.mnuMovimentacaoSPED.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuMovimentacaoSPED.Name = "mnuMovimentacaoSPED"
        Me.mnuMovimentacaoSPED.Size = New System.Drawing.Size(99, 20)
        Me.mnuMovimentacaoSPED.Text = "&Movimentação"
        '
        'btnGFEDImpDOC
        '
        Me.btnGFEDImpDOC.Image = CType(resources.GetObject("btnGFEDImpDOC.Image"), System.Drawing.Image)
        Me.btnGFEDImpDOC.Name = "btnGFEDImpDOC"
        Me.btnGFEDImpDOC.Size = New System.Drawing.Size(384, 22)
        Me.btnGFEDImpDOC.Text = "(T101) - Escrituração dos Documentos do e-Malote"
        '
        'btnZalsaLixImpMovDOC
        '
        Me.btnZalsaLixImpMovDOC.Name = "btnZalsaLixImpMovDOC"
        Me.btnZalsaLixImpMovDOC.Size = New System.Drawing.Size(384, 22)
        Me.btnZalsaLixImpMovDOC.Text = "(T102) - Gestão de Observações Registros C195/C595/D195"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(381, 6)
        '
        'mnuNF1Digitar
        '
        Me.mnuNF1Digitar.Image = CType(resources.GetObject("mnuNF1Digitar.Image"), System.Drawing.Image)
        Me.mnuNF1Digitar.Name = "mnuNF1Digitar"
        Me.mnuNF1Digitar.Size = New System.Drawing.Size(384, 22)
        Me.mnuNF1Digitar.Text = "(C105) - Digitar Notas Fiscais/Documentos Não Eletrônicos"
        '
        'mnuNFServico
        '
        Me.mnuNFServico.Image = CType(resources.GetObject("mnuNFServico.Image"), System.Drawing.Image)
        Me.mnuNFServico.Name = "mnuNFServico"
        Me.mnuNFServico.Size = New System.Drawing.Size(384, 22)
        Me.mnuNFServico.Text = "(T103) - Lançar NF de Serviço - (Série A)"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(381, 6)
        '
        'btnConfrontarPlanilha
        '
        Me.btnConfrontarPlanilha.Image = CType(resources.GetObject("btnConfrontarPlanilha.Image"), System.Drawing.Image)
        Me.btnConfrontarPlanilha.Name = "btnConfrontarPlanilha"
        Me.btnConfrontarPlanilha.Size = New System.Drawing.Size(384, 22)
        Me.btnConfrontarPlanilha.Text = "(T104) - Confrontar Planilha de Conferência"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(381, 6)
        '
        'btnGestaoCompTSPED
        '
        Me.btnGestaoCompTSPED.Name = "btnGestaoCompTSPED"
        Me.btnGestaoCompTSPED.Size = New System.Drawing.Size(384, 22)
        Me.btnGestaoCompTSPED.Text = "(T105) - Gestão Competência TurboSped"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(381, 6)
        '
        'btnConfrontarLivroApuracao
        '
        Me.btnConfrontarLivroApuracao.Name = "btnConfrontarLivroApuracao"
        Me.btnConfrontarLivroApuracao.Size = New System.Drawing.Size(384, 22)
        Me.btnConfrontarLivroApuracao.Text = "(T106) - Confrontar Livro Fiscal com Apuração de ICMS"
        '
        'mnuSPEDSefaz
        '
        Me.mnuSPEDSefaz.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInventario, Me.ToolStripSeparator13, Me.LançamentosDiretoDeAjustesToolStripMenuItem, Me.ToolStripSeparator16, Me.mnuGIA, Me.mnuApuracaoCentralizada, Me.ToolStripSeparator3, Me.MnuApuracaoICMSDetalhamentoCFOP, Me.ToolStripSeparator10, Me.btnPVASefaz, Me.ToolStripMenuItem8, Me.mnuGeraGIA, Me.ToolStripSeparator21, Me.mnuApuracaoImpostos, Me.mnuDeclan})
        Me.mnuSPEDSefaz.Name = "mnuSPEDSefaz"
        Me.mnuSPEDSefaz.Size = New System.Drawing.Size(51, 20)
        Me.mnuSPEDSefaz.Text = "SEFAZ"
        '
        'mnuInventario
        '
        Me.mnuInventario.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBlocoH, Me.ToolStripMenuItem24, Me.mnuBlocoK})
        Me.mnuInventario.Image = CType(resources.GetObject("mnuInventario.Image"), System.Drawing.Image)
        Me.mnuInventario.Name = "mnuInventario"
        Me.mnuInventario.Size = New System.Drawing.Size(378, 22)
        Me.mnuInventario.Text = "Inventário"
        '
        'mnuBlocoH
        '
        Me.mnuBlocoH.Name = "mnuBlocoH"
        Me.mnuBlocoH.Size = New System.Drawing.Size(159, 22)
        Me.mnuBlocoH.Text = "(T301) - Bloco H"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(156, 6)
        '
        'mnuBlocoK
        '
        Me.mnuBlocoK.Name = "mnuBlocoK"
        Me.mnuBlocoK.Size = New System.Drawing.Size(159, 22)
        Me.mnuBlocoK.Text = "(T302) - Bloco K"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(375, 6)
        '
        'LançamentosDiretoDeAjustesToolStripMenuItem
        '
        Me.LançamentosDiretoDeAjustesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTabelaObsAjustes, Me.ToolStripMenuItem3, Me.mnuLanctoC197, Me.mnuLanctoC597, Me.mnuLanctoD197, Me.mnuLanctoD737, Me.btnAjusteCreditoPerdas, Me.mnuLanctoC857, Me.mnuLanctoC897, Me.ToolStripSeparator14, Me.mnuE111, Me.mnuE220, Me.sepSubApuracao, Me.mnu1921, Me.mnu1925, Me.mnu1926, Me.ToolStripSeparator4, Me.mnuInfoSobreValoresAgregados, Me.mnuTotaisOperacoesCartoes, Me.mnuR1601, Me.ToolStripSeparator15, Me.mnu1200ControleCreditosFiscaisICMS})
        Me.LançamentosDiretoDeAjustesToolStripMenuItem.Image = CType(resources.GetObject("LançamentosDiretoDeAjustesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LançamentosDiretoDeAjustesToolStripMenuItem.Name = "LançamentosDiretoDeAjustesToolStripMenuItem"
        Me.LançamentosDiretoDeAjustesToolStripMenuItem.Size = New System.Drawing.Size(378, 22)
        Me.LançamentosDiretoDeAjustesToolStripMenuItem.Text = "Lançamentos Direto de Ajustes"
        '
        'btnTabelaObsAjustes
        '
        Me.btnTabelaObsAjustes.Image = CType(resources.GetObject("btnTabelaObsAjustes.Image"), System.Drawing.Image)
        Me.btnTabelaObsAjustes.Name = "btnTabelaObsAjustes"
        Me.btnTabelaObsAjustes.Size = New System.Drawing.Size(583, 22)
        Me.btnTabelaObsAjustes.Text = "(T310) - Tabela de Observações para Ajustes C195/C595/D195"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(580, 6)
        '
        'mnuLanctoC197
        '
        Me.mnuLanctoC197.Image = CType(resources.GetObject("mnuLanctoC197.Image"), System.Drawing.Image)
        Me.mnuLanctoC197.Name = "mnuLanctoC197"
        Me.mnuLanctoC197.Size = New System.Drawing.Size(583, 22)
        Me.mnuLanctoC197.Text = "(T311) - Lanctos. de Ajustes em NF/Documentos Específicos (C197)"
        '
        'mnuLanctoC597
        '
        Me.mnuLanctoC597.Image = CType(resources.GetObject("mnuLanctoC597.Image"), System.Drawing.Image)
        Me.mnuLanctoC597.Name = "mnuLanctoC597"
        Me.mnuLanctoC597.Size = New System.Drawing.Size(583, 22)
        Me.mnuLanctoC597.Text = "(T322) - Lanctos. de Ajustes em NF/Documentos Específicos (C597)"
        '
        'mnuLanctoD197
        '
        Me.mnuLanctoD197.Image = CType(resources.GetObject("mnuLanctoD197.Image"), System.Drawing.Image)
        Me.mnuLanctoD197.Name = "mnuLanctoD197"
        Me.mnuLanctoD197.Size = New System.Drawing.Size(583, 22)
        Me.mnuLanctoD197.Text = "(T312) - Lanctos. de Ajustes em NF/Documentos Específicos (D197)"
        '
        'mnuLanctoD737
        '
        Me.mnuLanctoD737.Image = My.Resources.Resources.PageWidthHS
        Me.mnuLanctoD737.Name = "mnuLanctoD737"
        Me.mnuLanctoD737.Size = New System.Drawing.Size(583, 22)
        Me.mnuLanctoD737.Text = "(T328) - Lanctos. de Ajustes em NF/Documentos Específicos (D737) - Vigência a part" & _
            "ir de 01/2023"
        '
        'btnAjusteCreditoPerdas
        '
        Me.btnAjusteCreditoPerdas.Image = CType(resources.GetObject("btnAjusteCreditoPerdas.Image"), System.Drawing.Image)
        Me.btnAjusteCreditoPerdas.Name = "btnAjusteCreditoPerdas"
        Me.btnAjusteCreditoPerdas.Size = New System.Drawing.Size(583, 22)
        Me.btnAjusteCreditoPerdas.Text = "(T313) - Lanctos. de Ajustes em NF/Documentos Específicos (Ajuste de Perda)"
        '
        'mnuLanctoC857
        '
        Me.mnuLanctoC857.Image = CType(resources.GetObject("mnuLanctoC857.Image"), System.Drawing.Image)
        Me.mnuLanctoC857.Name = "mnuLanctoC857"
        Me.mnuLanctoC857.Size = New System.Drawing.Size(583, 22)
        Me.mnuLanctoC857.Text = "(T326) - Lanctos. de Ajustes em SATs Específicos (C857) - Vigência a partir de 01/" & _
            "2023"
        '
        'mnuLanctoC897
        '
        Me.mnuLanctoC897.Image = CType(resources.GetObject("mnuLanctoC897.Image"), System.Drawing.Image)
        Me.mnuLanctoC897.Name = "mnuLanctoC897"
        Me.mnuLanctoC897.Size = New System.Drawing.Size(583, 22)
        Me.mnuLanctoC897.Text = "(T327) - Lanctos. de Ajustes em SATs Específicos (C897) - Vigência a partir de 01/" & _
            "2023"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(580, 6)
        '
        'mnuE111
        '
        Me.mnuE111.Image = CType(resources.GetObject("mnuE111.Image"), System.Drawing.Image)
        Me.mnuE111.Name = "mnuE111"
        Me.mnuE111.Size = New System.Drawing.Size(583, 22)
        Me.mnuE111.Text = "(T314) - Ajuste, Benef. Incent, Apur do ICMS(E111)"
        '
        'mnuE220
        '
        Me.mnuE220.Image = CType(resources.GetObject("mnuE220.Image"), System.Drawing.Image)
        Me.mnuE220.Name = "mnuE220"
        Me.mnuE220.Size = New System.Drawing.Size(583, 22)
        Me.mnuE220.Text = "(T315) - Ajuste, Benef. Incent. Apur. do ICMS Suts. Tributária (E220)"
        '
        'sepSubApuracao
        '
        Me.sepSubApuracao.Name = "sepSubApuracao"
        Me.sepSubApuracao.Size = New System.Drawing.Size(580, 6)
        Me.sepSubApuracao.Visible = False
        '
        'mnu1921
        '
        Me.mnu1921.Image = CType(resources.GetObject("mnu1921.Image"), System.Drawing.Image)
        Me.mnu1921.Name = "mnu1921"
        Me.mnu1921.Size = New System.Drawing.Size(583, 22)
        Me.mnu1921.Text = "(T316) - Ajustes, Benefícios e Incentivos - Sub-Apuração ICMS"
        Me.mnu1921.Visible = False
        '
        'mnu1925
        '
        Me.mnu1925.Image = CType(resources.GetObject("mnu1925.Image"), System.Drawing.Image)
        Me.mnu1925.Name = "mnu1925"
        Me.mnu1925.Size = New System.Drawing.Size(583, 22)
        Me.mnu1925.Text = "(T317) - Informações Adicionais - Sub-Apuração ICMS"
        Me.mnu1925.Visible = False
        '
        'mnu1926
        '
        Me.mnu1926.Image = CType(resources.GetObject("mnu1926.Image"), System.Drawing.Image)
        Me.mnu1926.Name = "mnu1926"
        Me.mnu1926.Size = New System.Drawing.Size(583, 22)
        Me.mnu1926.Text = "(T318) - Obrigações do ICMS a Recolher - Sub-Apuração ICMS"
        Me.mnu1926.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(580, 6)
        '
        'mnuInfoSobreValoresAgregados
        '
        Me.mnuInfoSobreValoresAgregados.Image = CType(resources.GetObject("mnuInfoSobreValoresAgregados.Image"), System.Drawing.Image)
        Me.mnuInfoSobreValoresAgregados.Name = "mnuInfoSobreValoresAgregados"
        Me.mnuInfoSobreValoresAgregados.Size = New System.Drawing.Size(583, 22)
        Me.mnuInfoSobreValoresAgregados.Text = "(T319) - Informação sobre valores agregados (R1400)"
        '
        'mnuTotaisOperacoesCartoes
        '
        Me.mnuTotaisOperacoesCartoes.Image = CType(resources.GetObject("mnuTotaisOperacoesCartoes.Image"), System.Drawing.Image)
        Me.mnuTotaisOperacoesCartoes.Name = "mnuTotaisOperacoesCartoes"
        Me.mnuTotaisOperacoesCartoes.Size = New System.Drawing.Size(583, 22)
        Me.mnuTotaisOperacoesCartoes.Text = "(T320) - Totais Operações com Cartões de Crédito/Débito (R1600)"
        '
        'mnuR1601
        '
        Me.mnuR1601.Name = "mnuR1601"
        Me.mnuR1601.Size = New System.Drawing.Size(583, 22)
        Me.mnuR1601.Text = "(T325) - Operações com instrumentos de pagamentos (R1601)"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(580, 6)
        '
        'mnu1200ControleCreditosFiscaisICMS
        '
        Me.mnu1200ControleCreditosFiscaisICMS.Image = CType(resources.GetObject("mnu1200ControleCreditosFiscaisICMS.Image"), System.Drawing.Image)
        Me.mnu1200ControleCreditosFiscaisICMS.Name = "mnu1200ControleCreditosFiscaisICMS"
        Me.mnu1200ControleCreditosFiscaisICMS.Size = New System.Drawing.Size(583, 22)
        Me.mnu1200ControleCreditosFiscaisICMS.Text = "(T329) - Controle de Créditos Fiscais - ICMS (R1200)"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(375, 6)
        '
        'mnuGIA
        '
        Me.mnuGIA.Image = CType(resources.GetObject("mnuGIA.Image"), System.Drawing.Image)
        Me.mnuGIA.Name = "mnuGIA"
        Me.mnuGIA.Size = New System.Drawing.Size(378, 22)
        Me.mnuGIA.Text = "(T330) - Apuração de Impostos ICMS/IPI (E100/E210/E310)"
        '
        'mnuApuracaoCentralizada
        '
        Me.mnuApuracaoCentralizada.Image = CType(resources.GetObject("mnuApuracaoCentralizada.Image"), System.Drawing.Image)
        Me.mnuApuracaoCentralizada.Name = "mnuApuracaoCentralizada"
        Me.mnuApuracaoCentralizada.Size = New System.Drawing.Size(378, 22)
        Me.mnuApuracaoCentralizada.Text = "(T334) - Apuração Centralizada"
        Me.mnuApuracaoCentralizada.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(375, 6)
        '
        'MnuApuracaoICMSDetalhamentoCFOP
        '
        Me.MnuApuracaoICMSDetalhamentoCFOP.Name = "MnuApuracaoICMSDetalhamentoCFOP"
        Me.MnuApuracaoICMSDetalhamentoCFOP.Size = New System.Drawing.Size(378, 22)
        Me.MnuApuracaoICMSDetalhamentoCFOP.Text = "(T331) - Valores Fiscais - Detalhamento por CFOP"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(375, 6)
        '
        'btnPVASefaz
        '
        Me.btnPVASefaz.Image = CType(resources.GetObject("btnPVASefaz.Image"), System.Drawing.Image)
        Me.btnPVASefaz.Name = "btnPVASefaz"
        Me.btnPVASefaz.Size = New System.Drawing.Size(378, 22)
        Me.btnPVASefaz.Text = "(T332) - Gerar o Arquivo TXT para o PVA SEFAZ"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(375, 6)
        '
        'mnuGeraGIA
        '
        Me.mnuGeraGIA.Image = CType(resources.GetObject("mnuGeraGIA.Image"), System.Drawing.Image)
        Me.mnuGeraGIA.Name = "mnuGeraGIA"
        Me.mnuGeraGIA.Size = New System.Drawing.Size(378, 22)
        Me.mnuGeraGIA.Text = "(T333) - Gerar Arquivo GIA/GIA-ST/DAPI (TXT)"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(375, 6)
        '
        'mnuApuracaoImpostos
        '
        Me.mnuApuracaoImpostos.Name = "mnuApuracaoImpostos"
        Me.mnuApuracaoImpostos.Size = New System.Drawing.Size(378, 22)
        Me.mnuApuracaoImpostos.Text = "Apuração de Impostos em tempo real"
        Me.mnuApuracaoImpostos.Visible = False
        '
        'mnuDeclan
        '
        Me.mnuDeclan.Name = "mnuDeclan"
        Me.mnuDeclan.Size = New System.Drawing.Size(378, 22)
        Me.mnuDeclan.Text = "(T904) - Relatório de Conferência da Declan"
        Me.mnuDeclan.Visible = False
        '
        'mnuSPEDFederal
        '
        Me.mnuSPEDFederal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem17, Me.ToolStripSeparator12, Me.ComplementosDaEscrituraçãoToolStripMenuItem, Me.ToolStripMenuItem7, Me.mnuPISCOFINS, Me.ToolStripMenuItem6, Me.btnPVAFederal, Me.sepApuracaoImpCSLL, Me.mnuApuracaoImpCSLL})
        Me.mnuSPEDFederal.Name = "mnuSPEDFederal"
        Me.mnuSPEDFederal.Size = New System.Drawing.Size(66, 20)
        Me.mnuSPEDFederal.Text = "FEDERAL"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuF100, Me.ToolStripSeparator1, Me.mnuF120, Me.mnuF130, Me.ToolStripSeparator5, Me.mnuF150, Me.ToolStripMenuItem18, Me.mnuF600, Me.mnuF700, Me.mnuF800})
        Me.ToolStripMenuItem17.Image = CType(resources.GetObject("ToolStripMenuItem17.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(384, 22)
        Me.ToolStripMenuItem17.Text = "Lançamentos Diretos Geradores de Contribuição && Crédito"
        '
        'mnuF100
        '
        Me.mnuF100.Image = CType(resources.GetObject("mnuF100.Image"), System.Drawing.Image)
        Me.mnuF100.Name = "mnuF100"
        Me.mnuF100.Size = New System.Drawing.Size(531, 22)
        Me.mnuF100.Text = "(T201) - Outros Documentos e Operações (F100)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(528, 6)
        '
        'mnuF120
        '
        Me.mnuF120.Image = CType(resources.GetObject("mnuF120.Image"), System.Drawing.Image)
        Me.mnuF120.Name = "mnuF120"
        Me.mnuF120.Size = New System.Drawing.Size(531, 22)
        Me.mnuF120.Text = "(T202) - Depreciação e Amortização dos Bens Incorporados ao Ativo Imobilizado (F12" & _
            "0)"
        '
        'mnuF130
        '
        Me.mnuF130.Image = CType(resources.GetObject("mnuF130.Image"), System.Drawing.Image)
        Me.mnuF130.Name = "mnuF130"
        Me.mnuF130.Size = New System.Drawing.Size(531, 22)
        Me.mnuF130.Text = "(T203) - Aquisições e Contribuições dos Bens Incorporados ao Ativo Imobilizado (F1" & _
            "30)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(528, 6)
        '
        'mnuF150
        '
        Me.mnuF150.Image = CType(resources.GetObject("mnuF150.Image"), System.Drawing.Image)
        Me.mnuF150.Name = "mnuF150"
        Me.mnuF150.Size = New System.Drawing.Size(531, 22)
        Me.mnuF150.Text = "(T204) - Crédito Presumido Sobre Estoque de Abertura (F150)"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(528, 6)
        '
        'mnuF600
        '
        Me.mnuF600.Image = CType(resources.GetObject("mnuF600.Image"), System.Drawing.Image)
        Me.mnuF600.Name = "mnuF600"
        Me.mnuF600.Size = New System.Drawing.Size(531, 22)
        Me.mnuF600.Text = "(T205) - Contribuições Retidas na Fonte (F600)"
        '
        'mnuF700
        '
        Me.mnuF700.Image = CType(resources.GetObject("mnuF700.Image"), System.Drawing.Image)
        Me.mnuF700.Name = "mnuF700"
        Me.mnuF700.Size = New System.Drawing.Size(531, 22)
        Me.mnuF700.Text = "(T206) - Deduções Diversas (F700)"
        '
        'mnuF800
        '
        Me.mnuF800.Name = "mnuF800"
        Me.mnuF800.Size = New System.Drawing.Size(531, 22)
        Me.mnuF800.Text = "(T213) - Créditos Decorrentes de Eventos de Incorporação, Fusão e Cisão (F800)"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(381, 6)
        '
        'ComplementosDaEscrituraçãoToolStripMenuItem
        '
        Me.ComplementosDaEscrituraçãoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu1300, Me.mnu1700, Me.mnuP100, Me.mnuR1010})
        Me.ComplementosDaEscrituraçãoToolStripMenuItem.Name = "ComplementosDaEscrituraçãoToolStripMenuItem"
        Me.ComplementosDaEscrituraçãoToolStripMenuItem.Size = New System.Drawing.Size(384, 22)
        Me.ComplementosDaEscrituraçãoToolStripMenuItem.Text = "Complementos da Escrituração"
        '
        'mnu1300
        '
        Me.mnu1300.Image = CType(resources.GetObject("mnu1300.Image"), System.Drawing.Image)
        Me.mnu1300.Name = "mnu1300"
        Me.mnu1300.Size = New System.Drawing.Size(413, 22)
        Me.mnu1300.Text = "(T207) - Valores Retidos na Fonte - PIS/PASEP (1300)"
        '
        'mnu1700
        '
        Me.mnu1700.Image = CType(resources.GetObject("mnu1700.Image"), System.Drawing.Image)
        Me.mnu1700.Name = "mnu1700"
        Me.mnu1700.Size = New System.Drawing.Size(413, 22)
        Me.mnu1700.Text = "(T208) - Valores Retidos na Fonte - COFINS (1700)"
        '
        'mnuP100
        '
        Me.mnuP100.Image = CType(resources.GetObject("mnuP100.Image"), System.Drawing.Image)
        Me.mnuP100.Name = "mnuP100"
        Me.mnuP100.Size = New System.Drawing.Size(413, 22)
        Me.mnuP100.Text = "(T209) - Contribuição Previdenciária Sobre a Receita Bruta (P100)"
        '
        'mnuR1010
        '
        Me.mnuR1010.Image = My.Resources.Resources.EditInformationHS
        Me.mnuR1010.Name = "mnuR1010"
        Me.mnuR1010.Size = New System.Drawing.Size(413, 22)
        Me.mnuR1010.Text = "(T212) - Processo Referenciado – Ação Judicial (1010)"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(381, 6)
        '
        'mnuPISCOFINS
        '
        Me.mnuPISCOFINS.Image = CType(resources.GetObject("mnuPISCOFINS.Image"), System.Drawing.Image)
        Me.mnuPISCOFINS.Name = "mnuPISCOFINS"
        Me.mnuPISCOFINS.Size = New System.Drawing.Size(384, 22)
        Me.mnuPISCOFINS.Text = "(T210) - Apuração do PIS/PASEP && COFINS (Bloco M)"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(381, 6)
        '
        'btnPVAFederal
        '
        Me.btnPVAFederal.Image = CType(resources.GetObject("btnPVAFederal.Image"), System.Drawing.Image)
        Me.btnPVAFederal.Name = "btnPVAFederal"
        Me.btnPVAFederal.Size = New System.Drawing.Size(384, 22)
        Me.btnPVAFederal.Text = "(T211) - Gerar o Arquivo TXT para o PVA Federal"
        '
        'sepApuracaoImpCSLL
        '
        Me.sepApuracaoImpCSLL.Name = "sepApuracaoImpCSLL"
        Me.sepApuracaoImpCSLL.Size = New System.Drawing.Size(381, 6)
        Me.sepApuracaoImpCSLL.Visible = False
        '
        'mnuApuracaoImpCSLL
        '
        Me.mnuApuracaoImpCSLL.Name = "mnuApuracaoImpCSLL"
        Me.mnuApuracaoImpCSLL.Size = New System.Drawing.Size(384, 22)
        Me.mnuApuracaoImpCSLL.Text = "Apuração Imposto de Renda e Contribuição Social"
        Me.mnuApuracaoImpCSLL.Visible = False
        '
        'mnuAuditoria
        '
        Me.mnuAuditoria.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDivergenciasICMSHomologacao, Me.ToolStripSeparator9, Me.mnuDivergenciasIPI, Me.ToolStripSeparator11, Me.mnuDivergencias, Me.ToolStripSeparator7, Me.MnuCreditoOrtogado, Me.MnuGestaoCreditoOutorgado, Me.btnEventos, Me.btnCalculoFEEF, Me.MnuDivergenciasProdutorRural, Me.MnuDivergenciasProdutorRuralNovo, Me.mnuRelNFArmazenGeral, Me.ToolStripMenuItem12, Me.mnuLivrosFiscais, Me.mnuRelatorioDiferencialSN, Me.mnuNovoLivrosFiscais, Me.MnuRelatorioFaturamento, Me.ToolStripMenuItem20, Me.MnuGuiasRecolhimento, Me.ToolStripMenuItem21, Me.mnuEvolucaoImpostosSefaz, Me.mnuEvolucaoImpostosFederal, Me.ToolStripMenuItem23, Me.FaturamentoConsolidadoToolStripMenuItem, Me.RelatoriosDeServicosMenuItem})
        Me.mnuAuditoria.Name = "mnuAuditoria"
        Me.mnuAuditoria.Size = New System.Drawing.Size(71, 20)
        Me.mnuAuditoria.Text = "Relatórios"
        '
        'mnuDivergenciasICMSHomologacao
        '
        Me.mnuDivergenciasICMSHomologacao.Image = CType(resources.GetObject("mnuDivergenciasICMSHomologacao.Image"), System.Drawing.Image)
        Me.mnuDivergenciasICMSHomologacao.Name = "mnuDivergenciasICMSHomologacao"
        Me.mnuDivergenciasICMSHomologacao.Size = New System.Drawing.Size(342, 22)
        Me.mnuDivergenciasICMSHomologacao.Text = "(T401) - Divergências ICMS Entradas/Saídas"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(339, 6)
        '
        'mnuDivergenciasIPI
        '
        Me.mnuDivergenciasIPI.Image = CType(resources.GetObject("mnuDivergenciasIPI.Image"), System.Drawing.Image)
        Me.mnuDivergenciasIPI.Name = "mnuDivergenciasIPI"
        Me.mnuDivergenciasIPI.Size = New System.Drawing.Size(342, 22)
        Me.mnuDivergenciasIPI.Text = "(T402) - Divergências IPI"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(339, 6)
        '
        'mnuDivergencias
        '
        Me.mnuDivergencias.Image = CType(resources.GetObject("mnuDivergencias.Image"), System.Drawing.Image)
        Me.mnuDivergencias.Name = "mnuDivergencias"
        Me.mnuDivergencias.Size = New System.Drawing.Size(342, 22)
        Me.mnuDivergencias.Text = "(T403) - Divergências PIS/COFINS"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(339, 6)
        '
        'MnuCreditoOrtogado
        '
        Me.MnuCreditoOrtogado.Image = CType(resources.GetObject("MnuCreditoOrtogado.Image"), System.Drawing.Image)
        Me.MnuCreditoOrtogado.Name = "MnuCreditoOrtogado"
        Me.MnuCreditoOrtogado.Size = New System.Drawing.Size(342, 22)
        Me.MnuCreditoOrtogado.Text = "(T404) - Crédito Outorgado"
        '
        'MnuGestaoCreditoOutorgado
        '
        Me.MnuGestaoCreditoOutorgado.Image = My.Resources.Resources.compareversionsHS
        Me.MnuGestaoCreditoOutorgado.Name = "MnuGestaoCreditoOutorgado"
        Me.MnuGestaoCreditoOutorgado.Size = New System.Drawing.Size(342, 22)
        Me.MnuGestaoCreditoOutorgado.Text = "(T404) - Gestão Crédito Outorgado (NOVO)"
        '
        'btnEventos
        '
        Me.btnEventos.Image = CType(resources.GetObject("btnEventos.Image"), System.Drawing.Image)
        Me.btnEventos.Name = "btnEventos"
        Me.btnEventos.Size = New System.Drawing.Size(342, 22)
        Me.btnEventos.Text = "(T405) - Eventos"
        '
        'btnCalculoFEEF
        '
        Me.btnCalculoFEEF.Image = CType(resources.GetObject("btnCalculoFEEF.Image"), System.Drawing.Image)
        Me.btnCalculoFEEF.Name = "btnCalculoFEEF"
        Me.btnCalculoFEEF.Size = New System.Drawing.Size(342, 22)
        Me.btnCalculoFEEF.Text = "(T406) - Fundo Estadual de Equilíbrio Fiscal - (FEEF)"
        '
        'MnuDivergenciasProdutorRural
        '
        Me.MnuDivergenciasProdutorRural.Image = CType(resources.GetObject("MnuDivergenciasProdutorRural.Image"), System.Drawing.Image)
        Me.MnuDivergenciasProdutorRural.Name = "MnuDivergenciasProdutorRural"
        Me.MnuDivergenciasProdutorRural.Size = New System.Drawing.Size(342, 22)
        Me.MnuDivergenciasProdutorRural.Text = "(T407) - Produtor Rural - Até 12/2020"
        '
        'MnuDivergenciasProdutorRuralNovo
        '
        Me.MnuDivergenciasProdutorRuralNovo.Image = CType(resources.GetObject("MnuDivergenciasProdutorRuralNovo.Image"), System.Drawing.Image)
        Me.MnuDivergenciasProdutorRuralNovo.Name = "MnuDivergenciasProdutorRuralNovo"
        Me.MnuDivergenciasProdutorRuralNovo.Size = New System.Drawing.Size(342, 22)
        Me.MnuDivergenciasProdutorRuralNovo.Text = "(T416) - Produtor Rural - A partir 01/2021"
        '
        'mnuRelNFArmazenGeral
        '
        Me.mnuRelNFArmazenGeral.Image = CType(resources.GetObject("mnuRelNFArmazenGeral.Image"), System.Drawing.Image)
        Me.mnuRelNFArmazenGeral.Name = "mnuRelNFArmazenGeral"
        Me.mnuRelNFArmazenGeral.Size = New System.Drawing.Size(342, 22)
        Me.mnuRelNFArmazenGeral.Text = "(T417) - Notas Fiscais de Armazém"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(339, 6)
        '
        'mnuLivrosFiscais
        '
        Me.mnuLivrosFiscais.Image = CType(resources.GetObject("mnuLivrosFiscais.Image"), System.Drawing.Image)
        Me.mnuLivrosFiscais.Name = "mnuLivrosFiscais"
        Me.mnuLivrosFiscais.Size = New System.Drawing.Size(342, 22)
        Me.mnuLivrosFiscais.Text = "(T408) - Livros Fiscais"
        '
        'mnuRelatorioDiferencialSN
        '
        Me.mnuRelatorioDiferencialSN.Image = My.Resources.Resources.Book_StackOfReportsHS
        Me.mnuRelatorioDiferencialSN.Name = "mnuRelatorioDiferencialSN"
        Me.mnuRelatorioDiferencialSN.Size = New System.Drawing.Size(342, 22)
        Me.mnuRelatorioDiferencialSN.Text = "(T415) - Diferencial de Alíquotas"
        '
        'mnuNovoLivrosFiscais
        '
        Me.mnuNovoLivrosFiscais.Image = CType(resources.GetObject("mnuNovoLivrosFiscais.Image"), System.Drawing.Image)
        Me.mnuNovoLivrosFiscais.Name = "mnuNovoLivrosFiscais"
        Me.mnuNovoLivrosFiscais.Size = New System.Drawing.Size(342, 22)
        Me.mnuNovoLivrosFiscais.Text = "(T414) - Livros Fiscais"
        '
        'MnuRelatorioFaturamento
        '
        Me.MnuRelatorioFaturamento.Image = CType(resources.GetObject("MnuRelatorioFaturamento.Image"), System.Drawing.Image)
        Me.MnuRelatorioFaturamento.Name = "MnuRelatorioFaturamento"
        Me.MnuRelatorioFaturamento.Size = New System.Drawing.Size(342, 22)
        Me.MnuRelatorioFaturamento.Text = "(T409) - Relatório de Faturamento"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(339, 6)
        '
        'MnuGuiasRecolhimento
        '
        Me.MnuGuiasRecolhimento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DARFIPI, Me.MnuDARFPISCOFINS, Me.ToolStripMenuItem15, Me.MnuGARE, Me.MnuGAREST})
        Me.MnuGuiasRecolhimento.Image = CType(resources.GetObject("MnuGuiasRecolhimento.Image"), System.Drawing.Image)
        Me.MnuGuiasRecolhimento.Name = "MnuGuiasRecolhimento"
        Me.MnuGuiasRecolhimento.Size = New System.Drawing.Size(342, 22)
        Me.MnuGuiasRecolhimento.Text = "Guias de Recolhimento"
        '
        'DARFIPI
        '
        Me.DARFIPI.Image = CType(resources.GetObject("DARFIPI.Image"), System.Drawing.Image)
        Me.DARFIPI.Name = "DARFIPI"
        Me.DARFIPI.Size = New System.Drawing.Size(211, 22)
        Me.DARFIPI.Text = "(T410) - DARF IPI"
        '
        'MnuDARFPISCOFINS
        '
        Me.MnuDARFPISCOFINS.Image = CType(resources.GetObject("MnuDARFPISCOFINS.Image"), System.Drawing.Image)
        Me.MnuDARFPISCOFINS.Name = "MnuDARFPISCOFINS"
        Me.MnuDARFPISCOFINS.Size = New System.Drawing.Size(211, 22)
        Me.MnuDARFPISCOFINS.Text = "(T411) - DARF PIS/COFINS"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(208, 6)
        '
        'MnuGARE
        '
        Me.MnuGARE.Image = CType(resources.GetObject("MnuGARE.Image"), System.Drawing.Image)
        Me.MnuGARE.Name = "MnuGARE"
        Me.MnuGARE.Size = New System.Drawing.Size(211, 22)
        Me.MnuGARE.Text = "(T412) - GARE ICMS"
        '
        'MnuGAREST
        '
        Me.MnuGAREST.Name = "MnuGAREST"
        Me.MnuGAREST.Size = New System.Drawing.Size(211, 22)
        Me.MnuGAREST.Text = "(T413) - GARE ICMS ST "
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(339, 6)
        Me.ToolStripMenuItem21.Visible = False
        '
        'mnuEvolucaoImpostosSefaz
        '
        Me.mnuEvolucaoImpostosSefaz.Image = CType(resources.GetObject("mnuEvolucaoImpostosSefaz.Image"), System.Drawing.Image)
        Me.mnuEvolucaoImpostosSefaz.Name = "mnuEvolucaoImpostosSefaz"
        Me.mnuEvolucaoImpostosSefaz.Size = New System.Drawing.Size(342, 22)
        Me.mnuEvolucaoImpostosSefaz.Text = "Evolução do ICMS Apurado"
        Me.mnuEvolucaoImpostosSefaz.Visible = False
        '
        'mnuEvolucaoImpostosFederal
        '
        Me.mnuEvolucaoImpostosFederal.Image = CType(resources.GetObject("mnuEvolucaoImpostosFederal.Image"), System.Drawing.Image)
        Me.mnuEvolucaoImpostosFederal.Name = "mnuEvolucaoImpostosFederal"
        Me.mnuEvolucaoImpostosFederal.Size = New System.Drawing.Size(342, 22)
        Me.mnuEvolucaoImpostosFederal.Text = "Evolução do PIS/COFINS Apurado"
        Me.mnuEvolucaoImpostosFederal.Visible = False
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(339, 6)
        '
        'FaturamentoConsolidadoToolStripMenuItem
        '
        Me.FaturamentoConsolidadoToolStripMenuItem.Image = CType(resources.GetObject("FaturamentoConsolidadoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FaturamentoConsolidadoToolStripMenuItem.Name = "FaturamentoConsolidadoToolStripMenuItem"
        Me.FaturamentoConsolidadoToolStripMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.FaturamentoConsolidadoToolStripMenuItem.Text = "(T905) - Faturamento Consolidado"
        '
        'RelatoriosDeServicosMenuItem
        '
        Me.RelatoriosDeServicosMenuItem.Image = My.Resources.Resources.WarningHS
        Me.RelatoriosDeServicosMenuItem.Name = "RelatoriosDeServicosMenuItem"
        Me.RelatoriosDeServicosMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.RelatoriosDeServicosMenuItem.Text = "(T907) - Relatórios de Serviços"
        '
        'btnInvFiscal
        '
        Me.btnInvFiscal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnInvFiscalGestao, Me.ToolStripMenuItem13, Me.btnInvFiscalEditar, Me.btnInvFiscalAjuste, Me.ToolStripMenuItem14, Me.btnInvRel, Me.ToolStripMenuItem19, Me.btnInvFiscalManutCFOP})
        Me.btnInvFiscal.Name = "btnInvFiscal"
        Me.btnInvFiscal.Size = New System.Drawing.Size(104, 20)
        Me.btnInvFiscal.Text = "Inventário Fiscal"
        Me.btnInvFiscal.Visible = False
        '
        'btnInvFiscalGestao
        '
        Me.btnInvFiscalGestao.Image = CType(resources.GetObject("btnInvFiscalGestao.Image"), System.Drawing.Image)
        Me.btnInvFiscalGestao.Name = "btnInvFiscalGestao"
        Me.btnInvFiscalGestao.Size = New System.Drawing.Size(251, 22)
        Me.btnInvFiscalGestao.Text = "(T501) - Gestão do Cálculo"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(248, 6)
        '
        'btnInvFiscalEditar
        '
        Me.btnInvFiscalEditar.Image = CType(resources.GetObject("btnInvFiscalEditar.Image"), System.Drawing.Image)
        Me.btnInvFiscalEditar.Name = "btnInvFiscalEditar"
        Me.btnInvFiscalEditar.Size = New System.Drawing.Size(251, 22)
        Me.btnInvFiscalEditar.Text = "(T502) - Editar Valores Calculados"
        '
        'btnInvFiscalAjuste
        '
        Me.btnInvFiscalAjuste.Image = CType(resources.GetObject("btnInvFiscalAjuste.Image"), System.Drawing.Image)
        Me.btnInvFiscalAjuste.Name = "btnInvFiscalAjuste"
        Me.btnInvFiscalAjuste.Size = New System.Drawing.Size(251, 22)
        Me.btnInvFiscalAjuste.Text = "(T503) - Ajuste Valores Calculados"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(248, 6)
        '
        'btnInvRel
        '
        Me.btnInvRel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnInvRelPosicao, Me.btnInvRelMovto})
        Me.btnInvRel.Image = CType(resources.GetObject("btnInvRel.Image"), System.Drawing.Image)
        Me.btnInvRel.Name = "btnInvRel"
        Me.btnInvRel.Size = New System.Drawing.Size(251, 22)
        Me.btnInvRel.Text = "Relatórios"
        '
        'btnInvRelPosicao
        '
        Me.btnInvRelPosicao.Name = "btnInvRelPosicao"
        Me.btnInvRelPosicao.Size = New System.Drawing.Size(264, 22)
        Me.btnInvRelPosicao.Text = "(T504) - Posição de Estoque"
        '
        'btnInvRelMovto
        '
        Me.btnInvRelMovto.Name = "btnInvRelMovto"
        Me.btnInvRelMovto.Size = New System.Drawing.Size(264, 22)
        Me.btnInvRelMovto.Text = "(T505) - Movimentação de Produtos"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(248, 6)
        '
        'btnInvFiscalManutCFOP
        '
        Me.btnInvFiscalManutCFOP.Image = CType(resources.GetObject("btnInvFiscalManutCFOP.Image"), System.Drawing.Image)
        Me.btnInvFiscalManutCFOP.Name = "btnInvFiscalManutCFOP"
        Me.btnInvFiscalManutCFOP.Size = New System.Drawing.Size(251, 22)
        Me.btnInvFiscalManutCFOP.Text = "(T506) - Manutenção CFOP"
        '
        'btnGestaoAppFilas
        '
        Me.btnGestaoAppFilas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAcompanhamentoTicketTurboSPED, Me.btnAcompanhamentoTicketTurboSPEDNFEEnt, Me.ToolStripMenuItem10, Me.btnAcompanhamentoPVAServidorAPP, Me.ToolStripSeparator19, Me.btnBloqueioTicketsTurboSped, Me.btnMovtoSPED})
        Me.btnGestaoAppFilas.Name = "btnGestaoAppFilas"
        Me.btnGestaoAppFilas.Size = New System.Drawing.Size(100, 20)
        Me.btnGestaoAppFilas.Text = "Filas de Tickets "
        '
        'btnAcompanhamentoTicketTurboSPED
        '
        Me.btnAcompanhamentoTicketTurboSPED.Image = CType(resources.GetObject("btnAcompanhamentoTicketTurboSPED.Image"), System.Drawing.Image)
        Me.btnAcompanhamentoTicketTurboSPED.Name = "btnAcompanhamentoTicketTurboSPED"
        Me.btnAcompanhamentoTicketTurboSPED.Size = New System.Drawing.Size(503, 22)
        Me.btnAcompanhamentoTicketTurboSPED.Text = "(T901) - Tickets de Importação Automática"
        '
        'btnAcompanhamentoTicketTurboSPEDNFEEnt
        '
        Me.btnAcompanhamentoTicketTurboSPEDNFEEnt.Image = CType(resources.GetObject("btnAcompanhamentoTicketTurboSPEDNFEEnt.Image"), System.Drawing.Image)
        Me.btnAcompanhamentoTicketTurboSPEDNFEEnt.Name = "btnAcompanhamentoTicketTurboSPEDNFEEnt"
        Me.btnAcompanhamentoTicketTurboSPEDNFEEnt.Size = New System.Drawing.Size(503, 22)
        Me.btnAcompanhamentoTicketTurboSPEDNFEEnt.Text = "(T902) - Gestão de Tickets Não Importados por Falta de Relacionamento/Cadastro"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(500, 6)
        '
        'btnAcompanhamentoPVAServidorAPP
        '
        Me.btnAcompanhamentoPVAServidorAPP.Name = "btnAcompanhamentoPVAServidorAPP"
        Me.btnAcompanhamentoPVAServidorAPP.Size = New System.Drawing.Size(503, 22)
        Me.btnAcompanhamentoPVAServidorAPP.Text = "(T903) - Servidor APP - Solicitações"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(500, 6)
        '
        'btnBloqueioTicketsTurboSped
        '
        Me.btnBloqueioTicketsTurboSped.Image = CType(resources.GetObject("btnBloqueioTicketsTurboSped.Image"), System.Drawing.Image)
        Me.btnBloqueioTicketsTurboSped.Name = "btnBloqueioTicketsTurboSped"
        Me.btnBloqueioTicketsTurboSped.Size = New System.Drawing.Size(503, 22)
        Me.btnBloqueioTicketsTurboSped.Text = "(C930) - Gestão de Bloqueio de Tickets de Importação Automática"
        '
        'btnMovtoSPED
        '
        Me.btnMovtoSPED.Image = CType(resources.GetObject("btnMovtoSPED.Image"), System.Drawing.Image)
        Me.btnMovtoSPED.Name = "btnMovtoSPED"
        Me.btnMovtoSPED.Size = New System.Drawing.Size(503, 22)
        Me.btnMovtoSPED.Text = "(T191) - Movimentação de Documentos Escriturados no SPED"
        '
        'mnuSimplesNacional
        '
        Me.mnuSimplesNacional.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConsultaDeAnexos, Me.ToolStripMenuItem16, Me.btnCalculoSimplesNacional, Me.ToolStripSeparator24, Me.mnuParametrosSN})
        Me.mnuSimplesNacional.Name = "mnuSimplesNacional"
        Me.mnuSimplesNacional.Size = New System.Drawing.Size(110, 20)
        Me.mnuSimplesNacional.Text = "Simples Nacional"
        '
        'btnConsultaDeAnexos
        '
        Me.btnConsultaDeAnexos.Name = "btnConsultaDeAnexos"
        Me.btnConsultaDeAnexos.Size = New System.Drawing.Size(305, 22)
        Me.btnConsultaDeAnexos.Text = "(T601) - Consulta de Anexos"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(302, 6)
        '
        'btnCalculoSimplesNacional
        '
        Me.btnCalculoSimplesNacional.Name = "btnCalculoSimplesNacional"
        Me.btnCalculoSimplesNacional.Size = New System.Drawing.Size(305, 22)
        Me.btnCalculoSimplesNacional.Text = "(T602) - Cálculo do Simples Nacional"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(302, 6)
        '
        'mnuParametrosSN
        '
        Me.mnuParametrosSN.Name = "mnuParametrosSN"
        Me.mnuParametrosSN.Size = New System.Drawing.Size(305, 22)
        Me.mnuParametrosSN.Text = "(T603) - Configurações do Simples Nacional"
        '
        'mnuREINF
        '
        Me.mnuREINF.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu711, Me.ToolStripSeparator22, Me.mnuR1050, Me.mnuR1070, Me.ToolStripSeparator27, Me.mnuR2010, Me.mnuR2020, Me.mnuR2055, Me.mnuR2060, Me.mnuR2070, Me.ToolStripSeparator26, Me.mnuR4010, Me.mnuR4020, Me.mnuR4040, Me.mnuR4080})
        Me.mnuREINF.Name = "mnuREINF"
        Me.mnuREINF.Size = New System.Drawing.Size(50, 20)
        Me.mnuREINF.Text = "REINF"
        '
        'mnu711
        '
        Me.mnu711.Name = "mnu711"
        Me.mnu711.Size = New System.Drawing.Size(473, 22)
        Me.mnu711.Text = "(T810) - Gestão de Eventos - REINF"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(470, 6)
        '
        'mnuR1050
        '
        Me.mnuR1050.Name = "mnuR1050"
        Me.mnuR1050.Size = New System.Drawing.Size(473, 22)
        Me.mnuR1050.Text = "(T813) - R-1050 - Tabela de entidades ligadas"
        '
        'mnuR1070
        '
        Me.mnuR1070.Name = "mnuR1070"
        Me.mnuR1070.Size = New System.Drawing.Size(473, 22)
        Me.mnuR1070.Text = "(T802) - R-1070 - Tabela de Processos Administrativos/Judiciais"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(470, 6)
        '
        'mnuR2010
        '
        Me.mnuR2010.Name = "mnuR2010"
        Me.mnuR2010.Size = New System.Drawing.Size(473, 22)
        Me.mnuR2010.Text = "(T803) - R-2010 - Retenção Contribuição Previdenciária - Serviços Tomados"
        '
        'mnuR2020
        '
        Me.mnuR2020.Name = "mnuR2020"
        Me.mnuR2020.Size = New System.Drawing.Size(473, 22)
        Me.mnuR2020.Text = "(T804) - R-2020 - Retenção Contribuição Previdenciária - Serviços Prestados"
        '
        'mnuR2055
        '
        Me.mnuR2055.Name = "mnuR2055"
        Me.mnuR2055.Size = New System.Drawing.Size(473, 22)
        Me.mnuR2055.Text = "(T812) - R-2055 - Aquisição de produção rural"
        '
        'mnuR2060
        '
        Me.mnuR2060.Name = "mnuR2060"
        Me.mnuR2060.Size = New System.Drawing.Size(473, 22)
        Me.mnuR2060.Text = "(T811) - R-2060 - Contribuição Previdenciária sobre a Receita Bruta - CPRB"
        Me.mnuR2060.Visible = False
        '
        'mnuR2070
        '
        Me.mnuR2070.Name = "mnuR2070"
        Me.mnuR2070.Size = New System.Drawing.Size(473, 22)
        Me.mnuR2070.Text = "(T805) - R-2070 - Retenções na Fonte - IR, CSLL, Cofins, PIS/PASEP (invisivel)"
        Me.mnuR2070.Visible = False
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(470, 6)
        '
        'mnuR4010
        '
        Me.mnuR4010.Name = "mnuR4010"
        Me.mnuR4010.Size = New System.Drawing.Size(473, 22)
        Me.mnuR4010.Text = "(T814) - R-4010 - Pagamentos/créditos a beneficiário pessoa física"
        '
        'mnuR4020
        '
        Me.mnuR4020.Name = "mnuR4020"
        Me.mnuR4020.Size = New System.Drawing.Size(473, 22)
        Me.mnuR4020.Text = "(T815) - R-4020 - Pagamentos/créditos a beneficiário pessoa jurídica"
        '
        'mnuR4040
        '
        Me.mnuR4040.Name = "mnuR4040"
        Me.mnuR4040.Size = New System.Drawing.Size(473, 22)
        Me.mnuR4040.Text = "(T816) - R-4040 - Pagamentos/créditos a beneficiários não identificados"
        '
        'mnuR4080
        '
        Me.mnuR4080.Name = "mnuR4080"
        Me.mnuR4080.Size = New System.Drawing.Size(473, 22)
        Me.mnuR4080.Text = "(T817) - R-4080 - Retenção no recebimento"
        '
        'mnuCIAP
        '
        Me.mnuCIAP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNovoCIAP})
        Me.mnuCIAP.Name = "mnuCIAP"
        Me.mnuCIAP.Size = New System.Drawing.Size(45, 20)
        Me.mnuCIAP.Text = "CIAP"
        '
        'btnNovoCIAP
        '
        Me.btnNovoCIAP.Image = CType(resources.GetObject("btnNovoCIAP.Image"), System.Drawing.Image)
        Me.btnNovoCIAP.Name = "btnNovoCIAP"
        Me.btnNovoCIAP.Size = New System.Drawing.Size(202, 22)
        Me.btnNovoCIAP.Text = "(T323) - Gestão do CIAP "
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNotificacoes, Me.sepAtalhos, Me.btnCentralizador, Me.lblCentralizador, Me.ToolStripLabel1, Me.cmbGrupoEconomico, Me.cmbCaixaEntrada, Me.ToolStripSeparator2, Me.btnHelpCaixasEntrada})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1171, 26)
        Me.ToolStrip.TabIndex = 31
        Me.ToolStrip.Text = "ToolStrip"
        '
        'btnNotificacoes
        '
        Me.btnNotificacoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNotificacoes.Image = CType(resources.GetObject("btnNotificacoes.Image"), System.Drawing.Image)
        Me.btnNotificacoes.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNotificacoes.Name = "btnNotificacoes"
        Me.btnNotificacoes.Size = New System.Drawing.Size(23, 23)
        Me.btnNotificacoes.Text = "New"
        Me.btnNotificacoes.ToolTipText = "Visualizar as Notificações"
        '
        'sepAtalhos
        '
        Me.sepAtalhos.Name = "sepAtalhos"
        Me.sepAtalhos.Size = New System.Drawing.Size(6, 26)
        '
        'btnCentralizador
        '
        Me.btnCentralizador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCentralizador.ForeColor = System.Drawing.Color.Blue
        Me.btnCentralizador.Image = CType(resources.GetObject("btnCentralizador.Image"), System.Drawing.Image)
        Me.btnCentralizador.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCentralizador.Name = "btnCentralizador"
        Me.btnCentralizador.Size = New System.Drawing.Size(65, 23)
        Me.btnCentralizador.Text = "Trocar:"
        '
        'lblCentralizador
        '
        Me.lblCentralizador.AutoSize = False
        Me.lblCentralizador.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCentralizador.Name = "lblCentralizador"
        Me.lblCentralizador.Size = New System.Drawing.Size(400, 22)
        Me.lblCentralizador.Text = "lblCentralizador"
        Me.lblCentralizador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(101, 23)
        Me.ToolStripLabel1.Text = "Caixa de Entrada:"
        '
        'cmbGrupoEconomico
        '
        Me.cmbGrupoEconomico.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbGrupoEconomico.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbGrupoEconomico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrupoEconomico.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbGrupoEconomico.MaxDropDownItems = 12
        Me.cmbGrupoEconomico.Name = "cmbGrupoEconomico"
        Me.cmbGrupoEconomico.Size = New System.Drawing.Size(200, 26)
        '
        'cmbCaixaEntrada
        '
        Me.cmbCaixaEntrada.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCaixaEntrada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCaixaEntrada.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCaixaEntrada.MaxDropDownItems = 12
        Me.cmbCaixaEntrada.Name = "cmbCaixaEntrada"
        Me.cmbCaixaEntrada.Size = New System.Drawing.Size(460, 22)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnHelpCaixasEntrada
        '
        Me.btnHelpCaixasEntrada.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelpCaixasEntrada.Image = CType(resources.GetObject("btnHelpCaixasEntrada.Image"), System.Drawing.Image)
        Me.btnHelpCaixasEntrada.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelpCaixasEntrada.Name = "btnHelpCaixasEntrada"
        Me.btnHelpCaixasEntrada.Size = New System.Drawing.Size(23, 20)
        Me.btnHelpCaixasEntrada.ToolTipText = "Consultar Caixas de Entradas/Centralizadores"
        '
        'TimerVerificaBaseParada
        '
        Me.TimerVerificaBaseParada.Interval = 1000
        '
        'pnlConsultaCaixaEntrada
        '
        Me.pnlConsultaCaixaEntrada.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlConsultaCaixaEntrada.Controls.Add(Me.btnFecharConsultaCaixaEntrada)
        Me.pnlConsultaCaixaEntrada.Controls.Add(Me.btnOKCaixaEntrada)
        Me.pnlConsultaCaixaEntrada.Controls.Add(Me.txtCaixaEntrada)
        Me.pnlConsultaCaixaEntrada.Controls.Add(Me.Label2)
        Me.pnlConsultaCaixaEntrada.Controls.Add(Me.DataGridView1)
        Me.pnlConsultaCaixaEntrada.Location = New System.Drawing.Point(519, 52)
        Me.pnlConsultaCaixaEntrada.Name = "pnlConsultaCaixaEntrada"
        Me.pnlConsultaCaixaEntrada.Size = New System.Drawing.Size(761, 221)
        Me.pnlConsultaCaixaEntrada.TabIndex = 35
        Me.pnlConsultaCaixaEntrada.Visible = False
        '
        'btnFecharConsultaCaixaEntrada
        '
        Me.btnFecharConsultaCaixaEntrada.Location = New System.Drawing.Point(649, 6)
        Me.btnFecharConsultaCaixaEntrada.Name = "btnFecharConsultaCaixaEntrada"
        Me.btnFecharConsultaCaixaEntrada.Size = New System.Drawing.Size(102, 26)
        Me.btnFecharConsultaCaixaEntrada.TabIndex = 106
        Me.btnFecharConsultaCaixaEntrada.Text = "Fechar"
        Me.btnFecharConsultaCaixaEntrada.UseVisualStyleBackColor = True
        '
        'btnOKCaixaEntrada
        '
        Me.btnOKCaixaEntrada.Location = New System.Drawing.Point(557, 6)
        Me.btnOKCaixaEntrada.Name = "btnOKCaixaEntrada"
        Me.btnOKCaixaEntrada.Size = New System.Drawing.Size(49, 26)
        Me.btnOKCaixaEntrada.TabIndex = 18
        Me.btnOKCaixaEntrada.Text = "OK"
        Me.btnOKCaixaEntrada.UseVisualStyleBackColor = True
        '
        'txtCaixaEntrada
        '
        Me.txtCaixaEntrada.Location = New System.Drawing.Point(85, 6)
        Me.txtCaixaEntrada.Name = "txtCaixaEntrada"
        Me.txtCaixaEntrada.Size = New System.Drawing.Size(466, 20)
        Me.txtCaixaEntrada.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Caixa Entrada:"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView1.Location = New System.Drawing.Point(6, 42)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(745, 176)
        Me.DataGridView1.TabIndex = 105
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbUsuarios)
        Me.GroupBox1.Location = New System.Drawing.Point(171, 180)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(316, 182)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Invisivel"
        Me.GroupBox1.Visible = False
        '
        'cmbUsuarios
        '
        Me.cmbUsuarios.FormattingEnabled = True
        Me.cmbUsuarios.Location = New System.Drawing.Point(27, 19)
        Me.cmbUsuarios.Name = "cmbUsuarios"
        Me.cmbUsuarios.Size = New System.Drawing.Size(121, 21)
        Me.cmbUsuarios.TabIndex = 15
        Me.cmbUsuarios.Visible = False
        '
        'pnlAlertaHomologacao
        '
        Me.pnlAlertaHomologacao.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pnlAlertaHomologacao.Controls.Add(Me.Label3)
        Me.pnlAlertaHomologacao.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlAlertaHomologacao.Location = New System.Drawing.Point(0, 529)
        Me.pnlAlertaHomologacao.Name = "pnlAlertaHomologacao"
        Me.pnlAlertaHomologacao.Size = New System.Drawing.Size(1171, 50)
        Me.pnlAlertaHomologacao.TabIndex = 41
        Me.pnlAlertaHomologacao.Visible = False
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1171, 50)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "* * * *   H O M O L O G A Ç Ã O   * * * *"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrPiscarBotao
        '
        Me.tmrPiscarBotao.Interval = 400
        '
        'frmGadgetMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1171, 603)
        Me.Controls.Add(Me.pnlAlertaHomologacao)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlConsultaCaixaEntrada)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.BarraStatus)
        Me.Controls.Add(Me.pctPowered)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmGadgetMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(TORROREXMonitor - Gadget ) - Menu Principal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pctPowered, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BarraStatus.ResumeLayout(False)
        Me.BarraStatus.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.pnlConsultaCaixaEntrada.ResumeLayout(False)
        Me.pnlConsultaCaixaEntrada.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlAlertaHomologacao.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
