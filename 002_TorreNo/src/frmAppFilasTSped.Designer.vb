Partial Class frmAppFilasTSped
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartArea5 = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Legend5 = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartArea2 = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Legend2 = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartArea1 = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Legend1 = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        resources = New System.ComponentModel.ComponentResourceManager(GetType(frmAppFilasTSped))
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbStatus = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbCentralizador = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.btnFiltrarCx = New System.Windows.Forms.ToolStripButton()
        Me.cmbCaixaEntrada = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.brnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnReenviarStatusPendente = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluirTickets = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEsconderErrosDeDados = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEsconderErrosDeExecucaoNoServidor = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepEnviarStatusAndamento = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviarStatusAndamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnProcessarCancelamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbPassarCorretos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.chkFiltroECF = New System.Windows.Forms.CheckBox()
        Me.chkFiltroXMLEnt = New System.Windows.Forms.CheckBox()
        Me.chkFiltroXMLSai = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMinutos = New System.Windows.Forms.TextBox()
        Me.grpLOG = New System.Windows.Forms.GroupBox()
        Me.btnFecharLog = New System.Windows.Forms.Button()
        Me.txtLOG = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDe = New System.Windows.Forms.MaskedTextBox()
        Me.txtAte = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pbxStatus = New System.Windows.Forms.PictureBox()
        Me.pbxVerde = New System.Windows.Forms.PictureBox()
        Me.pbxVermelho = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnStatusFilaTicketTSPED = New System.Windows.Forms.Button()
        Me.chkFiltroSAT = New System.Windows.Forms.CheckBox()
        Me.chkFiltroNFC = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabDashboard = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.grpTop10Intervencao = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.lblRevisaoStatusIntervencao = New System.Windows.Forms.Label()
        Me.barRevisaoStatusIntervencao = New System.Windows.Forms.ProgressBar()
        Me.btnRevisaoStatusIntervencao = New System.Windows.Forms.Button()
        Me.lblQT1 = New System.Windows.Forms.Label()
        Me.lblQT2 = New System.Windows.Forms.Label()
        Me.lblQT3 = New System.Windows.Forms.Label()
        Me.lblQT4 = New System.Windows.Forms.Label()
        Me.lblQT5 = New System.Windows.Forms.Label()
        Me.lblQT6 = New System.Windows.Forms.Label()
        Me.lblQT7 = New System.Windows.Forms.Label()
        Me.lblQT8 = New System.Windows.Forms.Label()
        Me.lblQT9 = New System.Windows.Forms.Label()
        Me.txtQT1 = New System.Windows.Forms.Label()
        Me.txtQT2 = New System.Windows.Forms.Label()
        Me.txtQT3 = New System.Windows.Forms.Label()
        Me.txtQT4 = New System.Windows.Forms.Label()
        Me.barQT1 = New System.Windows.Forms.ProgressBar()
        Me.barQT2 = New System.Windows.Forms.ProgressBar()
        Me.barQT3 = New System.Windows.Forms.ProgressBar()
        Me.barQT4 = New System.Windows.Forms.ProgressBar()
        Me.txtQT5 = New System.Windows.Forms.Label()
        Me.barQT5 = New System.Windows.Forms.ProgressBar()
        Me.txtQT6 = New System.Windows.Forms.Label()
        Me.txtQT7 = New System.Windows.Forms.Label()
        Me.txtQT8 = New System.Windows.Forms.Label()
        Me.txtQT9 = New System.Windows.Forms.Label()
        Me.barQT6 = New System.Windows.Forms.ProgressBar()
        Me.barQT7 = New System.Windows.Forms.ProgressBar()
        Me.barQT8 = New System.Windows.Forms.ProgressBar()
        Me.barQT9 = New System.Windows.Forms.ProgressBar()
        Me.txtQT10 = New System.Windows.Forms.Label()
        Me.lblQT10 = New System.Windows.Forms.Label()
        Me.barQT10 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtBloqueado65 = New System.Windows.Forms.Label()
        Me.txtBloqueado59 = New System.Windows.Forms.Label()
        Me.txtBloqueado551 = New System.Windows.Forms.Label()
        Me.txtBloqueado550 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.barBloqueado65 = New System.Windows.Forms.ProgressBar()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.barBloqueado59 = New System.Windows.Forms.ProgressBar()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.barBloqueado551 = New System.Windows.Forms.ProgressBar()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.barBloqueado550 = New System.Windows.Forms.ProgressBar()
        Me.txtBloqueado2D = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.barBloqueado2D = New System.Windows.Forms.ProgressBar()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtErro65 = New System.Windows.Forms.Label()
        Me.txtErro59 = New System.Windows.Forms.Label()
        Me.txtErro551 = New System.Windows.Forms.Label()
        Me.txtErro550 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.barErro65 = New System.Windows.Forms.ProgressBar()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.barErro59 = New System.Windows.Forms.ProgressBar()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.barErro551 = New System.Windows.Forms.ProgressBar()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.barErro550 = New System.Windows.Forms.ProgressBar()
        Me.txtErro2D = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.barErro2D = New System.Windows.Forms.ProgressBar()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtIntervencao65 = New System.Windows.Forms.Label()
        Me.txtIntervencao59 = New System.Windows.Forms.Label()
        Me.txtIntervencao551 = New System.Windows.Forms.Label()
        Me.txtIntervencao550 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.barIntervencao65 = New System.Windows.Forms.ProgressBar()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.barIntervencao59 = New System.Windows.Forms.ProgressBar()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.barIntervencao551 = New System.Windows.Forms.ProgressBar()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.barIntervencao550 = New System.Windows.Forms.ProgressBar()
        Me.txtIntervencao2D = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.barIntervencao2D = New System.Windows.Forms.ProgressBar()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtAndamento65 = New System.Windows.Forms.Label()
        Me.txtAndamento59 = New System.Windows.Forms.Label()
        Me.txtAndamento551 = New System.Windows.Forms.Label()
        Me.txtAndamento550 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.barAndamento65 = New System.Windows.Forms.ProgressBar()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.barAndamento59 = New System.Windows.Forms.ProgressBar()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.barAndamento551 = New System.Windows.Forms.ProgressBar()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.barAndamento550 = New System.Windows.Forms.ProgressBar()
        Me.txtAndamento2D = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.barAndamento2D = New System.Windows.Forms.ProgressBar()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtPendente65 = New System.Windows.Forms.Label()
        Me.txtPendente59 = New System.Windows.Forms.Label()
        Me.txtPendente551 = New System.Windows.Forms.Label()
        Me.txtPendente550 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.barPendente65 = New System.Windows.Forms.ProgressBar()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.barPendente59 = New System.Windows.Forms.ProgressBar()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.barPendente551 = New System.Windows.Forms.ProgressBar()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.barPendente550 = New System.Windows.Forms.ProgressBar()
        Me.txtPendente2D = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.barPendente2D = New System.Windows.Forms.ProgressBar()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblProximaExecucao = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblMsgStatus = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtMinutosAutoRefreshDashTicketTSPED = New System.Windows.Forms.MaskedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnRefreshDashboard = New System.Windows.Forms.Button()
        Me.chkHabilitarAutoRefreshDashTicketTSPED = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblQtdeAntes = New System.Windows.Forms.Label()
        Me.txtCancelamento = New System.Windows.Forms.Label()
        Me.barCancelamento = New System.Windows.Forms.ProgressBar()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtBloqueado = New System.Windows.Forms.Label()
        Me.txtErro = New System.Windows.Forms.Label()
        Me.txtIntervencao = New System.Windows.Forms.Label()
        Me.txtAndamento = New System.Windows.Forms.Label()
        Me.txtPendente = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.barBloqueado = New System.Windows.Forms.ProgressBar()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.barErro = New System.Windows.Forms.ProgressBar()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.barIntervencao = New System.Windows.Forms.ProgressBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.barAndamento = New System.Windows.Forms.ProgressBar()
        Me.lblPendente = New System.Windows.Forms.Label()
        Me.barPendente = New System.Windows.Forms.ProgressBar()
        Me.tabGRID = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtFiltroNroFabricacao = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtFiltroNumero = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tabMonitor = New System.Windows.Forms.TabPage()
        Me.chkCongelar = New System.Windows.Forms.CheckBox()
        Me.grpMonVermelho = New System.Windows.Forms.GroupBox()
        Me.ChartVermelho = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.pctMonVermelho = New System.Windows.Forms.PictureBox()
        Me.DataGridViewVermelho = New System.Windows.Forms.DataGridView()
        Me.txtMonVermelho1Ativa = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtMonVermelho2 = New System.Windows.Forms.Label()
        Me.txtMonVermelho1Parada = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.grpMonVerde = New System.Windows.Forms.GroupBox()
        Me.ChartVerde = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.pctMonVerde = New System.Windows.Forms.PictureBox()
        Me.DataGridViewVerde = New System.Windows.Forms.DataGridView()
        Me.txtMonVerde1Ativa = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtMonVerde2 = New System.Windows.Forms.Label()
        Me.txtMonVerde1Parada = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.grpMonAzul = New System.Windows.Forms.GroupBox()
        Me.ChartAzul = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.pctMonAzul = New System.Windows.Forms.PictureBox()
        Me.DataGridViewAzul = New System.Windows.Forms.DataGridView()
        Me.txtMonAzul1Ativa = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtMonAzul2 = New System.Windows.Forms.Label()
        Me.txtMonAzul1Parada = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.grpMonAmarelo = New System.Windows.Forms.GroupBox()
        Me.ChartAmarelo = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.pctMonAmarelo = New System.Windows.Forms.PictureBox()
        Me.DataGridViewAmarelo = New System.Windows.Forms.DataGridView()
        Me.txtMonAmarelo1Ativa = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMonAmarelo2 = New System.Windows.Forms.Label()
        Me.txtMonAmarelo1Parada = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TimerDashboard = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerDashboardMonitor = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTicket = New System.Windows.Forms.TextBox()
        Me.ts.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLOG.SuspendLayout()
        CType(Me.pbxStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxVerde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxVermelho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabDashboard.SuspendLayout()
        Me.grpTop10Intervencao.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabGRID.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tabMonitor.SuspendLayout()
        Me.grpMonVermelho.SuspendLayout()
        CType(Me.ChartVermelho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctMonVermelho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewVermelho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMonVerde.SuspendLayout()
        CType(Me.ChartVerde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctMonVerde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewVerde, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMonAzul.SuspendLayout()
        CType(Me.ChartAzul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctMonAzul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewAzul, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMonAmarelo.SuspendLayout()
        CType(Me.ChartAmarelo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctMonAmarelo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewAmarelo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripSeparator5, Me.cmbStatus, Me.ToolStripSeparator7, Me.ToolStripLabel2, Me.cmbCentralizador, Me.ToolStripSeparator4, Me.ToolStripLabel3, Me.btnFiltrarCx, Me.cmbCaixaEntrada, Me.ToolStripSeparator6, Me.btnRefresh, Me.ToolStripSeparator3, Me.brnOpcoes, Me.ToolStripSeparator1})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1346, 25)
        Me.ts.TabIndex = 102
        Me.ts.Text = "ToolStrip1"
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
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel1.Text = "Status:"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(165, 25)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripLabel2.Text = "Centralizador:"
        '
        'cmbCentralizador
        '
        Me.cmbCentralizador.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCentralizador.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCentralizador.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCentralizador.MaxDropDownItems = 12
        Me.cmbCentralizador.Name = "cmbCentralizador"
        Me.cmbCentralizador.Size = New System.Drawing.Size(400, 25)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(78, 22)
        Me.ToolStripLabel3.Text = "CaixaEntrada:"
        '
        'btnFiltrarCx
        '
        Me.btnFiltrarCx.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFiltrarCx.Image = My.Resources.Resources.FindHS
        Me.btnFiltrarCx.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFiltrarCx.Name = "btnFiltrarCx"
        Me.btnFiltrarCx.Size = New System.Drawing.Size(23, 22)
        Me.btnFiltrarCx.Text = "Fitrar Caixas de Entrada"
        '
        'cmbCaixaEntrada
        '
        Me.cmbCaixaEntrada.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCaixaEntrada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCaixaEntrada.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCaixaEntrada.MaxDropDownItems = 12
        Me.cmbCaixaEntrada.Name = "cmbCaixaEntrada"
        Me.cmbCaixaEntrada.Size = New System.Drawing.Size(400, 25)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'brnOpcoes
        '
        Me.brnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.brnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnReenviarStatusPendente, Me.ToolStripMenuItem1, Me.btnExcluirTickets, Me.ToolStripMenuItem2, Me.btnEsconderErrosDeDados, Me.btnEsconderErrosDeExecucaoNoServidor, Me.sepEnviarStatusAndamento, Me.btnEnviarStatusAndamento, Me.ToolStripMenuItem4, Me.btnProcessarCancelamento, Me.cmbPassarCorretos})
        Me.brnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.brnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.brnOpcoes.Name = "brnOpcoes"
        Me.brnOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.brnOpcoes.Text = "ToolStripDropDownButton1"
        Me.brnOpcoes.ToolTipText = "Opções..."
        '
        'btnReenviarStatusPendente
        '
        Me.btnReenviarStatusPendente.Name = "btnReenviarStatusPendente"
        Me.btnReenviarStatusPendente.Size = New System.Drawing.Size(354, 22)
        Me.btnReenviarStatusPendente.Text = "Enviar Ticket(s) Selecionado(s) para Status 'Pendente'"
        Me.btnReenviarStatusPendente.ToolTipText = "Enviar Ticket(s) Selecionado(s) para Status 'Pendente'"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(351, 6)
        '
        'btnExcluirTickets
        '
        Me.btnExcluirTickets.Name = "btnExcluirTickets"
        Me.btnExcluirTickets.Size = New System.Drawing.Size(354, 22)
        Me.btnExcluirTickets.Text = "Excluir Ticket(s) Selecionado(s)"
        Me.btnExcluirTickets.ToolTipText = "Excluir Ticket(s) Selecionado(s)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(351, 6)
        '
        'btnEsconderErrosDeDados
        '
        Me.btnEsconderErrosDeDados.CheckOnClick = True
        Me.btnEsconderErrosDeDados.Name = "btnEsconderErrosDeDados"
        Me.btnEsconderErrosDeDados.Size = New System.Drawing.Size(354, 22)
        Me.btnEsconderErrosDeDados.Text = "Esconder Erros de Dados"
        '
        'btnEsconderErrosDeExecucaoNoServidor
        '
        Me.btnEsconderErrosDeExecucaoNoServidor.CheckOnClick = True
        Me.btnEsconderErrosDeExecucaoNoServidor.Name = "btnEsconderErrosDeExecucaoNoServidor"
        Me.btnEsconderErrosDeExecucaoNoServidor.Size = New System.Drawing.Size(354, 22)
        Me.btnEsconderErrosDeExecucaoNoServidor.Text = "Esconder Erros de Execução no Servidor"
        '
        'sepEnviarStatusAndamento
        '
        Me.sepEnviarStatusAndamento.Name = "sepEnviarStatusAndamento"
        Me.sepEnviarStatusAndamento.Size = New System.Drawing.Size(351, 6)
        '
        'btnEnviarStatusAndamento
        '
        Me.btnEnviarStatusAndamento.Name = "btnEnviarStatusAndamento"
        Me.btnEnviarStatusAndamento.Size = New System.Drawing.Size(354, 22)
        Me.btnEnviarStatusAndamento.Text = "Enviar Ticket Selecionado para Status 'Andamento'"
        Me.btnEnviarStatusAndamento.ToolTipText = "Mapa Contábil das ECFs"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(351, 6)
        '
        'btnProcessarCancelamento
        '
        Me.btnProcessarCancelamento.Name = "btnProcessarCancelamento"
        Me.btnProcessarCancelamento.Size = New System.Drawing.Size(354, 22)
        Me.btnProcessarCancelamento.Text = "Processar Exclusão no SPED dos XMLs Cancelados"
        '
        'cmbPassarCorretos
        '
        Me.cmbPassarCorretos.Name = "cmbPassarCorretos"
        Me.cmbPassarCorretos.Size = New System.Drawing.Size(354, 22)
        Me.cmbPassarCorretos.Text = "Passar Ticket do Status 'Intervenção' para 'Corretos'"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 30)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1330, 507)
        Me.DataGridView1.TabIndex = 101
        '
        'chkFiltroECF
        '
        Me.chkFiltroECF.AutoSize = True
        Me.chkFiltroECF.Location = New System.Drawing.Point(7, 33)
        Me.chkFiltroECF.Name = "chkFiltroECF"
        Me.chkFiltroECF.Size = New System.Drawing.Size(46, 17)
        Me.chkFiltroECF.TabIndex = 109
        Me.chkFiltroECF.Text = "ECF"
        Me.chkFiltroECF.UseVisualStyleBackColor = True
        '
        'chkFiltroXMLEnt
        '
        Me.chkFiltroXMLEnt.AutoSize = True
        Me.chkFiltroXMLEnt.Location = New System.Drawing.Point(56, 33)
        Me.chkFiltroXMLEnt.Name = "chkFiltroXMLEnt"
        Me.chkFiltroXMLEnt.Size = New System.Drawing.Size(240, 17)
        Me.chkFiltroXMLEnt.TabIndex = 110
        Me.chkFiltroXMLEnt.Text = "XML Entrada (NFE/CTE/NF1/NF3e/NFCom)"
        Me.chkFiltroXMLEnt.UseVisualStyleBackColor = True
        '
        'chkFiltroXMLSai
        '
        Me.chkFiltroXMLSai.AutoSize = True
        Me.chkFiltroXMLSai.Location = New System.Drawing.Point(300, 33)
        Me.chkFiltroXMLSai.Name = "chkFiltroXMLSai"
        Me.chkFiltroXMLSai.Size = New System.Drawing.Size(134, 17)
        Me.chkFiltroXMLSai.TabIndex = 111
        Me.chkFiltroXMLSai.Text = "XML Saida (NFE/CTE)"
        Me.chkFiltroXMLSai.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(708, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 112
        Me.Label4.Text = "Ultimos Minutos:"
        '
        'txtMinutos
        '
        Me.txtMinutos.Location = New System.Drawing.Point(796, 33)
        Me.txtMinutos.Name = "txtMinutos"
        Me.txtMinutos.Size = New System.Drawing.Size(31, 20)
        Me.txtMinutos.TabIndex = 113
        '
        'grpLOG
        '
        Me.grpLOG.Controls.Add(Me.btnFecharLog)
        Me.grpLOG.Controls.Add(Me.txtLOG)
        Me.grpLOG.Location = New System.Drawing.Point(89, 92)
        Me.grpLOG.Name = "grpLOG"
        Me.grpLOG.Size = New System.Drawing.Size(765, 336)
        Me.grpLOG.TabIndex = 114
        Me.grpLOG.TabStop = False
        Me.grpLOG.Text = "DETALHE DO LOG"
        '
        'btnFecharLog
        '
        Me.btnFecharLog.Location = New System.Drawing.Point(368, 297)
        Me.btnFecharLog.Name = "btnFecharLog"
        Me.btnFecharLog.Size = New System.Drawing.Size(75, 23)
        Me.btnFecharLog.TabIndex = 1
        Me.btnFecharLog.Text = "Fechar"
        Me.btnFecharLog.UseVisualStyleBackColor = True
        '
        'txtLOG
        '
        Me.txtLOG.Location = New System.Drawing.Point(12, 19)
        Me.txtLOG.Multiline = True
        Me.txtLOG.Name = "txtLOG"
        Me.txtLOG.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLOG.Size = New System.Drawing.Size(742, 272)
        Me.txtLOG.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(841, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "Período:"
        '
        'txtDe
        '
        Me.txtDe.Location = New System.Drawing.Point(903, 33)
        Me.txtDe.Mask = "00/00/0000"
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(72, 20)
        Me.txtDe.TabIndex = 116
        Me.txtDe.ValidatingType = GetType(Date)
        '
        'txtAte
        '
        Me.txtAte.Location = New System.Drawing.Point(1006, 33)
        Me.txtAte.Mask = "00/00/0000"
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(72, 20)
        Me.txtAte.TabIndex = 117
        Me.txtAte.ValidatingType = GetType(Date)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(975, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 118
        Me.Label6.Text = "Até"
        '
        'pbxStatus
        '
        Me.pbxStatus.Image = My.Resources.Resources.ico_ball_green
        Me.pbxStatus.Location = New System.Drawing.Point(353, 16)
        Me.pbxStatus.Name = "pbxStatus"
        Me.pbxStatus.Size = New System.Drawing.Size(26, 27)
        Me.pbxStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxStatus.TabIndex = 119
        Me.pbxStatus.TabStop = False
        '
        'pbxVerde
        '
        Me.pbxVerde.Image = My.Resources.Resources.ico_ball_green
        Me.pbxVerde.Location = New System.Drawing.Point(34, 39)
        Me.pbxVerde.Name = "pbxVerde"
        Me.pbxVerde.Size = New System.Drawing.Size(16, 14)
        Me.pbxVerde.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxVerde.TabIndex = 121
        Me.pbxVerde.TabStop = False
        '
        'pbxVermelho
        '
        Me.pbxVermelho.Image = My.Resources.Resources.ico_ball_red
        Me.pbxVermelho.Location = New System.Drawing.Point(34, 19)
        Me.pbxVermelho.Name = "pbxVermelho"
        Me.pbxVermelho.Size = New System.Drawing.Size(16, 14)
        Me.pbxVermelho.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxVermelho.TabIndex = 120
        Me.pbxVermelho.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pbxVermelho)
        Me.GroupBox1.Controls.Add(Me.pbxVerde)
        Me.GroupBox1.Location = New System.Drawing.Point(898, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(76, 65)
        Me.GroupBox1.TabIndex = 122
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Invisiveis"
        Me.GroupBox1.Visible = False
        '
        'btnStatusFilaTicketTSPED
        '
        Me.btnStatusFilaTicketTSPED.Location = New System.Drawing.Point(385, 16)
        Me.btnStatusFilaTicketTSPED.Name = "btnStatusFilaTicketTSPED"
        Me.btnStatusFilaTicketTSPED.Size = New System.Drawing.Size(75, 27)
        Me.btnStatusFilaTicketTSPED.TabIndex = 123
        Me.btnStatusFilaTicketTSPED.Text = "Desativar"
        Me.btnStatusFilaTicketTSPED.UseVisualStyleBackColor = True
        Me.btnStatusFilaTicketTSPED.Visible = False
        '
        'chkFiltroSAT
        '
        Me.chkFiltroSAT.AutoSize = True
        Me.chkFiltroSAT.Location = New System.Drawing.Point(443, 33)
        Me.chkFiltroSAT.Name = "chkFiltroSAT"
        Me.chkFiltroSAT.Size = New System.Drawing.Size(47, 17)
        Me.chkFiltroSAT.TabIndex = 124
        Me.chkFiltroSAT.Text = "SAT"
        Me.chkFiltroSAT.UseVisualStyleBackColor = True
        '
        'chkFiltroNFC
        '
        Me.chkFiltroNFC.AutoSize = True
        Me.chkFiltroNFC.Location = New System.Drawing.Point(495, 33)
        Me.chkFiltroNFC.Name = "chkFiltroNFC"
        Me.chkFiltroNFC.Size = New System.Drawing.Size(56, 17)
        Me.chkFiltroNFC.TabIndex = 125
        Me.chkFiltroNFC.Text = "NFC-e"
        Me.chkFiltroNFC.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabDashboard)
        Me.TabControl1.Controls.Add(Me.tabGRID)
        Me.TabControl1.Controls.Add(Me.tabMonitor)
        Me.TabControl1.Location = New System.Drawing.Point(0, 57)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1344, 566)
        Me.TabControl1.TabIndex = 126
        '
        'tabDashboard
        '
        Me.tabDashboard.Controls.Add(Me.Label17)
        Me.tabDashboard.Controls.Add(Me.grpTop10Intervencao)
        Me.tabDashboard.Controls.Add(Me.GroupBox9)
        Me.tabDashboard.Controls.Add(Me.GroupBox8)
        Me.tabDashboard.Controls.Add(Me.GroupBox7)
        Me.tabDashboard.Controls.Add(Me.GroupBox6)
        Me.tabDashboard.Controls.Add(Me.GroupBox5)
        Me.tabDashboard.Controls.Add(Me.GroupBox4)
        Me.tabDashboard.Controls.Add(Me.GroupBox3)
        Me.tabDashboard.Controls.Add(Me.GroupBox2)
        Me.tabDashboard.Location = New System.Drawing.Point(4, 22)
        Me.tabDashboard.Name = "tabDashboard"
        Me.tabDashboard.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDashboard.Size = New System.Drawing.Size(1336, 540)
        Me.tabDashboard.TabIndex = 0
        Me.tabDashboard.Text = "DASHBOARD"
        Me.tabDashboard.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Green
        Me.Label17.Location = New System.Drawing.Point(400, 515)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(484, 17)
        Me.Label17.TabIndex = 120
        Me.Label17.Text = "Duplo Click na Barra, Traz os Respectivos Registros para a GRID"
        '
        'grpTop10Intervencao
        '
        Me.grpTop10Intervencao.Controls.Add(Me.GroupBox11)
        Me.grpTop10Intervencao.Controls.Add(Me.lblQT1)
        Me.grpTop10Intervencao.Controls.Add(Me.lblQT2)
        Me.grpTop10Intervencao.Controls.Add(Me.lblQT3)
        Me.grpTop10Intervencao.Controls.Add(Me.lblQT4)
        Me.grpTop10Intervencao.Controls.Add(Me.lblQT5)
        Me.grpTop10Intervencao.Controls.Add(Me.lblQT6)
        Me.grpTop10Intervencao.Controls.Add(Me.lblQT7)
        Me.grpTop10Intervencao.Controls.Add(Me.lblQT8)
        Me.grpTop10Intervencao.Controls.Add(Me.lblQT9)
        Me.grpTop10Intervencao.Controls.Add(Me.txtQT1)
        Me.grpTop10Intervencao.Controls.Add(Me.txtQT2)
        Me.grpTop10Intervencao.Controls.Add(Me.txtQT3)
        Me.grpTop10Intervencao.Controls.Add(Me.txtQT4)
        Me.grpTop10Intervencao.Controls.Add(Me.barQT1)
        Me.grpTop10Intervencao.Controls.Add(Me.barQT2)
        Me.grpTop10Intervencao.Controls.Add(Me.barQT3)
        Me.grpTop10Intervencao.Controls.Add(Me.barQT4)
        Me.grpTop10Intervencao.Controls.Add(Me.txtQT5)
        Me.grpTop10Intervencao.Controls.Add(Me.barQT5)
        Me.grpTop10Intervencao.Controls.Add(Me.txtQT6)
        Me.grpTop10Intervencao.Controls.Add(Me.txtQT7)
        Me.grpTop10Intervencao.Controls.Add(Me.txtQT8)
        Me.grpTop10Intervencao.Controls.Add(Me.txtQT9)
        Me.grpTop10Intervencao.Controls.Add(Me.barQT6)
        Me.grpTop10Intervencao.Controls.Add(Me.barQT7)
        Me.grpTop10Intervencao.Controls.Add(Me.barQT8)
        Me.grpTop10Intervencao.Controls.Add(Me.barQT9)
        Me.grpTop10Intervencao.Controls.Add(Me.txtQT10)
        Me.grpTop10Intervencao.Controls.Add(Me.lblQT10)
        Me.grpTop10Intervencao.Controls.Add(Me.barQT10)
        Me.grpTop10Intervencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTop10Intervencao.Location = New System.Drawing.Point(18, 101)
        Me.grpTop10Intervencao.Name = "grpTop10Intervencao"
        Me.grpTop10Intervencao.Size = New System.Drawing.Size(687, 242)
        Me.grpTop10Intervencao.TabIndex = 8
        Me.grpTop10Intervencao.TabStop = False
        Me.grpTop10Intervencao.Text = "TOP 10 - CAIXAS DE ENTRADAS COM INTERVENÇÃO"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.lblRevisaoStatusIntervencao)
        Me.GroupBox11.Controls.Add(Me.barRevisaoStatusIntervencao)
        Me.GroupBox11.Controls.Add(Me.btnRevisaoStatusIntervencao)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 157)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(381, 41)
        Me.GroupBox11.TabIndex = 126
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "(invisiveis - para rodar debugando para suporte)"
        Me.GroupBox11.Visible = False
        '
        'lblRevisaoStatusIntervencao
        '
        Me.lblRevisaoStatusIntervencao.AutoSize = True
        Me.lblRevisaoStatusIntervencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRevisaoStatusIntervencao.Location = New System.Drawing.Point(300, 18)
        Me.lblRevisaoStatusIntervencao.Name = "lblRevisaoStatusIntervencao"
        Me.lblRevisaoStatusIntervencao.Size = New System.Drawing.Size(67, 13)
        Me.lblRevisaoStatusIntervencao.TabIndex = 126
        Me.lblRevisaoStatusIntervencao.Text = "Status Atual:"
        '
        'barRevisaoStatusIntervencao
        '
        Me.barRevisaoStatusIntervencao.Location = New System.Drawing.Point(173, 21)
        Me.barRevisaoStatusIntervencao.Name = "barRevisaoStatusIntervencao"
        Me.barRevisaoStatusIntervencao.Size = New System.Drawing.Size(121, 12)
        Me.barRevisaoStatusIntervencao.TabIndex = 125
        '
        'btnRevisaoStatusIntervencao
        '
        Me.btnRevisaoStatusIntervencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRevisaoStatusIntervencao.Location = New System.Drawing.Point(16, 17)
        Me.btnRevisaoStatusIntervencao.Name = "btnRevisaoStatusIntervencao"
        Me.btnRevisaoStatusIntervencao.Size = New System.Drawing.Size(151, 20)
        Me.btnRevisaoStatusIntervencao.TabIndex = 124
        Me.btnRevisaoStatusIntervencao.Text = "Revisar Status Intervenção"
        Me.btnRevisaoStatusIntervencao.UseVisualStyleBackColor = True
        '
        'lblQT1
        '
        Me.lblQT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQT1.Location = New System.Drawing.Point(5, 215)
        Me.lblQT1.Name = "lblQT1"
        Me.lblQT1.Size = New System.Drawing.Size(465, 13)
        Me.lblQT1.TabIndex = 45
        Me.lblQT1.Text = "00000000000000 EMPRESA EXEMPLO S/A"
        Me.lblQT1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblQT2
        '
        Me.lblQT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQT2.Location = New System.Drawing.Point(6, 193)
        Me.lblQT2.Name = "lblQT2"
        Me.lblQT2.Size = New System.Drawing.Size(465, 13)
        Me.lblQT2.TabIndex = 44
        Me.lblQT2.Text = "00000000000000 EMPRESA EXEMPLO S/A"
        Me.lblQT2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblQT3
        '
        Me.lblQT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQT3.Location = New System.Drawing.Point(5, 171)
        Me.lblQT3.Name = "lblQT3"
        Me.lblQT3.Size = New System.Drawing.Size(465, 13)
        Me.lblQT3.TabIndex = 43
        Me.lblQT3.Text = "00000000000000 EMPRESA EXEMPLO S/A"
        Me.lblQT3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblQT4
        '
        Me.lblQT4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQT4.Location = New System.Drawing.Point(5, 151)
        Me.lblQT4.Name = "lblQT4"
        Me.lblQT4.Size = New System.Drawing.Size(465, 13)
        Me.lblQT4.TabIndex = 42
        Me.lblQT4.Text = "00000000000000 EMPRESA EXEMPLO S/A"
        Me.lblQT4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblQT5
        '
        Me.lblQT5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQT5.Location = New System.Drawing.Point(5, 130)
        Me.lblQT5.Name = "lblQT5"
        Me.lblQT5.Size = New System.Drawing.Size(465, 13)
        Me.lblQT5.TabIndex = 41
        Me.lblQT5.Text = "00000000000000 EMPRESA EXEMPLO S/A"
        Me.lblQT5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblQT6
        '
        Me.lblQT6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQT6.Location = New System.Drawing.Point(5, 108)
        Me.lblQT6.Name = "lblQT6"
        Me.lblQT6.Size = New System.Drawing.Size(465, 13)
        Me.lblQT6.TabIndex = 40
        Me.lblQT6.Text = "00000000000000 EMPRESA EXEMPLO S/A"
        Me.lblQT6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblQT7
        '
        Me.lblQT7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQT7.Location = New System.Drawing.Point(5, 87)
        Me.lblQT7.Name = "lblQT7"
        Me.lblQT7.Size = New System.Drawing.Size(465, 13)
        Me.lblQT7.TabIndex = 39
        Me.lblQT7.Text = "00000000000000 EMPRESA EXEMPLO S/A"
        Me.lblQT7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblQT8
        '
        Me.lblQT8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQT8.Location = New System.Drawing.Point(5, 64)
        Me.lblQT8.Name = "lblQT8"
        Me.lblQT8.Size = New System.Drawing.Size(465, 13)
        Me.lblQT8.TabIndex = 38
        Me.lblQT8.Text = "00000000000000 EMPRESA EXEMPLO S/A"
        Me.lblQT8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblQT9
        '
        Me.lblQT9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQT9.Location = New System.Drawing.Point(5, 43)
        Me.lblQT9.Name = "lblQT9"
        Me.lblQT9.Size = New System.Drawing.Size(465, 13)
        Me.lblQT9.TabIndex = 37
        Me.lblQT9.Text = "00000000000000 EMPRESA EXEMPLO S/A"
        Me.lblQT9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtQT1
        '
        Me.txtQT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQT1.Location = New System.Drawing.Point(636, 215)
        Me.txtQT1.Name = "txtQT1"
        Me.txtQT1.Size = New System.Drawing.Size(52, 17)
        Me.txtQT1.TabIndex = 36
        Me.txtQT1.Text = "(999999)"
        '
        'txtQT2
        '
        Me.txtQT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQT2.Location = New System.Drawing.Point(636, 194)
        Me.txtQT2.Name = "txtQT2"
        Me.txtQT2.Size = New System.Drawing.Size(52, 17)
        Me.txtQT2.TabIndex = 35
        Me.txtQT2.Text = "(999999)"
        '
        'txtQT3
        '
        Me.txtQT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQT3.Location = New System.Drawing.Point(636, 171)
        Me.txtQT3.Name = "txtQT3"
        Me.txtQT3.Size = New System.Drawing.Size(52, 17)
        Me.txtQT3.TabIndex = 34
        Me.txtQT3.Text = "(999999)"
        '
        'txtQT4
        '
        Me.txtQT4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQT4.Location = New System.Drawing.Point(636, 151)
        Me.txtQT4.Name = "txtQT4"
        Me.txtQT4.Size = New System.Drawing.Size(52, 17)
        Me.txtQT4.TabIndex = 33
        Me.txtQT4.Text = "(999999)"
        '
        'barQT1
        '
        Me.barQT1.Location = New System.Drawing.Point(476, 215)
        Me.barQT1.Name = "barQT1"
        Me.barQT1.Size = New System.Drawing.Size(158, 17)
        Me.barQT1.TabIndex = 32
        '
        'barQT2
        '
        Me.barQT2.Location = New System.Drawing.Point(476, 194)
        Me.barQT2.Name = "barQT2"
        Me.barQT2.Size = New System.Drawing.Size(158, 17)
        Me.barQT2.TabIndex = 31
        '
        'barQT3
        '
        Me.barQT3.Location = New System.Drawing.Point(476, 172)
        Me.barQT3.Name = "barQT3"
        Me.barQT3.Size = New System.Drawing.Size(158, 17)
        Me.barQT3.TabIndex = 30
        '
        'barQT4
        '
        Me.barQT4.Location = New System.Drawing.Point(476, 151)
        Me.barQT4.Name = "barQT4"
        Me.barQT4.Size = New System.Drawing.Size(158, 17)
        Me.barQT4.TabIndex = 29
        '
        'txtQT5
        '
        Me.txtQT5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQT5.Location = New System.Drawing.Point(636, 130)
        Me.txtQT5.Name = "txtQT5"
        Me.txtQT5.Size = New System.Drawing.Size(52, 17)
        Me.txtQT5.TabIndex = 28
        Me.txtQT5.Text = "(999999)"
        '
        'barQT5
        '
        Me.barQT5.Location = New System.Drawing.Point(476, 130)
        Me.barQT5.Name = "barQT5"
        Me.barQT5.Size = New System.Drawing.Size(158, 17)
        Me.barQT5.TabIndex = 27
        '
        'txtQT6
        '
        Me.txtQT6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQT6.Location = New System.Drawing.Point(636, 108)
        Me.txtQT6.Name = "txtQT6"
        Me.txtQT6.Size = New System.Drawing.Size(52, 17)
        Me.txtQT6.TabIndex = 26
        Me.txtQT6.Text = "(999999)"
        '
        'txtQT7
        '
        Me.txtQT7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQT7.Location = New System.Drawing.Point(636, 87)
        Me.txtQT7.Name = "txtQT7"
        Me.txtQT7.Size = New System.Drawing.Size(52, 17)
        Me.txtQT7.TabIndex = 25
        Me.txtQT7.Text = "(999999)"
        '
        'txtQT8
        '
        Me.txtQT8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQT8.Location = New System.Drawing.Point(636, 64)
        Me.txtQT8.Name = "txtQT8"
        Me.txtQT8.Size = New System.Drawing.Size(52, 17)
        Me.txtQT8.TabIndex = 24
        Me.txtQT8.Text = "(999999)"
        '
        'txtQT9
        '
        Me.txtQT9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQT9.Location = New System.Drawing.Point(636, 44)
        Me.txtQT9.Name = "txtQT9"
        Me.txtQT9.Size = New System.Drawing.Size(52, 17)
        Me.txtQT9.TabIndex = 23
        Me.txtQT9.Text = "(999999)"
        '
        'barQT6
        '
        Me.barQT6.Location = New System.Drawing.Point(476, 108)
        Me.barQT6.Name = "barQT6"
        Me.barQT6.Size = New System.Drawing.Size(158, 17)
        Me.barQT6.TabIndex = 21
        '
        'barQT7
        '
        Me.barQT7.Location = New System.Drawing.Point(476, 87)
        Me.barQT7.Name = "barQT7"
        Me.barQT7.Size = New System.Drawing.Size(158, 17)
        Me.barQT7.TabIndex = 19
        '
        'barQT8
        '
        Me.barQT8.Location = New System.Drawing.Point(476, 65)
        Me.barQT8.Name = "barQT8"
        Me.barQT8.Size = New System.Drawing.Size(158, 17)
        Me.barQT8.TabIndex = 17
        '
        'barQT9
        '
        Me.barQT9.Location = New System.Drawing.Point(476, 44)
        Me.barQT9.Name = "barQT9"
        Me.barQT9.Size = New System.Drawing.Size(158, 17)
        Me.barQT9.TabIndex = 15
        '
        'txtQT10
        '
        Me.txtQT10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQT10.Location = New System.Drawing.Point(636, 23)
        Me.txtQT10.Name = "txtQT10"
        Me.txtQT10.Size = New System.Drawing.Size(52, 17)
        Me.txtQT10.TabIndex = 10
        Me.txtQT10.Text = "(999999)"
        '
        'lblQT10
        '
        Me.lblQT10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQT10.Location = New System.Drawing.Point(6, 23)
        Me.lblQT10.Name = "lblQT10"
        Me.lblQT10.Size = New System.Drawing.Size(465, 14)
        Me.lblQT10.TabIndex = 1
        Me.lblQT10.Text = "00000000000000 EMPRESA EXEMPLO S/AXZ     (99999999999999)"
        Me.lblQT10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'barQT10
        '
        Me.barQT10.Location = New System.Drawing.Point(476, 23)
        Me.barQT10.Name = "barQT10"
        Me.barQT10.Size = New System.Drawing.Size(158, 17)
        Me.barQT10.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.btnStatusFilaTicketTSPED)
        Me.GroupBox9.Controls.Add(Me.pbxStatus)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(18, 11)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(687, 80)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Informações da Caixa de Entrada Selecionada"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(343, 17)
        Me.Label19.TabIndex = 124
        Me.Label19.Text = "Status Processamento da Fila Importação de Tickets:"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtBloqueado65)
        Me.GroupBox8.Controls.Add(Me.txtBloqueado59)
        Me.GroupBox8.Controls.Add(Me.txtBloqueado551)
        Me.GroupBox8.Controls.Add(Me.txtBloqueado550)
        Me.GroupBox8.Controls.Add(Me.Label59)
        Me.GroupBox8.Controls.Add(Me.barBloqueado65)
        Me.GroupBox8.Controls.Add(Me.Label60)
        Me.GroupBox8.Controls.Add(Me.barBloqueado59)
        Me.GroupBox8.Controls.Add(Me.Label61)
        Me.GroupBox8.Controls.Add(Me.barBloqueado551)
        Me.GroupBox8.Controls.Add(Me.Label62)
        Me.GroupBox8.Controls.Add(Me.barBloqueado550)
        Me.GroupBox8.Controls.Add(Me.txtBloqueado2D)
        Me.GroupBox8.Controls.Add(Me.Label64)
        Me.GroupBox8.Controls.Add(Me.barBloqueado2D)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(1055, 364)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(246, 144)
        Me.GroupBox8.TabIndex = 6
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "STATUS: BLOQUEADOS"
        '
        'txtBloqueado65
        '
        Me.txtBloqueado65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloqueado65.Location = New System.Drawing.Point(190, 117)
        Me.txtBloqueado65.Name = "txtBloqueado65"
        Me.txtBloqueado65.Size = New System.Drawing.Size(52, 17)
        Me.txtBloqueado65.TabIndex = 26
        Me.txtBloqueado65.Text = "(999999)"
        '
        'txtBloqueado59
        '
        Me.txtBloqueado59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloqueado59.Location = New System.Drawing.Point(190, 94)
        Me.txtBloqueado59.Name = "txtBloqueado59"
        Me.txtBloqueado59.Size = New System.Drawing.Size(52, 17)
        Me.txtBloqueado59.TabIndex = 25
        Me.txtBloqueado59.Text = "(999999)"
        '
        'txtBloqueado551
        '
        Me.txtBloqueado551.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloqueado551.Location = New System.Drawing.Point(190, 69)
        Me.txtBloqueado551.Name = "txtBloqueado551"
        Me.txtBloqueado551.Size = New System.Drawing.Size(52, 17)
        Me.txtBloqueado551.TabIndex = 24
        Me.txtBloqueado551.Text = "(999999)"
        '
        'txtBloqueado550
        '
        Me.txtBloqueado550.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloqueado550.Location = New System.Drawing.Point(190, 47)
        Me.txtBloqueado550.Name = "txtBloqueado550"
        Me.txtBloqueado550.Size = New System.Drawing.Size(52, 17)
        Me.txtBloqueado550.TabIndex = 23
        Me.txtBloqueado550.Text = "(999999)"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(16, 117)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(40, 13)
        Me.Label59.TabIndex = 22
        Me.Label59.Text = "NFC-e:"
        '
        'barBloqueado65
        '
        Me.barBloqueado65.Location = New System.Drawing.Point(59, 117)
        Me.barBloqueado65.Name = "barBloqueado65"
        Me.barBloqueado65.Size = New System.Drawing.Size(125, 17)
        Me.barBloqueado65.TabIndex = 21
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(25, 94)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(31, 13)
        Me.Label60.TabIndex = 20
        Me.Label60.Text = "SAT:"
        '
        'barBloqueado59
        '
        Me.barBloqueado59.Location = New System.Drawing.Point(59, 94)
        Me.barBloqueado59.Name = "barBloqueado59"
        Me.barBloqueado59.Size = New System.Drawing.Size(125, 17)
        Me.barBloqueado59.TabIndex = 19
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(6, 70)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(50, 13)
        Me.Label61.TabIndex = 18
        Me.Label61.Text = "XML Sai:"
        '
        'barBloqueado551
        '
        Me.barBloqueado551.Location = New System.Drawing.Point(59, 70)
        Me.barBloqueado551.Name = "barBloqueado551"
        Me.barBloqueado551.Size = New System.Drawing.Size(125, 17)
        Me.barBloqueado551.TabIndex = 17
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(6, 47)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(51, 13)
        Me.Label62.TabIndex = 16
        Me.Label62.Text = "XML Ent:"
        '
        'barBloqueado550
        '
        Me.barBloqueado550.Location = New System.Drawing.Point(59, 47)
        Me.barBloqueado550.Name = "barBloqueado550"
        Me.barBloqueado550.Size = New System.Drawing.Size(125, 17)
        Me.barBloqueado550.TabIndex = 15
        '
        'txtBloqueado2D
        '
        Me.txtBloqueado2D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloqueado2D.Location = New System.Drawing.Point(190, 24)
        Me.txtBloqueado2D.Name = "txtBloqueado2D"
        Me.txtBloqueado2D.Size = New System.Drawing.Size(52, 17)
        Me.txtBloqueado2D.TabIndex = 10
        Me.txtBloqueado2D.Text = "(999999)"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(27, 24)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(30, 13)
        Me.Label64.TabIndex = 1
        Me.Label64.Text = "ECF:"
        '
        'barBloqueado2D
        '
        Me.barBloqueado2D.Location = New System.Drawing.Point(59, 24)
        Me.barBloqueado2D.Name = "barBloqueado2D"
        Me.barBloqueado2D.Size = New System.Drawing.Size(125, 17)
        Me.barBloqueado2D.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtErro65)
        Me.GroupBox7.Controls.Add(Me.txtErro59)
        Me.GroupBox7.Controls.Add(Me.txtErro551)
        Me.GroupBox7.Controls.Add(Me.txtErro550)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.barErro65)
        Me.GroupBox7.Controls.Add(Me.Label50)
        Me.GroupBox7.Controls.Add(Me.barErro59)
        Me.GroupBox7.Controls.Add(Me.Label51)
        Me.GroupBox7.Controls.Add(Me.barErro551)
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.GroupBox7.Controls.Add(Me.barErro550)
        Me.GroupBox7.Controls.Add(Me.txtErro2D)
        Me.GroupBox7.Controls.Add(Me.Label54)
        Me.GroupBox7.Controls.Add(Me.barErro2D)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(795, 364)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(246, 144)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "STATUS: ERRO PROCESSAMENTO"
        '
        'txtErro65
        '
        Me.txtErro65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErro65.Location = New System.Drawing.Point(190, 117)
        Me.txtErro65.Name = "txtErro65"
        Me.txtErro65.Size = New System.Drawing.Size(52, 17)
        Me.txtErro65.TabIndex = 26
        Me.txtErro65.Text = "(999999)"
        '
        'txtErro59
        '
        Me.txtErro59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErro59.Location = New System.Drawing.Point(190, 94)
        Me.txtErro59.Name = "txtErro59"
        Me.txtErro59.Size = New System.Drawing.Size(52, 17)
        Me.txtErro59.TabIndex = 25
        Me.txtErro59.Text = "(999999)"
        '
        'txtErro551
        '
        Me.txtErro551.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErro551.Location = New System.Drawing.Point(190, 69)
        Me.txtErro551.Name = "txtErro551"
        Me.txtErro551.Size = New System.Drawing.Size(52, 17)
        Me.txtErro551.TabIndex = 24
        Me.txtErro551.Text = "(999999)"
        '
        'txtErro550
        '
        Me.txtErro550.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErro550.Location = New System.Drawing.Point(190, 47)
        Me.txtErro550.Name = "txtErro550"
        Me.txtErro550.Size = New System.Drawing.Size(52, 17)
        Me.txtErro550.TabIndex = 23
        Me.txtErro550.Text = "(999999)"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(16, 117)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(40, 13)
        Me.Label49.TabIndex = 22
        Me.Label49.Text = "NFC-e:"
        '
        'barErro65
        '
        Me.barErro65.Location = New System.Drawing.Point(59, 117)
        Me.barErro65.Name = "barErro65"
        Me.barErro65.Size = New System.Drawing.Size(125, 17)
        Me.barErro65.TabIndex = 21
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(25, 94)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(31, 13)
        Me.Label50.TabIndex = 20
        Me.Label50.Text = "SAT:"
        '
        'barErro59
        '
        Me.barErro59.Location = New System.Drawing.Point(59, 94)
        Me.barErro59.Name = "barErro59"
        Me.barErro59.Size = New System.Drawing.Size(125, 17)
        Me.barErro59.TabIndex = 19
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(6, 70)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(50, 13)
        Me.Label51.TabIndex = 18
        Me.Label51.Text = "XML Sai:"
        '
        'barErro551
        '
        Me.barErro551.Location = New System.Drawing.Point(59, 70)
        Me.barErro551.Name = "barErro551"
        Me.barErro551.Size = New System.Drawing.Size(125, 17)
        Me.barErro551.TabIndex = 17
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(6, 47)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(51, 13)
        Me.Label52.TabIndex = 16
        Me.Label52.Text = "XML Ent:"
        '
        'barErro550
        '
        Me.barErro550.Location = New System.Drawing.Point(59, 47)
        Me.barErro550.Name = "barErro550"
        Me.barErro550.Size = New System.Drawing.Size(125, 17)
        Me.barErro550.TabIndex = 15
        '
        'txtErro2D
        '
        Me.txtErro2D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErro2D.Location = New System.Drawing.Point(190, 24)
        Me.txtErro2D.Name = "txtErro2D"
        Me.txtErro2D.Size = New System.Drawing.Size(52, 17)
        Me.txtErro2D.TabIndex = 10
        Me.txtErro2D.Text = "(999999)"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(27, 24)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(30, 13)
        Me.Label54.TabIndex = 1
        Me.Label54.Text = "ECF:"
        '
        'barErro2D
        '
        Me.barErro2D.Location = New System.Drawing.Point(59, 24)
        Me.barErro2D.Name = "barErro2D"
        Me.barErro2D.Size = New System.Drawing.Size(125, 17)
        Me.barErro2D.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtIntervencao65)
        Me.GroupBox6.Controls.Add(Me.txtIntervencao59)
        Me.GroupBox6.Controls.Add(Me.txtIntervencao551)
        Me.GroupBox6.Controls.Add(Me.txtIntervencao550)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.barIntervencao65)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.barIntervencao59)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox6.Controls.Add(Me.barIntervencao551)
        Me.GroupBox6.Controls.Add(Me.Label42)
        Me.GroupBox6.Controls.Add(Me.barIntervencao550)
        Me.GroupBox6.Controls.Add(Me.txtIntervencao2D)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.barIntervencao2D)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(537, 364)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(246, 144)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "STATUS: INTERVENÇÃO"
        '
        'txtIntervencao65
        '
        Me.txtIntervencao65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntervencao65.Location = New System.Drawing.Point(190, 117)
        Me.txtIntervencao65.Name = "txtIntervencao65"
        Me.txtIntervencao65.Size = New System.Drawing.Size(52, 17)
        Me.txtIntervencao65.TabIndex = 26
        Me.txtIntervencao65.Text = "(999999)"
        '
        'txtIntervencao59
        '
        Me.txtIntervencao59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntervencao59.Location = New System.Drawing.Point(190, 94)
        Me.txtIntervencao59.Name = "txtIntervencao59"
        Me.txtIntervencao59.Size = New System.Drawing.Size(52, 17)
        Me.txtIntervencao59.TabIndex = 25
        Me.txtIntervencao59.Text = "(999999)"
        '
        'txtIntervencao551
        '
        Me.txtIntervencao551.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntervencao551.Location = New System.Drawing.Point(190, 69)
        Me.txtIntervencao551.Name = "txtIntervencao551"
        Me.txtIntervencao551.Size = New System.Drawing.Size(52, 17)
        Me.txtIntervencao551.TabIndex = 24
        Me.txtIntervencao551.Text = "(999999)"
        '
        'txtIntervencao550
        '
        Me.txtIntervencao550.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntervencao550.Location = New System.Drawing.Point(190, 47)
        Me.txtIntervencao550.Name = "txtIntervencao550"
        Me.txtIntervencao550.Size = New System.Drawing.Size(52, 17)
        Me.txtIntervencao550.TabIndex = 23
        Me.txtIntervencao550.Text = "(999999)"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(16, 117)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(40, 13)
        Me.Label39.TabIndex = 22
        Me.Label39.Text = "NFC-e:"
        '
        'barIntervencao65
        '
        Me.barIntervencao65.Location = New System.Drawing.Point(59, 117)
        Me.barIntervencao65.Name = "barIntervencao65"
        Me.barIntervencao65.Size = New System.Drawing.Size(125, 17)
        Me.barIntervencao65.TabIndex = 21
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(25, 94)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(31, 13)
        Me.Label40.TabIndex = 20
        Me.Label40.Text = "SAT:"
        '
        'barIntervencao59
        '
        Me.barIntervencao59.Location = New System.Drawing.Point(59, 94)
        Me.barIntervencao59.Name = "barIntervencao59"
        Me.barIntervencao59.Size = New System.Drawing.Size(125, 17)
        Me.barIntervencao59.TabIndex = 19
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(6, 70)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(50, 13)
        Me.Label41.TabIndex = 18
        Me.Label41.Text = "XML Sai:"
        '
        'barIntervencao551
        '
        Me.barIntervencao551.Location = New System.Drawing.Point(59, 70)
        Me.barIntervencao551.Name = "barIntervencao551"
        Me.barIntervencao551.Size = New System.Drawing.Size(125, 17)
        Me.barIntervencao551.TabIndex = 17
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(6, 47)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(51, 13)
        Me.Label42.TabIndex = 16
        Me.Label42.Text = "XML Ent:"
        '
        'barIntervencao550
        '
        Me.barIntervencao550.Location = New System.Drawing.Point(59, 47)
        Me.barIntervencao550.Name = "barIntervencao550"
        Me.barIntervencao550.Size = New System.Drawing.Size(125, 17)
        Me.barIntervencao550.TabIndex = 15
        '
        'txtIntervencao2D
        '
        Me.txtIntervencao2D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntervencao2D.Location = New System.Drawing.Point(190, 24)
        Me.txtIntervencao2D.Name = "txtIntervencao2D"
        Me.txtIntervencao2D.Size = New System.Drawing.Size(52, 17)
        Me.txtIntervencao2D.TabIndex = 10
        Me.txtIntervencao2D.Text = "(999999)"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(27, 24)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(30, 13)
        Me.Label44.TabIndex = 1
        Me.Label44.Text = "ECF:"
        '
        'barIntervencao2D
        '
        Me.barIntervencao2D.Location = New System.Drawing.Point(59, 24)
        Me.barIntervencao2D.Name = "barIntervencao2D"
        Me.barIntervencao2D.Size = New System.Drawing.Size(125, 17)
        Me.barIntervencao2D.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtAndamento65)
        Me.GroupBox5.Controls.Add(Me.txtAndamento59)
        Me.GroupBox5.Controls.Add(Me.txtAndamento551)
        Me.GroupBox5.Controls.Add(Me.txtAndamento550)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.barAndamento65)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.barAndamento59)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.barAndamento551)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.barAndamento550)
        Me.GroupBox5.Controls.Add(Me.txtAndamento2D)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.barAndamento2D)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(277, 364)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(246, 144)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "STATUS: EM ANDAMENTO"
        '
        'txtAndamento65
        '
        Me.txtAndamento65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAndamento65.Location = New System.Drawing.Point(190, 117)
        Me.txtAndamento65.Name = "txtAndamento65"
        Me.txtAndamento65.Size = New System.Drawing.Size(52, 17)
        Me.txtAndamento65.TabIndex = 26
        Me.txtAndamento65.Text = "(999999)"
        '
        'txtAndamento59
        '
        Me.txtAndamento59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAndamento59.Location = New System.Drawing.Point(190, 94)
        Me.txtAndamento59.Name = "txtAndamento59"
        Me.txtAndamento59.Size = New System.Drawing.Size(52, 17)
        Me.txtAndamento59.TabIndex = 25
        Me.txtAndamento59.Text = "(999999)"
        '
        'txtAndamento551
        '
        Me.txtAndamento551.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAndamento551.Location = New System.Drawing.Point(190, 69)
        Me.txtAndamento551.Name = "txtAndamento551"
        Me.txtAndamento551.Size = New System.Drawing.Size(52, 17)
        Me.txtAndamento551.TabIndex = 24
        Me.txtAndamento551.Text = "(999999)"
        '
        'txtAndamento550
        '
        Me.txtAndamento550.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAndamento550.Location = New System.Drawing.Point(190, 47)
        Me.txtAndamento550.Name = "txtAndamento550"
        Me.txtAndamento550.Size = New System.Drawing.Size(52, 17)
        Me.txtAndamento550.TabIndex = 23
        Me.txtAndamento550.Text = "(999999)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(16, 117)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 13)
        Me.Label29.TabIndex = 22
        Me.Label29.Text = "NFC-e:"
        '
        'barAndamento65
        '
        Me.barAndamento65.Location = New System.Drawing.Point(59, 117)
        Me.barAndamento65.Name = "barAndamento65"
        Me.barAndamento65.Size = New System.Drawing.Size(125, 17)
        Me.barAndamento65.TabIndex = 21
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(25, 94)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(31, 13)
        Me.Label30.TabIndex = 20
        Me.Label30.Text = "SAT:"
        '
        'barAndamento59
        '
        Me.barAndamento59.Location = New System.Drawing.Point(59, 94)
        Me.barAndamento59.Name = "barAndamento59"
        Me.barAndamento59.Size = New System.Drawing.Size(125, 17)
        Me.barAndamento59.TabIndex = 19
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(6, 70)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(50, 13)
        Me.Label31.TabIndex = 18
        Me.Label31.Text = "XML Sai:"
        '
        'barAndamento551
        '
        Me.barAndamento551.Location = New System.Drawing.Point(59, 70)
        Me.barAndamento551.Name = "barAndamento551"
        Me.barAndamento551.Size = New System.Drawing.Size(125, 17)
        Me.barAndamento551.TabIndex = 17
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(6, 47)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(51, 13)
        Me.Label32.TabIndex = 16
        Me.Label32.Text = "XML Ent:"
        '
        'barAndamento550
        '
        Me.barAndamento550.Location = New System.Drawing.Point(59, 47)
        Me.barAndamento550.Name = "barAndamento550"
        Me.barAndamento550.Size = New System.Drawing.Size(125, 17)
        Me.barAndamento550.TabIndex = 15
        '
        'txtAndamento2D
        '
        Me.txtAndamento2D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAndamento2D.Location = New System.Drawing.Point(190, 24)
        Me.txtAndamento2D.Name = "txtAndamento2D"
        Me.txtAndamento2D.Size = New System.Drawing.Size(52, 17)
        Me.txtAndamento2D.TabIndex = 10
        Me.txtAndamento2D.Text = "(999999)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(27, 24)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(30, 13)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "ECF:"
        '
        'barAndamento2D
        '
        Me.barAndamento2D.Location = New System.Drawing.Point(59, 24)
        Me.barAndamento2D.Name = "barAndamento2D"
        Me.barAndamento2D.Size = New System.Drawing.Size(125, 17)
        Me.barAndamento2D.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtPendente65)
        Me.GroupBox4.Controls.Add(Me.txtPendente59)
        Me.GroupBox4.Controls.Add(Me.txtPendente551)
        Me.GroupBox4.Controls.Add(Me.txtPendente550)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.barPendente65)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.barPendente59)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.barPendente551)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.barPendente550)
        Me.GroupBox4.Controls.Add(Me.txtPendente2D)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.barPendente2D)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(18, 364)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(246, 144)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "STATUS: PENDENTE"
        '
        'txtPendente65
        '
        Me.txtPendente65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPendente65.Location = New System.Drawing.Point(190, 117)
        Me.txtPendente65.Name = "txtPendente65"
        Me.txtPendente65.Size = New System.Drawing.Size(52, 17)
        Me.txtPendente65.TabIndex = 26
        Me.txtPendente65.Text = "(999999)"
        '
        'txtPendente59
        '
        Me.txtPendente59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPendente59.Location = New System.Drawing.Point(190, 94)
        Me.txtPendente59.Name = "txtPendente59"
        Me.txtPendente59.Size = New System.Drawing.Size(52, 17)
        Me.txtPendente59.TabIndex = 25
        Me.txtPendente59.Text = "(999999)"
        '
        'txtPendente551
        '
        Me.txtPendente551.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPendente551.Location = New System.Drawing.Point(190, 69)
        Me.txtPendente551.Name = "txtPendente551"
        Me.txtPendente551.Size = New System.Drawing.Size(52, 17)
        Me.txtPendente551.TabIndex = 24
        Me.txtPendente551.Text = "(999999)"
        '
        'txtPendente550
        '
        Me.txtPendente550.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPendente550.Location = New System.Drawing.Point(190, 47)
        Me.txtPendente550.Name = "txtPendente550"
        Me.txtPendente550.Size = New System.Drawing.Size(52, 17)
        Me.txtPendente550.TabIndex = 23
        Me.txtPendente550.Text = "(999999)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 117)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 13)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "NFC-e:"
        '
        'barPendente65
        '
        Me.barPendente65.Location = New System.Drawing.Point(59, 117)
        Me.barPendente65.Name = "barPendente65"
        Me.barPendente65.Size = New System.Drawing.Size(125, 17)
        Me.barPendente65.TabIndex = 21
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(25, 94)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "SAT:"
        '
        'barPendente59
        '
        Me.barPendente59.Location = New System.Drawing.Point(59, 94)
        Me.barPendente59.Name = "barPendente59"
        Me.barPendente59.Size = New System.Drawing.Size(125, 17)
        Me.barPendente59.TabIndex = 19
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 70)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 13)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "XML Sai:"
        '
        'barPendente551
        '
        Me.barPendente551.Location = New System.Drawing.Point(59, 70)
        Me.barPendente551.Name = "barPendente551"
        Me.barPendente551.Size = New System.Drawing.Size(125, 17)
        Me.barPendente551.TabIndex = 17
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 47)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(51, 13)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "XML Ent:"
        '
        'barPendente550
        '
        Me.barPendente550.Location = New System.Drawing.Point(59, 47)
        Me.barPendente550.Name = "barPendente550"
        Me.barPendente550.Size = New System.Drawing.Size(125, 17)
        Me.barPendente550.TabIndex = 15
        '
        'txtPendente2D
        '
        Me.txtPendente2D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPendente2D.Location = New System.Drawing.Point(190, 24)
        Me.txtPendente2D.Name = "txtPendente2D"
        Me.txtPendente2D.Size = New System.Drawing.Size(52, 17)
        Me.txtPendente2D.TabIndex = 10
        Me.txtPendente2D.Text = "(999999)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(27, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(30, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "ECF:"
        '
        'barPendente2D
        '
        Me.barPendente2D.Location = New System.Drawing.Point(59, 24)
        Me.barPendente2D.Name = "barPendente2D"
        Me.barPendente2D.Size = New System.Drawing.Size(125, 17)
        Me.barPendente2D.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblProximaExecucao)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.lblMsgStatus)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtMinutosAutoRefreshDashTicketTSPED)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.btnRefreshDashboard)
        Me.GroupBox3.Controls.Add(Me.chkHabilitarAutoRefreshDashTicketTSPED)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(730, 258)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(571, 87)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Refresh do Dashboard"
        '
        'lblProximaExecucao
        '
        Me.lblProximaExecucao.AutoSize = True
        Me.lblProximaExecucao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProximaExecucao.ForeColor = System.Drawing.Color.Red
        Me.lblProximaExecucao.Location = New System.Drawing.Point(497, 57)
        Me.lblProximaExecucao.Name = "lblProximaExecucao"
        Me.lblProximaExecucao.Size = New System.Drawing.Size(57, 13)
        Me.lblProximaExecucao.TabIndex = 121
        Me.lblProximaExecucao.Text = "99:99:99"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(400, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 13)
        Me.Label14.TabIndex = 120
        Me.Label14.Text = "Proxima Execução:"
        '
        'lblMsgStatus
        '
        Me.lblMsgStatus.AutoSize = True
        Me.lblMsgStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblMsgStatus.Location = New System.Drawing.Point(104, 57)
        Me.lblMsgStatus.Name = "lblMsgStatus"
        Me.lblMsgStatus.Size = New System.Drawing.Size(92, 13)
        Me.lblMsgStatus.TabIndex = 119
        Me.lblMsgStatus.Text = "Refesh Manual"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(31, 57)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 13)
        Me.Label13.TabIndex = 118
        Me.Label13.Text = "Status Atual:"
        '
        'txtMinutosAutoRefreshDashTicketTSPED
        '
        Me.txtMinutosAutoRefreshDashTicketTSPED.Location = New System.Drawing.Point(209, 26)
        Me.txtMinutosAutoRefreshDashTicketTSPED.Mask = "0"
        Me.txtMinutosAutoRefreshDashTicketTSPED.Name = "txtMinutosAutoRefreshDashTicketTSPED"
        Me.txtMinutosAutoRefreshDashTicketTSPED.Size = New System.Drawing.Size(21, 20)
        Me.txtMinutosAutoRefreshDashTicketTSPED.TabIndex = 117
        Me.txtMinutosAutoRefreshDashTicketTSPED.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMinutosAutoRefreshDashTicketTSPED.ValidatingType = GetType(Date)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(234, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(167, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "minutos.  ( mín. de 2 e máx. de 9 )"
        '
        'btnRefreshDashboard
        '
        Me.btnRefreshDashboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshDashboard.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefreshDashboard.Location = New System.Drawing.Point(408, 22)
        Me.btnRefreshDashboard.Name = "btnRefreshDashboard"
        Me.btnRefreshDashboard.Size = New System.Drawing.Size(147, 26)
        Me.btnRefreshDashboard.TabIndex = 0
        Me.btnRefreshDashboard.Text = "Refresh Agora"
        Me.btnRefreshDashboard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefreshDashboard.UseVisualStyleBackColor = True
        '
        'chkHabilitarAutoRefreshDashTicketTSPED
        '
        Me.chkHabilitarAutoRefreshDashTicketTSPED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHabilitarAutoRefreshDashTicketTSPED.Location = New System.Drawing.Point(14, 27)
        Me.chkHabilitarAutoRefreshDashTicketTSPED.Name = "chkHabilitarAutoRefreshDashTicketTSPED"
        Me.chkHabilitarAutoRefreshDashTicketTSPED.Size = New System.Drawing.Size(196, 17)
        Me.chkHabilitarAutoRefreshDashTicketTSPED.TabIndex = 1
        Me.chkHabilitarAutoRefreshDashTicketTSPED.Text = "Habilitar Refresh Automático a cada"
        Me.chkHabilitarAutoRefreshDashTicketTSPED.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblQtdeAntes)
        Me.GroupBox2.Controls.Add(Me.txtCancelamento)
        Me.GroupBox2.Controls.Add(Me.barCancelamento)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.txtBloqueado)
        Me.GroupBox2.Controls.Add(Me.txtErro)
        Me.GroupBox2.Controls.Add(Me.txtIntervencao)
        Me.GroupBox2.Controls.Add(Me.txtAndamento)
        Me.GroupBox2.Controls.Add(Me.txtPendente)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.barBloqueado)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.barErro)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.barIntervencao)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.barAndamento)
        Me.GroupBox2.Controls.Add(Me.lblPendente)
        Me.GroupBox2.Controls.Add(Me.barPendente)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(730, 11)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(571, 233)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "STATUS GERAL TICKETS"
        '
        'lblQtdeAntes
        '
        Me.lblQtdeAntes.AutoSize = True
        Me.lblQtdeAntes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtdeAntes.ForeColor = System.Drawing.Color.Blue
        Me.lblQtdeAntes.Location = New System.Drawing.Point(6, 205)
        Me.lblQtdeAntes.Name = "lblQtdeAntes"
        Me.lblQtdeAntes.Size = New System.Drawing.Size(556, 13)
        Me.lblQtdeAntes.TabIndex = 120
        Me.lblQtdeAntes.Text = "(*) Existem [999999] Tickets à serem processados antes do 1o. Ticket deste(s) cen" & _
            "tralizador(res)"
        '
        'txtCancelamento
        '
        Me.txtCancelamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCancelamento.ForeColor = System.Drawing.Color.Red
        Me.txtCancelamento.Location = New System.Drawing.Point(478, 172)
        Me.txtCancelamento.Name = "txtCancelamento"
        Me.txtCancelamento.Size = New System.Drawing.Size(73, 17)
        Me.txtCancelamento.TabIndex = 17
        Me.txtCancelamento.Text = "(999999)"
        '
        'barCancelamento
        '
        Me.barCancelamento.BackColor = System.Drawing.SystemColors.Control
        Me.barCancelamento.Location = New System.Drawing.Point(225, 172)
        Me.barCancelamento.Name = "barCancelamento"
        Me.barCancelamento.Size = New System.Drawing.Size(247, 23)
        Me.barCancelamento.TabIndex = 16
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(11, 172)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(211, 17)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "Canceladas/Não Realizadas"
        '
        'txtBloqueado
        '
        Me.txtBloqueado.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloqueado.Location = New System.Drawing.Point(478, 142)
        Me.txtBloqueado.Name = "txtBloqueado"
        Me.txtBloqueado.Size = New System.Drawing.Size(73, 17)
        Me.txtBloqueado.TabIndex = 14
        Me.txtBloqueado.Text = "(999999)"
        '
        'txtErro
        '
        Me.txtErro.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErro.Location = New System.Drawing.Point(478, 113)
        Me.txtErro.Name = "txtErro"
        Me.txtErro.Size = New System.Drawing.Size(73, 17)
        Me.txtErro.TabIndex = 13
        Me.txtErro.Text = "(999999)"
        '
        'txtIntervencao
        '
        Me.txtIntervencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntervencao.Location = New System.Drawing.Point(478, 84)
        Me.txtIntervencao.Name = "txtIntervencao"
        Me.txtIntervencao.Size = New System.Drawing.Size(73, 17)
        Me.txtIntervencao.TabIndex = 12
        Me.txtIntervencao.Text = "(999999)"
        '
        'txtAndamento
        '
        Me.txtAndamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAndamento.Location = New System.Drawing.Point(478, 54)
        Me.txtAndamento.Name = "txtAndamento"
        Me.txtAndamento.Size = New System.Drawing.Size(73, 17)
        Me.txtAndamento.TabIndex = 11
        Me.txtAndamento.Text = "(999999)"
        '
        'txtPendente
        '
        Me.txtPendente.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPendente.Location = New System.Drawing.Point(478, 24)
        Me.txtPendente.Name = "txtPendente"
        Me.txtPendente.Size = New System.Drawing.Size(73, 17)
        Me.txtPendente.TabIndex = 10
        Me.txtPendente.Text = "(999999)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(124, 142)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(98, 17)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Bloqueados:"
        '
        'barBloqueado
        '
        Me.barBloqueado.Location = New System.Drawing.Point(225, 143)
        Me.barBloqueado.Name = "barBloqueado"
        Me.barBloqueado.Size = New System.Drawing.Size(247, 23)
        Me.barBloqueado.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(62, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 17)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Erro Processamento:"
        '
        'barErro
        '
        Me.barErro.Location = New System.Drawing.Point(225, 112)
        Me.barErro.Name = "barErro"
        Me.barErro.Size = New System.Drawing.Size(247, 23)
        Me.barErro.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(124, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 17)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Intervenção:"
        '
        'barIntervencao
        '
        Me.barIntervencao.Location = New System.Drawing.Point(225, 81)
        Me.barIntervencao.Name = "barIntervencao"
        Me.barIntervencao.Size = New System.Drawing.Size(247, 23)
        Me.barIntervencao.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(101, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 17)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Em Andamento:"
        '
        'barAndamento
        '
        Me.barAndamento.Location = New System.Drawing.Point(225, 53)
        Me.barAndamento.Name = "barAndamento"
        Me.barAndamento.Size = New System.Drawing.Size(247, 23)
        Me.barAndamento.TabIndex = 2
        '
        'lblPendente
        '
        Me.lblPendente.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPendente.Location = New System.Drawing.Point(103, 24)
        Me.lblPendente.Name = "lblPendente"
        Me.lblPendente.Size = New System.Drawing.Size(119, 17)
        Me.lblPendente.TabIndex = 1
        Me.lblPendente.Text = "(*) Pendente:"
        Me.lblPendente.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'barPendente
        '
        Me.barPendente.Location = New System.Drawing.Point(225, 20)
        Me.barPendente.Name = "barPendente"
        Me.barPendente.Size = New System.Drawing.Size(247, 23)
        Me.barPendente.TabIndex = 0
        '
        'tabGRID
        '
        Me.tabGRID.Controls.Add(Me.DataGridView1)
        Me.tabGRID.Controls.Add(Me.Panel1)
        Me.tabGRID.Controls.Add(Me.GroupBox1)
        Me.tabGRID.Controls.Add(Me.grpLOG)
        Me.tabGRID.Location = New System.Drawing.Point(4, 22)
        Me.tabGRID.Name = "tabGRID"
        Me.tabGRID.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGRID.Size = New System.Drawing.Size(1336, 540)
        Me.tabGRID.TabIndex = 1
        Me.tabGRID.Text = "GRID"
        Me.tabGRID.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtFiltroNroFabricacao)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.txtFiltroNumero)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1330, 27)
        Me.Panel1.TabIndex = 123
        '
        'txtFiltroNroFabricacao
        '
        Me.txtFiltroNroFabricacao.Location = New System.Drawing.Point(864, 2)
        Me.txtFiltroNroFabricacao.MaxLength = 20
        Me.txtFiltroNroFabricacao.Name = "txtFiltroNroFabricacao"
        Me.txtFiltroNroFabricacao.Size = New System.Drawing.Size(152, 20)
        Me.txtFiltroNroFabricacao.TabIndex = 116
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(721, 5)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(137, 13)
        Me.Label25.TabIndex = 115
        Me.Label25.Text = "Filtrar Nro. Fabricação ECF:"
        '
        'txtFiltroNumero
        '
        Me.txtFiltroNumero.Location = New System.Drawing.Point(263, 2)
        Me.txtFiltroNumero.Name = "txtFiltroNumero"
        Me.txtFiltroNumero.Size = New System.Drawing.Size(428, 20)
        Me.txtFiltroNumero.TabIndex = 114
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(64, 5)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(193, 13)
        Me.Label23.TabIndex = 108
        Me.Label23.Text = "Filtrar Nro DOC (separados por vírgula):"
        '
        'tabMonitor
        '
        Me.tabMonitor.Controls.Add(Me.chkCongelar)
        Me.tabMonitor.Controls.Add(Me.grpMonVermelho)
        Me.tabMonitor.Controls.Add(Me.grpMonVerde)
        Me.tabMonitor.Controls.Add(Me.grpMonAzul)
        Me.tabMonitor.Controls.Add(Me.grpMonAmarelo)
        Me.tabMonitor.Location = New System.Drawing.Point(4, 22)
        Me.tabMonitor.Name = "tabMonitor"
        Me.tabMonitor.Size = New System.Drawing.Size(1336, 540)
        Me.tabMonitor.TabIndex = 2
        Me.tabMonitor.Text = "Monitor Robos"
        Me.tabMonitor.UseVisualStyleBackColor = True
        '
        'chkCongelar
        '
        Me.chkCongelar.AutoSize = True
        Me.chkCongelar.Checked = True
        Me.chkCongelar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCongelar.Location = New System.Drawing.Point(1084, 514)
        Me.chkCongelar.Name = "chkCongelar"
        Me.chkCongelar.Size = New System.Drawing.Size(205, 17)
        Me.chkCongelar.TabIndex = 134
        Me.chkCongelar.Text = "Congelar o Auto-Refresh de 5 minutos"
        Me.chkCongelar.UseVisualStyleBackColor = True
        '
        'grpMonVermelho
        '
        Me.grpMonVermelho.Controls.Add(Me.ChartVermelho)
        Me.grpMonVermelho.Controls.Add(Me.pctMonVermelho)
        Me.grpMonVermelho.Controls.Add(Me.DataGridViewVermelho)
        Me.grpMonVermelho.Controls.Add(Me.txtMonVermelho1Ativa)
        Me.grpMonVermelho.Controls.Add(Me.Label67)
        Me.grpMonVermelho.Controls.Add(Me.Label68)
        Me.grpMonVermelho.Controls.Add(Me.txtMonVermelho2)
        Me.grpMonVermelho.Controls.Add(Me.txtMonVermelho1Parada)
        Me.grpMonVermelho.Controls.Add(Me.Label71)
        Me.grpMonVermelho.Location = New System.Drawing.Point(7, 378)
        Me.grpMonVermelho.Name = "grpMonVermelho"
        Me.grpMonVermelho.Size = New System.Drawing.Size(1320, 128)
        Me.grpMonVermelho.TabIndex = 133
        Me.grpMonVermelho.TabStop = False
        '
        'ChartVermelho
        '
        ChartArea4.Name = "ChartArea1"
        Me.ChartVermelho.ChartAreas.Add(ChartArea4)
        Legend4.Name = "Legend1"
        Me.ChartVermelho.Legends.Add(Legend4)
        Me.ChartVermelho.Location = New System.Drawing.Point(1055, 10)
        Me.ChartVermelho.Name = "ChartVermelho"
        Series4.ChartArea = "ChartArea1"
        Series4.Legend = "Legend1"
        Series4.Name = "Series1"
        Series4.YValuesPerPoint = 4
        Me.ChartVermelho.Series.Add(Series4)
        Me.ChartVermelho.Size = New System.Drawing.Size(257, 112)
        Me.ChartVermelho.TabIndex = 154
        Me.ChartVermelho.Text = "Chart3"
        '
        'pctMonVermelho
        '
        Me.pctMonVermelho.Image = My.Resources.Resources.ico_ball_red
        Me.pctMonVermelho.Location = New System.Drawing.Point(10, 15)
        Me.pctMonVermelho.Name = "pctMonVermelho"
        Me.pctMonVermelho.Size = New System.Drawing.Size(32, 39)
        Me.pctMonVermelho.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctMonVermelho.TabIndex = 120
        Me.pctMonVermelho.TabStop = False
        '
        'DataGridViewVermelho
        '
        Me.DataGridViewVermelho.AllowUserToAddRows = False
        Me.DataGridViewVermelho.AllowUserToDeleteRows = False
        Me.DataGridViewVermelho.AllowUserToOrderColumns = True
        Me.DataGridViewVermelho.AllowUserToResizeColumns = False
        Me.DataGridViewVermelho.AllowUserToResizeRows = False
        Me.DataGridViewVermelho.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewVermelho.Location = New System.Drawing.Point(263, 10)
        Me.DataGridViewVermelho.Name = "DataGridViewVermelho"
        Me.DataGridViewVermelho.Size = New System.Drawing.Size(786, 110)
        Me.DataGridViewVermelho.TabIndex = 127
        '
        'txtMonVermelho1Ativa
        '
        Me.txtMonVermelho1Ativa.AutoSize = True
        Me.txtMonVermelho1Ativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonVermelho1Ativa.Location = New System.Drawing.Point(195, 61)
        Me.txtMonVermelho1Ativa.Name = "txtMonVermelho1Ativa"
        Me.txtMonVermelho1Ativa.Size = New System.Drawing.Size(62, 17)
        Me.txtMonVermelho1Ativa.TabIndex = 126
        Me.txtMonVermelho1Ativa.Text = "999999"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(85, 28)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(108, 17)
        Me.Label67.TabIndex = 121
        Me.Label67.Text = "Em Andamento:"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(42, 61)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(151, 17)
        Me.Label68.TabIndex = 125
        Me.Label68.Text = "Pendentes (Fila Ativa):"
        '
        'txtMonVermelho2
        '
        Me.txtMonVermelho2.AutoSize = True
        Me.txtMonVermelho2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonVermelho2.Location = New System.Drawing.Point(195, 29)
        Me.txtMonVermelho2.Name = "txtMonVermelho2"
        Me.txtMonVermelho2.Size = New System.Drawing.Size(62, 17)
        Me.txtMonVermelho2.TabIndex = 122
        Me.txtMonVermelho2.Text = "999999"
        '
        'txtMonVermelho1Parada
        '
        Me.txtMonVermelho1Parada.AutoSize = True
        Me.txtMonVermelho1Parada.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonVermelho1Parada.Location = New System.Drawing.Point(195, 99)
        Me.txtMonVermelho1Parada.Name = "txtMonVermelho1Parada"
        Me.txtMonVermelho1Parada.Size = New System.Drawing.Size(62, 17)
        Me.txtMonVermelho1Parada.TabIndex = 124
        Me.txtMonVermelho1Parada.Text = "999999"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(27, 99)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(166, 17)
        Me.Label71.TabIndex = 123
        Me.Label71.Text = "Pendentes (Fila Parada):"
        '
        'grpMonVerde
        '
        Me.grpMonVerde.Controls.Add(Me.ChartVerde)
        Me.grpMonVerde.Controls.Add(Me.pctMonVerde)
        Me.grpMonVerde.Controls.Add(Me.DataGridViewVerde)
        Me.grpMonVerde.Controls.Add(Me.txtMonVerde1Ativa)
        Me.grpMonVerde.Controls.Add(Me.Label56)
        Me.grpMonVerde.Controls.Add(Me.Label57)
        Me.grpMonVerde.Controls.Add(Me.txtMonVerde2)
        Me.grpMonVerde.Controls.Add(Me.txtMonVerde1Parada)
        Me.grpMonVerde.Controls.Add(Me.Label65)
        Me.grpMonVerde.Location = New System.Drawing.Point(7, 251)
        Me.grpMonVerde.Name = "grpMonVerde"
        Me.grpMonVerde.Size = New System.Drawing.Size(1320, 128)
        Me.grpMonVerde.TabIndex = 132
        Me.grpMonVerde.TabStop = False
        '
        'ChartVerde
        '
        ChartArea5.Name = "ChartArea1"
        Me.ChartVerde.ChartAreas.Add(ChartArea5)
        Legend5.Name = "Legend1"
        Me.ChartVerde.Legends.Add(Legend5)
        Me.ChartVerde.Location = New System.Drawing.Point(1055, 0)
        Me.ChartVerde.Name = "ChartVerde"
        Series5.ChartArea = "ChartArea1"
        Series5.Legend = "Legend1"
        Series5.Name = "Series1"
        Series5.YValuesPerPoint = 4
        Me.ChartVerde.Series.Add(Series5)
        Me.ChartVerde.Size = New System.Drawing.Size(257, 112)
        Me.ChartVerde.TabIndex = 154
        Me.ChartVerde.Text = "Chart2"
        '
        'pctMonVerde
        '
        Me.pctMonVerde.Image = My.Resources.Resources.ico_ball_green
        Me.pctMonVerde.Location = New System.Drawing.Point(10, 15)
        Me.pctMonVerde.Name = "pctMonVerde"
        Me.pctMonVerde.Size = New System.Drawing.Size(32, 39)
        Me.pctMonVerde.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctMonVerde.TabIndex = 120
        Me.pctMonVerde.TabStop = False
        '
        'DataGridViewVerde
        '
        Me.DataGridViewVerde.AllowUserToAddRows = False
        Me.DataGridViewVerde.AllowUserToDeleteRows = False
        Me.DataGridViewVerde.AllowUserToOrderColumns = True
        Me.DataGridViewVerde.AllowUserToResizeColumns = False
        Me.DataGridViewVerde.AllowUserToResizeRows = False
        Me.DataGridViewVerde.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewVerde.Location = New System.Drawing.Point(263, 10)
        Me.DataGridViewVerde.Name = "DataGridViewVerde"
        Me.DataGridViewVerde.Size = New System.Drawing.Size(786, 110)
        Me.DataGridViewVerde.TabIndex = 127
        '
        'txtMonVerde1Ativa
        '
        Me.txtMonVerde1Ativa.AutoSize = True
        Me.txtMonVerde1Ativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonVerde1Ativa.Location = New System.Drawing.Point(195, 61)
        Me.txtMonVerde1Ativa.Name = "txtMonVerde1Ativa"
        Me.txtMonVerde1Ativa.Size = New System.Drawing.Size(62, 17)
        Me.txtMonVerde1Ativa.TabIndex = 126
        Me.txtMonVerde1Ativa.Text = "999999"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(85, 29)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(108, 17)
        Me.Label56.TabIndex = 121
        Me.Label56.Text = "Em Andamento:"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(42, 61)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(151, 17)
        Me.Label57.TabIndex = 125
        Me.Label57.Text = "Pendentes (Fila Ativa):"
        '
        'txtMonVerde2
        '
        Me.txtMonVerde2.AutoSize = True
        Me.txtMonVerde2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonVerde2.Location = New System.Drawing.Point(195, 29)
        Me.txtMonVerde2.Name = "txtMonVerde2"
        Me.txtMonVerde2.Size = New System.Drawing.Size(62, 17)
        Me.txtMonVerde2.TabIndex = 122
        Me.txtMonVerde2.Text = "999999"
        '
        'txtMonVerde1Parada
        '
        Me.txtMonVerde1Parada.AutoSize = True
        Me.txtMonVerde1Parada.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonVerde1Parada.Location = New System.Drawing.Point(195, 99)
        Me.txtMonVerde1Parada.Name = "txtMonVerde1Parada"
        Me.txtMonVerde1Parada.Size = New System.Drawing.Size(62, 17)
        Me.txtMonVerde1Parada.TabIndex = 124
        Me.txtMonVerde1Parada.Text = "999999"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(27, 99)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(166, 17)
        Me.Label65.TabIndex = 123
        Me.Label65.Text = "Pendentes (Fila Parada):"
        '
        'grpMonAzul
        '
        Me.grpMonAzul.Controls.Add(Me.ChartAzul)
        Me.grpMonAzul.Controls.Add(Me.pctMonAzul)
        Me.grpMonAzul.Controls.Add(Me.DataGridViewAzul)
        Me.grpMonAzul.Controls.Add(Me.txtMonAzul1Ativa)
        Me.grpMonAzul.Controls.Add(Me.Label33)
        Me.grpMonAzul.Controls.Add(Me.Label35)
        Me.grpMonAzul.Controls.Add(Me.txtMonAzul2)
        Me.grpMonAzul.Controls.Add(Me.txtMonAzul1Parada)
        Me.grpMonAzul.Controls.Add(Me.Label38)
        Me.grpMonAzul.Location = New System.Drawing.Point(8, 125)
        Me.grpMonAzul.Name = "grpMonAzul"
        Me.grpMonAzul.Size = New System.Drawing.Size(1320, 128)
        Me.grpMonAzul.TabIndex = 131
        Me.grpMonAzul.TabStop = False
        '
        'ChartAzul
        '
        ChartArea2.Name = "ChartArea1"
        Me.ChartAzul.ChartAreas.Add(ChartArea2)
        Legend2.Name = "Legend1"
        Me.ChartAzul.Legends.Add(Legend2)
        Me.ChartAzul.Location = New System.Drawing.Point(1055, 10)
        Me.ChartAzul.Name = "ChartAzul"
        Series6.ChartArea = "ChartArea1"
        Series6.Legend = "Legend1"
        Series6.Name = "Series1"
        Series6.YValuesPerPoint = 4
        Me.ChartAzul.Series.Add(Series6)
        Me.ChartAzul.Size = New System.Drawing.Size(257, 112)
        Me.ChartAzul.TabIndex = 153
        Me.ChartAzul.Text = "Chart1"
        '
        'pctMonAzul
        '
        Me.pctMonAzul.Image = My.Resources.Resources.ico_ball_blue
        Me.pctMonAzul.Location = New System.Drawing.Point(10, 15)
        Me.pctMonAzul.Name = "pctMonAzul"
        Me.pctMonAzul.Size = New System.Drawing.Size(32, 39)
        Me.pctMonAzul.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctMonAzul.TabIndex = 120
        Me.pctMonAzul.TabStop = False
        '
        'DataGridViewAzul
        '
        Me.DataGridViewAzul.AllowUserToAddRows = False
        Me.DataGridViewAzul.AllowUserToDeleteRows = False
        Me.DataGridViewAzul.AllowUserToOrderColumns = True
        Me.DataGridViewAzul.AllowUserToResizeColumns = False
        Me.DataGridViewAzul.AllowUserToResizeRows = False
        Me.DataGridViewAzul.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewAzul.Location = New System.Drawing.Point(263, 10)
        Me.DataGridViewAzul.Name = "DataGridViewAzul"
        Me.DataGridViewAzul.Size = New System.Drawing.Size(786, 110)
        Me.DataGridViewAzul.TabIndex = 127
        '
        'txtMonAzul1Ativa
        '
        Me.txtMonAzul1Ativa.AutoSize = True
        Me.txtMonAzul1Ativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonAzul1Ativa.Location = New System.Drawing.Point(195, 61)
        Me.txtMonAzul1Ativa.Name = "txtMonAzul1Ativa"
        Me.txtMonAzul1Ativa.Size = New System.Drawing.Size(62, 17)
        Me.txtMonAzul1Ativa.TabIndex = 126
        Me.txtMonAzul1Ativa.Text = "999999"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(85, 29)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(108, 17)
        Me.Label33.TabIndex = 121
        Me.Label33.Text = "Em Andamento:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(42, 61)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(151, 17)
        Me.Label35.TabIndex = 125
        Me.Label35.Text = "Pendentes (Fila Ativa):"
        '
        'txtMonAzul2
        '
        Me.txtMonAzul2.AutoSize = True
        Me.txtMonAzul2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonAzul2.Location = New System.Drawing.Point(195, 29)
        Me.txtMonAzul2.Name = "txtMonAzul2"
        Me.txtMonAzul2.Size = New System.Drawing.Size(62, 17)
        Me.txtMonAzul2.TabIndex = 122
        Me.txtMonAzul2.Text = "999999"
        '
        'txtMonAzul1Parada
        '
        Me.txtMonAzul1Parada.AutoSize = True
        Me.txtMonAzul1Parada.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonAzul1Parada.Location = New System.Drawing.Point(195, 99)
        Me.txtMonAzul1Parada.Name = "txtMonAzul1Parada"
        Me.txtMonAzul1Parada.Size = New System.Drawing.Size(62, 17)
        Me.txtMonAzul1Parada.TabIndex = 124
        Me.txtMonAzul1Parada.Text = "999999"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(27, 99)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(166, 17)
        Me.Label38.TabIndex = 123
        Me.Label38.Text = "Pendentes (Fila Parada):"
        '
        'grpMonAmarelo
        '
        Me.grpMonAmarelo.Controls.Add(Me.ChartAmarelo)
        Me.grpMonAmarelo.Controls.Add(Me.pctMonAmarelo)
        Me.grpMonAmarelo.Controls.Add(Me.DataGridViewAmarelo)
        Me.grpMonAmarelo.Controls.Add(Me.txtMonAmarelo1Ativa)
        Me.grpMonAmarelo.Controls.Add(Me.Label2)
        Me.grpMonAmarelo.Controls.Add(Me.Label27)
        Me.grpMonAmarelo.Controls.Add(Me.txtMonAmarelo2)
        Me.grpMonAmarelo.Controls.Add(Me.txtMonAmarelo1Parada)
        Me.grpMonAmarelo.Controls.Add(Me.Label7)
        Me.grpMonAmarelo.Location = New System.Drawing.Point(8, -1)
        Me.grpMonAmarelo.Name = "grpMonAmarelo"
        Me.grpMonAmarelo.Size = New System.Drawing.Size(1320, 128)
        Me.grpMonAmarelo.TabIndex = 128
        Me.grpMonAmarelo.TabStop = False
        '
        'ChartAmarelo
        '
        ChartArea1.Name = "ChartArea1"
        Me.ChartAmarelo.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.ChartAmarelo.Legends.Add(Legend1)
        Me.ChartAmarelo.Location = New System.Drawing.Point(1055, 10)
        Me.ChartAmarelo.Name = "ChartAmarelo"
        Series3.ChartArea = "ChartArea1"
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Series3.YValuesPerPoint = 4
        Me.ChartAmarelo.Series.Add(Series3)
        Me.ChartAmarelo.Size = New System.Drawing.Size(257, 112)
        Me.ChartAmarelo.TabIndex = 152
        Me.ChartAmarelo.Text = "Chart1"
        '
        'pctMonAmarelo
        '
        Me.pctMonAmarelo.Image = My.Resources.Resources.ico_ball_yel
        Me.pctMonAmarelo.Location = New System.Drawing.Point(10, 15)
        Me.pctMonAmarelo.Name = "pctMonAmarelo"
        Me.pctMonAmarelo.Size = New System.Drawing.Size(32, 39)
        Me.pctMonAmarelo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctMonAmarelo.TabIndex = 120
        Me.pctMonAmarelo.TabStop = False
        '
        'DataGridViewAmarelo
        '
        Me.DataGridViewAmarelo.AllowUserToAddRows = False
        Me.DataGridViewAmarelo.AllowUserToDeleteRows = False
        Me.DataGridViewAmarelo.AllowUserToOrderColumns = True
        Me.DataGridViewAmarelo.AllowUserToResizeColumns = False
        Me.DataGridViewAmarelo.AllowUserToResizeRows = False
        Me.DataGridViewAmarelo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewAmarelo.Location = New System.Drawing.Point(263, 10)
        Me.DataGridViewAmarelo.Name = "DataGridViewAmarelo"
        Me.DataGridViewAmarelo.Size = New System.Drawing.Size(786, 110)
        Me.DataGridViewAmarelo.TabIndex = 127
        '
        'txtMonAmarelo1Ativa
        '
        Me.txtMonAmarelo1Ativa.AutoSize = True
        Me.txtMonAmarelo1Ativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonAmarelo1Ativa.Location = New System.Drawing.Point(195, 61)
        Me.txtMonAmarelo1Ativa.Name = "txtMonAmarelo1Ativa"
        Me.txtMonAmarelo1Ativa.Size = New System.Drawing.Size(62, 17)
        Me.txtMonAmarelo1Ativa.TabIndex = 126
        Me.txtMonAmarelo1Ativa.Text = "999999"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(85, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 17)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "Em Andamento:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(42, 61)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(151, 17)
        Me.Label27.TabIndex = 125
        Me.Label27.Text = "Pendentes (Fila Ativa):"
        '
        'txtMonAmarelo2
        '
        Me.txtMonAmarelo2.AutoSize = True
        Me.txtMonAmarelo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonAmarelo2.Location = New System.Drawing.Point(195, 29)
        Me.txtMonAmarelo2.Name = "txtMonAmarelo2"
        Me.txtMonAmarelo2.Size = New System.Drawing.Size(62, 17)
        Me.txtMonAmarelo2.TabIndex = 122
        Me.txtMonAmarelo2.Text = "999999"
        '
        'txtMonAmarelo1Parada
        '
        Me.txtMonAmarelo1Parada.AutoSize = True
        Me.txtMonAmarelo1Parada.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonAmarelo1Parada.Location = New System.Drawing.Point(195, 99)
        Me.txtMonAmarelo1Parada.Name = "txtMonAmarelo1Parada"
        Me.txtMonAmarelo1Parada.Size = New System.Drawing.Size(62, 17)
        Me.txtMonAmarelo1Parada.TabIndex = 124
        Me.txtMonAmarelo1Parada.Text = "999999"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(27, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(166, 17)
        Me.Label7.TabIndex = 123
        Me.Label7.Text = "Pendentes (Fila Parada):"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ico-ball-red.png")
        Me.ImageList1.Images.SetKeyName(1, "ico-ball-yel.png")
        Me.ImageList1.Images.SetKeyName(2, "ico-ball-green.png")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1136, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 121
        Me.Label1.Text = "Ticket Específico:"
        '
        'txtTicket
        '
        Me.txtTicket.Location = New System.Drawing.Point(1234, 33)
        Me.txtTicket.Name = "txtTicket"
        Me.txtTicket.Size = New System.Drawing.Size(91, 20)
        Me.txtTicket.TabIndex = 121
        '
        'frmAppFilasTSped
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1346, 627)
        Me.Controls.Add(Me.txtTicket)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.chkFiltroNFC)
        Me.Controls.Add(Me.chkFiltroSAT)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtAte)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtMinutos)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkFiltroXMLSai)
        Me.Controls.Add(Me.chkFiltroXMLEnt)
        Me.Controls.Add(Me.chkFiltroECF)
        Me.Controls.Add(Me.ts)
        Me.MaximizeBox = False
        Me.Name = "frmAppFilasTSped"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(T901) - Tickets de Importação Automática"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLOG.ResumeLayout(False)
        Me.grpLOG.PerformLayout()
        CType(Me.pbxStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxVerde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxVermelho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabDashboard.ResumeLayout(False)
        Me.tabDashboard.PerformLayout()
        Me.grpTop10Intervencao.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tabGRID.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tabMonitor.ResumeLayout(False)
        Me.tabMonitor.PerformLayout()
        Me.grpMonVermelho.ResumeLayout(False)
        Me.grpMonVermelho.PerformLayout()
        CType(Me.ChartVermelho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctMonVermelho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewVermelho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMonVerde.ResumeLayout(False)
        Me.grpMonVerde.PerformLayout()
        CType(Me.ChartVerde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctMonVerde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewVerde, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMonAzul.ResumeLayout(False)
        Me.grpMonAzul.PerformLayout()
        CType(Me.ChartAzul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctMonAzul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewAzul, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMonAmarelo.ResumeLayout(False)
        Me.grpMonAmarelo.PerformLayout()
        CType(Me.ChartAmarelo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctMonAmarelo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewAmarelo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
