Partial Class TORROREXMatrizProtocolosImpostos
  Inherits System.Windows.Forms.Form

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TORROREXMatrizProtocolosImpostos))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabCadastroProtocolos = New System.Windows.Forms.TabPage
        Me.lblContProtocolos = New System.Windows.Forms.Label
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.txtPesquisarProtocolo = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnTemplate = New System.Windows.Forms.ToolStripButton
        Me.btnExportExcel = New System.Windows.Forms.ToolStripButton
        Me.btnUploadExcel = New System.Windows.Forms.ToolStripButton
        Me.AplicarParaProducao = New System.Windows.Forms.ToolStripButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupProtocolo = New System.Windows.Forms.GroupBox
        Me.cmbTipoAcordo = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtVigenciaFinal = New System.Windows.Forms.DateTimePicker
        Me.txtVigenciaInicio = New System.Windows.Forms.DateTimePicker
        Me.txtLinkWeb = New System.Windows.Forms.TextBox
        Me.txtLeiICMSOpeInterEstProtoc = New System.Windows.Forms.TextBox
        Me.txtProtocolo = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabCadastroUF = New System.Windows.Forms.TabPage
        Me.lblContUF = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.LBMultiplos = New System.Windows.Forms.ListBox
        Me.DataGridView6 = New System.Windows.Forms.DataGridView
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnSairUF = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.txtPesquisarProtocoloUF = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefreshUF = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovoUF = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvarUF = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcluirUF = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.btnTemplateUF = New System.Windows.Forms.ToolStripButton
        Me.btnExportExcelUF = New System.Windows.Forms.ToolStripButton
        Me.btnUploadExcelUF = New System.Windows.Forms.ToolStripButton
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.dtgProtocolos = New System.Windows.Forms.DataGridView
        Me.GroupUF = New System.Windows.Forms.GroupBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.chkVar = New System.Windows.Forms.CheckBox
        Me.chkAtc = New System.Windows.Forms.CheckBox
        Me.chkInd = New System.Windows.Forms.CheckBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmbUFDestinoUF = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.cmbUFOrigemUF = New System.Windows.Forms.ComboBox
        Me.cmbTipoAcordoUF = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.btnFiltroUf = New System.Windows.Forms.Button
        Me.txtPesquisaUf = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtVigenciaFinalUF = New System.Windows.Forms.DateTimePicker
        Me.txtVigenciaInicioUF = New System.Windows.Forms.DateTimePicker
        Me.cmbUFDestino = New System.Windows.Forms.ComboBox
        Me.cmbUFOrigem = New System.Windows.Forms.ComboBox
        Me.txtVigenciaFinalProtocoloUF = New System.Windows.Forms.DateTimePicker
        Me.txtVigenciaInicioProtocoloUF = New System.Windows.Forms.DateTimePicker
        Me.txtProtocoloUF = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnMultiplosUF = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabCadastroReferenciais = New System.Windows.Forms.TabPage
        Me.lblContReferenciais = New System.Windows.Forms.Label
        Me.chkRefAssociados = New System.Windows.Forms.CheckBox
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.btnSairRef = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.txtPesquisaProtocoloRef = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefreshRef = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovoRef = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvarRef = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcluirRef = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.btnTemplateRef = New System.Windows.Forms.ToolStripButton
        Me.btnExportExcelRef = New System.Windows.Forms.ToolStripButton
        Me.btnUploadExcelRef = New System.Windows.Forms.ToolStripButton
        Me.DataGridView4 = New System.Windows.Forms.DataGridView
        Me.dtgProtocolosRef = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.btnFiltroUfRef = New System.Windows.Forms.Button
        Me.cmbUFDestinoRef = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.cmbUFOrigemRef = New System.Windows.Forms.ComboBox
        Me.cmbTipoAcordoRef = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.btnFiltroNCM = New System.Windows.Forms.Button
        Me.txtFiltroNCM = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.btnMultiplosRef = New System.Windows.Forms.Button
        Me.txtVigenciaFinalRef = New System.Windows.Forms.DateTimePicker
        Me.txtVigenciaInicioRef = New System.Windows.Forms.DateTimePicker
        Me.txtNCM = New System.Windows.Forms.TextBox
        Me.txtVigenciaFinalProtocoloRef = New System.Windows.Forms.DateTimePicker
        Me.txtVigenciaInicioProtocoloRef = New System.Windows.Forms.DateTimePicker
        Me.txtProtocoloRef = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TabAssociacao = New System.Windows.Forms.TabPage
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkVarejo = New System.Windows.Forms.CheckBox
        Me.chkAtacado = New System.Windows.Forms.CheckBox
        Me.chkIndustrial = New System.Windows.Forms.CheckBox
        Me.DataGridView9 = New System.Windows.Forms.DataGridView
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.dtgProtocolosAss = New System.Windows.Forms.DataGridView
        Me.btnPesquisarProdutoDatagridview1 = New System.Windows.Forms.Button
        Me.lblStatusDataGridView1 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtPesquisarProdutoDatagridView8 = New System.Windows.Forms.TextBox
        Me.DataGridView8 = New System.Windows.Forms.DataGridView
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnPesquisarProduto = New System.Windows.Forms.Button
        Me.lblStatus_dtgProtocolosProdutos = New System.Windows.Forms.Label
        Me.txtPesquisaProduto = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.dtgProtocolosProdutos = New System.Windows.Forms.DataGridView
        Me.btnMesclar = New System.Windows.Forms.Button
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.BtnSairAss = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.txtPesquisaProtocoloAss = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefreshAss = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.btnEditar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvarAss = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcluirAss = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExportExcelAss = New System.Windows.Forms.ToolStripButton
        Me.btnUploadExcelAss = New System.Windows.Forms.ToolStripButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnSelAll = New System.Windows.Forms.Button
        Me.btnPesquisarUfs = New System.Windows.Forms.Button
        Me.lblStatus_dtgProtocolosUF = New System.Windows.Forms.Label
        Me.txtPesquisarUFs = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.dtgProtocolosUF = New System.Windows.Forms.DataGridView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmbTipoAcordoAss = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtLinkAss = New System.Windows.Forms.LinkLabel
        Me.txtDescricaoAss = New System.Windows.Forms.TextBox
        Me.txtVigenciaFinalAss = New System.Windows.Forms.DateTimePicker
        Me.txtVigenciaInicioAss = New System.Windows.Forms.DateTimePicker
        Me.txtProtocolosAss = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TabImpExp = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.DataGridView7 = New System.Windows.Forms.DataGridView
        Me.lblContImport = New System.Windows.Forms.Label
        Me.GroupPesqNCM = New System.Windows.Forms.GroupBox
        Me.btnMultiplos = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.btnPesquisaNCM = New System.Windows.Forms.Button
        Me.txtPesquisaNCM = New System.Windows.Forms.TextBox
        Me.DataGridView5 = New System.Windows.Forms.DataGridView
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip
        Me.btnSairExp = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.txtProtocoloExp = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefreshExp = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvarExp = New System.Windows.Forms.ToolStripButton
        Me.btnExcluirExp = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator
        Me.btnTemplateExp = New System.Windows.Forms.ToolStripButton
        Me.btnExportExcelExp = New System.Windows.Forms.ToolStripButton
        Me.btnUploadExcelExp = New System.Windows.Forms.ToolStripButton
        Me.btnBuscaSefaz = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel
        Me.cmbPesqUFOrigemImp = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripLabel10 = New System.Windows.Forms.ToolStripLabel
        Me.cmbPesqUFDestinoImp = New System.Windows.Forms.ToolStripComboBox
        Me.TabPesqRefxPro = New System.Windows.Forms.TabPage
        Me.lblContPesquisa = New System.Windows.Forms.Label
        Me.dtgRefxProtocolo = New System.Windows.Forms.DataGridView
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip
        Me.btnSairPesqRef = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel
        Me.txtPesquisaPesqRef = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefreshPesqRef = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvarPesqRef = New System.Windows.Forms.ToolStripButton
        Me.btnExluirPesqRef = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExportExcelPesqRef = New System.Windows.Forms.ToolStripButton
        Me.btnUploadExcelPesqRef = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel
        Me.cmbPesqUFOrigem = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel
        Me.cmbPesqUFDestino = New System.Windows.Forms.ToolStripComboBox
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1.SuspendLayout()
        Me.TabCadastroProtocolos.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupProtocolo.SuspendLayout()
        Me.TabCadastroUF.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgProtocolos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupUF.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabCadastroReferenciais.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgProtocolosRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabAssociacao.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.dtgProtocolosAss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dtgProtocolosProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dtgProtocolosUF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabImpExp.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPesqNCM.SuspendLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip4.SuspendLayout()
        Me.TabPesqRefxPro.SuspendLayout()
        CType(Me.dtgRefxProtocolo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabCadastroProtocolos)
        Me.TabControl1.Controls.Add(Me.TabCadastroUF)
        Me.TabControl1.Controls.Add(Me.TabCadastroReferenciais)
        Me.TabControl1.Controls.Add(Me.TabAssociacao)
        Me.TabControl1.Controls.Add(Me.TabImpExp)
        Me.TabControl1.Controls.Add(Me.TabPesqRefxPro)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1270, 560)
        Me.TabControl1.TabIndex = 2
        '
        'TabCadastroProtocolos
        '
        Me.TabCadastroProtocolos.Controls.Add(Me.lblContProtocolos)
        Me.TabCadastroProtocolos.Controls.Add(Me.ToolStrip)
        Me.TabCadastroProtocolos.Controls.Add(Me.DataGridView1)
        Me.TabCadastroProtocolos.Controls.Add(Me.GroupProtocolo)
        Me.TabCadastroProtocolos.Location = New System.Drawing.Point(4, 22)
        Me.TabCadastroProtocolos.Name = "TabCadastroProtocolos"
        Me.TabCadastroProtocolos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastroProtocolos.Size = New System.Drawing.Size(1262, 534)
        Me.TabCadastroProtocolos.TabIndex = 0
        Me.TabCadastroProtocolos.Text = "Cadastro Protocolos"
        Me.TabCadastroProtocolos.UseVisualStyleBackColor = True
        '
        'lblContProtocolos
        '
        Me.lblContProtocolos.AutoSize = True
        Me.lblContProtocolos.Location = New System.Drawing.Point(1093, 15)
        Me.lblContProtocolos.Name = "lblContProtocolos"
        Me.lblContProtocolos.Size = New System.Drawing.Size(83, 13)
        Me.lblContProtocolos.TabIndex = 154
        Me.lblContProtocolos.Text = "Qtde Registros :"
        '
        'ToolStrip
        '
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator4, Me.ToolStripLabel1, Me.txtPesquisarProtocolo, Me.ToolStripSeparator18, Me.btnRefresh, Me.ToolStripSeparator7, Me.btnNovo, Me.ToolStripSeparator10, Me.btnSalvar, Me.ToolStripSeparator11, Me.btnExcluir, Me.ToolStripSeparator6, Me.btnTemplate, Me.btnExportExcel, Me.btnUploadExcel, Me.AplicarParaProducao})
        Me.ToolStrip.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(521, 25)
        Me.ToolStrip.TabIndex = 10
        Me.ToolStrip.Text = "ToolStrip1"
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripLabel1.Text = "Pesquisa Protocolo :"
        Me.ToolStripLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtPesquisarProtocolo
        '
        Me.txtPesquisarProtocolo.AutoSize = False
        Me.txtPesquisarProtocolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisarProtocolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPesquisarProtocolo.MaxLength = 18
        Me.txtPesquisarProtocolo.Name = "txtPesquisarProtocolo"
        Me.txtPesquisarProtocolo.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = CType(resources.GetObject("btnNovo.Image"), System.Drawing.Image)
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "Novo Registro"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = CType(resources.GetObject("btnSalvar.Image"), System.Drawing.Image)
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton1"
        Me.btnSalvar.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = CType(resources.GetObject("btnExcluir.Image"), System.Drawing.Image)
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "ToolStripButton1"
        Me.btnExcluir.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnTemplate
        '
        Me.btnTemplate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTemplate.Image = My.Resources.Resources.PageUpHS1
        Me.btnTemplate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTemplate.Name = "btnTemplate"
        Me.btnTemplate.Size = New System.Drawing.Size(23, 22)
        Me.btnTemplate.Text = "Template para Importação"
        '
        'btnExportExcel
        '
        Me.btnExportExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcel.Image = CType(resources.GetObject("btnExportExcel.Image"), System.Drawing.Image)
        Me.btnExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcel.Text = "ToolStripButton2"
        Me.btnExportExcel.ToolTipText = "Exportar para Excel"
        '
        'btnUploadExcel
        '
        Me.btnUploadExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcel.Image = CType(resources.GetObject("btnUploadExcel.Image"), System.Drawing.Image)
        Me.btnUploadExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcel.Name = "btnUploadExcel"
        Me.btnUploadExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcel.Text = "ToolStripButton1"
        Me.btnUploadExcel.ToolTipText = "Importar do Excel"
        '
        'AplicarParaProducao
        '
        Me.AplicarParaProducao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AplicarParaProducao.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.AplicarParaProducao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AplicarParaProducao.Name = "AplicarParaProducao"
        Me.AplicarParaProducao.Size = New System.Drawing.Size(23, 22)
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(16, 155)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1240, 371)
        Me.DataGridView1.TabIndex = 1
        '
        'GroupProtocolo
        '
        Me.GroupProtocolo.Controls.Add(Me.cmbTipoAcordo)
        Me.GroupProtocolo.Controls.Add(Me.Label29)
        Me.GroupProtocolo.Controls.Add(Me.txtVigenciaFinal)
        Me.GroupProtocolo.Controls.Add(Me.txtVigenciaInicio)
        Me.GroupProtocolo.Controls.Add(Me.txtLinkWeb)
        Me.GroupProtocolo.Controls.Add(Me.txtLeiICMSOpeInterEstProtoc)
        Me.GroupProtocolo.Controls.Add(Me.txtProtocolo)
        Me.GroupProtocolo.Controls.Add(Me.Label8)
        Me.GroupProtocolo.Controls.Add(Me.Label7)
        Me.GroupProtocolo.Controls.Add(Me.Label6)
        Me.GroupProtocolo.Controls.Add(Me.Label5)
        Me.GroupProtocolo.Controls.Add(Me.Label4)
        Me.GroupProtocolo.Location = New System.Drawing.Point(16, 39)
        Me.GroupProtocolo.Name = "GroupProtocolo"
        Me.GroupProtocolo.Size = New System.Drawing.Size(1240, 110)
        Me.GroupProtocolo.TabIndex = 0
        Me.GroupProtocolo.TabStop = False
        Me.GroupProtocolo.Text = "Protocolo "
        '
        'cmbTipoAcordo
        '
        Me.cmbTipoAcordo.FormattingEnabled = True
        Me.cmbTipoAcordo.Location = New System.Drawing.Point(422, 19)
        Me.cmbTipoAcordo.Name = "cmbTipoAcordo"
        Me.cmbTipoAcordo.Size = New System.Drawing.Size(121, 21)
        Me.cmbTipoAcordo.TabIndex = 11
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(347, 26)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(71, 13)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "Tipo Acordo :"
        '
        'txtVigenciaFinal
        '
        Me.txtVigenciaFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaFinal.Location = New System.Drawing.Point(892, 46)
        Me.txtVigenciaFinal.Name = "txtVigenciaFinal"
        Me.txtVigenciaFinal.Size = New System.Drawing.Size(155, 20)
        Me.txtVigenciaFinal.TabIndex = 9
        '
        'txtVigenciaInicio
        '
        Me.txtVigenciaInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicio.Location = New System.Drawing.Point(892, 19)
        Me.txtVigenciaInicio.Name = "txtVigenciaInicio"
        Me.txtVigenciaInicio.Size = New System.Drawing.Size(155, 20)
        Me.txtVigenciaInicio.TabIndex = 8
        '
        'txtLinkWeb
        '
        Me.txtLinkWeb.Location = New System.Drawing.Point(66, 73)
        Me.txtLinkWeb.Name = "txtLinkWeb"
        Me.txtLinkWeb.Size = New System.Drawing.Size(722, 20)
        Me.txtLinkWeb.TabIndex = 7
        '
        'txtLeiICMSOpeInterEstProtoc
        '
        Me.txtLeiICMSOpeInterEstProtoc.Location = New System.Drawing.Point(91, 46)
        Me.txtLeiICMSOpeInterEstProtoc.Name = "txtLeiICMSOpeInterEstProtoc"
        Me.txtLeiICMSOpeInterEstProtoc.Size = New System.Drawing.Size(697, 20)
        Me.txtLeiICMSOpeInterEstProtoc.TabIndex = 6
        '
        'txtProtocolo
        '
        Me.txtProtocolo.Location = New System.Drawing.Point(91, 19)
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.Size = New System.Drawing.Size(224, 20)
        Me.txtProtocolo.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(804, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Vigência Final :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(804, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Vigência Inicio :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Link :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Descrição :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Protocolo :"
        '
        'TabCadastroUF
        '
        Me.TabCadastroUF.Controls.Add(Me.lblContUF)
        Me.TabCadastroUF.Controls.Add(Me.GroupBox7)
        Me.TabCadastroUF.Controls.Add(Me.ToolStrip1)
        Me.TabCadastroUF.Controls.Add(Me.DataGridView3)
        Me.TabCadastroUF.Controls.Add(Me.dtgProtocolos)
        Me.TabCadastroUF.Controls.Add(Me.GroupUF)
        Me.TabCadastroUF.Location = New System.Drawing.Point(4, 22)
        Me.TabCadastroUF.Name = "TabCadastroUF"
        Me.TabCadastroUF.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastroUF.Size = New System.Drawing.Size(1262, 534)
        Me.TabCadastroUF.TabIndex = 1
        Me.TabCadastroUF.Text = "Cadastro UF"
        Me.TabCadastroUF.UseVisualStyleBackColor = True
        '
        'lblContUF
        '
        Me.lblContUF.AutoSize = True
        Me.lblContUF.Location = New System.Drawing.Point(1093, 15)
        Me.lblContUF.Name = "lblContUF"
        Me.lblContUF.Size = New System.Drawing.Size(83, 13)
        Me.lblContUF.TabIndex = 155
        Me.lblContUF.Text = "Qtde Registros :"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.LBMultiplos)
        Me.GroupBox7.Controls.Add(Me.DataGridView6)
        Me.GroupBox7.Controls.Add(Me.DataGridView2)
        Me.GroupBox7.Location = New System.Drawing.Point(758, 170)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(447, 342)
        Me.GroupBox7.TabIndex = 135
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Invisiveis"
        Me.GroupBox7.Visible = False
        '
        'LBMultiplos
        '
        Me.LBMultiplos.FormattingEnabled = True
        Me.LBMultiplos.Location = New System.Drawing.Point(6, 232)
        Me.LBMultiplos.Name = "LBMultiplos"
        Me.LBMultiplos.Size = New System.Drawing.Size(426, 95)
        Me.LBMultiplos.TabIndex = 133
        '
        'DataGridView6
        '
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView6.Location = New System.Drawing.Point(6, 114)
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.Size = New System.Drawing.Size(426, 112)
        Me.DataGridView6.TabIndex = 132
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(6, 19)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(426, 89)
        Me.DataGridView2.TabIndex = 131
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSairUF, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.txtPesquisarProtocoloUF, Me.ToolStripSeparator2, Me.btnRefreshUF, Me.ToolStripSeparator3, Me.btnNovoUF, Me.ToolStripSeparator5, Me.btnSalvarUF, Me.ToolStripSeparator8, Me.btnExcluirUF, Me.ToolStripSeparator9, Me.btnTemplateUF, Me.btnExportExcelUF, Me.btnUploadExcelUF})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(498, 25)
        Me.ToolStrip1.TabIndex = 11
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSairUF
        '
        Me.btnSairUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairUF.Image = CType(resources.GetObject("btnSairUF.Image"), System.Drawing.Image)
        Me.btnSairUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairUF.Name = "btnSairUF"
        Me.btnSairUF.Size = New System.Drawing.Size(23, 22)
        Me.btnSairUF.Text = "ToolStripButton4"
        Me.btnSairUF.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripLabel2.Text = "Pesquisa Protocolo :"
        Me.ToolStripLabel2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtPesquisarProtocoloUF
        '
        Me.txtPesquisarProtocoloUF.AutoSize = False
        Me.txtPesquisarProtocoloUF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisarProtocoloUF.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPesquisarProtocoloUF.MaxLength = 18
        Me.txtPesquisarProtocoloUF.Name = "txtPesquisarProtocoloUF"
        Me.txtPesquisarProtocoloUF.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshUF
        '
        Me.btnRefreshUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshUF.Image = CType(resources.GetObject("btnRefreshUF.Image"), System.Drawing.Image)
        Me.btnRefreshUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshUF.Name = "btnRefreshUF"
        Me.btnRefreshUF.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshUF.Text = "ToolStripButton1"
        Me.btnRefreshUF.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoUF
        '
        Me.btnNovoUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoUF.Image = CType(resources.GetObject("btnNovoUF.Image"), System.Drawing.Image)
        Me.btnNovoUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoUF.Name = "btnNovoUF"
        Me.btnNovoUF.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoUF.Text = "Novo Registro"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvarUF
        '
        Me.btnSalvarUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarUF.Image = CType(resources.GetObject("btnSalvarUF.Image"), System.Drawing.Image)
        Me.btnSalvarUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarUF.Name = "btnSalvarUF"
        Me.btnSalvarUF.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarUF.Text = "ToolStripButton1"
        Me.btnSalvarUF.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluirUF
        '
        Me.btnExcluirUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirUF.Image = CType(resources.GetObject("btnExcluirUF.Image"), System.Drawing.Image)
        Me.btnExcluirUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirUF.Name = "btnExcluirUF"
        Me.btnExcluirUF.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirUF.Text = "ToolStripButton1"
        Me.btnExcluirUF.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'btnTemplateUF
        '
        Me.btnTemplateUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTemplateUF.Image = My.Resources.Resources.PageUpHS1
        Me.btnTemplateUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTemplateUF.Name = "btnTemplateUF"
        Me.btnTemplateUF.Size = New System.Drawing.Size(23, 22)
        Me.btnTemplateUF.Text = "Template para Importação"
        '
        'btnExportExcelUF
        '
        Me.btnExportExcelUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcelUF.Image = CType(resources.GetObject("btnExportExcelUF.Image"), System.Drawing.Image)
        Me.btnExportExcelUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcelUF.Name = "btnExportExcelUF"
        Me.btnExportExcelUF.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcelUF.Text = "ToolStripButton2"
        Me.btnExportExcelUF.ToolTipText = "Exportar para Excel"
        '
        'btnUploadExcelUF
        '
        Me.btnUploadExcelUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcelUF.Image = CType(resources.GetObject("btnUploadExcelUF.Image"), System.Drawing.Image)
        Me.btnUploadExcelUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcelUF.Name = "btnUploadExcelUF"
        Me.btnUploadExcelUF.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcelUF.Text = "ToolStripButton1"
        Me.btnUploadExcelUF.ToolTipText = "Importar do Excel"
        '
        'DataGridView3
        '
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Location = New System.Drawing.Point(387, 155)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(869, 371)
        Me.DataGridView3.TabIndex = 2
        '
        'dtgProtocolos
        '
        Me.dtgProtocolos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgProtocolos.Location = New System.Drawing.Point(16, 155)
        Me.dtgProtocolos.Name = "dtgProtocolos"
        Me.dtgProtocolos.Size = New System.Drawing.Size(360, 371)
        Me.dtgProtocolos.TabIndex = 1
        '
        'GroupUF
        '
        Me.GroupUF.Controls.Add(Me.GroupBox11)
        Me.GroupUF.Controls.Add(Me.GroupBox10)
        Me.GroupUF.Controls.Add(Me.cmbTipoAcordoUF)
        Me.GroupUF.Controls.Add(Me.Label32)
        Me.GroupUF.Controls.Add(Me.btnFiltroUf)
        Me.GroupUF.Controls.Add(Me.txtPesquisaUf)
        Me.GroupUF.Controls.Add(Me.Label30)
        Me.GroupUF.Controls.Add(Me.txtVigenciaFinalUF)
        Me.GroupUF.Controls.Add(Me.txtVigenciaInicioUF)
        Me.GroupUF.Controls.Add(Me.cmbUFDestino)
        Me.GroupUF.Controls.Add(Me.cmbUFOrigem)
        Me.GroupUF.Controls.Add(Me.txtVigenciaFinalProtocoloUF)
        Me.GroupUF.Controls.Add(Me.txtVigenciaInicioProtocoloUF)
        Me.GroupUF.Controls.Add(Me.txtProtocoloUF)
        Me.GroupUF.Controls.Add(Me.Label12)
        Me.GroupUF.Controls.Add(Me.Label11)
        Me.GroupUF.Controls.Add(Me.btnMultiplosUF)
        Me.GroupUF.Controls.Add(Me.Label10)
        Me.GroupUF.Controls.Add(Me.Label9)
        Me.GroupUF.Controls.Add(Me.Label3)
        Me.GroupUF.Controls.Add(Me.Label2)
        Me.GroupUF.Controls.Add(Me.Label1)
        Me.GroupUF.Location = New System.Drawing.Point(16, 38)
        Me.GroupUF.Name = "GroupUF"
        Me.GroupUF.Size = New System.Drawing.Size(1240, 110)
        Me.GroupUF.TabIndex = 0
        Me.GroupUF.TabStop = False
        Me.GroupUF.Text = "UFs Ref. Protocolos"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.chkVar)
        Me.GroupBox11.Controls.Add(Me.chkAtc)
        Me.GroupBox11.Controls.Add(Me.chkInd)
        Me.GroupBox11.Location = New System.Drawing.Point(562, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(218, 41)
        Me.GroupBox11.TabIndex = 32
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Atividade : "
        '
        'chkVar
        '
        Me.chkVar.AutoSize = True
        Me.chkVar.Location = New System.Drawing.Point(158, 17)
        Me.chkVar.Name = "chkVar"
        Me.chkVar.Size = New System.Drawing.Size(56, 17)
        Me.chkVar.TabIndex = 19
        Me.chkVar.Text = "Varejo"
        Me.chkVar.UseVisualStyleBackColor = True
        '
        'chkAtc
        '
        Me.chkAtc.AutoSize = True
        Me.chkAtc.Location = New System.Drawing.Point(86, 18)
        Me.chkAtc.Name = "chkAtc"
        Me.chkAtc.Size = New System.Drawing.Size(66, 17)
        Me.chkAtc.TabIndex = 18
        Me.chkAtc.Text = "Atacado"
        Me.chkAtc.UseVisualStyleBackColor = True
        '
        'chkInd
        '
        Me.chkInd.AutoSize = True
        Me.chkInd.Location = New System.Drawing.Point(14, 18)
        Me.chkInd.Name = "chkInd"
        Me.chkInd.Size = New System.Drawing.Size(66, 17)
        Me.chkInd.TabIndex = 17
        Me.chkInd.Text = "Indústria"
        Me.chkInd.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Button1)
        Me.GroupBox10.Controls.Add(Me.cmbUFDestinoUF)
        Me.GroupBox10.Controls.Add(Me.Label37)
        Me.GroupBox10.Controls.Add(Me.Label38)
        Me.GroupBox10.Controls.Add(Me.cmbUFOrigemUF)
        Me.GroupBox10.Location = New System.Drawing.Point(786, 8)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(193, 90)
        Me.GroupBox10.TabIndex = 31
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Filtrar por UFs "
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.Filter2HS
        Me.Button1.Location = New System.Drawing.Point(156, 52)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(33, 23)
        Me.Button1.TabIndex = 28
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmbUFDestinoUF
        '
        Me.cmbUFDestinoUF.FormattingEnabled = True
        Me.cmbUFDestinoUF.Location = New System.Drawing.Point(83, 53)
        Me.cmbUFDestinoUF.Name = "cmbUFDestinoUF"
        Me.cmbUFDestinoUF.Size = New System.Drawing.Size(67, 21)
        Me.cmbUFDestinoUF.TabIndex = 1
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(15, 57)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(69, 13)
        Me.Label37.TabIndex = 3
        Me.Label37.Text = "UF Destino : "
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(14, 31)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(66, 13)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "UF Origem : "
        '
        'cmbUFOrigemUF
        '
        Me.cmbUFOrigemUF.FormattingEnabled = True
        Me.cmbUFOrigemUF.Location = New System.Drawing.Point(83, 25)
        Me.cmbUFOrigemUF.Name = "cmbUFOrigemUF"
        Me.cmbUFOrigemUF.Size = New System.Drawing.Size(67, 21)
        Me.cmbUFOrigemUF.TabIndex = 0
        '
        'cmbTipoAcordoUF
        '
        Me.cmbTipoAcordoUF.FormattingEnabled = True
        Me.cmbTipoAcordoUF.Location = New System.Drawing.Point(422, 19)
        Me.cmbTipoAcordoUF.Name = "cmbTipoAcordoUF"
        Me.cmbTipoAcordoUF.Size = New System.Drawing.Size(121, 21)
        Me.cmbTipoAcordoUF.TabIndex = 23
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(347, 26)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(71, 13)
        Me.Label32.TabIndex = 22
        Me.Label32.Text = "Tipo Acordo :"
        '
        'btnFiltroUf
        '
        Me.btnFiltroUf.Image = My.Resources.Resources.Filter2HS
        Me.btnFiltroUf.Location = New System.Drawing.Point(1200, 78)
        Me.btnFiltroUf.Name = "btnFiltroUf"
        Me.btnFiltroUf.Size = New System.Drawing.Size(33, 23)
        Me.btnFiltroUf.TabIndex = 21
        Me.btnFiltroUf.UseVisualStyleBackColor = True
        '
        'txtPesquisaUf
        '
        Me.txtPesquisaUf.Location = New System.Drawing.Point(1051, 80)
        Me.txtPesquisaUf.Name = "txtPesquisaUf"
        Me.txtPesquisaUf.Size = New System.Drawing.Size(143, 20)
        Me.txtPesquisaUf.TabIndex = 20
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(985, 85)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(60, 13)
        Me.Label30.TabIndex = 19
        Me.Label30.Text = "Filtrar UFs :"
        '
        'txtVigenciaFinalUF
        '
        Me.txtVigenciaFinalUF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaFinalUF.Location = New System.Drawing.Point(648, 78)
        Me.txtVigenciaFinalUF.Name = "txtVigenciaFinalUF"
        Me.txtVigenciaFinalUF.Size = New System.Drawing.Size(132, 20)
        Me.txtVigenciaFinalUF.TabIndex = 15
        '
        'txtVigenciaInicioUF
        '
        Me.txtVigenciaInicioUF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicioUF.Location = New System.Drawing.Point(648, 51)
        Me.txtVigenciaInicioUF.Name = "txtVigenciaInicioUF"
        Me.txtVigenciaInicioUF.Size = New System.Drawing.Size(132, 20)
        Me.txtVigenciaInicioUF.TabIndex = 14
        '
        'cmbUFDestino
        '
        Me.cmbUFDestino.FormattingEnabled = True
        Me.cmbUFDestino.Location = New System.Drawing.Point(422, 73)
        Me.cmbUFDestino.Name = "cmbUFDestino"
        Me.cmbUFDestino.Size = New System.Drawing.Size(121, 21)
        Me.cmbUFDestino.TabIndex = 13
        '
        'cmbUFOrigem
        '
        Me.cmbUFOrigem.FormattingEnabled = True
        Me.cmbUFOrigem.Location = New System.Drawing.Point(422, 46)
        Me.cmbUFOrigem.Name = "cmbUFOrigem"
        Me.cmbUFOrigem.Size = New System.Drawing.Size(121, 21)
        Me.cmbUFOrigem.TabIndex = 12
        '
        'txtVigenciaFinalProtocoloUF
        '
        Me.txtVigenciaFinalProtocoloUF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaFinalProtocoloUF.Location = New System.Drawing.Point(161, 73)
        Me.txtVigenciaFinalProtocoloUF.Name = "txtVigenciaFinalProtocoloUF"
        Me.txtVigenciaFinalProtocoloUF.Size = New System.Drawing.Size(154, 20)
        Me.txtVigenciaFinalProtocoloUF.TabIndex = 11
        '
        'txtVigenciaInicioProtocoloUF
        '
        Me.txtVigenciaInicioProtocoloUF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicioProtocoloUF.Location = New System.Drawing.Point(161, 46)
        Me.txtVigenciaInicioProtocoloUF.Name = "txtVigenciaInicioProtocoloUF"
        Me.txtVigenciaInicioProtocoloUF.Size = New System.Drawing.Size(154, 20)
        Me.txtVigenciaInicioProtocoloUF.TabIndex = 10
        '
        'txtProtocoloUF
        '
        Me.txtProtocoloUF.Location = New System.Drawing.Point(91, 19)
        Me.txtProtocoloUF.Name = "txtProtocoloUF"
        Me.txtProtocoloUF.Size = New System.Drawing.Size(224, 20)
        Me.txtProtocoloUF.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(561, 85)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Vigência Final :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(560, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Vigência Inicio :"
        '
        'btnMultiplosUF
        '
        Me.btnMultiplosUF.Location = New System.Drawing.Point(1069, 48)
        Me.btnMultiplosUF.Name = "btnMultiplosUF"
        Me.btnMultiplosUF.Size = New System.Drawing.Size(100, 23)
        Me.btnMultiplosUF.TabIndex = 5
        Me.btnMultiplosUF.Text = "Multiplos"
        Me.btnMultiplosUF.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(347, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "UF Destino :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(347, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "UF Origem :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Vigência Final Protocolo :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Vigência Inicio Protocolo :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Protocolo :"
        '
        'TabCadastroReferenciais
        '
        Me.TabCadastroReferenciais.Controls.Add(Me.lblContReferenciais)
        Me.TabCadastroReferenciais.Controls.Add(Me.chkRefAssociados)
        Me.TabCadastroReferenciais.Controls.Add(Me.ToolStrip2)
        Me.TabCadastroReferenciais.Controls.Add(Me.DataGridView4)
        Me.TabCadastroReferenciais.Controls.Add(Me.dtgProtocolosRef)
        Me.TabCadastroReferenciais.Controls.Add(Me.GroupBox1)
        Me.TabCadastroReferenciais.Location = New System.Drawing.Point(4, 22)
        Me.TabCadastroReferenciais.Name = "TabCadastroReferenciais"
        Me.TabCadastroReferenciais.Size = New System.Drawing.Size(1262, 534)
        Me.TabCadastroReferenciais.TabIndex = 2
        Me.TabCadastroReferenciais.Text = "Cadastro Referenciais"
        Me.TabCadastroReferenciais.UseVisualStyleBackColor = True
        '
        'lblContReferenciais
        '
        Me.lblContReferenciais.AutoSize = True
        Me.lblContReferenciais.Location = New System.Drawing.Point(1093, 15)
        Me.lblContReferenciais.Name = "lblContReferenciais"
        Me.lblContReferenciais.Size = New System.Drawing.Size(83, 13)
        Me.lblContReferenciais.TabIndex = 156
        Me.lblContReferenciais.Text = "Qtde Registros :"
        '
        'chkRefAssociados
        '
        Me.chkRefAssociados.AutoSize = True
        Me.chkRefAssociados.Location = New System.Drawing.Point(527, 8)
        Me.chkRefAssociados.Name = "chkRefAssociados"
        Me.chkRefAssociados.Size = New System.Drawing.Size(193, 17)
        Me.chkRefAssociados.TabIndex = 12
        Me.chkRefAssociados.Text = "Exibir Referenciais Não Associados"
        Me.chkRefAssociados.UseVisualStyleBackColor = True
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSairRef, Me.ToolStripSeparator12, Me.ToolStripLabel3, Me.txtPesquisaProtocoloRef, Me.ToolStripSeparator13, Me.btnRefreshRef, Me.ToolStripSeparator14, Me.btnNovoRef, Me.ToolStripSeparator15, Me.btnSalvarRef, Me.ToolStripSeparator16, Me.btnExcluirRef, Me.ToolStripSeparator17, Me.btnTemplateRef, Me.btnExportExcelRef, Me.btnUploadExcelRef})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(498, 25)
        Me.ToolStrip2.TabIndex = 11
        Me.ToolStrip2.Text = "ToolStrip1"
        '
        'btnSairRef
        '
        Me.btnSairRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairRef.Image = CType(resources.GetObject("btnSairRef.Image"), System.Drawing.Image)
        Me.btnSairRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairRef.Name = "btnSairRef"
        Me.btnSairRef.Size = New System.Drawing.Size(23, 22)
        Me.btnSairRef.Text = "ToolStripButton4"
        Me.btnSairRef.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripLabel3.Text = "Pesquisa Protocolo :"
        Me.ToolStripLabel3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtPesquisaProtocoloRef
        '
        Me.txtPesquisaProtocoloRef.AutoSize = False
        Me.txtPesquisaProtocoloRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisaProtocoloRef.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPesquisaProtocoloRef.MaxLength = 18
        Me.txtPesquisaProtocoloRef.Name = "txtPesquisaProtocoloRef"
        Me.txtPesquisaProtocoloRef.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshRef
        '
        Me.btnRefreshRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshRef.Image = CType(resources.GetObject("btnRefreshRef.Image"), System.Drawing.Image)
        Me.btnRefreshRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshRef.Name = "btnRefreshRef"
        Me.btnRefreshRef.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshRef.Text = "ToolStripButton1"
        Me.btnRefreshRef.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoRef
        '
        Me.btnNovoRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoRef.Image = CType(resources.GetObject("btnNovoRef.Image"), System.Drawing.Image)
        Me.btnNovoRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoRef.Name = "btnNovoRef"
        Me.btnNovoRef.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoRef.Text = "Novo Registro"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvarRef
        '
        Me.btnSalvarRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarRef.Image = CType(resources.GetObject("btnSalvarRef.Image"), System.Drawing.Image)
        Me.btnSalvarRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarRef.Name = "btnSalvarRef"
        Me.btnSalvarRef.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarRef.Text = "ToolStripButton1"
        Me.btnSalvarRef.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluirRef
        '
        Me.btnExcluirRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirRef.Image = CType(resources.GetObject("btnExcluirRef.Image"), System.Drawing.Image)
        Me.btnExcluirRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirRef.Name = "btnExcluirRef"
        Me.btnExcluirRef.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirRef.Text = "ToolStripButton1"
        Me.btnExcluirRef.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'btnTemplateRef
        '
        Me.btnTemplateRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTemplateRef.Image = My.Resources.Resources.PageUpHS1
        Me.btnTemplateRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTemplateRef.Name = "btnTemplateRef"
        Me.btnTemplateRef.Size = New System.Drawing.Size(23, 22)
        Me.btnTemplateRef.Text = "Template para Importação"
        '
        'btnExportExcelRef
        '
        Me.btnExportExcelRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcelRef.Image = CType(resources.GetObject("btnExportExcelRef.Image"), System.Drawing.Image)
        Me.btnExportExcelRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcelRef.Name = "btnExportExcelRef"
        Me.btnExportExcelRef.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcelRef.Text = "ToolStripButton2"
        Me.btnExportExcelRef.ToolTipText = "Exportar para Excel"
        '
        'btnUploadExcelRef
        '
        Me.btnUploadExcelRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcelRef.Image = CType(resources.GetObject("btnUploadExcelRef.Image"), System.Drawing.Image)
        Me.btnUploadExcelRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcelRef.Name = "btnUploadExcelRef"
        Me.btnUploadExcelRef.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcelRef.Text = "ToolStripButton1"
        Me.btnUploadExcelRef.ToolTipText = "Importar do Excel"
        '
        'DataGridView4
        '
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Location = New System.Drawing.Point(387, 155)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.Size = New System.Drawing.Size(869, 371)
        Me.DataGridView4.TabIndex = 2
        '
        'dtgProtocolosRef
        '
        Me.dtgProtocolosRef.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgProtocolosRef.Location = New System.Drawing.Point(16, 155)
        Me.dtgProtocolosRef.Name = "dtgProtocolosRef"
        Me.dtgProtocolosRef.Size = New System.Drawing.Size(360, 371)
        Me.dtgProtocolosRef.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox9)
        Me.GroupBox1.Controls.Add(Me.cmbTipoAcordoRef)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.btnFiltroNCM)
        Me.GroupBox1.Controls.Add(Me.txtFiltroNCM)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.btnMultiplosRef)
        Me.GroupBox1.Controls.Add(Me.txtVigenciaFinalRef)
        Me.GroupBox1.Controls.Add(Me.txtVigenciaInicioRef)
        Me.GroupBox1.Controls.Add(Me.txtNCM)
        Me.GroupBox1.Controls.Add(Me.txtVigenciaFinalProtocoloRef)
        Me.GroupBox1.Controls.Add(Me.txtVigenciaInicioProtocoloRef)
        Me.GroupBox1.Controls.Add(Me.txtProtocoloRef)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1240, 110)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Referências "
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.btnFiltroUfRef)
        Me.GroupBox9.Controls.Add(Me.cmbUFDestinoRef)
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Controls.Add(Me.Label35)
        Me.GroupBox9.Controls.Add(Me.cmbUFOrigemRef)
        Me.GroupBox9.Location = New System.Drawing.Point(831, 19)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(193, 74)
        Me.GroupBox9.TabIndex = 30
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Filtrar por UFs "
        '
        'btnFiltroUfRef
        '
        Me.btnFiltroUfRef.Image = My.Resources.Resources.Filter2HS
        Me.btnFiltroUfRef.Location = New System.Drawing.Point(156, 43)
        Me.btnFiltroUfRef.Name = "btnFiltroUfRef"
        Me.btnFiltroUfRef.Size = New System.Drawing.Size(33, 23)
        Me.btnFiltroUfRef.TabIndex = 28
        Me.btnFiltroUfRef.UseVisualStyleBackColor = True
        '
        'cmbUFDestinoRef
        '
        Me.cmbUFDestinoRef.FormattingEnabled = True
        Me.cmbUFDestinoRef.Location = New System.Drawing.Point(83, 44)
        Me.cmbUFDestinoRef.Name = "cmbUFDestinoRef"
        Me.cmbUFDestinoRef.Size = New System.Drawing.Size(67, 21)
        Me.cmbUFDestinoRef.TabIndex = 1
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(15, 48)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(69, 13)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "UF Destino : "
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(14, 22)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(66, 13)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "UF Origem : "
        '
        'cmbUFOrigemRef
        '
        Me.cmbUFOrigemRef.FormattingEnabled = True
        Me.cmbUFOrigemRef.Location = New System.Drawing.Point(83, 16)
        Me.cmbUFOrigemRef.Name = "cmbUFOrigemRef"
        Me.cmbUFOrigemRef.Size = New System.Drawing.Size(67, 21)
        Me.cmbUFOrigemRef.TabIndex = 0
        '
        'cmbTipoAcordoRef
        '
        Me.cmbTipoAcordoRef.FormattingEnabled = True
        Me.cmbTipoAcordoRef.Location = New System.Drawing.Point(422, 19)
        Me.cmbTipoAcordoRef.Name = "cmbTipoAcordoRef"
        Me.cmbTipoAcordoRef.Size = New System.Drawing.Size(121, 21)
        Me.cmbTipoAcordoRef.TabIndex = 29
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(347, 26)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(71, 13)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "Tipo Acordo :"
        '
        'btnFiltroNCM
        '
        Me.btnFiltroNCM.Image = My.Resources.Resources.Filter2HS
        Me.btnFiltroNCM.Location = New System.Drawing.Point(1200, 70)
        Me.btnFiltroNCM.Name = "btnFiltroNCM"
        Me.btnFiltroNCM.Size = New System.Drawing.Size(33, 23)
        Me.btnFiltroNCM.TabIndex = 27
        Me.btnFiltroNCM.UseVisualStyleBackColor = True
        '
        'txtFiltroNCM
        '
        Me.txtFiltroNCM.Location = New System.Drawing.Point(1030, 71)
        Me.txtFiltroNCM.Name = "txtFiltroNCM"
        Me.txtFiltroNCM.Size = New System.Drawing.Size(164, 20)
        Me.txtFiltroNCM.TabIndex = 26
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(1080, 51)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(65, 13)
        Me.Label31.TabIndex = 25
        Me.Label31.Text = "Filtrar NCM :"
        '
        'btnMultiplosRef
        '
        Me.btnMultiplosRef.Location = New System.Drawing.Point(400, 60)
        Me.btnMultiplosRef.Name = "btnMultiplosRef"
        Me.btnMultiplosRef.Size = New System.Drawing.Size(109, 23)
        Me.btnMultiplosRef.TabIndex = 24
        Me.btnMultiplosRef.Text = "Multiplos"
        Me.btnMultiplosRef.UseVisualStyleBackColor = True
        '
        'txtVigenciaFinalRef
        '
        Me.txtVigenciaFinalRef.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaFinalRef.Location = New System.Drawing.Point(669, 73)
        Me.txtVigenciaFinalRef.Name = "txtVigenciaFinalRef"
        Me.txtVigenciaFinalRef.Size = New System.Drawing.Size(154, 20)
        Me.txtVigenciaFinalRef.TabIndex = 11
        '
        'txtVigenciaInicioRef
        '
        Me.txtVigenciaInicioRef.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicioRef.Location = New System.Drawing.Point(669, 46)
        Me.txtVigenciaInicioRef.Name = "txtVigenciaInicioRef"
        Me.txtVigenciaInicioRef.Size = New System.Drawing.Size(154, 20)
        Me.txtVigenciaInicioRef.TabIndex = 10
        '
        'txtNCM
        '
        Me.txtNCM.Location = New System.Drawing.Point(626, 19)
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(197, 20)
        Me.txtNCM.TabIndex = 9
        '
        'txtVigenciaFinalProtocoloRef
        '
        Me.txtVigenciaFinalProtocoloRef.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaFinalProtocoloRef.Location = New System.Drawing.Point(161, 73)
        Me.txtVigenciaFinalProtocoloRef.Name = "txtVigenciaFinalProtocoloRef"
        Me.txtVigenciaFinalProtocoloRef.Size = New System.Drawing.Size(154, 20)
        Me.txtVigenciaFinalProtocoloRef.TabIndex = 8
        '
        'txtVigenciaInicioProtocoloRef
        '
        Me.txtVigenciaInicioProtocoloRef.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicioProtocoloRef.Location = New System.Drawing.Point(161, 46)
        Me.txtVigenciaInicioProtocoloRef.Name = "txtVigenciaInicioProtocoloRef"
        Me.txtVigenciaInicioProtocoloRef.Size = New System.Drawing.Size(154, 20)
        Me.txtVigenciaInicioProtocoloRef.TabIndex = 7
        '
        'txtProtocoloRef
        '
        Me.txtProtocoloRef.Location = New System.Drawing.Point(91, 19)
        Me.txtProtocoloRef.Name = "txtProtocoloRef"
        Me.txtProtocoloRef.Size = New System.Drawing.Size(224, 20)
        Me.txtProtocoloRef.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(581, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(79, 13)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Vigência Final :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(581, 53)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(82, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Vigência Inicio :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(583, 26)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "NCM :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(27, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(127, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Vigência Final Protocolo :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(27, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Vigência Inicio Protocolo :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(27, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Protocolo :"
        '
        'TabAssociacao
        '
        Me.TabAssociacao.Controls.Add(Me.ProgressBar2)
        Me.TabAssociacao.Controls.Add(Me.ProgressBar1)
        Me.TabAssociacao.Controls.Add(Me.GroupBox6)
        Me.TabAssociacao.Controls.Add(Me.GroupBox5)
        Me.TabAssociacao.Controls.Add(Me.GroupBox3)
        Me.TabAssociacao.Controls.Add(Me.btnMesclar)
        Me.TabAssociacao.Controls.Add(Me.ToolStrip3)
        Me.TabAssociacao.Controls.Add(Me.GroupBox4)
        Me.TabAssociacao.Controls.Add(Me.GroupBox2)
        Me.TabAssociacao.Location = New System.Drawing.Point(4, 22)
        Me.TabAssociacao.Name = "TabAssociacao"
        Me.TabAssociacao.Size = New System.Drawing.Size(1262, 534)
        Me.TabAssociacao.TabIndex = 3
        Me.TabAssociacao.Text = "Associar Referencias a UFs"
        Me.TabAssociacao.UseVisualStyleBackColor = True
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(1027, 33)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(225, 10)
        Me.ProgressBar2.TabIndex = 15
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(1027, 7)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(225, 23)
        Me.ProgressBar1.TabIndex = 14
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkVarejo)
        Me.GroupBox6.Controls.Add(Me.chkAtacado)
        Me.GroupBox6.Controls.Add(Me.chkIndustrial)
        Me.GroupBox6.Controls.Add(Me.DataGridView9)
        Me.GroupBox6.Location = New System.Drawing.Point(16, 406)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(1243, 126)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Impostos "
        '
        'chkVarejo
        '
        Me.chkVarejo.AutoSize = True
        Me.chkVarejo.BackColor = System.Drawing.Color.LightCyan
        Me.chkVarejo.Location = New System.Drawing.Point(1192, 16)
        Me.chkVarejo.Name = "chkVarejo"
        Me.chkVarejo.Size = New System.Drawing.Size(42, 17)
        Me.chkVarejo.TabIndex = 3
        Me.chkVarejo.Text = "Var"
        Me.chkVarejo.UseVisualStyleBackColor = False
        '
        'chkAtacado
        '
        Me.chkAtacado.AutoSize = True
        Me.chkAtacado.BackColor = System.Drawing.Color.MistyRose
        Me.chkAtacado.Location = New System.Drawing.Point(1147, 16)
        Me.chkAtacado.Name = "chkAtacado"
        Me.chkAtacado.Size = New System.Drawing.Size(42, 17)
        Me.chkAtacado.TabIndex = 2
        Me.chkAtacado.Text = "Atc"
        Me.chkAtacado.UseVisualStyleBackColor = False
        '
        'chkIndustrial
        '
        Me.chkIndustrial.AutoSize = True
        Me.chkIndustrial.BackColor = System.Drawing.Color.Thistle
        Me.chkIndustrial.Location = New System.Drawing.Point(1103, 16)
        Me.chkIndustrial.Name = "chkIndustrial"
        Me.chkIndustrial.Size = New System.Drawing.Size(41, 17)
        Me.chkIndustrial.TabIndex = 1
        Me.chkIndustrial.Text = "Ind"
        Me.chkIndustrial.UseVisualStyleBackColor = False
        '
        'DataGridView9
        '
        Me.DataGridView9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView9.Location = New System.Drawing.Point(8, 38)
        Me.DataGridView9.Name = "DataGridView9"
        Me.DataGridView9.Size = New System.Drawing.Size(1229, 83)
        Me.DataGridView9.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.dtgProtocolosAss)
        Me.GroupBox5.Controls.Add(Me.btnPesquisarProdutoDatagridview1)
        Me.GroupBox5.Controls.Add(Me.lblStatusDataGridView1)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.txtPesquisarProdutoDatagridView8)
        Me.GroupBox5.Controls.Add(Me.DataGridView8)
        Me.GroupBox5.Location = New System.Drawing.Point(884, 107)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(375, 300)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Produtos Associados a UF:"
        '
        'dtgProtocolosAss
        '
        Me.dtgProtocolosAss.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgProtocolosAss.Location = New System.Drawing.Point(250, 41)
        Me.dtgProtocolosAss.Name = "dtgProtocolosAss"
        Me.dtgProtocolosAss.Size = New System.Drawing.Size(117, 36)
        Me.dtgProtocolosAss.TabIndex = 145
        '
        'btnPesquisarProdutoDatagridview1
        '
        Me.btnPesquisarProdutoDatagridview1.Image = CType(resources.GetObject("btnPesquisarProdutoDatagridview1.Image"), System.Drawing.Image)
        Me.btnPesquisarProdutoDatagridview1.Location = New System.Drawing.Point(336, 13)
        Me.btnPesquisarProdutoDatagridview1.Name = "btnPesquisarProdutoDatagridview1"
        Me.btnPesquisarProdutoDatagridview1.Size = New System.Drawing.Size(32, 20)
        Me.btnPesquisarProdutoDatagridview1.TabIndex = 158
        Me.btnPesquisarProdutoDatagridview1.UseVisualStyleBackColor = True
        '
        'lblStatusDataGridView1
        '
        Me.lblStatusDataGridView1.AutoSize = True
        Me.lblStatusDataGridView1.Location = New System.Drawing.Point(218, 281)
        Me.lblStatusDataGridView1.Name = "lblStatusDataGridView1"
        Me.lblStatusDataGridView1.Size = New System.Drawing.Size(86, 13)
        Me.lblStatusDataGridView1.TabIndex = 157
        Me.lblStatusDataGridView1.Text = "Qtde. Registros :"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(91, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(101, 13)
        Me.Label27.TabIndex = 156
        Me.Label27.Text = "Pesquisa Produtos :"
        '
        'txtPesquisarProdutoDatagridView8
        '
        Me.txtPesquisarProdutoDatagridView8.Location = New System.Drawing.Point(205, 13)
        Me.txtPesquisarProdutoDatagridView8.Name = "txtPesquisarProdutoDatagridView8"
        Me.txtPesquisarProdutoDatagridView8.Size = New System.Drawing.Size(126, 20)
        Me.txtPesquisarProdutoDatagridView8.TabIndex = 155
        '
        'DataGridView8
        '
        Me.DataGridView8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView8.Location = New System.Drawing.Point(6, 40)
        Me.DataGridView8.Name = "DataGridView8"
        Me.DataGridView8.Size = New System.Drawing.Size(363, 228)
        Me.DataGridView8.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnPesquisarProduto)
        Me.GroupBox3.Controls.Add(Me.lblStatus_dtgProtocolosProdutos)
        Me.GroupBox3.Controls.Add(Me.txtPesquisaProduto)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.dtgProtocolosProdutos)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 107)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(430, 300)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Produtos "
        '
        'btnPesquisarProduto
        '
        Me.btnPesquisarProduto.Image = CType(resources.GetObject("btnPesquisarProduto.Image"), System.Drawing.Image)
        Me.btnPesquisarProduto.Location = New System.Drawing.Point(389, 16)
        Me.btnPesquisarProduto.Name = "btnPesquisarProduto"
        Me.btnPesquisarProduto.Size = New System.Drawing.Size(34, 20)
        Me.btnPesquisarProduto.TabIndex = 153
        Me.btnPesquisarProduto.UseVisualStyleBackColor = True
        '
        'lblStatus_dtgProtocolosProdutos
        '
        Me.lblStatus_dtgProtocolosProdutos.AutoSize = True
        Me.lblStatus_dtgProtocolosProdutos.Location = New System.Drawing.Point(144, 281)
        Me.lblStatus_dtgProtocolosProdutos.Name = "lblStatus_dtgProtocolosProdutos"
        Me.lblStatus_dtgProtocolosProdutos.Size = New System.Drawing.Size(86, 13)
        Me.lblStatus_dtgProtocolosProdutos.TabIndex = 152
        Me.lblStatus_dtgProtocolosProdutos.Text = "Qtde. Registros :"
        '
        'txtPesquisaProduto
        '
        Me.txtPesquisaProduto.Location = New System.Drawing.Point(261, 15)
        Me.txtPesquisaProduto.Name = "txtPesquisaProduto"
        Me.txtPesquisaProduto.Size = New System.Drawing.Size(122, 20)
        Me.txtPesquisaProduto.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(154, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(101, 13)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Pesquisa Produtos :"
        '
        'dtgProtocolosProdutos
        '
        Me.dtgProtocolosProdutos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgProtocolosProdutos.Location = New System.Drawing.Point(10, 41)
        Me.dtgProtocolosProdutos.Name = "dtgProtocolosProdutos"
        Me.dtgProtocolosProdutos.Size = New System.Drawing.Size(414, 228)
        Me.dtgProtocolosProdutos.TabIndex = 0
        '
        'btnMesclar
        '
        Me.btnMesclar.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnMesclar.Location = New System.Drawing.Point(844, 232)
        Me.btnMesclar.Name = "btnMesclar"
        Me.btnMesclar.Size = New System.Drawing.Size(34, 20)
        Me.btnMesclar.TabIndex = 13
        Me.btnMesclar.UseVisualStyleBackColor = True
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnSairAss, Me.ToolStripSeparator19, Me.ToolStripLabel4, Me.txtPesquisaProtocoloAss, Me.ToolStripSeparator20, Me.btnRefreshAss, Me.ToolStripSeparator21, Me.btnEditar, Me.ToolStripSeparator22, Me.btnSalvarAss, Me.ToolStripSeparator23, Me.btnExcluirAss, Me.ToolStripSeparator24, Me.btnExportExcelAss, Me.btnUploadExcelAss})
        Me.ToolStrip3.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(475, 25)
        Me.ToolStrip3.TabIndex = 12
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'BtnSairAss
        '
        Me.BtnSairAss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnSairAss.Image = CType(resources.GetObject("BtnSairAss.Image"), System.Drawing.Image)
        Me.BtnSairAss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnSairAss.Name = "BtnSairAss"
        Me.BtnSairAss.Size = New System.Drawing.Size(23, 22)
        Me.BtnSairAss.Text = "ToolStripButton4"
        Me.BtnSairAss.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripLabel4.Text = "Pesquisa Protocolo :"
        Me.ToolStripLabel4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtPesquisaProtocoloAss
        '
        Me.txtPesquisaProtocoloAss.AutoSize = False
        Me.txtPesquisaProtocoloAss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisaProtocoloAss.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPesquisaProtocoloAss.MaxLength = 18
        Me.txtPesquisaProtocoloAss.Name = "txtPesquisaProtocoloAss"
        Me.txtPesquisaProtocoloAss.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshAss
        '
        Me.btnRefreshAss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshAss.Image = CType(resources.GetObject("btnRefreshAss.Image"), System.Drawing.Image)
        Me.btnRefreshAss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshAss.Name = "btnRefreshAss"
        Me.btnRefreshAss.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshAss.Text = "ToolStripButton1"
        Me.btnRefreshAss.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 25)
        '
        'btnEditar
        '
        Me.btnEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEditar.Image = CType(resources.GetObject("btnEditar.Image"), System.Drawing.Image)
        Me.btnEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(23, 22)
        Me.btnEditar.Text = "ToolStripButton1"
        Me.btnEditar.ToolTipText = "Editar Registros"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvarAss
        '
        Me.btnSalvarAss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarAss.Image = CType(resources.GetObject("btnSalvarAss.Image"), System.Drawing.Image)
        Me.btnSalvarAss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarAss.Name = "btnSalvarAss"
        Me.btnSalvarAss.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarAss.Text = "ToolStripButton1"
        Me.btnSalvarAss.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluirAss
        '
        Me.btnExcluirAss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirAss.Image = CType(resources.GetObject("btnExcluirAss.Image"), System.Drawing.Image)
        Me.btnExcluirAss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirAss.Name = "btnExcluirAss"
        Me.btnExcluirAss.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirAss.Text = "ToolStripButton1"
        Me.btnExcluirAss.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 25)
        '
        'btnExportExcelAss
        '
        Me.btnExportExcelAss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcelAss.Image = CType(resources.GetObject("btnExportExcelAss.Image"), System.Drawing.Image)
        Me.btnExportExcelAss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcelAss.Name = "btnExportExcelAss"
        Me.btnExportExcelAss.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcelAss.Text = "ToolStripButton2"
        Me.btnExportExcelAss.ToolTipText = "Exportar para Excel"
        '
        'btnUploadExcelAss
        '
        Me.btnUploadExcelAss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcelAss.Image = CType(resources.GetObject("btnUploadExcelAss.Image"), System.Drawing.Image)
        Me.btnUploadExcelAss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcelAss.Name = "btnUploadExcelAss"
        Me.btnUploadExcelAss.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcelAss.Text = "ToolStripButton1"
        Me.btnUploadExcelAss.ToolTipText = "Importar do Excel"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnSelAll)
        Me.GroupBox4.Controls.Add(Me.btnPesquisarUfs)
        Me.GroupBox4.Controls.Add(Me.lblStatus_dtgProtocolosUF)
        Me.GroupBox4.Controls.Add(Me.txtPesquisarUFs)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.dtgProtocolosUF)
        Me.GroupBox4.Location = New System.Drawing.Point(452, 107)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(386, 300)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "UFs"
        '
        'btnSelAll
        '
        Me.btnSelAll.AccessibleName = ""
        Me.btnSelAll.Image = My.Resources.Resources.OptionsHS
        Me.btnSelAll.Location = New System.Drawing.Point(346, 14)
        Me.btnSelAll.Name = "btnSelAll"
        Me.btnSelAll.Size = New System.Drawing.Size(34, 20)
        Me.btnSelAll.TabIndex = 157
        Me.btnSelAll.Tag = ""
        Me.btnSelAll.UseVisualStyleBackColor = True
        '
        'btnPesquisarUfs
        '
        Me.btnPesquisarUfs.Image = CType(resources.GetObject("btnPesquisarUfs.Image"), System.Drawing.Image)
        Me.btnPesquisarUfs.Location = New System.Drawing.Point(309, 14)
        Me.btnPesquisarUfs.Name = "btnPesquisarUfs"
        Me.btnPesquisarUfs.Size = New System.Drawing.Size(32, 20)
        Me.btnPesquisarUfs.TabIndex = 156
        Me.btnPesquisarUfs.UseVisualStyleBackColor = True
        '
        'lblStatus_dtgProtocolosUF
        '
        Me.lblStatus_dtgProtocolosUF.AutoSize = True
        Me.lblStatus_dtgProtocolosUF.Location = New System.Drawing.Point(216, 281)
        Me.lblStatus_dtgProtocolosUF.Name = "lblStatus_dtgProtocolosUF"
        Me.lblStatus_dtgProtocolosUF.Size = New System.Drawing.Size(86, 13)
        Me.lblStatus_dtgProtocolosUF.TabIndex = 153
        Me.lblStatus_dtgProtocolosUF.Text = "Qtde. Registros :"
        '
        'txtPesquisarUFs
        '
        Me.txtPesquisarUFs.Location = New System.Drawing.Point(203, 13)
        Me.txtPesquisarUFs.Name = "txtPesquisarUFs"
        Me.txtPesquisarUFs.Size = New System.Drawing.Size(100, 20)
        Me.txtPesquisarUFs.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(124, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Pesquisa UF :"
        '
        'dtgProtocolosUF
        '
        Me.dtgProtocolosUF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgProtocolosUF.Location = New System.Drawing.Point(6, 41)
        Me.dtgProtocolosUF.Name = "dtgProtocolosUF"
        Me.dtgProtocolosUF.Size = New System.Drawing.Size(374, 227)
        Me.dtgProtocolosUF.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbTipoAcordoAss)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.txtLinkAss)
        Me.GroupBox2.Controls.Add(Me.txtDescricaoAss)
        Me.GroupBox2.Controls.Add(Me.txtVigenciaFinalAss)
        Me.GroupBox2.Controls.Add(Me.txtVigenciaInicioAss)
        Me.GroupBox2.Controls.Add(Me.txtProtocolosAss)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 39)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1243, 62)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Associar Referências a UFs"
        '
        'cmbTipoAcordoAss
        '
        Me.cmbTipoAcordoAss.FormattingEnabled = True
        Me.cmbTipoAcordoAss.Location = New System.Drawing.Point(261, 25)
        Me.cmbTipoAcordoAss.Name = "cmbTipoAcordoAss"
        Me.cmbTipoAcordoAss.Size = New System.Drawing.Size(72, 21)
        Me.cmbTipoAcordoAss.TabIndex = 30
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(184, 29)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 13)
        Me.Label34.TabIndex = 29
        Me.Label34.Text = "Tipo Acordo :"
        '
        'txtLinkAss
        '
        Me.txtLinkAss.AutoSize = True
        Me.txtLinkAss.LinkVisited = True
        Me.txtLinkAss.Location = New System.Drawing.Point(658, 36)
        Me.txtLinkAss.Name = "txtLinkAss"
        Me.txtLinkAss.Size = New System.Drawing.Size(0, 13)
        Me.txtLinkAss.TabIndex = 9
        '
        'txtDescricaoAss
        '
        Me.txtDescricaoAss.Location = New System.Drawing.Point(655, 10)
        Me.txtDescricaoAss.Name = "txtDescricaoAss"
        Me.txtDescricaoAss.Size = New System.Drawing.Size(579, 20)
        Me.txtDescricaoAss.TabIndex = 8
        '
        'txtVigenciaFinalAss
        '
        Me.txtVigenciaFinalAss.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaFinalAss.Location = New System.Drawing.Point(436, 35)
        Me.txtVigenciaFinalAss.Name = "txtVigenciaFinalAss"
        Me.txtVigenciaFinalAss.Size = New System.Drawing.Size(138, 20)
        Me.txtVigenciaFinalAss.TabIndex = 7
        '
        'txtVigenciaInicioAss
        '
        Me.txtVigenciaInicioAss.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicioAss.Location = New System.Drawing.Point(436, 10)
        Me.txtVigenciaInicioAss.Name = "txtVigenciaInicioAss"
        Me.txtVigenciaInicioAss.Size = New System.Drawing.Size(138, 20)
        Me.txtVigenciaInicioAss.TabIndex = 6
        '
        'txtProtocolosAss
        '
        Me.txtProtocolosAss.Location = New System.Drawing.Point(66, 25)
        Me.txtProtocolosAss.Name = "txtProtocolosAss"
        Me.txtProtocolosAss.Size = New System.Drawing.Size(112, 20)
        Me.txtProtocolosAss.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(621, 35)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(33, 13)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Link :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(593, 13)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Descrição :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(354, 35)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Vigência Final :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(354, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Vigência Inicio :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(5, 29)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Protocolo :"
        '
        'TabImpExp
        '
        Me.TabImpExp.Controls.Add(Me.GroupBox8)
        Me.TabImpExp.Controls.Add(Me.lblContImport)
        Me.TabImpExp.Controls.Add(Me.GroupPesqNCM)
        Me.TabImpExp.Controls.Add(Me.DataGridView5)
        Me.TabImpExp.Controls.Add(Me.ToolStrip4)
        Me.TabImpExp.Location = New System.Drawing.Point(4, 22)
        Me.TabImpExp.Name = "TabImpExp"
        Me.TabImpExp.Size = New System.Drawing.Size(1262, 534)
        Me.TabImpExp.TabIndex = 4
        Me.TabImpExp.Text = "Import/Export Excel"
        Me.TabImpExp.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.DataGridView7)
        Me.GroupBox8.Location = New System.Drawing.Point(951, 202)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(257, 90)
        Me.GroupBox8.TabIndex = 157
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Invisivel"
        Me.GroupBox8.Visible = False
        '
        'DataGridView7
        '
        Me.DataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView7.Location = New System.Drawing.Point(6, 20)
        Me.DataGridView7.Name = "DataGridView7"
        Me.DataGridView7.Size = New System.Drawing.Size(245, 57)
        Me.DataGridView7.TabIndex = 0
        '
        'lblContImport
        '
        Me.lblContImport.AutoSize = True
        Me.lblContImport.Location = New System.Drawing.Point(1093, 15)
        Me.lblContImport.Name = "lblContImport"
        Me.lblContImport.Size = New System.Drawing.Size(83, 13)
        Me.lblContImport.TabIndex = 156
        Me.lblContImport.Text = "Qtde Registros :"
        '
        'GroupPesqNCM
        '
        Me.GroupPesqNCM.Controls.Add(Me.btnMultiplos)
        Me.GroupPesqNCM.Controls.Add(Me.Label28)
        Me.GroupPesqNCM.Controls.Add(Me.btnPesquisaNCM)
        Me.GroupPesqNCM.Controls.Add(Me.txtPesquisaNCM)
        Me.GroupPesqNCM.Location = New System.Drawing.Point(841, 41)
        Me.GroupPesqNCM.Name = "GroupPesqNCM"
        Me.GroupPesqNCM.Size = New System.Drawing.Size(415, 42)
        Me.GroupPesqNCM.TabIndex = 15
        Me.GroupPesqNCM.TabStop = False
        Me.GroupPesqNCM.Text = "Pesquisar NCM "
        '
        'btnMultiplos
        '
        Me.btnMultiplos.Location = New System.Drawing.Point(315, 14)
        Me.btnMultiplos.Name = "btnMultiplos"
        Me.btnMultiplos.Size = New System.Drawing.Size(93, 22)
        Me.btnMultiplos.TabIndex = 3
        Me.btnMultiplos.Text = "Multiplos"
        Me.btnMultiplos.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(48, 21)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(37, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "NCM :"
        '
        'btnPesquisaNCM
        '
        Me.btnPesquisaNCM.Image = My.Resources.Resources.Filter2HS
        Me.btnPesquisaNCM.Location = New System.Drawing.Point(273, 14)
        Me.btnPesquisaNCM.Name = "btnPesquisaNCM"
        Me.btnPesquisaNCM.Size = New System.Drawing.Size(36, 23)
        Me.btnPesquisaNCM.TabIndex = 1
        Me.btnPesquisaNCM.UseVisualStyleBackColor = True
        '
        'txtPesquisaNCM
        '
        Me.txtPesquisaNCM.Location = New System.Drawing.Point(91, 16)
        Me.txtPesquisaNCM.Name = "txtPesquisaNCM"
        Me.txtPesquisaNCM.Size = New System.Drawing.Size(176, 20)
        Me.txtPesquisaNCM.TabIndex = 0
        '
        'DataGridView5
        '
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView5.Location = New System.Drawing.Point(16, 89)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.Size = New System.Drawing.Size(1240, 433)
        Me.DataGridView5.TabIndex = 14
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSairExp, Me.ToolStripSeparator25, Me.ToolStripLabel5, Me.txtProtocoloExp, Me.ToolStripSeparator26, Me.btnRefreshExp, Me.ToolStripSeparator27, Me.btnSalvarExp, Me.btnExcluirExp, Me.ToolStripSeparator29, Me.btnTemplateExp, Me.btnExportExcelExp, Me.btnUploadExcelExp, Me.btnBuscaSefaz, Me.ToolStripLabel9, Me.cmbPesqUFOrigemImp, Me.ToolStripLabel10, Me.cmbPesqUFDestinoImp})
        Me.ToolStrip4.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(790, 25)
        Me.ToolStrip4.TabIndex = 13
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'btnSairExp
        '
        Me.btnSairExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairExp.Image = CType(resources.GetObject("btnSairExp.Image"), System.Drawing.Image)
        Me.btnSairExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairExp.Name = "btnSairExp"
        Me.btnSairExp.Size = New System.Drawing.Size(23, 22)
        Me.btnSairExp.Text = "ToolStripButton4"
        Me.btnSairExp.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripLabel5.Text = "Pesquisa Protocolo :"
        Me.ToolStripLabel5.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtProtocoloExp
        '
        Me.txtProtocoloExp.AutoSize = False
        Me.txtProtocoloExp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProtocoloExp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtProtocoloExp.MaxLength = 18
        Me.txtProtocoloExp.Name = "txtProtocoloExp"
        Me.txtProtocoloExp.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshExp
        '
        Me.btnRefreshExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshExp.Image = CType(resources.GetObject("btnRefreshExp.Image"), System.Drawing.Image)
        Me.btnRefreshExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshExp.Name = "btnRefreshExp"
        Me.btnRefreshExp.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshExp.Text = "ToolStripButton1"
        Me.btnRefreshExp.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvarExp
        '
        Me.btnSalvarExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarExp.Image = CType(resources.GetObject("btnSalvarExp.Image"), System.Drawing.Image)
        Me.btnSalvarExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarExp.Name = "btnSalvarExp"
        Me.btnSalvarExp.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarExp.Text = "ToolStripButton1"
        Me.btnSalvarExp.ToolTipText = "Salvar Registros"
        '
        'btnExcluirExp
        '
        Me.btnExcluirExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirExp.Image = CType(resources.GetObject("btnExcluirExp.Image"), System.Drawing.Image)
        Me.btnExcluirExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirExp.Name = "btnExcluirExp"
        Me.btnExcluirExp.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirExp.Text = "ToolStripButton1"
        Me.btnExcluirExp.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 25)
        '
        'btnTemplateExp
        '
        Me.btnTemplateExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTemplateExp.Image = My.Resources.Resources.PageUpHS1
        Me.btnTemplateExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTemplateExp.Name = "btnTemplateExp"
        Me.btnTemplateExp.Size = New System.Drawing.Size(23, 22)
        Me.btnTemplateExp.Text = "Template para Importação"
        '
        'btnExportExcelExp
        '
        Me.btnExportExcelExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcelExp.Image = CType(resources.GetObject("btnExportExcelExp.Image"), System.Drawing.Image)
        Me.btnExportExcelExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcelExp.Name = "btnExportExcelExp"
        Me.btnExportExcelExp.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcelExp.Text = "ToolStripButton2"
        Me.btnExportExcelExp.ToolTipText = "Exportar para Excel"
        '
        'btnUploadExcelExp
        '
        Me.btnUploadExcelExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcelExp.Image = CType(resources.GetObject("btnUploadExcelExp.Image"), System.Drawing.Image)
        Me.btnUploadExcelExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcelExp.Name = "btnUploadExcelExp"
        Me.btnUploadExcelExp.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcelExp.Text = "ToolStripButton1"
        Me.btnUploadExcelExp.ToolTipText = "Importar do Excel"
        '
        'btnBuscaSefaz
        '
        Me.btnBuscaSefaz.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBuscaSefaz.Image = My.Resources.Resources.SychronizeListHS
        Me.btnBuscaSefaz.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBuscaSefaz.Name = "btnBuscaSefaz"
        Me.btnBuscaSefaz.Size = New System.Drawing.Size(23, 22)
        Me.btnBuscaSefaz.Text = "Buscar Campos Sefaz"
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripLabel9.Text = "UFOrigem : "
        '
        'cmbPesqUFOrigemImp
        '
        Me.cmbPesqUFOrigemImp.Name = "cmbPesqUFOrigemImp"
        Me.cmbPesqUFOrigemImp.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripLabel10
        '
        Me.ToolStripLabel10.Name = "ToolStripLabel10"
        Me.ToolStripLabel10.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripLabel10.Text = "UFDestino : "
        '
        'cmbPesqUFDestinoImp
        '
        Me.cmbPesqUFDestinoImp.Name = "cmbPesqUFDestinoImp"
        Me.cmbPesqUFDestinoImp.Size = New System.Drawing.Size(80, 25)
        '
        'TabPesqRefxPro
        '
        Me.TabPesqRefxPro.Controls.Add(Me.lblContPesquisa)
        Me.TabPesqRefxPro.Controls.Add(Me.dtgRefxProtocolo)
        Me.TabPesqRefxPro.Controls.Add(Me.ToolStrip5)
        Me.TabPesqRefxPro.Location = New System.Drawing.Point(4, 22)
        Me.TabPesqRefxPro.Name = "TabPesqRefxPro"
        Me.TabPesqRefxPro.Size = New System.Drawing.Size(1262, 534)
        Me.TabPesqRefxPro.TabIndex = 5
        Me.TabPesqRefxPro.Text = "Pesquisa Ref x Protocolo"
        Me.TabPesqRefxPro.UseVisualStyleBackColor = True
        '
        'lblContPesquisa
        '
        Me.lblContPesquisa.AutoSize = True
        Me.lblContPesquisa.Location = New System.Drawing.Point(1093, 15)
        Me.lblContPesquisa.Name = "lblContPesquisa"
        Me.lblContPesquisa.Size = New System.Drawing.Size(83, 13)
        Me.lblContPesquisa.TabIndex = 156
        Me.lblContPesquisa.Text = "Qtde Registros :"
        '
        'dtgRefxProtocolo
        '
        Me.dtgRefxProtocolo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgRefxProtocolo.Location = New System.Drawing.Point(16, 70)
        Me.dtgRefxProtocolo.Name = "dtgRefxProtocolo"
        Me.dtgRefxProtocolo.Size = New System.Drawing.Size(1228, 447)
        Me.dtgRefxProtocolo.TabIndex = 15
        '
        'ToolStrip5
        '
        Me.ToolStrip5.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSairPesqRef, Me.ToolStripSeparator28, Me.ToolStripLabel6, Me.txtPesquisaPesqRef, Me.ToolStripSeparator30, Me.btnRefreshPesqRef, Me.ToolStripSeparator31, Me.btnSalvarPesqRef, Me.btnExluirPesqRef, Me.ToolStripSeparator32, Me.btnExportExcelPesqRef, Me.btnUploadExcelPesqRef, Me.ToolStripSeparator33, Me.ToolStripLabel7, Me.cmbPesqUFOrigem, Me.ToolStripLabel8, Me.cmbPesqUFDestino})
        Me.ToolStrip5.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(804, 27)
        Me.ToolStrip5.TabIndex = 14
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'btnSairPesqRef
        '
        Me.btnSairPesqRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairPesqRef.Image = CType(resources.GetObject("btnSairPesqRef.Image"), System.Drawing.Image)
        Me.btnSairPesqRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairPesqRef.Name = "btnSairPesqRef"
        Me.btnSairPesqRef.Size = New System.Drawing.Size(23, 24)
        Me.btnSairPesqRef.Text = "ToolStripButton4"
        Me.btnSairPesqRef.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(120, 24)
        Me.ToolStripLabel6.Text = "Pesquisa Referencial :"
        Me.ToolStripLabel6.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtPesquisaPesqRef
        '
        Me.txtPesquisaPesqRef.AutoSize = False
        Me.txtPesquisaPesqRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisaPesqRef.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPesquisaPesqRef.MaxLength = 18
        Me.txtPesquisaPesqRef.Name = "txtPesquisaPesqRef"
        Me.txtPesquisaPesqRef.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(6, 27)
        '
        'btnRefreshPesqRef
        '
        Me.btnRefreshPesqRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshPesqRef.Image = CType(resources.GetObject("btnRefreshPesqRef.Image"), System.Drawing.Image)
        Me.btnRefreshPesqRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshPesqRef.Name = "btnRefreshPesqRef"
        Me.btnRefreshPesqRef.Size = New System.Drawing.Size(23, 24)
        Me.btnRefreshPesqRef.Text = "ToolStripButton1"
        Me.btnRefreshPesqRef.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(6, 27)
        '
        'btnSalvarPesqRef
        '
        Me.btnSalvarPesqRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarPesqRef.Image = CType(resources.GetObject("btnSalvarPesqRef.Image"), System.Drawing.Image)
        Me.btnSalvarPesqRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarPesqRef.Name = "btnSalvarPesqRef"
        Me.btnSalvarPesqRef.Size = New System.Drawing.Size(23, 24)
        Me.btnSalvarPesqRef.Text = "ToolStripButton1"
        Me.btnSalvarPesqRef.ToolTipText = "Salvar Registros"
        '
        'btnExluirPesqRef
        '
        Me.btnExluirPesqRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExluirPesqRef.Image = CType(resources.GetObject("btnExluirPesqRef.Image"), System.Drawing.Image)
        Me.btnExluirPesqRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExluirPesqRef.Name = "btnExluirPesqRef"
        Me.btnExluirPesqRef.Size = New System.Drawing.Size(23, 24)
        Me.btnExluirPesqRef.Text = "ToolStripButton1"
        Me.btnExluirPesqRef.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(6, 27)
        '
        'btnExportExcelPesqRef
        '
        Me.btnExportExcelPesqRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcelPesqRef.Image = CType(resources.GetObject("btnExportExcelPesqRef.Image"), System.Drawing.Image)
        Me.btnExportExcelPesqRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcelPesqRef.Name = "btnExportExcelPesqRef"
        Me.btnExportExcelPesqRef.Size = New System.Drawing.Size(23, 24)
        Me.btnExportExcelPesqRef.Text = "ToolStripButton2"
        Me.btnExportExcelPesqRef.ToolTipText = "Exportar para Excel"
        '
        'btnUploadExcelPesqRef
        '
        Me.btnUploadExcelPesqRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcelPesqRef.Image = CType(resources.GetObject("btnUploadExcelPesqRef.Image"), System.Drawing.Image)
        Me.btnUploadExcelPesqRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcelPesqRef.Name = "btnUploadExcelPesqRef"
        Me.btnUploadExcelPesqRef.Size = New System.Drawing.Size(23, 24)
        Me.btnUploadExcelPesqRef.Text = "ToolStripButton1"
        Me.btnUploadExcelPesqRef.ToolTipText = "Importar do Excel"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(70, 24)
        Me.ToolStripLabel7.Text = "UFOrigem : "
        '
        'cmbPesqUFOrigem
        '
        Me.cmbPesqUFOrigem.Name = "cmbPesqUFOrigem"
        Me.cmbPesqUFOrigem.Size = New System.Drawing.Size(80, 27)
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        Me.ToolStripLabel8.Size = New System.Drawing.Size(85, 24)
        Me.ToolStripLabel8.Text = "     UFDestino : "
        '
        'cmbPesqUFDestino
        '
        Me.cmbPesqUFDestino.Name = "cmbPesqUFDestino"
        Me.cmbPesqUFDestino.Size = New System.Drawing.Size(80, 27)
        '
        'TORROREXMatrizProtocolosImpostos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1294, 584)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TORROREXMatrizProtocolosImpostos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TORROREXMatrizProtocolosImpostos"
        Me.TabControl1.ResumeLayout(False)
        Me.TabCadastroProtocolos.ResumeLayout(False)
        Me.TabCadastroProtocolos.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupProtocolo.ResumeLayout(False)
        Me.GroupProtocolo.PerformLayout()
        Me.TabCadastroUF.ResumeLayout(False)
        Me.TabCadastroUF.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgProtocolos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupUF.ResumeLayout(False)
        Me.GroupUF.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabCadastroReferenciais.ResumeLayout(False)
        Me.TabCadastroReferenciais.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgProtocolosRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabAssociacao.ResumeLayout(False)
        Me.TabAssociacao.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.dtgProtocolosAss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dtgProtocolosProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.dtgProtocolosUF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabImpExp.ResumeLayout(False)
        Me.TabImpExp.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPesqNCM.ResumeLayout(False)
        Me.GroupPesqNCM.PerformLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.TabPesqRefxPro.ResumeLayout(False)
        Me.TabPesqRefxPro.PerformLayout()
        CType(Me.dtgRefxProtocolo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
