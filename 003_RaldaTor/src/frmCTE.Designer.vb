Partial Class frmCTE
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCTE))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.btnNumero = New System.Windows.Forms.ToolStripButton
        Me.btnFiltroRazao = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnVisualizarXMLNFE = New System.Windows.Forms.ToolStripMenuItem
        Me.btnValidarCTE = New System.Windows.Forms.ToolStripMenuItem
        Me.btnExportarCTE = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.cmbFiltroValidacoes = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnStatusX = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnBuscarEventosSefaz = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnGerarTicketTSPED = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorbtnOpcoes = New System.Windows.Forms.ToolStripSeparator
        Me.lblModelo = New System.Windows.Forms.ToolStripLabel
        Me.cmbModeloCT = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.Label111 = New System.Windows.Forms.ToolStripLabel
        Me.cmbTipoMovimento = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.lblStatus = New System.Windows.Forms.ToolStripLabel
        Me.cmbStatus = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.cmbGrid = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.lblCompetencia = New System.Windows.Forms.ToolStripLabel
        Me.txtAte = New System.Windows.Forms.DateTimePicker
        Me.txtDe = New System.Windows.Forms.DateTimePicker
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tabDadosCTE = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.txtModeloCT = New System.Windows.Forms.TextBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.txtModal = New System.Windows.Forms.TextBox
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.txtChaveAcessoCTE = New System.Windows.Forms.TextBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.txtFinalPrestacaoCidade = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtFinalPrestacaoCodigoCidade = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtFinalPrestacaoUF = New System.Windows.Forms.TextBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.txtInicioPrestacaoCidade = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtInicioPrestacaoCodigoCidade = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtInicioPrestacaoUF = New System.Windows.Forms.TextBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.txtEmitenteCidade = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtEmitenteCodigoCidade = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtEmitenteUF = New System.Windows.Forms.TextBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.cmbTipoServico = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.optCTE3 = New System.Windows.Forms.RadioButton
        Me.optCTE1 = New System.Windows.Forms.RadioButton
        Me.optCTE2 = New System.Windows.Forms.RadioButton
        Me.optCTE0 = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtNaturezaOperacao = New System.Windows.Forms.TextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtDataEmissao = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.txtNumeroCTE = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNumero = New System.Windows.Forms.TextBox
        Me.txtSerie = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.optOutros = New System.Windows.Forms.RadioButton
        Me.optPrazo = New System.Windows.Forms.RadioButton
        Me.optAvista = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtCFOP = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.optC = New System.Windows.Forms.RadioButton
        Me.optN = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtUFRemetente = New System.Windows.Forms.TextBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtFoneRemetente = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtPaisRemetente = New System.Windows.Forms.TextBox
        Me.txtCodigoPaisRemetente = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.txtComplementoRemetente = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtCodigoCidadeRemetente = New System.Windows.Forms.TextBox
        Me.txtIERemetente = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtCNPJCPFRemetente = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtCidadeRemetente = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtCEPRemetente = New System.Windows.Forms.TextBox
        Me.txtBairroRemetente = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtNroRemetente = New System.Windows.Forms.TextBox
        Me.txtEnderecoRemetente = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtRazaoSocialRemetente = New System.Windows.Forms.TextBox
        Me.grpEmissor = New System.Windows.Forms.GroupBox
        Me.txtUFEmitente = New System.Windows.Forms.TextBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.txtFoneEmitente = New System.Windows.Forms.TextBox
        Me.Label120 = New System.Windows.Forms.Label
        Me.txtPaisEmitente = New System.Windows.Forms.TextBox
        Me.txtCodigoPaisEmitente = New System.Windows.Forms.TextBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.txtComplementoEmitente = New System.Windows.Forms.TextBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.txtCodigoCidadeEmitente = New System.Windows.Forms.TextBox
        Me.txtIEEmitente = New System.Windows.Forms.TextBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.txtCNPJCPFEmitente = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.txtCidadeEmitente = New System.Windows.Forms.TextBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.txtCEPEmitente = New System.Windows.Forms.TextBox
        Me.txtBairroEmitente = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.txtNroEmitente = New System.Windows.Forms.TextBox
        Me.txtEnderecoEmitente = New System.Windows.Forms.TextBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.txtRazaoSocialEmitente = New System.Windows.Forms.TextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtUFExpedidor = New System.Windows.Forms.TextBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtFoneExpedidor = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtPaisExpedidor = New System.Windows.Forms.TextBox
        Me.txtCodigoPaisExpedidor = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.txtComplementoExpedidor = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtCodigoCidadeExpedidor = New System.Windows.Forms.TextBox
        Me.txtIEExpedidor = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtCNPJCPFExpedidor = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtCidadeExpedidor = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtCEPExpedidor = New System.Windows.Forms.TextBox
        Me.txtBairroExpedidor = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtNroExpedidor = New System.Windows.Forms.TextBox
        Me.txtEnderecoExpedidor = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtRazaoSocialExpedidor = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtUFDestinatario = New System.Windows.Forms.TextBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.txtSuframaDestinatario = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtFoneDestinatario = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtPaisDestinatario = New System.Windows.Forms.TextBox
        Me.txtCodigoPaisDestinatario = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.txtComplementoDestinatario = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtCodigoCidadeDestinatario = New System.Windows.Forms.TextBox
        Me.txtIEDestinatario = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtCNPJCPFDestinatario = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtCidadeDestinatario = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtCEPDestinatario = New System.Windows.Forms.TextBox
        Me.txtBairroDestinatario = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtNroDestinatario = New System.Windows.Forms.TextBox
        Me.txtEnderecoDestinatario = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.txtRazaoSocialDestinatario = New System.Windows.Forms.TextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.txtUFTomadorOutros = New System.Windows.Forms.TextBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtFoneTomadorOutros = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.txtPaisTomadorOutros = New System.Windows.Forms.TextBox
        Me.txtCodigoPaisTomadorOutros = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.txtComplementoTomadorOutros = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtCodigoCidadeTomadorOutros = New System.Windows.Forms.TextBox
        Me.txtIETomadorOutros = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.txtCNPJCPFTomadorOutros = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.txtCidadeTomadorOutros = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.txtCEPTomadorOutros = New System.Windows.Forms.TextBox
        Me.txtBairroTomadorOutros = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.txtNroTomadorOutros = New System.Windows.Forms.TextBox
        Me.txtEnderecoTomadorOutros = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.txtRazaoSocialTomadorOutros = New System.Windows.Forms.TextBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.txtUFRecebedor = New System.Windows.Forms.TextBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.txtFoneRecebedor = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.txtPaisRecebedor = New System.Windows.Forms.TextBox
        Me.txtCodigoPaisRecebedor = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.txtComplementoRecebedor = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.txtCodigoCidadeRecebedor = New System.Windows.Forms.TextBox
        Me.txtIERecebedor = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.txtCNPJCPFRecebedor = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.txtCidadeRecebedor = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.txtCEPRecebedor = New System.Windows.Forms.TextBox
        Me.txtBairroRecebedor = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.txtNroRecebedor = New System.Windows.Forms.TextBox
        Me.txtEnderecoRecebedor = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.txtRazaoSocialRecebedor = New System.Windows.Forms.TextBox
        Me.tabDocReferenciado = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.txtConteudoXML = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMensagemResposta = New System.Windows.Forms.TextBox
        Me.Label122 = New System.Windows.Forms.Label
        Me.txtCodigoResposta = New System.Windows.Forms.TextBox
        Me.txtMotivo = New System.Windows.Forms.TextBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.txtDataHoraRecibo = New System.Windows.Forms.TextBox
        Me.txtAmbienteSubmetido = New System.Windows.Forms.TextBox
        Me.txtProtocoloSefaz = New System.Windows.Forms.TextBox
        Me.txtVersaoAplicProcesamento = New System.Windows.Forms.TextBox
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.txtinfAdFisco = New System.Windows.Forms.TextBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.txtValorICMS = New System.Windows.Forms.TextBox
        Me.txtValorCreditoOutorgado = New System.Windows.Forms.TextBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.txtReducaoBaseICMS = New System.Windows.Forms.TextBox
        Me.txtICMS = New System.Windows.Forms.TextBox
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.txtCSTICMS = New System.Windows.Forms.TextBox
        Me.txtValorPrestacao = New System.Windows.Forms.TextBox
        Me.txtBaseICMS = New System.Windows.Forms.TextBox
        Me.txtValorReceber = New System.Windows.Forms.TextBox
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.tabReferenciadas = New System.Windows.Forms.TabPage
        Me.txtNFEReferenciadas = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tabEventos = New System.Windows.Forms.TabPage
        Me.btnManifestarEventoDesacordo = New System.Windows.Forms.Button
        Me.DataGridEventos = New System.Windows.Forms.DataGridView
        Me.BarraStatus = New System.Windows.Forms.StatusStrip
        Me.lblStatusProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.tabDadosCTE.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpEmissor.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.tabDocReferenciado.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.tabReferenciadas.SuspendLayout()
        Me.tabEventos.SuspendLayout()
        CType(Me.DataGridEventos, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.DataGridView1.Size = New System.Drawing.Size(1105, 318)
        Me.DataGridView1.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnRefresh, Me.btnNumero, Me.btnFiltroRazao, Me.ToolStripSeparator6, Me.btnOpcoes, Me.SeparatorbtnOpcoes, Me.lblModelo, Me.cmbModeloCT, Me.ToolStripSeparator5, Me.Label111, Me.cmbTipoMovimento, Me.ToolStripSeparator2, Me.lblStatus, Me.cmbStatus, Me.ToolStripSeparator3, Me.cmbGrid, Me.ToolStripSeparator7, Me.lblCompetencia})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1122, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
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
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Atualizar Grid dos Registros"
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnVisualizarXMLNFE, Me.btnValidarCTE, Me.btnExportarCTE, Me.ToolStripMenuItem2, Me.btnExcel, Me.cmbFiltroValidacoes, Me.ToolStripMenuItem1, Me.btnStatusX, Me.ToolStripSeparator4, Me.btnBuscarEventosSefaz, Me.ToolStripMenuItem3, Me.btnGerarTicketTSPED})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.btnOpcoes.Text = "ToolStripDropDownButton1"
        Me.btnOpcoes.ToolTipText = "Opções..."
        '
        'btnVisualizarXMLNFE
        '
        Me.btnVisualizarXMLNFE.Image = My.Resources.Resources.XMLFileHS
        Me.btnVisualizarXMLNFE.Name = "btnVisualizarXMLNFE"
        Me.btnVisualizarXMLNFE.Size = New System.Drawing.Size(427, 22)
        Me.btnVisualizarXMLNFE.Text = "Visualizar XML Enviado à SEFAZ"
        Me.btnVisualizarXMLNFE.ToolTipText = "Visualizar o Conteudo do XML que Foi Gerado e Enviado"
        '
        'btnValidarCTE
        '
        Me.btnValidarCTE.Image = My.Resources.Resources.CheckGrammarHS
        Me.btnValidarCTE.Name = "btnValidarCTE"
        Me.btnValidarCTE.Size = New System.Drawing.Size(427, 22)
        Me.btnValidarCTE.Text = "Validar && Autenticar DACTE Recebida"
        '
        'btnExportarCTE
        '
        Me.btnExportarCTE.Image = My.Resources.Resources.PrintHS
        Me.btnExportarCTE.Name = "btnExportarCTE"
        Me.btnExportarCTE.Size = New System.Drawing.Size(427, 22)
        Me.btnExportarCTE.Text = "Imprimir / Exportar DACTE"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(424, 6)
        '
        'btnExcel
        '
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(427, 22)
        Me.btnExcel.Text = "Exportar GRID para o Excel"
        '
        'cmbFiltroValidacoes
        '
        Me.cmbFiltroValidacoes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroValidacoes.Items.AddRange(New Object() {"Não Filtrar (mostrar todos)", "Filtrar Ainda Não Validados", "Filtrar os Invalidados", "Filtrar os Validados"})
        Me.cmbFiltroValidacoes.Name = "cmbFiltroValidacoes"
        Me.cmbFiltroValidacoes.Size = New System.Drawing.Size(250, 23)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(424, 6)
        '
        'btnStatusX
        '
        Me.btnStatusX.Name = "btnStatusX"
        Me.btnStatusX.Size = New System.Drawing.Size(427, 22)
        Me.btnStatusX.Text = "Enviar Notas Selecionadas Para o Status 'X'"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(424, 6)
        '
        'btnBuscarEventosSefaz
        '
        Me.btnBuscarEventosSefaz.Image = My.Resources.Resources.AddToFavoritesHS
        Me.btnBuscarEventosSefaz.Name = "btnBuscarEventosSefaz"
        Me.btnBuscarEventosSefaz.Size = New System.Drawing.Size(427, 22)
        Me.btnBuscarEventosSefaz.Text = "Buscar Eventos de Carta de Correção e/ou Cancelamento na SEFAZ"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(424, 6)
        '
        'btnGerarTicketTSPED
        '
        Me.btnGerarTicketTSPED.Name = "btnGerarTicketTSPED"
        Me.btnGerarTicketTSPED.Size = New System.Drawing.Size(427, 22)
        Me.btnGerarTicketTSPED.Text = "(C153) - Gerar Ticket Importação CTE TurboSped"
        '
        'SeparatorbtnOpcoes
        '
        Me.SeparatorbtnOpcoes.Name = "SeparatorbtnOpcoes"
        Me.SeparatorbtnOpcoes.Size = New System.Drawing.Size(6, 25)
        '
        'lblModelo
        '
        Me.lblModelo.Name = "lblModelo"
        Me.lblModelo.Size = New System.Drawing.Size(48, 22)
        Me.lblModelo.Text = "Modelo"
        '
        'cmbModeloCT
        '
        Me.cmbModeloCT.AutoSize = False
        Me.cmbModeloCT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModeloCT.Name = "cmbModeloCT"
        Me.cmbModeloCT.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'Label111
        '
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(99, 22)
        Me.Label111.Text = "Tipo Movimento:"
        '
        'cmbTipoMovimento
        '
        Me.cmbTipoMovimento.AutoSize = False
        Me.cmbTipoMovimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoMovimento.Name = "cmbTipoMovimento"
        Me.cmbTipoMovimento.Size = New System.Drawing.Size(105, 23)
        Me.cmbTipoMovimento.ToolTipText = "Filtrar por Nro. de Fabricação da ECF"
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
        Me.cmbStatus.Size = New System.Drawing.Size(200, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'cmbGrid
        '
        Me.cmbGrid.AutoSize = False
        Me.cmbGrid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrid.Name = "cmbGrid"
        Me.cmbGrid.Size = New System.Drawing.Size(175, 23)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'lblCompetencia
        '
        Me.lblCompetencia.Name = "lblCompetencia"
        Me.lblCompetencia.Size = New System.Drawing.Size(51, 22)
        Me.lblCompetencia.Text = "Período:"
        '
        'txtAte
        '
        Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAte.Location = New System.Drawing.Point(1028, 3)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(80, 20)
        Me.txtAte.TabIndex = 59
        Me.txtAte.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtDe
        '
        Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDe.Location = New System.Drawing.Point(940, 3)
        Me.txtDe.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(79, 20)
        Me.txtDe.TabIndex = 58
        Me.txtDe.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "eps_closedHS.png")
        Me.ImageList1.Images.SetKeyName(1, "spacer.gif")
        '
        'tabDadosCTE
        '
        Me.tabDadosCTE.Controls.Add(Me.TabPage1)
        Me.tabDadosCTE.Controls.Add(Me.TabPage2)
        Me.tabDadosCTE.Controls.Add(Me.TabPage5)
        Me.tabDadosCTE.Controls.Add(Me.TabPage6)
        Me.tabDadosCTE.Controls.Add(Me.tabDocReferenciado)
        Me.tabDadosCTE.Controls.Add(Me.tabReferenciadas)
        Me.tabDadosCTE.Controls.Add(Me.tabEventos)
        Me.tabDadosCTE.Location = New System.Drawing.Point(5, 354)
        Me.tabDadosCTE.Name = "tabDadosCTE"
        Me.tabDadosCTE.SelectedIndex = 0
        Me.tabDadosCTE.Size = New System.Drawing.Size(1105, 255)
        Me.tabDadosCTE.TabIndex = 60
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox20)
        Me.TabPage1.Controls.Add(Me.GroupBox19)
        Me.TabPage1.Controls.Add(Me.GroupBox18)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.GroupBox16)
        Me.TabPage1.Controls.Add(Me.GroupBox15)
        Me.TabPage1.Controls.Add(Me.GroupBox14)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1097, 229)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Identificação da CTE"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.txtModeloCT)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(380, 115)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(60, 50)
        Me.GroupBox20.TabIndex = 122
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Modelo"
        '
        'txtModeloCT
        '
        Me.txtModeloCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModeloCT.Location = New System.Drawing.Point(10, 20)
        Me.txtModeloCT.MaxLength = 3
        Me.txtModeloCT.Name = "txtModeloCT"
        Me.txtModeloCT.ReadOnly = True
        Me.txtModeloCT.Size = New System.Drawing.Size(30, 20)
        Me.txtModeloCT.TabIndex = 66
        Me.txtModeloCT.Text = "999"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.txtModal)
        Me.GroupBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(325, 116)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(50, 50)
        Me.GroupBox19.TabIndex = 61
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Modal"
        '
        'txtModal
        '
        Me.txtModal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModal.Location = New System.Drawing.Point(9, 20)
        Me.txtModal.MaxLength = 8
        Me.txtModal.Name = "txtModal"
        Me.txtModal.ReadOnly = True
        Me.txtModal.Size = New System.Drawing.Size(25, 20)
        Me.txtModal.TabIndex = 117
        Me.txtModal.Text = "AA"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.txtChaveAcessoCTE)
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(505, 5)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(495, 50)
        Me.GroupBox18.TabIndex = 121
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Chave Acesso CTE"
        '
        'txtChaveAcessoCTE
        '
        Me.txtChaveAcessoCTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChaveAcessoCTE.Location = New System.Drawing.Point(10, 20)
        Me.txtChaveAcessoCTE.MaxLength = 9
        Me.txtChaveAcessoCTE.Name = "txtChaveAcessoCTE"
        Me.txtChaveAcessoCTE.ReadOnly = True
        Me.txtChaveAcessoCTE.Size = New System.Drawing.Size(420, 20)
        Me.txtChaveAcessoCTE.TabIndex = 67
        Me.txtChaveAcessoCTE.Text = "99999999999999999999999999999999999999999999"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.txtFinalPrestacaoCidade)
        Me.GroupBox17.Controls.Add(Me.Label12)
        Me.GroupBox17.Controls.Add(Me.txtFinalPrestacaoCodigoCidade)
        Me.GroupBox17.Controls.Add(Me.Label13)
        Me.GroupBox17.Controls.Add(Me.txtFinalPrestacaoUF)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(505, 170)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(495, 50)
        Me.GroupBox17.TabIndex = 120
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Início Prestação"
        '
        'txtFinalPrestacaoCidade
        '
        Me.txtFinalPrestacaoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFinalPrestacaoCidade.Location = New System.Drawing.Point(123, 20)
        Me.txtFinalPrestacaoCidade.MaxLength = 30
        Me.txtFinalPrestacaoCidade.Name = "txtFinalPrestacaoCidade"
        Me.txtFinalPrestacaoCidade.ReadOnly = True
        Me.txtFinalPrestacaoCidade.Size = New System.Drawing.Size(250, 20)
        Me.txtFinalPrestacaoCidade.TabIndex = 77
        Me.txtFinalPrestacaoCidade.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 76
        Me.Label12.Text = "Cidade:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFinalPrestacaoCodigoCidade
        '
        Me.txtFinalPrestacaoCodigoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFinalPrestacaoCodigoCidade.Location = New System.Drawing.Point(53, 20)
        Me.txtFinalPrestacaoCodigoCidade.MaxLength = 7
        Me.txtFinalPrestacaoCodigoCidade.Name = "txtFinalPrestacaoCodigoCidade"
        Me.txtFinalPrestacaoCodigoCidade.ReadOnly = True
        Me.txtFinalPrestacaoCodigoCidade.Size = New System.Drawing.Size(65, 20)
        Me.txtFinalPrestacaoCodigoCidade.TabIndex = 75
        Me.txtFinalPrestacaoCodigoCidade.Text = "9999999"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(380, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 113
        Me.Label13.Text = "UF:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFinalPrestacaoUF
        '
        Me.txtFinalPrestacaoUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFinalPrestacaoUF.Location = New System.Drawing.Point(405, 20)
        Me.txtFinalPrestacaoUF.MaxLength = 8
        Me.txtFinalPrestacaoUF.Name = "txtFinalPrestacaoUF"
        Me.txtFinalPrestacaoUF.ReadOnly = True
        Me.txtFinalPrestacaoUF.Size = New System.Drawing.Size(25, 20)
        Me.txtFinalPrestacaoUF.TabIndex = 114
        Me.txtFinalPrestacaoUF.Text = "AA"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.txtInicioPrestacaoCidade)
        Me.GroupBox16.Controls.Add(Me.Label10)
        Me.GroupBox16.Controls.Add(Me.txtInicioPrestacaoCodigoCidade)
        Me.GroupBox16.Controls.Add(Me.Label11)
        Me.GroupBox16.Controls.Add(Me.txtInicioPrestacaoUF)
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(505, 115)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(495, 50)
        Me.GroupBox16.TabIndex = 119
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Início Prestação"
        '
        'txtInicioPrestacaoCidade
        '
        Me.txtInicioPrestacaoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInicioPrestacaoCidade.Location = New System.Drawing.Point(123, 20)
        Me.txtInicioPrestacaoCidade.MaxLength = 30
        Me.txtInicioPrestacaoCidade.Name = "txtInicioPrestacaoCidade"
        Me.txtInicioPrestacaoCidade.ReadOnly = True
        Me.txtInicioPrestacaoCidade.Size = New System.Drawing.Size(250, 20)
        Me.txtInicioPrestacaoCidade.TabIndex = 77
        Me.txtInicioPrestacaoCidade.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = "Cidade:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInicioPrestacaoCodigoCidade
        '
        Me.txtInicioPrestacaoCodigoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInicioPrestacaoCodigoCidade.Location = New System.Drawing.Point(53, 20)
        Me.txtInicioPrestacaoCodigoCidade.MaxLength = 7
        Me.txtInicioPrestacaoCodigoCidade.Name = "txtInicioPrestacaoCodigoCidade"
        Me.txtInicioPrestacaoCodigoCidade.ReadOnly = True
        Me.txtInicioPrestacaoCodigoCidade.Size = New System.Drawing.Size(65, 20)
        Me.txtInicioPrestacaoCodigoCidade.TabIndex = 75
        Me.txtInicioPrestacaoCodigoCidade.Text = "9999999"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(380, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 13)
        Me.Label11.TabIndex = 113
        Me.Label11.Text = "UF:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInicioPrestacaoUF
        '
        Me.txtInicioPrestacaoUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInicioPrestacaoUF.Location = New System.Drawing.Point(405, 20)
        Me.txtInicioPrestacaoUF.MaxLength = 8
        Me.txtInicioPrestacaoUF.Name = "txtInicioPrestacaoUF"
        Me.txtInicioPrestacaoUF.ReadOnly = True
        Me.txtInicioPrestacaoUF.Size = New System.Drawing.Size(25, 20)
        Me.txtInicioPrestacaoUF.TabIndex = 114
        Me.txtInicioPrestacaoUF.Text = "AA"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.txtEmitenteCidade)
        Me.GroupBox15.Controls.Add(Me.Label7)
        Me.GroupBox15.Controls.Add(Me.txtEmitenteCodigoCidade)
        Me.GroupBox15.Controls.Add(Me.Label8)
        Me.GroupBox15.Controls.Add(Me.txtEmitenteUF)
        Me.GroupBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(505, 60)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(495, 50)
        Me.GroupBox15.TabIndex = 118
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Emitente"
        '
        'txtEmitenteCidade
        '
        Me.txtEmitenteCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmitenteCidade.Location = New System.Drawing.Point(123, 20)
        Me.txtEmitenteCidade.MaxLength = 30
        Me.txtEmitenteCidade.Name = "txtEmitenteCidade"
        Me.txtEmitenteCidade.ReadOnly = True
        Me.txtEmitenteCidade.Size = New System.Drawing.Size(250, 20)
        Me.txtEmitenteCidade.TabIndex = 77
        Me.txtEmitenteCidade.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Cidade:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmitenteCodigoCidade
        '
        Me.txtEmitenteCodigoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmitenteCodigoCidade.Location = New System.Drawing.Point(53, 20)
        Me.txtEmitenteCodigoCidade.MaxLength = 7
        Me.txtEmitenteCodigoCidade.Name = "txtEmitenteCodigoCidade"
        Me.txtEmitenteCodigoCidade.ReadOnly = True
        Me.txtEmitenteCodigoCidade.Size = New System.Drawing.Size(65, 20)
        Me.txtEmitenteCodigoCidade.TabIndex = 75
        Me.txtEmitenteCodigoCidade.Text = "9999999"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(380, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 113
        Me.Label8.Text = "UF:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmitenteUF
        '
        Me.txtEmitenteUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmitenteUF.Location = New System.Drawing.Point(405, 20)
        Me.txtEmitenteUF.MaxLength = 8
        Me.txtEmitenteUF.Name = "txtEmitenteUF"
        Me.txtEmitenteUF.ReadOnly = True
        Me.txtEmitenteUF.Size = New System.Drawing.Size(25, 20)
        Me.txtEmitenteUF.TabIndex = 114
        Me.txtEmitenteUF.Text = "AA"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.cmbTipoServico)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(5, 115)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(315, 50)
        Me.GroupBox14.TabIndex = 115
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Tipo Serviço"
        '
        'cmbTipoServico
        '
        Me.cmbTipoServico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoServico.FormattingEnabled = True
        Me.cmbTipoServico.Location = New System.Drawing.Point(10, 20)
        Me.cmbTipoServico.Name = "cmbTipoServico"
        Me.cmbTipoServico.Size = New System.Drawing.Size(299, 17)
        Me.cmbTipoServico.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.optCTE3)
        Me.GroupBox3.Controls.Add(Me.optCTE1)
        Me.GroupBox3.Controls.Add(Me.optCTE2)
        Me.GroupBox3.Controls.Add(Me.optCTE0)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(110, 60)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(210, 50)
        Me.GroupBox3.TabIndex = 64
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Tipo CTE"
        '
        'optCTE3
        '
        Me.optCTE3.AutoSize = True
        Me.optCTE3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCTE3.Location = New System.Drawing.Point(100, 30)
        Me.optCTE3.Name = "optCTE3"
        Me.optCTE3.Size = New System.Drawing.Size(87, 17)
        Me.optCTE3.TabIndex = 61
        Me.optCTE3.Text = "3 - Substituto"
        Me.optCTE3.UseVisualStyleBackColor = True
        '
        'optCTE1
        '
        Me.optCTE1.AutoSize = True
        Me.optCTE1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCTE1.Location = New System.Drawing.Point(100, 15)
        Me.optCTE1.Name = "optCTE1"
        Me.optCTE1.Size = New System.Drawing.Size(104, 17)
        Me.optCTE1.TabIndex = 60
        Me.optCTE1.Text = "1 - Complemento"
        Me.optCTE1.UseVisualStyleBackColor = True
        '
        'optCTE2
        '
        Me.optCTE2.AutoSize = True
        Me.optCTE2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCTE2.Location = New System.Drawing.Point(10, 30)
        Me.optCTE2.Name = "optCTE2"
        Me.optCTE2.Size = New System.Drawing.Size(85, 17)
        Me.optCTE2.TabIndex = 59
        Me.optCTE2.Text = "2 - Anulação"
        Me.optCTE2.UseVisualStyleBackColor = True
        '
        'optCTE0
        '
        Me.optCTE0.AutoSize = True
        Me.optCTE0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCTE0.Location = New System.Drawing.Point(10, 15)
        Me.optCTE0.Name = "optCTE0"
        Me.optCTE0.Size = New System.Drawing.Size(73, 17)
        Me.optCTE0.TabIndex = 58
        Me.optCTE0.Text = "0 - Normal"
        Me.optCTE0.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtNaturezaOperacao)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(255, 170)
        Me.GroupBox6.Name = "GroupBox6"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()

    End Sub

End Class
