Partial Class frmCalculoSimplesNacional
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalculoSimplesNacional))
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFaturamento = New System.Windows.Forms.ToolStripButton()
        Me.btnCalcular = New System.Windows.Forms.ToolStripButton()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDetalhamento = New System.Windows.Forms.ToolStripButton()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbCaixaEntrada = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.chkConsolidado = New System.Windows.Forms.CheckBox()
        Me.gbOpcoes = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnAnexo6 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnAnexo5 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnAnexo4 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnAnexo3 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnAnexo2 = New System.Windows.Forms.Button()
        Me.lblAcumulado = New System.Windows.Forms.Label()
        Me.btnAcumulado = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAnexo1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabAcumulado = New System.Windows.Forms.TabPage()
        Me.gbAcumulado = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblTotalAnual = New System.Windows.Forms.Label()
        Me.dtgFaturamentoAnual = New System.Windows.Forms.DataGridView()
        Me.gbReceitaBruta = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTotalFaturamento = New System.Windows.Forms.Label()
        Me.dtgFaturamento = New System.Windows.Forms.DataGridView()
        Me.gbFolhaPgto = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTotalFolhaPgto = New System.Windows.Forms.Label()
        Me.dtgFolhaPgto = New System.Windows.Forms.DataGridView()
        Me.tabAnexo1 = New System.Windows.Forms.TabPage()
        Me.gbAnexo = New System.Windows.Forms.GroupBox()
        Me.btnCalcularTotais = New System.Windows.Forms.Button()
        Me.pnlAnexo1 = New System.Windows.Forms.Panel()
        Me.lblTotalReceitas = New System.Windows.Forms.Label()
        Me.pnlMotivoSuspCOFINS = New System.Windows.Forms.Panel()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnSalvarSusp = New System.Windows.Forms.Button()
        Me.lblTextoSusp = New System.Windows.Forms.Label()
        Me.dtgMotivoSusp = New System.Windows.Forms.DataGridView()
        Me.MotivSusp = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.NumProc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UF = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Munic = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Deposito = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.rCodRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rImpostoSusp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lnlbNovaReceita = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblTexto = New System.Windows.Forms.Label()
        Me.dtgAnexo1 = New System.Windows.Forms.DataGridView()
        Me.UFr = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Municipior = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.BaseCalculo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OpcaoCofins = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colCSLL = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colICMS = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colINSS = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colIRPJ = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colPIS = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colIPI = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colISS = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.CodRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Aliq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotImposto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TORROREXImpostoSN = New System.Windows.Forms.DataGridView()
        Me.rCaixaEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rAno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rMes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rAnexo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rAba = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCSLL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCPP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIRPJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoISS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rBaseCalculo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rAliquotaGeral = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rValorTotalImposto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOrigem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rUsuarioCalculo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rDataHoraCalculo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rUF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rMunicipio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCofinsSuspensaoMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCofinsSuspensaoProcesso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCofinsSuspensaoVara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCofinsSuspensaoUF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCofinsSuspensaoCodigoCidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCofinsSuspensaoComDeposito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCSLLSuspensaoMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCSLLSuspensaoProcesso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCSLLSuspensaoVara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCSLLSuspensaoUF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCSLLSuspensaoCodigoCidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCSLLSuspensaoComDeposito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoICMSSuspensaoMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoICMSSuspensaoProcesso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoICMSSuspensaoVara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoICMSSuspensaoUF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoICMSSuspensaoCodigoCidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoICMSSuspensaoComDeposito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCPPSuspensaoMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCPPSuspensaoProcesso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCPPSuspensaoVara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCPPSuspensaoUF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCPPSuspensaoCodigoCidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoCPPSuspensaoComDeposito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIRPJSuspensaoMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIRPJSuspensaoProcesso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIRPJSuspensaoVara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIRPJSuspensaoUF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIRPJSuspensaoCodigoCidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIRPJSuspensaoComDeposito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoPISSuspensaoMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoPISSuspensaoProcesso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoPISSuspensaoVara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoPISSuspensaoUF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoPISSuspensaoCodigoCidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoPISSuspensaoComDeposito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIPISuspensaoMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIPISuspensaoProcesso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIPISuspensaoVara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIPISuspensaoUF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIPISuspensaoCodigoCidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoIPISuspensaoComDeposito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoISSSuspensaoMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoISSSuspensaoProcesso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoISSSuspensaoVara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoISSSuspensaoUF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoISSSuspensaoCodigoCidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOpcaoISSSuspensaoComDeposito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rCodigoRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbSTAnexo1 = New System.Windows.Forms.GroupBox()
        Me.ChkComSt = New System.Windows.Forms.RadioButton()
        Me.ChkSemSt = New System.Windows.Forms.RadioButton()
        Me.lblNovoAnexo1 = New System.Windows.Forms.Label()
        Me.txtAnexo1 = New System.Windows.Forms.TextBox()
        Me.btnVoltarAnexo1 = New System.Windows.Forms.Button()
        Me.btnOkAnexo1 = New System.Windows.Forms.Button()
        Me.gbSTAnexo3 = New System.Windows.Forms.GroupBox()
        Me.rdbOpt8 = New System.Windows.Forms.RadioButton()
        Me.rdbOpt7 = New System.Windows.Forms.RadioButton()
        Me.rdbOpt6 = New System.Windows.Forms.RadioButton()
        Me.rdbOpt5 = New System.Windows.Forms.RadioButton()
        Me.rdbOpt4 = New System.Windows.Forms.RadioButton()
        Me.cklbSubOpcoes = New System.Windows.Forms.CheckedListBox()
        Me.rdbOpt3 = New System.Windows.Forms.RadioButton()
        Me.rdbOpt2 = New System.Windows.Forms.RadioButton()
        Me.rdbOpt1 = New System.Windows.Forms.RadioButton()
        Me.ToolBar1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.gbOpcoes.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabAcumulado.SuspendLayout()
        Me.gbAcumulado.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtgFaturamentoAnual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbReceitaBruta.SuspendLayout()
        CType(Me.dtgFaturamento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFolhaPgto.SuspendLayout()
        CType(Me.dtgFolhaPgto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAnexo1.SuspendLayout()
        Me.gbAnexo.SuspendLayout()
        Me.pnlAnexo1.SuspendLayout()
        Me.pnlMotivoSuspCOFINS.SuspendLayout()
        CType(Me.dtgMotivoSusp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgAnexo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TORROREXImpostoSN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSTAnexo1.SuspendLayout()
        Me.gbSTAnexo3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator4, Me.btnFaturamento, Me.btnCalcular, Me.btnSalvar, Me.btnImprimir, Me.ToolStripSeparator6, Me.btnDetalhamento})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(1043, 25)
        Me.ToolBar1.TabIndex = 130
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripLabel1.Text = "Competência :                      "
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
        Me.btnRefresh.Text = "Atualizar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnFaturamento
        '
        Me.btnFaturamento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFaturamento.Image = My.Resources.Resources.PropertiesHS
        Me.btnFaturamento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFaturamento.Name = "btnFaturamento"
        Me.btnFaturamento.Size = New System.Drawing.Size(23, 22)
        Me.btnFaturamento.Text = "Buscar Faturamentos"
        Me.btnFaturamento.Visible = False
        '
        'btnCalcular
        '
        Me.btnCalcular.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCalcular.Image = My.Resources.Resources.compareversionsHS
        Me.btnCalcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(23, 22)
        Me.btnCalcular.Text = "Calcular Competência"
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.Visible = False
        '
        'btnImprimir
        '
        Me.btnImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnImprimir.Image = My.Resources.Resources.PrintHS
        Me.btnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(23, 22)
        Me.btnImprimir.Text = "Imprimir"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnDetalhamento
        '
        Me.btnDetalhamento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDetalhamento.Image = My.Resources.Resources.SendToBackHS
        Me.btnDetalhamento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDetalhamento.Name = "btnDetalhamento"
        Me.btnDetalhamento.Size = New System.Drawing.Size(23, 22)
        Me.btnDetalhamento.Text = "Detalhar Competência"
        Me.btnDetalhamento.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical90
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(120, 3)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 187
        Me.dtpCompetencia.Value = New Date(2017, 3, 1, 0, 0, 0, 0)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.cmbCaixaEntrada, Me.ToolStripSeparator3, Me.ToolStripLabel3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1043, 25)
        Me.ToolStrip1.TabIndex = 188
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel2.Text = "Empresa:"
        '
        'cmbCaixaEntrada
        '
        Me.cmbCaixaEntrada.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCaixaEntrada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCaixaEntrada.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCaixaEntrada.MaxDropDownItems = 12
        Me.cmbCaixaEntrada.Name = "cmbCaixaEntrada"
        Me.cmbCaixaEntrada.Size = New System.Drawing.Size(420, 22)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripLabel3.Text = "                     "
        '
        'chkConsolidado
        '
        Me.chkConsolidado.AutoSize = True
        Me.chkConsolidado.Location = New System.Drawing.Point(499, 29)
        Me.chkConsolidado.Name = "chkConsolidado"
        Me.chkConsolidado.Size = New System.Drawing.Size(84, 17)
        Me.chkConsolidado.TabIndex = 189
        Me.chkConsolidado.Text = "Consolidado"
        Me.chkConsolidado.UseVisualStyleBackColor = True
        '
        'gbOpcoes
        '
        Me.gbOpcoes.Controls.Add(Me.Label8)
        Me.gbOpcoes.Controls.Add(Me.btnAnexo6)
        Me.gbOpcoes.Controls.Add(Me.Label7)
        Me.gbOpcoes.Controls.Add(Me.btnAnexo5)
        Me.gbOpcoes.Controls.Add(Me.Label6)
        Me.gbOpcoes.Controls.Add(Me.btnAnexo4)
        Me.gbOpcoes.Controls.Add(Me.Label5)
        Me.gbOpcoes.Controls.Add(Me.btnAnexo3)
        Me.gbOpcoes.Controls.Add(Me.Label4)
        Me.gbOpcoes.Controls.Add(Me.btnAnexo2)
        Me.gbOpcoes.Controls.Add(Me.lblAcumulado)
        Me.gbOpcoes.Controls.Add(Me.btnAcumulado)
        Me.gbOpcoes.Controls.Add(Me.Label3)
        Me.gbOpcoes.Controls.Add(Me.btnAnexo1)
        Me.gbOpcoes.Location = New System.Drawing.Point(12, 61)
        Me.gbOpcoes.Name = "gbOpcoes"
        Me.gbOpcoes.Size = New System.Drawing.Size(65, 481)
        Me.gbOpcoes.TabIndex = 191
        Me.gbOpcoes.TabStop = False
        Me.gbOpcoes.Text = "Opções"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 434)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Anexo VI"
        '
        'btnAnexo6
        '
        Me.btnAnexo6.Font = New System.Drawing.Font("Calibri", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnexo6.Location = New System.Drawing.Point(6, 392)
        Me.btnAnexo6.Name = "btnAnexo6"
        Me.btnAnexo6.Size = New System.Drawing.Size(53, 40)
        Me.btnAnexo6.TabIndex = 13
        Me.btnAnexo6.Text = "VI"
        Me.btnAnexo6.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 376)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Anexo V"
        '
        'btnAnexo5
        '
        Me.btnAnexo5.Font = New System.Drawing.Font("Calibri", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnexo5.Location = New System.Drawing.Point(6, 333)
        Me.btnAnexo5.Name = "btnAnexo5"
        Me.btnAnexo5.Size = New System.Drawing.Size(53, 40)
        Me.btnAnexo5.TabIndex = 11
        Me.btnAnexo5.Text = "V"
        Me.btnAnexo5.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 316)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Anexo IV"
        '
        'btnAnexo4
        '
        Me.btnAnexo4.Font = New System.Drawing.Font("Calibri", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnexo4.Location = New System.Drawing.Point(6, 273)
        Me.btnAnexo4.Name = "btnAnexo4"
        Me.btnAnexo4.Size = New System.Drawing.Size(53, 40)
        Me.btnAnexo4.TabIndex = 9
        Me.btnAnexo4.Text = "IV"
        Me.btnAnexo4.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 255)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Anexo III"
        '
        'btnAnexo3
        '
        Me.btnAnexo3.Font = New System.Drawing.Font("Calibri", 21.75!, System.Drawing.FontStyle.Bold)
        Me.btnAnexo3.Location = New System.Drawing.Point(6, 212)
        Me.btnAnexo3.Name = "btnAnexo3"
        Me.btnAnexo3.Size = New System.Drawing.Size(53, 40)
        Me.btnAnexo3.TabIndex = 7
        Me.btnAnexo3.Text = "III"
        Me.btnAnexo3.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 195)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Anexo II"
        '
        'btnAnexo2
        '
        Me.btnAnexo2.Font = New System.Drawing.Font("Calibri", 21.75!, System.Drawing.FontStyle.Bold)
        Me.btnAnexo2.Location = New System.Drawing.Point(6, 152)
        Me.btnAnexo2.Name = "btnAnexo2"
        Me.btnAnexo2.Size = New System.Drawing.Size(53, 40)
        Me.btnAnexo2.TabIndex = 5
        Me.btnAnexo2.Text = "II"
        Me.btnAnexo2.UseVisualStyleBackColor = True
        '
        'lblAcumulado
        '
        Me.lblAcumulado.AutoSize = True
        Me.lblAcumulado.Location = New System.Drawing.Point(3, 76)
        Me.lblAcumulado.Name = "lblAcumulado"
        Me.lblAcumulado.Size = New System.Drawing.Size(60, 13)
        Me.lblAcumulado.TabIndex = 4
        Me.lblAcumulado.Text = "Acumulado"
        '
        'btnAcumulado
        '
        Me.btnAcumulado.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAcumulado.Font = New System.Drawing.Font("Calibri", 21.75!, System.Drawing.FontStyle.Bold)
        Me.btnAcumulado.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAcumulado.Location = New System.Drawing.Point(6, 33)
        Me.btnAcumulado.Name = "btnAcumulado"
        Me.btnAcumulado.Size = New System.Drawing.Size(53, 40)
        Me.btnAcumulado.TabIndex = 3
        Me.btnAcumulado.Text = "T"
        Me.btnAcumulado.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAcumulado.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Anexo I"
        '
        'btnAnexo1
        '
        Me.btnAnexo1.Font = New System.Drawing.Font("Calibri", 21.75!, System.Drawing.FontStyle.Bold)
        Me.btnAnexo1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAnexo1.Location = New System.Drawing.Point(6, 92)
        Me.btnAnexo1.Name = "btnAnexo1"
        Me.btnAnexo1.Size = New System.Drawing.Size(53, 40)
        Me.btnAnexo1.TabIndex = 0
        Me.btnAnexo1.Text = "I"
        Me.btnAnexo1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAnexo1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabAcumulado)
        Me.TabControl1.Controls.Add(Me.tabAnexo1)
        Me.TabControl1.Location = New System.Drawing.Point(83, 61)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(948, 481)
        Me.TabControl1.TabIndex = 192
        '
        'tabAcumulado
        '
        Me.tabAcumulado.Controls.Add(Me.gbAcumulado)
        Me.tabAcumulado.Location = New System.Drawing.Point(4, 22)
        Me.tabAcumulado.Name = "tabAcumulado"
        Me.tabAcumulado.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAcumulado.Size = New System.Drawing.Size(940, 455)
        Me.tabAcumulado.TabIndex = 0
        Me.tabAcumulado.UseVisualStyleBackColor = True
        '
        'gbAcumulado
        '
        Me.gbAcumulado.Controls.Add(Me.GroupBox1)
        Me.gbAcumulado.Controls.Add(Me.gbReceitaBruta)
        Me.gbAcumulado.Controls.Add(Me.gbFolhaPgto)
        Me.gbAcumulado.Location = New System.Drawing.Point(6, 7)
        Me.gbAcumulado.Name = "gbAcumulado"
        Me.gbAcumulado.Size = New System.Drawing.Size(928, 422)
        Me.gbAcumulado.TabIndex = 135
        Me.gbAcumulado.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.lblTotalAnual)
        Me.GroupBox1.Controls.Add(Me.dtgFaturamentoAnual)
        Me.GroupBox1.Location = New System.Drawing.Point(588, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(275, 389)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Receita Bruta Anual"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 359)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Total :"
        '
        'lblTotalAnual
        '
        Me.lblTotalAnual.Location = New System.Drawing.Point(100, 359)
        Me.lblTotalAnual.Name = "lblTotalAnual"
        Me.lblTotalAnual.Size = New System.Drawing.Size(158, 13)
        Me.lblTotalAnual.TabIndex = 2
        Me.lblTotalAnual.Text = "0.00"
        Me.lblTotalAnual.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtgFaturamentoAnual
        '
        Me.dtgFaturamentoAnual.AllowUserToAddRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgFaturamentoAnual.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtgFaturamentoAnual.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgFaturamentoAnual.DefaultCellStyle = DataGridViewCellStyle11
        Me.dtgFaturamentoAnual.Location = New System.Drawing.Point(18, 19)
        Me.dtgFaturamentoAnual.Name = "dtgFaturamentoAnual"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgFaturamentoAnual.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dtgFaturamentoAnual.Size = New System.Drawing.Size(240, 337)
        Me.dtgFaturamentoAnual.TabIndex = 0
        '
        'gbReceitaBruta
        '
        Me.gbReceitaBruta.Controls.Add(Me.Label1)
        Me.gbReceitaBruta.Controls.Add(Me.lblTotalFaturamento)
        Me.gbReceitaBruta.Controls.Add(Me.dtgFaturamento)
        Me.gbReceitaBruta.Location = New System.Drawing.Point(6, 20)
        Me.gbReceitaBruta.Name = "gbReceitaBruta"
        Me.gbReceitaBruta.Size = New System.Drawing.Size(275, 389)
        Me.gbReceitaBruta.TabIndex = 133
        Me.gbReceitaBruta.TabStop = False
        Me.gbReceitaBruta.Text = "Receita Bruta Acumulada Ultimos 12 Meses"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 359)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Total :"
        '
        'lblTotalFaturamento
        '
        Me.lblTotalFaturamento.Location = New System.Drawing.Point(98, 359)
        Me.lblTotalFaturamento.Name = "lblTotalFaturamento"
        Me.lblTotalFaturamento.Size = New System.Drawing.Size(163, 13)
        Me.lblTotalFaturamento.TabIndex = 1
        Me.lblTotalFaturamento.Text = "0.00"
        Me.lblTotalFaturamento.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtgFaturamento
        '
        Me.dtgFaturamento.AllowUserToAddRows = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgFaturamento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dtgFaturamento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgFaturamento.DefaultCellStyle = DataGridViewCellStyle14
        Me.dtgFaturamento.Location = New System.Drawing.Point(18, 19)
        Me.dtgFaturamento.Name = "dtgFaturamento"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgFaturamento.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dtgFaturamento.Size = New System.Drawing.Size(240, 337)
        Me.dtgFaturamento.TabIndex = 0
        '
        'gbFolhaPgto
        '
        Me.gbFolhaPgto.Controls.Add(Me.Label2)
        Me.gbFolhaPgto.Controls.Add(Me.lblTotalFolhaPgto)
        Me.gbFolhaPgto.Controls.Add(Me.dtgFolhaPgto)
        Me.gbFolhaPgto.Location = New System.Drawing.Point(298, 20)
        Me.gbFolhaPgto.Name = "gbFolhaPgto"
        Me.gbFolhaPgto.Size = New System.Drawing.Size(275, 389)
        Me.gbFolhaPgto.TabIndex = 134
        Me.gbFolhaPgto.TabStop = False
        Me.gbFolhaPgto.Text = "Valores da Folha"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 359)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Total :"
        '
        'lblTotalFolhaPgto
        '
        Me.lblTotalFolhaPgto.Location = New System.Drawing.Point(100, 359)
        Me.lblTotalFolhaPgto.Name = "lblTotalFolhaPgto"
        Me.lblTotalFolhaPgto.Size = New System.Drawing.Size(158, 13)
        Me.lblTotalFolhaPgto.TabIndex = 2
        Me.lblTotalFolhaPgto.Text = "0.00"
        Me.lblTotalFolhaPgto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtgFolhaPgto
        '
        Me.dtgFolhaPgto.AllowUserToAddRows = False
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgFolhaPgto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dtgFolhaPgto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgFolhaPgto.DefaultCellStyle = DataGridViewCellStyle17
        Me.dtgFolhaPgto.Location = New System.Drawing.Point(18, 19)
        Me.dtgFolhaPgto.Name = "dtgFolhaPgto"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgFolhaPgto.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dtgFolhaPgto.Size = New System.Drawing.Size(240, 337)
        Me.dtgFolhaPgto.TabIndex = 0
        '
        'tabAnexo1
        '
        Me.tabAnexo1.Controls.Add(Me.gbAnexo)
        Me.tabAnexo1.Location = New System.Drawing.Point(4, 22)
        Me.tabAnexo1.Name = "tabAnexo1"
        Me.tabAnexo1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAnexo1.Size = New System.Drawing.Size(940, 455)
        Me.tabAnexo1.TabIndex = 1
        Me.tabAnexo1.UseVisualStyleBackColor = True
        '
        'gbAnexo
        '
        Me.gbAnexo.Controls.Add(Me.btnCalcularTotais)
        Me.gbAnexo.Controls.Add(Me.pnlAnexo1)
        Me.gbAnexo.Controls.Add(Me.gbSTAnexo1)
        Me.gbAnexo.Controls.Add(Me.lblNovoAnexo1)
        Me.gbAnexo.Controls.Add(Me.txtAnexo1)
        Me.gbAnexo.Controls.Add(Me.btnVoltarAnexo1)
        Me.gbAnexo.Controls.Add(Me.btnOkAnexo1)
        Me.gbAnexo.Controls.Add(Me.gbSTAnexo3)
        Me.gbAnexo.Location = New System.Drawing.Point(6, 6)
        Me.gbAnexo.Name = "gbAnexo"
        Me.gbAnexo.Size = New System.Drawing.Size(888, 438)
        Me.gbAnexo.TabIndex = 192
        Me.gbAnexo.TabStop = False
        '
        'btnCalcularTotais
        '
        Me.btnCalcularTotais.Enabled = False
        Me.btnCalcularTotais.Location = New System.Drawing.Point(24, 409)
        Me.btnCalcularTotais.Name = "btnCalcularTotais"
        Me.btnCalcularTotais.Size = New System.Drawing.Size(75, 23)
        Me.btnCalcularTotais.TabIndex = 8
        Me.btnCalcularTotais.Text = "Calcular (invisível)"
        Me.btnCalcularTotais.UseVisualStyleBackColor = True
        Me.btnCalcularTotais.Visible = False
        '
        'pnlAnexo1
        '
        Me.pnlAnexo1.Controls.Add(Me.lblTotalReceitas)
        Me.pnlAnexo1.Controls.Add(Me.pnlMotivoSuspCOFINS)
        Me.pnlAnexo1.Controls.Add(Me.lnlbNovaReceita)
        Me.pnlAnexo1.Controls.Add(Me.Label9)
        Me.pnlAnexo1.Controls.Add(Me.lblTexto)
        Me.pnlAnexo1.Controls.Add(Me.dtgAnexo1)
        Me.pnlAnexo1.Controls.Add(Me.TORROREXImpostoSN)
        Me.pnlAnexo1.Location = New System.Drawing.Point(7, 5)
        Me.pnlAnexo1.Name = "pnlAnexo1"
        Me.pnlAnexo1.Size = New System.Drawing.Size(875, 402)
        Me.pnlAnexo1.TabIndex = 6
        '
        'lblTotalReceitas
        '
        Me.lblTotalReceitas.AutoSize = True
        Me.lblTotalReceitas.Location = New System.Drawing.Point(0, 243)
        Me.lblTotalReceitas.Name = "lblTotalReceitas"
        Me.lblTotalReceitas.Size = New System.Drawing.Size(105, 13)
        Me.lblTotalReceitas.TabIndex = 11
        Me.lblTotalReceitas.Text = "Total das Receitas:  "
        '
        'pnlMotivoSuspCOFINS
        '
        Me.pnlMotivoSuspCOFINS.Controls.Add(Me.btnCancelar)
        Me.pnlMotivoSuspCOFINS.Controls.Add(Me.btnSalvarSusp)
        Me.pnlMotivoSuspCOFINS.Controls.Add(Me.lblTextoSusp)
        Me.pnlMotivoSuspCOFINS.Controls.Add(Me.dtgMotivoSusp)
        Me.pnlMotivoSuspCOFINS.Location = New System.Drawing.Point(69, 263)
        Me.pnlMotivoSuspCOFINS.Name = "pnlMotivoSuspCOFINS"
        Me.pnlMotivoSuspCOFINS.Size = New System.Drawing.Size(778, 129)
        Me.pnlMotivoSuspCOFINS.TabIndex = 10
        Me.pnlMotivoSuspCOFINS.Visible = False
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(696, 69)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.TabIndex = 12
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnSalvarSusp
        '
        Me.btnSalvarSusp.Location = New System.Drawing.Point(696, 40)
        Me.btnSalvarSusp.Name = "btnSalvarSusp"
        Me.btnSalvarSusp.Size = New System.Drawing.Size(75, 23)
        Me.btnSalvarSusp.TabIndex = 11
        Me.btnSalvarSusp.Text = "Salvar"
        Me.btnSalvarSusp.UseVisualStyleBackColor = True
        '
        'lblTextoSusp
        '
        Me.lblTextoSusp.AutoSize = True
        Me.lblTextoSusp.Location = New System.Drawing.Point(181, 5)
        Me.lblTextoSusp.Name = "lblTextoSusp"
        Me.lblTextoSusp.Size = New System.Drawing.Size(357, 13)
        Me.lblTextoSusp.TabIndex = 10
        Me.lblTextoSusp.Text = "Prestação de informações referentes à Exigibilidade Suspensa de COFINS"
        Me.lblTextoSusp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtgMotivoSusp
        '
        Me.dtgMotivoSusp.AllowUserToAddRows = False
        Me.dtgMotivoSusp.AllowUserToDeleteRows = False
        Me.dtgMotivoSusp.AllowUserToResizeColumns = False
        Me.dtgMotivoSusp.AllowUserToResizeRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgMotivoSusp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtgMotivoSusp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgMotivoSusp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MotivSusp, Me.NumProc, Me.Vara, Me.UF, Me.Munic, Me.Deposito, Me.rCodRegistro, Me.rImpostoSusp})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgMotivoSusp.DefaultCellStyle = DataGridViewCellStyle3
        Me.dtgMotivoSusp.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dtgMotivoSusp.Location = New System.Drawing.Point(17, 21)
        Me.dtgMotivoSusp.Name = "dtgMotivoSusp"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgMotivoSusp.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dtgMotivoSusp.RowHeadersVisible = False
        Me.dtgMotivoSusp.Size = New System.Drawing.Size(673, 92)
        Me.dtgMotivoSusp.TabIndex = 9
        '
        'MotivSusp
        '
        Me.MotivSusp.HeaderText = "Motivo da suspensão"
        Me.MotivSusp.Items.AddRange(New Object() {"Liminar em Mandado de Segurança", "Depósito Judicial", "Antecipação de Tutela", "Liminar em Medida Cautelar", "Outros"})
        Me.MotivSusp.Name = "MotivSusp"
        Me.MotivSusp.Width = 180
        '
        'NumProc
        '
        Me.NumProc.HeaderText = "Número do processo (administrativo ou judicial)"
        Me.NumProc.MaxInputLength = 20
        Me.NumProc.Name = "NumProc"
        Me.NumProc.Width = 150
        '
        'Vara
        '
        Me.Vara.HeaderText = "Vara"
        Me.Vara.MaxInputLength = 2
        Me.Vara.Name = "Vara"
        Me.Vara.Width = 70
        '
        'UF
        '
        Me.UF.HeaderText = "UF"
        Me.UF.Items.AddRange(New Object() {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"})
        Me.UF.Name = "UF"
        Me.UF.Width = 70
        '
        'Munic
        '
        Me.Munic.HeaderText = "Município"
        Me.Munic.Name = "Munic"
        Me.Munic.Width = 140
        '
        'Deposito
        '
        Me.Deposito.HeaderText = "Com depósito"
        Me.Deposito.Name = "Deposito"
        Me.Deposito.Width = 60
        '
        'rCodRegistro
        '
        Me.rCodRegistro.HeaderText = "rCodRegistro"
        Me.rCodRegistro.Name = "rCodRegistro"
        Me.rCodRegistro.ReadOnly = True
        Me.rCodRegistro.Visible = False
        '
        'rImpostoSusp
        '
        Me.rImpostoSusp.HeaderText = "rImpostoSusp"
        Me.rImpostoSusp.Name = "rImpostoSusp"
        Me.rImpostoSusp.Visible = False
        '
        'lnlbNovaReceita
        '
        Me.lnlbNovaReceita.AutoSize = True
        Me.lnlbNovaReceita.Location = New System.Drawing.Point(459, 29)
        Me.lnlbNovaReceita.Name = "lnlbNovaReceita"
        Me.lnlbNovaReceita.Size = New System.Drawing.Size(61, 13)
        Me.lnlbNovaReceita.TabIndex = 6
        Me.lnlbNovaReceita.TabStop = True
        Me.lnlbNovaReceita.Text = "clique aqui."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(316, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Para inserir uma nova receita, "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTexto
        '
        Me.lblTexto.AutoSize = True
        Me.lblTexto.Location = New System.Drawing.Point(258, 11)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(331, 13)
        Me.lblTexto.TabIndex = 4
        Me.lblTexto.Text = "Atividades com incidência simultânea de IPI e de ISS para o exterior."
        Me.lblTexto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtgAnexo1
        '
        Me.dtgAnexo1.AllowUserToAddRows = False
        Me.dtgAnexo1.AllowUserToDeleteRows = False
        Me.dtgAnexo1.AllowUserToResizeColumns = False
        Me.dtgAnexo1.AllowUserToResizeRows = False
        Me.dtgAnexo1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgAnexo1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dtgAnexo1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgAnexo1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UFr, Me.Municipior, Me.BaseCalculo, Me.OpcaoCofins, Me.colCSLL, Me.colICMS, Me.colINSS, Me.colIRPJ, Me.colPIS, Me.colIPI, Me.colISS, Me.CodRegistro, Me.Aliq, Me.TotImposto})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgAnexo1.DefaultCellStyle = DataGridViewCellStyle6
        Me.dtgAnexo1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dtgAnexo1.Location = New System.Drawing.Point(3, 45)
        Me.dtgAnexo1.Name = "dtgAnexo1"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgAnexo1.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dtgAnexo1.RowHeadersVisible = False
        Me.dtgAnexo1.Size = New System.Drawing.Size(869, 195)
        Me.dtgAnexo1.TabIndex = 3
        '
        'UFr
        '
        Me.UFr.HeaderText = "UF"
        Me.UFr.Items.AddRange(New Object() {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"})
        Me.UFr.Name = "UFr"
        Me.UFr.Visible = False
        '
        'Municipior
        '
        Me.Municipior.HeaderText = "Municipio"
        Me.Municipior.Name = "Municipior"
        Me.Municipior.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Municipior.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'BaseCalculo
        '
        Me.BaseCalculo.DataPropertyName = "BaseCalculo"
        Me.BaseCalculo.HeaderText = "Receita (R$) "
        Me.BaseCalculo.Name = "BaseCalculo"
        '
        'OpcaoCofins
        '
        Me.OpcaoCofins.HeaderText = "COFINS"
        Me.OpcaoCofins.Items.AddRange(New Object() {"", "Antecipação com Encerramento de Tributação", "Exigibilidade Suspensa", "Imunidade", "Isenção/Redução Cesta Basica", "Isenção/Redução", "Lançamento de Ofício", "Outras Operações", "Substituição Tributária", "Tributação Monofásica"})
        Me.OpcaoCofins.Name = "OpcaoCofins"
        Me.OpcaoCofins.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colCSLL
        '
        Me.colCSLL.HeaderText = "CSLL"
        Me.colCSLL.Items.AddRange(New Object() {"", "Antecipação com Encerramento de Tributação", "Exigibilidade Suspensa", "Imunidade", "Isenção/Redução Cesta Basica", "Isenção/Redução", "Lançamento de Ofício", "Outras Operações", "Substituição Tributária", "Tributação Monofásica"})
        Me.colCSLL.Name = "colCSLL"
        Me.colCSLL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colICMS
        '
        Me.colICMS.HeaderText = "ICMS"
        Me.colICMS.Items.AddRange(New Object() {"", "Antecipação com Encerramento de Tributação", "Exigibilidade Suspensa", "Imunidade", "Isenção/Redução Cesta Basica", "Isenção/Redução", "Lançamento de Ofício", "Outras Operações", "Substituição Tributária", "Tributação Monofásica"})
        Me.colICMS.Name = "colICMS"
        Me.colICMS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colINSS
        '
        Me.colINSS.HeaderText = "INSS/CPP"
        Me.colINSS.Items.AddRange(New Object() {"", "Antecipação com Encerramento de Tributação", "Exigibilidade Suspensa", "Imunidade", "Isenção/Redução Cesta Basica", "Isenção/Redução", "Lançamento de Ofício", "Outras Operações", "Substituição Tributária", "Tributação Monofásica"})
        Me.colINSS.Name = "colINSS"
        Me.colINSS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colIRPJ
        '
        Me.colIRPJ.HeaderText = "IRPJ"
        Me.colIRPJ.Items.AddRange(New Object() {"", "Antecipação com Encerramento de Tributação", "Exigibilidade Suspensa", "Imunidade", "Isenção/Redução Cesta Basica", "Isenção/Redução", "Lançamento de Ofício", "Outras Operações", "Substituição Tributária", "Tributação Monofásica"})
        Me.colIRPJ.Name = "colIRPJ"
        Me.colIRPJ.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colPIS
        '
        Me.colPIS.HeaderText = "PIS"
        Me.colPIS.Items.AddRange(New Object() {"", "Antecipação com Encerramento de Tributação", "Exigibilidade Suspensa", "Imunidade", "Isenção/Redução Cesta Basica", "Isenção/Redução", "Lançamento de Ofício", "Outras Operações", "Substituição Tributária", "Tributação Monofásica"})
        Me.colPIS.Name = "colPIS"
        Me.colPIS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colIPI
        '
        Me.colIPI.HeaderText = "IPI"
        Me.colIPI.Items.AddRange(New Object() {"", "Antecipação com Encerramento de Tributação", "Exigibilidade Suspensa", "Imunidade", "Isenção/Redução Cesta Basica", "Isenção/Redução", "Lançamento de Ofício", "Outras Operações", "Substituição Tributária", "Tributação Monofásica"})
        Me.colIPI.Name = "colIPI"
        Me.colIPI.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colIPI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colISS
        '
        Me.colISS.HeaderText = "ISS"
        Me.colISS.Items.AddRange(New Object() {"", "Antecipação com Encerramento de Tributação", "Exigibilidade Suspensa", "Imunidade", "Isenção/Redução Cesta Basica", "Isenção/Redução", "Lançamento de Ofício", "Outras Operações", "Substituição Tributária", "Tributação Monofásica"})
        Me.colISS.Name = "colISS"
        Me.colISS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CodRegistro
        '
        Me.CodRegistro.HeaderText = "CodRegistro"
        Me.CodRegistro.Name = "CodRegistro"
        Me.CodRegistro.Visible = False
        '
        'Aliq
        '
        Me.Aliq.HeaderText = "Alíquota"
        Me.Aliq.Name = "Aliq"
        Me.Aliq.ReadOnly = True
        '
        'TotImposto
        '
        Me.TotImposto.HeaderText = "Total do Imposto"
        Me.TotImposto.Name = "TotImposto"
        Me.TotImposto.ReadOnly = True
        '
        'TORROREXImpostoSN
        '
        Me.TORROREXImpostoSN.AllowUserToAddRows = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TORROREXImpostoSN.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.TORROREXImpostoSN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TORROREXImpostoSN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.rCaixaEntrada, Me.rAno, Me.rMes, Me.rAnexo, Me.rAba, Me.rOpcaoCofins, Me.rOpcaoCSLL, Me.rOpcaoICMS, Me.rOpcaoCPP, Me.rOpcaoIRPJ, Me.rOpcaoPIS, Me.rOpcaoIPI, Me.rOpcaoISS, Me.rBaseCalculo, Me.rAliquotaGeral, Me.rValorTotalImposto, Me.rOrigem, Me.rUsuarioCalculo, Me.rDataHoraCalculo, Me.rUF, Me.rMunicipio, Me.rOpcaoCofinsSuspensaoMotivo, Me.rOpcaoCofinsSuspensaoProcesso, Me.rOpcaoCofinsSuspensaoVara, Me.rOpcaoCofinsSuspensaoUF, Me.rOpcaoCofinsSuspensaoCodigoCidade, Me.rOpcaoCofinsSuspensaoComDeposito, Me.rOpcaoCSLLSuspensaoMotivo, Me.rOpcaoCSLLSuspensaoProcesso, Me.rOpcaoCSLLSuspensaoVara, Me.rOpcaoCSLLSuspensaoUF, Me.rOpcaoCSLLSuspensaoCodigoCidade, Me.rOpcaoCSLLSuspensaoComDeposito, Me.rOpcaoICMSSuspensaoMotivo, Me.rOpcaoICMSSuspensaoProcesso, Me.rOpcaoICMSSuspensaoVara, Me.rOpcaoICMSSuspensaoUF, Me.rOpcaoICMSSuspensaoCodigoCidade, Me.rOpcaoICMSSuspensaoComDeposito, Me.rOpcaoCPPSuspensaoMotivo, Me.rOpcaoCPPSuspensaoProcesso, Me.rOpcaoCPPSuspensaoVara, Me.rOpcaoCPPSuspensaoUF, Me.rOpcaoCPPSuspensaoCodigoCidade, Me.rOpcaoCPPSuspensaoComDeposito, Me.rOpcaoIRPJSuspensaoMotivo, Me.rOpcaoIRPJSuspensaoProcesso, Me.rOpcaoIRPJSuspensaoVara, Me.rOpcaoIRPJSuspensaoUF, Me.rOpcaoIRPJSuspensaoCodigoCidade, Me.rOpcaoIRPJSuspensaoComDeposito, Me.rOpcaoPISSuspensaoMotivo, Me.rOpcaoPISSuspensaoProcesso, Me.rOpcaoPISSuspensaoVara, Me.rOpcaoPISSuspensaoUF, Me.rOpcaoPISSuspensaoCodigoCidade, Me.rOpcaoPISSuspensaoComDeposito, Me.rOpcaoIPISuspensaoMotivo, Me.rOpcaoIPISuspensaoProcesso, Me.rOpcaoIPISuspensaoVara, Me.rOpcaoIPISuspensaoUF, Me.rOpcaoIPISuspensaoCodigoCidade, Me.rOpcaoIPISuspensaoComDeposito, Me.rOpcaoISSSuspensaoMotivo, Me.rOpcaoISSSuspensaoProcesso, Me.rOpcaoISSSuspensaoVara, Me.rOpcaoISSSuspensaoUF, Me.rOpcaoISSSuspensaoCodigoCidade, Me.rOpcaoISSSuspensaoComDeposito, Me.rCodigoRegistro})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TORROREXImpostoSN.DefaultCellStyle = DataGridViewCellStyle9
        Me.TORROREXImpostoSN.Location = New System.Drawing.Point(17, 43)
        Me.TORROREXImpostoSN.Name = "TORROREXImpostoSN"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TORROREXImpostoSN.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.TORROREXImpostoSN.RowHeadersVisible = False
        Me.TORROREXImpostoSN.Size = New System.Drawing.Size(595, 215)
        Me.TORROREXImpostoSN.TabIndex = 8
        Me.TORROREXImpostoSN.Visible = False
        '
        'rCaixaEntrada
        '
        Me.rCaixaEntrada.HeaderText = "rCaixaEntrada"
        Me.rCaixaEntrada.Name = "rCaixaEntrada"
        '
        'rAno
        '
        Me.rAno.HeaderText = "rAno"
        Me.rAno.Name = "rAno"
        '
        'rMes
        '
        Me.rMes.HeaderText = "rMes"
        Me.rMes.Name = "rMes"
        '
        'rAnexo
        '
        Me.rAnexo.HeaderText = "rAnexo"
        Me.rAnexo.Name = "rAnexo"
        '
        'rAba
        '
        Me.rAba.HeaderText = "rAba"
        Me.rAba.Name = "rAba"
        '
        'rOpcaoCofins
        '
        Me.rOpcaoCofins.HeaderText = "rOpcaoCofins"
        Me.rOpcaoCofins.Name = "rOpcaoCofins"
        '
        'rOpcaoCSLL
        '
        Me.rOpcaoCSLL.HeaderText = "rOpcaoCSLL"
        Me.rOpcaoCSLL.Name = "rOpcaoCSLL"
        '
        'rOpcaoICMS
        '
        Me.rOpcaoICMS.HeaderText = "rOpcaoICMS"
        Me.rOpcaoICMS.Name = "rOpcaoICMS"
        '
        'rOpcaoCPP
        '
        Me.rOpcaoCPP.HeaderText = "rOpcaoCPP"
        Me.rOpcaoCPP.Name = "rOpcaoCPP"
        '
        'rOpcaoIRPJ
        '
        Me.rOpcaoIRPJ.HeaderText = "rOpcaoIRPJ"
        Me.rOpcaoIRPJ.Name = "rOpcaoIRPJ"
        '
        'rOpcaoPIS
        '
        Me.rOpcaoPIS.HeaderText = "rOpcaoPIS"
        Me.rOpcaoPIS.Name = "rOpcaoPIS"
        '
        'rOpcaoIPI
        '
        Me.rOpcaoIPI.HeaderText = "rOpcaoIPI"
        Me.rOpcaoIPI.Name = "rOpcaoIPI"
        '
        'rOpcaoISS
        '
        Me.rOpcaoISS.HeaderText = "rOpcaoISS"
        Me.rOpcaoISS.Name = "rOpcaoISS"
        '
        'rBaseCalculo
        '
        Me.rBaseCalculo.HeaderText = "rBaseCalculo"
        Me.rBaseCalculo.Name = "rBaseCalculo"
        '
        'rAliquotaGeral
        '
        Me.rAliquotaGeral.HeaderText = "rAliquotaGeral"
        Me.rAliquotaGeral.Name = "rAliquotaGeral"
        '
        'rValorTotalImposto
        '
        Me.rValorTotalImposto.HeaderText = "rValorTotalImposto"
        Me.rValorTotalImposto.Name = "rValorTotalImposto"
        '
        'rOrigem
        '
        Me.rOrigem.HeaderText = "rOrigem"
        Me.rOrigem.Name = "rOrigem"
        '
        'rUsuarioCalculo
        '
        Me.rUsuarioCalculo.HeaderText = "rUsuarioCalculo"
        Me.rUsuarioCalculo.Name = "rUsuarioCalculo"
        '
        'rDataHoraCalculo
        '
        Me.rDataHoraCalculo.HeaderText = "rDataHoraCalculo"
        Me.rDataHoraCalculo.Name = "rDataHoraCalculo"
        '
        'rUF
        '
        Me.rUF.HeaderText = "rUF"
        Me.rUF.Name = "rUF"
        '
        'rMunicipio
        '
        Me.rMunicipio.HeaderText = "rMunicipio"
        Me.rMunicipio.Name = "rMunicipio"
        '
        'rOpcaoCofinsSuspensaoMotivo
        '
        Me.rOpcaoCofinsSuspensaoMotivo.HeaderText = "rOpcaoCofinsSuspensaoMotivo"
        Me.rOpcaoCofinsSuspensaoMotivo.Name = "rOpcaoCofinsSuspensaoMotivo"
        '
        'rOpcaoCofinsSuspensaoProcesso
        '
        Me.rOpcaoCofinsSuspensaoProcesso.HeaderText = "rOpcaoCofinsSuspensaoProcesso"
        Me.rOpcaoCofinsSuspensaoProcesso.Name = "rOpcaoCofinsSuspensaoProcesso"
        '
        'rOpcaoCofinsSuspensaoVara
        '
        Me.rOpcaoCofinsSuspensaoVara.HeaderText = "rOpcaoCofinsSuspensaoVara"
        Me.rOpcaoCofinsSuspensaoVara.Name = "rOpcaoCofinsSuspensaoVara"
        '
        'rOpcaoCofinsSuspensaoUF
        '
        Me.rOpcaoCofinsSuspensaoUF.HeaderText = "rOpcaoCofinsSuspensaoUF"
        Me.rOpcaoCofinsSuspensaoUF.Name = "rOpcaoCofinsSuspensaoUF"
        '
        'rOpcaoCofinsSuspensaoCodigoCidade
        '
        Me.rOpcaoCofinsSuspensaoCodigoCidade.HeaderText = "rOpcaoCofinsSuspensaoCodigoCidade"
        Me.rOpcaoCofinsSuspensaoCodigoCidade.Name = "rOpcaoCofinsSuspensaoCodigoCidade"
        '
        'rOpcaoCofinsSuspensaoComDeposito
        '
        Me.rOpcaoCofinsSuspensaoComDeposito.HeaderText = "rOpcaoCofinsSuspensaoComDeposito"
        Me.rOpcaoCofinsSuspensaoComDeposito.Name = "rOpcaoCofinsSuspensaoComDeposito"
        '
        'rOpcaoCSLLSuspensaoMotivo
        '
        Me.rOpcaoCSLLSuspensaoMotivo.HeaderText = "rOpcaoCSLLSuspensaoMotivo"
        Me.rOpcaoCSLLSuspensaoMotivo.Name = "rOpcaoCSLLSuspensaoMotivo"
        '
        'rOpcaoCSLLSuspensaoProcesso
        '
        Me.rOpcaoCSLLSuspensaoProcesso.HeaderText = "rOpcaoCSLLSuspensaoProcesso"
        Me.rOpcaoCSLLSuspensaoProcesso.Name = "rOpcaoCSLLSuspensaoProcesso"
        '
        'rOpcaoCSLLSuspensaoVara
        '
        Me.rOpcaoCSLLSuspensaoVara.HeaderText = "rOpcaoCSLLSuspensaoVara"
        Me.rOpcaoCSLLSuspensaoVara.Name = "rOpcaoCSLLSuspensaoVara"
        '
        'rOpcaoCSLLSuspensaoUF
        '
        Me.rOpcaoCSLLSuspensaoUF.HeaderText = "rOpcaoCSLLSuspensaoUF"
        Me.rOpcaoCSLLSuspensaoUF.Name = "rOpcaoCSLLSuspensaoUF"
        '
        'rOpcaoCSLLSuspensaoCodigoCidade
        '
        Me.rOpcaoCSLLSuspensaoCodigoCidade.HeaderText = "rOpcaoCSLLSuspensaoCodigoCidade"
        Me.rOpcaoCSLLSuspensaoCodigoCidade.Name = "rOpcaoCSLLSuspensaoCodigoCidade"
        '
        'rOpcaoCSLLSuspensaoComDeposito
        '
        Me.rOpcaoCSLLSuspensaoComDeposito.HeaderText = "rOpcaoCSLLSuspensaoComDeposito"
        Me.rOpcaoCSLLSuspensaoComDeposito.Name = "rOpcaoCSLLSuspensaoComDeposito"
        '
        'rOpcaoICMSSuspensaoMotivo
        '
        Me.rOpcaoICMSSuspensaoMotivo.HeaderText = "rOpcaoICMSSuspensaoMotivo"
        Me.rOpcaoICMSSuspensaoMotivo.Name = "rOpcaoICMSSuspensaoMotivo"
        '
        'rOpcaoICMSSuspensaoProcesso
        '
        Me.rOpcaoICMSSuspensaoProcesso.HeaderText = "rOpcaoICMSSuspensaoProcesso"
        Me.rOpcaoICMSSuspensaoProcesso.Name = "rOpcaoICMSSuspensaoProcesso"
        '
        'rOpcaoICMSSuspensaoVara
        '
        Me.rOpcaoICMSSuspensaoVara.HeaderText = "rOpcaoICMSSuspensaoVara"
        Me.rOpcaoICMSSuspensaoVara.Name = "rOpcaoICMSSuspensaoVara"
        '
        'rOpcaoICMSSuspensaoUF
        '
        Me.rOpcaoICMSSuspensaoUF.HeaderText = "rOpcaoICMSSuspensaoUF"
        Me.rOpcaoICMSSuspensaoUF.Name = "rOpcaoICMSSuspensaoUF"
        '
        'rOpcaoICMSSuspensaoCodigoCidade
        '
        Me.rOpcaoICMSSuspensaoCodigoCidade.HeaderText = "rOpcaoICMSSuspensaoCodigoCidade"
        Me.rOpcaoICMSSuspensaoCodigoCidade.Name = "rOpcaoICMSSuspensaoCodigoCidade"
        '
        'rOpcaoICMSSuspensaoComDeposito
        '
        Me.rOpcaoICMSSuspensaoComDeposito.HeaderText = "rOpcaoICMSSuspensaoComDeposito"
        Me.rOpcaoICMSSuspensaoComDeposito.Name = "rOpcaoICMSSuspensaoComDeposito"
        '
        'rOpcaoCPPSuspensaoMotivo
        '
        Me.rOpcaoCPPSuspensaoMotivo.HeaderText = "rOpcaoCPPSuspensaoMotivo"
        Me.rOpcaoCPPSuspensaoMotivo.Name = "rOpcaoCPPSuspensaoMotivo"
        '
        'rOpcaoCPPSuspensaoProcesso
        '
        Me.rOpcaoCPPSuspensaoProcesso.HeaderText = "rOpcaoCPPSuspensaoProcesso"
        Me.rOpcaoCPPSuspensaoProcesso.Name = "rOpcaoCPPSuspensaoProcesso"
        '
        'rOpcaoCPPSuspensaoVara
        '
        Me.rOpcaoCPPSuspensaoVara.HeaderText = "rOpcaoCPPSuspensaoVara"
        Me.rOpcaoCPPSuspensaoVara.Name = "rOpcaoCPPSuspensaoVara"
        '
        'rOpcaoCPPSuspensaoUF
        '
        Me.rOpcaoCPPSuspensaoUF.HeaderText = "rOpcaoCPPSuspensaoUF"
        Me.rOpcaoCPPSuspensaoUF.Name = "rOpcaoCPPSuspensaoUF"
        '
        'rOpcaoCPPSuspensaoCodigoCidade
        '
        Me.rOpcaoCPPSuspensaoCodigoCidade.HeaderText = "rOpcaoCPPSuspensaoCodigoCidade"
        Me.rOpcaoCPPSuspensaoCodigoCidade.Name = "rOpcaoCPPSuspensaoCodigoCidade"
        '
        'rOpcaoCPPSuspensaoComDeposito
        '
        Me.rOpcaoCPPSuspensaoComDeposito.HeaderText = "rOpcaoCPPSuspensaoComDeposito"
        Me.rOpcaoCPPSuspensaoComDeposito.Name = "rOpcaoCPPSuspensaoComDeposito"
        '
        'rOpcaoIRPJSuspensaoMotivo
        '
        Me.rOpcaoIRPJSuspensaoMotivo.HeaderText = "rOpcaoIRPJSuspensaoMotivo"
        Me.rOpcaoIRPJSuspensaoMotivo.Name = "rOpcaoIRPJSuspensaoMotivo"
        '
        'rOpcaoIRPJSuspensaoProcesso
        '
        Me.rOpcaoIRPJSuspensaoProcesso.HeaderText = "rOpcaoIRPJSuspensaoProcesso"
        Me.rOpcaoIRPJSuspensaoProcesso.Name = "rOpcaoIRPJSuspensaoProcesso"
        '
        'rOpcaoIRPJSuspensaoVara
        '
        Me.rOpcaoIRPJSuspensaoVara.HeaderText = "rOpcaoIRPJSuspensaoVara"
        Me.rOpcaoIRPJSuspensaoVara.Name = "rOpcaoIRPJSuspensaoVara"
        '
        'rOpcaoIRPJSuspensaoUF
        '
        Me.rOpcaoIRPJSuspensaoUF.HeaderText = "rOpcaoIRPJSuspensaoUF"
        Me.rOpcaoIRPJSuspensaoUF.Name = "rOpcaoIRPJSuspensaoUF"
        '
        'rOpcaoIRPJSuspensaoCodigoCidade
        '
        Me.rOpcaoIRPJSuspensaoCodigoCidade.HeaderText = "rOpcaoIRPJSuspensaoCodigoCidade"
        Me.rOpcaoIRPJSuspensaoCodigoCidade.Name = "rOpcaoIRPJSuspensaoCodigoCidade"
        '
        'rOpcaoIRPJSuspensaoComDeposito
        '
        Me.rOpcaoIRPJSuspensaoComDeposito.HeaderText = "rOpcaoIRPJSuspensaoComDeposito"
        Me.rOpcaoIRPJSuspensaoComDeposito.Name = "rOpcaoIRPJSuspensaoComDeposito"
        '
        'rOpcaoPISSuspensaoMotivo
        '
        Me.rOpcaoPISSuspensaoMotivo.HeaderText = "rOpcaoPISSuspensaoMotivo"
        Me.rOpcaoPISSuspensaoMotivo.Name = "rOpcaoPISSuspensaoMotivo"
        '
        'rOpcaoPISSuspensaoProcesso
        '
        Me.rOpcaoPISSuspensaoProcesso.HeaderText = "rOpcaoPISSuspensaoProcesso"
        Me.rOpcaoPISSuspensaoProcesso.Name = "rOpcaoPISSuspensaoProcesso"
        '
        'rOpcaoPISSuspensaoVara
        '
        Me.rOpcaoPISSuspensaoVara.HeaderText = "rOpcaoPISSuspensaoVara"
        Me.rOpcaoPISSuspensaoVara.Name = "rOpcaoPISSuspensaoVara"
        '
        'rOpcaoPISSuspensaoUF
        '
        Me.rOpcaoPISSuspensaoUF.HeaderText = "rOpcaoPISSuspensaoUF"
        Me.rOpcaoPISSuspensaoUF.Name = "rOpcaoPISSuspensaoUF"
        '
        'rOpcaoPISSuspensaoCodigoCidade
        '
        Me.rOpcaoPISSuspensaoCodigoCidade.HeaderText = "rOpcaoPISSuspensaoCodigoCidade"
        Me.rOpcaoPISSuspensaoCodigoCidade.Name = "rOpcaoPISSuspensaoCodigoCidade"
        '
        'rOpcaoPISSuspensaoComDeposito
        '
        Me.rOpcaoPISSuspensaoComDeposito.HeaderText = "rOpcaoPISSuspensaoComDeposito"
        Me.rOpcaoPISSuspensaoComDeposito.Name = "rOpcaoPISSuspensaoComDeposito"
        '
        'rOpcaoIPISuspensaoMotivo
        '
        Me.rOpcaoIPISuspensaoMotivo.HeaderText = "rOpcaoIPISuspensaoMotivo"
        Me.rOpcaoIPISuspensaoMotivo.Name = "rOpcaoIPISuspensaoMotivo"
        '
        'rOpcaoIPISuspensaoProcesso
        '
        Me.rOpcaoIPISuspensaoProcesso.HeaderText = "rOpcaoIPISuspensaoProcesso"
        Me.rOpcaoIPISuspensaoProcesso.Name = "rOpcaoIPISuspensaoProcesso"
        '
        'rOpcaoIPISuspensaoVara
        '
        Me.rOpcaoIPISuspensaoVara.HeaderText = "rOpcaoIPISuspensaoVara"
        Me.rOpcaoIPISuspensaoVara.Name = "rOpcaoIPISuspensaoVara"
        '
        'rOpcaoIPISuspensaoUF
        '
        Me.rOpcaoIPISuspensaoUF.HeaderText = "rOpcaoIPISuspensaoUF"
        Me.rOpcaoIPISuspensaoUF.Name = "rOpcaoIPISuspensaoUF"
        '
        'rOpcaoIPISuspensaoCodigoCidade
        '
        Me.rOpcaoIPISuspensaoCodigoCidade.HeaderText = "rOpcaoIPISuspensaoCodigoCidade"
        Me.rOpcaoIPISuspensaoCodigoCidade.Name = "rOpcaoIPISuspensaoCodigoCidade"
        '
        'rOpcaoIPISuspensaoComDeposito
        '
        Me.rOpcaoIPISuspensaoComDeposito.HeaderText = "rOpcaoIPISuspensaoComDeposito"
        Me.rOpcaoIPISuspensaoComDeposito.Name = "rOpcaoIPISuspensaoComDeposito"
        '
        'rOpcaoISSSuspensaoMotivo
        '
        Me.rOpcaoISSSuspensaoMotivo.HeaderText = "rOpcaoISSSuspensaoMotivo"
        Me.rOpcaoISSSuspensaoMotivo.Name = "rOpcaoISSSuspensaoMotivo"
        '
        'rOpcaoISSSuspensaoProcesso
        '
        Me.rOpcaoISSSuspensaoProcesso.HeaderText = "rOpcaoISSSuspensaoProcesso"
        Me.rOpcaoISSSuspensaoProcesso.Name = "rOpcaoISSSuspensaoProcesso"
        '
        'rOpcaoISSSuspensaoVara
        '
        Me.rOpcaoISSSuspensaoVara.HeaderText = "rOpcaoISSSuspensaoVara"
        Me.rOpcaoISSSuspensaoVara.Name = "rOpcaoISSSuspensaoVara"
        '
        'rOpcaoISSSuspensaoUF
        '
        Me.rOpcaoISSSuspensaoUF.HeaderText = "rOpcaoISSSuspensaoUF"
        Me.rOpcaoISSSuspensaoUF.Name = "rOpcaoISSSuspensaoUF"
        '
        'rOpcaoISSSuspensaoCodigoCidade
        '
        Me.rOpcaoISSSuspensaoCodigoCidade.HeaderText = "rOpcaoISSSuspensaoCodigoCidade"
        Me.rOpcaoISSSuspensaoCodigoCidade.Name = "rOpcaoISSSuspensaoCodigoCidade"
        '
        'rOpcaoISSSuspensaoComDeposito
        '
        Me.rOpcaoISSSuspensaoComDeposito.HeaderText = "rOpcaoISSSuspensaoComDeposito"
        Me.rOpcaoISSSuspensaoComDeposito.Name = "rOpcaoISSSuspensaoComDeposito"
        '
        'rCodigoRegistro
        '
        Me.rCodigoRegistro.HeaderText = "rCodigoRegistro"
        Me.rCodigoRegistro.Name = "rCodigoRegistro"
        '
        'gbSTAnexo1
        '
        Me.gbSTAnexo1.Controls.Add(Me.ChkComSt)
        Me.gbSTAnexo1.Controls.Add(Me.ChkSemSt)
        Me.gbSTAnexo1.Location = New System.Drawing.Point(593, 413)
        Me.gbSTAnexo1.Name = "gbSTAnexo1"
        Me.gbSTAnexo1.Size = New System.Drawing.Size(551, 78)
        Me.gbSTAnexo1.TabIndex = 0
        Me.gbSTAnexo1.TabStop = False
        Me.gbSTAnexo1.Text = "Venda de Mercadorias Industrializadas pelo Contribuinte, exceto para o exterior."
        '
        'ChkComSt
        '
        Me.ChkComSt.AutoSize = True
        Me.ChkComSt.Location = New System.Drawing.Point(23, 49)
        Me.ChkComSt.Name = "ChkComSt"
        Me.ChkComSt.Size = New System.Drawing.Size(480, 17)
        Me.ChkComSt.TabIndex = 3
        Me.ChkComSt.TabStop = True
        Me.ChkComSt.Text = "Com substituição tributária/tributação monofásica/antecipação com encerramento d" & _
    "e tributação."
        Me.ChkComSt.UseVisualStyleBackColor = True
        '
        'ChkSemSt
        '
        Me.ChkSemSt.AutoSize = True
        Me.ChkSemSt.Checked = True
        Me.ChkSemSt.Location = New System.Drawing.Point(23, 23)
        Me.ChkSemSt.Name = "ChkSemSt"
        Me.ChkSemSt.Size = New System.Drawing.Size(480, 17)
        Me.ChkSemSt.TabIndex = 2
        Me.ChkSemSt.TabStop = True
        Me.ChkSemSt.Text = "Sem substituição tributária/tributação monofásica/antecipação com encerramento d" & _
    "e tributação."
        Me.ChkSemSt.UseVisualStyleBackColor = True
        '
        'lblNovoAnexo1
        '
        Me.lblNovoAnexo1.AutoSize = True
        Me.lblNovoAnexo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNovoAnexo1.Location = New System.Drawing.Point(149, 36)
        Me.lblNovoAnexo1.Name = "lblNovoAnexo1"
        Me.lblNovoAnexo1.Size = New System.Drawing.Size(73, 13)
        Me.lblNovoAnexo1.TabIndex = 5
        Me.lblNovoAnexo1.Text = "clique aqui."
        '
        'txtAnexo1
        '
        Me.txtAnexo1.Location = New System.Drawing.Point(6, 19)
        Me.txtAnexo1.Multiline = True
        Me.txtAnexo1.Name = "txtAnexo1"
        Me.txtAnexo1.Size = New System.Drawing.Size(876, 56)
        Me.txtAnexo1.TabIndex = 4
        Me.txtAnexo1.Visible = False
        '
        'btnVoltarAnexo1
        '
        Me.btnVoltarAnexo1.Location = New System.Drawing.Point(326, 409)
        Me.btnVoltarAnexo1.Name = "btnVoltarAnexo1"
        Me.btnVoltarAnexo1.Size = New System.Drawing.Size(75, 23)
        Me.btnVoltarAnexo1.TabIndex = 2
        Me.btnVoltarAnexo1.Text = "Voltar"
        Me.btnVoltarAnexo1.UseVisualStyleBackColor = True
        '
        'btnOkAnexo1
        '
        Me.btnOkAnexo1.Location = New System.Drawing.Point(414, 409)
        Me.btnOkAnexo1.Name = "btnOkAnexo1"
        Me.btnOkAnexo1.Size = New System.Drawing.Size(75, 23)
        Me.btnOkAnexo1.TabIndex = 1
        Me.btnOkAnexo1.Text = "Continuar"
        Me.btnOkAnexo1.UseVisualStyleBackColor = True
        '
        'gbSTAnexo3
        '
        Me.gbSTAnexo3.Controls.Add(Me.rdbOpt8)
        Me.gbSTAnexo3.Controls.Add(Me.rdbOpt7)
        Me.gbSTAnexo3.Controls.Add(Me.rdbOpt6)
        Me.gbSTAnexo3.Controls.Add(Me.rdbOpt5)
        Me.gbSTAnexo3.Controls.Add(Me.rdbOpt4)
        Me.gbSTAnexo3.Controls.Add(Me.cklbSubOpcoes)
        Me.gbSTAnexo3.Controls.Add(Me.rdbOpt3)
        Me.gbSTAnexo3.Controls.Add(Me.rdbOpt2)
        Me.gbSTAnexo3.Controls.Add(Me.rdbOpt1)
        Me.gbSTAnexo3.Location = New System.Drawing.Point(6, 8)
        Me.gbSTAnexo3.Name = "gbSTAnexo3"
        Me.gbSTAnexo3.Size = New System.Drawing.Size(725, 375)
        Me.gbSTAnexo3.TabIndex = 7
        Me.gbSTAnexo3.TabStop = False
        Me.gbSTAnexo3.Text = "Informe as atividades econômicas com receita no período:"
        '
        'rdbOpt8
        '
        Me.rdbOpt8.AutoSize = True
        Me.rdbOpt8.Location = New System.Drawing.Point(18, 208)
        Me.rdbOpt8.Name = "rdbOpt8"
        Me.rdbOpt8.Size = New System.Drawing.Size(349, 17)
        Me.rdbOpt8.TabIndex = 8
        Me.rdbOpt8.TabStop = True
        Me.rdbOpt8.Text = "Atividades com incidência simultânea de IPI e de ISS para o exterior."
        Me.rdbOpt8.UseVisualStyleBackColor = True
        '
        'rdbOpt7
        '
        Me.rdbOpt7.AutoSize = True
        Me.rdbOpt7.Location = New System.Drawing.Point(18, 186)
        Me.rdbOpt7.Name = "rdbOpt7"
        Me.rdbOpt7.Size = New System.Drawing.Size(387, 17)
        Me.rdbOpt7.TabIndex = 7
        Me.rdbOpt7.TabStop = True
        Me.rdbOpt7.Text = "Atividades com incidência simultânea de IPI e de ISS, exceto para o exterior."
        Me.rdbOpt7.UseVisualStyleBackColor = True
        '
        'rdbOpt6
        '
        Me.rdbOpt6.AutoSize = True
        Me.rdbOpt6.Location = New System.Drawing.Point(18, 151)
        Me.rdbOpt6.Name = "rdbOpt6"
        Me.rdbOpt6.Size = New System.Drawing.Size(544, 30)
        Me.rdbOpt6.TabIndex = 6
        Me.rdbOpt6.TabStop = True
        Me.rdbOpt6.Text = resources.GetString("rdbOpt6.Text")
        Me.rdbOpt6.UseVisualStyleBackColor = True
        '
        'rdbOpt5
        '
        Me.rdbOpt5.AutoSize = True
        Me.rdbOpt5.Location = New System.Drawing.Point(18, 116)
        Me.rdbOpt5.Name = "rdbOpt5"
        Me.rdbOpt5.Size = New System.Drawing.Size(561, 30)
        Me.rdbOpt5.TabIndex = 5
        Me.rdbOpt5.TabStop = True
        Me.rdbOpt5.Text = resources.GetString("rdbOpt5.Text")
        Me.rdbOpt5.UseVisualStyleBackColor = True
        '
        'rdbOpt4
        '
        Me.rdbOpt4.AutoSize = True
        Me.rdbOpt4.Location = New System.Drawing.Point(18, 94)
        Me.rdbOpt4.Name = "rdbOpt4"
        Me.rdbOpt4.Size = New System.Drawing.Size(203, 17)
        Me.rdbOpt4.TabIndex = 4
        Me.rdbOpt4.TabStop = True
        Me.rdbOpt4.Text = "Prestação de serviços para o exterior." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.rdbOpt4.UseVisualStyleBackColor = True
        '
        'cklbSubOpcoes
        '
        Me.cklbSubOpcoes.FormattingEnabled = True
        Me.cklbSubOpcoes.Location = New System.Drawing.Point(45, 237)
        Me.cklbSubOpcoes.Name = "cklbSubOpcoes"
        Me.cklbSubOpcoes.Size = New System.Drawing.Size(633, 109)
        Me.cklbSubOpcoes.TabIndex = 3
        Me.cklbSubOpcoes.Visible = False
        '
        'rdbOpt3
        '
        Me.rdbOpt3.AutoSize = True
        Me.rdbOpt3.Location = New System.Drawing.Point(18, 72)
        Me.rdbOpt3.Name = "rdbOpt3"
        Me.rdbOpt3.Size = New System.Drawing.Size(241, 17)
        Me.rdbOpt3.TabIndex = 2
        Me.rdbOpt3.TabStop = True
        Me.rdbOpt3.Text = "Prestação de serviços, exceto para o exterior." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.rdbOpt3.UseVisualStyleBackColor = True
        '
        'rdbOpt2
        '
        Me.rdbOpt2.AutoSize = True
        Me.rdbOpt2.Location = New System.Drawing.Point(18, 50)
        Me.rdbOpt2.Name = "rdbOpt2"
        Me.rdbOpt2.Size = New System.Drawing.Size(217, 17)
        Me.rdbOpt2.TabIndex = 1
        Me.rdbOpt2.TabStop = True
        Me.rdbOpt2.Text = "Locação de bens móveis para o exterior."
        Me.rdbOpt2.UseVisualStyleBackColor = True
        '
        'rdbOpt1
        '
        Me.rdbOpt1.AutoSize = True
        Me.rdbOpt1.Location = New System.Drawing.Point(18, 28)
        Me.rdbOpt1.Name = "rdbOpt1"
        Me.rdbOpt1.Size = New System.Drawing.Size(255, 17)
        Me.rdbOpt1.TabIndex = 0
        Me.rdbOpt1.TabStop = True
        Me.rdbOpt1.Text = "Locação de bens móveis, exceto para o exterior."
        Me.rdbOpt1.UseVisualStyleBackColor = True
        '
        'frmCalculoSimplesNacional
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1043, 554)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.gbOpcoes)
        Me.Controls.Add(Me.chkConsolidado)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.ToolBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalculoSimplesNacional"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ImplantarFaturamentos"
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.gbOpcoes.ResumeLayout(False)
        Me.gbOpcoes.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabAcumulado.ResumeLayout(False)
        Me.gbAcumulado.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dtgFaturamentoAnual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbReceitaBruta.ResumeLayout(False)
        Me.gbReceitaBruta.PerformLayout()
        CType(Me.dtgFaturamento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFolhaPgto.ResumeLayout(False)
        Me.gbFolhaPgto.PerformLayout()
        CType(Me.dtgFolhaPgto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAnexo1.ResumeLayout(False)
        Me.gbAnexo.ResumeLayout(False)
        Me.gbAnexo.PerformLayout()
        Me.pnlAnexo1.ResumeLayout(False)
        Me.pnlAnexo1.PerformLayout()
        Me.pnlMotivoSuspCOFINS.ResumeLayout(False)
        Me.pnlMotivoSuspCOFINS.PerformLayout()
        CType(Me.dtgMotivoSusp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgAnexo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TORROREXImpostoSN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSTAnexo1.ResumeLayout(False)
        Me.gbSTAnexo1.PerformLayout()
        Me.gbSTAnexo3.ResumeLayout(False)
        Me.gbSTAnexo3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
