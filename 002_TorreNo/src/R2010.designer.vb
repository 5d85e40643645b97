Partial Class R2010
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnExportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLogsR2010 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluirReg = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGerar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviar = New System.Windows.Forms.ToolStripButton()
        Me.dtpperApur = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpInfoContrib = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txttpInsc = New System.Windows.Forms.TextBox()
        Me.txtnrInsc = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtnrRecibo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbIndRetif = New System.Windows.Forms.ComboBox()
        Me.grpIndicativoPrest = New System.Windows.Forms.GroupBox()
        Me.pnlTomador = New System.Windows.Forms.Panel()
        Me.cmbtpInscTomador = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtnrInscTomador = New System.Windows.Forms.TextBox()
        Me.cmbindObra = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbtpInscEstab = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtnrInscEstab = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnAdicionarNotas = New System.Windows.Forms.Button()
        Me.lblRazaoSocialPart = New System.Windows.Forms.Label()
        Me.cmbindCPRB = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtvlrTotalNRetAdic = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtvlrTotalNRetPrinc = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtvlrTotalRetAdic = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtvlrTotalRetPrinc = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtvlrTotalBaseRet = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtvlrTotalBruto = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblCNPJPrestador = New System.Windows.Forms.Label()
        Me.txtCNPJPrestador = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.tbpage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnNovoItem = New System.Windows.Forms.Button()
        Me.btnExportarExcel = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtvlrServicos20 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtvlrAdicional = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtvlrRetSub = New System.Windows.Forms.TextBox()
        Me.txtvlrNRetAdic = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtvlrBaseRet = New System.Windows.Forms.TextBox()
        Me.txtvlrRetencao = New System.Windows.Forms.TextBox()
        Me.txtvlrNRetPrinc = New System.Windows.Forms.TextBox()
        Me.txtvlrServicos15 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtvlrServicos25 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmbtpServico = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtobs = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtserie = New System.Windows.Forms.TextBox()
        Me.txtvlrBruto = New System.Windows.Forms.TextBox()
        Me.txtnumDocto = New System.Windows.Forms.TextBox()
        Me.label122121 = New System.Windows.Forms.Label()
        Me.dtpdtEmissaoNF = New System.Windows.Forms.DateTimePicker()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnSalvarItem = New System.Windows.Forms.Button()
        Me.dtgNotas = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtvalorAdic = New System.Windows.Forms.TextBox()
        Me.txtcodSuspAdic = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtnrProcRetAdic = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cmbtpProcRetAdic = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtvalorPrinc = New System.Windows.Forms.TextBox()
        Me.txtcodSuspPrinc = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtnrProcRetPrinc = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cmbtpProcRetPrinc = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.dtpGeracao = New System.Windows.Forms.DateTimePicker()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpInfoContrib.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpIndicativoPrest.SuspendLayout()
        Me.pnlTomador.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.tbpage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dtgNotas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'ToolStrip1
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator5, Me.btnOpcoes, Me.ToolStripSeparator1, Me.btnNovo, Me.ToolStripSeparator7, Me.btnExcluirReg, Me.ToolStripSeparator2, Me.btnGerar, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.ToolStripTextBox1, Me.btnRefresh, Me.ToolStripSeparator4, Me.btnEnviar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(911, 25)
        Me.ToolStrip1.TabIndex = 18
        Me.ToolStrip1.Text = "ToolStrip1"
        'btnSair
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "Sair"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        'btnOpcoes
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnExportar, Me.btnImprimir, Me.ToolStripSeparator6, Me.mnuLogsR2010})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.btnOpcoes.Text = "Opções"
        'btnExportar
        Me.btnExportar.Image = My.Resources.Resources.FillDownHS
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(285, 22)
        Me.btnExportar.Text = "Exportar XML dos registros selecionados"
        'btnImprimir
        Me.btnImprimir.Image = My.Resources.Resources.PrintHS
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(285, 22)
        Me.btnImprimir.Text = "Imprimir relatório geral"
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(282, 6)
        'mnuLogsR2010
        Me.mnuLogsR2010.Image = My.Resources.Resources.graphhs
        Me.mnuLogsR2010.Name = "mnuLogsR2010"
        Me.mnuLogsR2010.Size = New System.Drawing.Size(285, 22)
        Me.mnuLogsR2010.Text = "Logs de Transações"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'btnNovo
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "Novo"
        'ToolStripSeparator7
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        'btnExcluirReg
        Me.btnExcluirReg.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirReg.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirReg.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirReg.Name = "btnExcluirReg"
        Me.btnExcluirReg.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirReg.Text = "Excluir"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'btnGerar
        Me.btnGerar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnGerar.Image = My.Resources.Resources.saveHS
        Me.btnGerar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGerar.Name = "btnGerar"
        Me.btnGerar.Size = New System.Drawing.Size(23, 22)
        Me.btnGerar.Text = "Gerar"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        'ToolStripLabel1
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        'ToolStripTextBox1
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(66, 25)
        'btnRefresh
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Atualizar"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        'btnEnviar
        Me.btnEnviar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEnviar.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnEnviar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(23, 22)
        Me.btnEnviar.Text = "Enviar registros selecionados"
        'dtpperApur
        Me.dtpperApur.CustomFormat = "MM/yyyy"
        Me.dtpperApur.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpperApur.Location = New System.Drawing.Point(9, 90)
        Me.dtpperApur.Name = "dtpperApur"
        Me.dtpperApur.ShowUpDown = True
        Me.dtpperApur.Size = New System.Drawing.Size(65, 20)
        Me.dtpperApur.TabIndex = 26
        Me.dtpperApur.Value = New Date(2018, 4, 5, 0, 0, 0, 0)
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(889, 79)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações do ambiente"
        'txtID
        Me.txtID.Location = New System.Drawing.Point(9, 37)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(379, 20)
        Me.txtID.TabIndex = 1
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ID"
        'grpInfoContrib
        Me.grpInfoContrib.Controls.Add(Me.Label6)
        Me.grpInfoContrib.Controls.Add(Me.Label5)
        Me.grpInfoContrib.Controls.Add(Me.txttpInsc)
        Me.grpInfoContrib.Controls.Add(Me.txtnrInsc)
        Me.grpInfoContrib.Location = New System.Drawing.Point(6, 91)
        Me.grpInfoContrib.Name = "grpInfoContrib"
        Me.grpInfoContrib.Size = New System.Drawing.Size(889, 64)
        Me.grpInfoContrib.TabIndex = 29
        Me.grpInfoContrib.TabStop = False
        Me.grpInfoContrib.Text = "Informações do Contribuinte"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(155, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "CNPJ/CPF"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Tipo de inscrição"
        'txttpInsc
        Me.txttpInsc.Location = New System.Drawing.Point(9, 34)
        Me.txttpInsc.Name = "txttpInsc"
        Me.txttpInsc.ReadOnly = True
        Me.txttpInsc.Size = New System.Drawing.Size(124, 20)
        Me.txttpInsc.TabIndex = 9
        'txtnrInsc
        Me.txtnrInsc.Location = New System.Drawing.Point(158, 34)
        Me.txtnrInsc.Name = "txtnrInsc"
        Me.txtnrInsc.ReadOnly = True
        Me.txtnrInsc.Size = New System.Drawing.Size(230, 20)
        Me.txtnrInsc.TabIndex = 11
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtnrRecibo)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cmbIndRetif)
        Me.GroupBox2.Controls.Add(Me.dtpperApur)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 161)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(889, 122)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informações do Evento"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Mês/ano das informações"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(174, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Número do recibo do arquivo"
        'txtnrRecibo
        Me.txtnrRecibo.Location = New System.Drawing.Point(177, 38)
        Me.txtnrRecibo.MaxLength = 52
        Me.txtnrRecibo.Name = "txtnrRecibo"
        Me.txtnrRecibo.Size = New System.Drawing.Size(254, 20)
        Me.txtnrRecibo.TabIndex = 2
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Tipo do arquivo"
        'cmbIndRetif
        Me.cmbIndRetif.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndRetif.DropDownWidth = 130
        Me.cmbIndRetif.FormattingEnabled = True
        Me.cmbIndRetif.Location = New System.Drawing.Point(9, 38)
        Me.cmbIndRetif.Name = "cmbIndRetif"
        Me.cmbIndRetif.Size = New System.Drawing.Size(155, 21)
        Me.cmbIndRetif.TabIndex = 0
        'grpIndicativoPrest
        Me.grpIndicativoPrest.Controls.Add(Me.pnlTomador)
        Me.grpIndicativoPrest.Controls.Add(Me.cmbindObra)
        Me.grpIndicativoPrest.Controls.Add(Me.Label12)
        Me.grpIndicativoPrest.Location = New System.Drawing.Point(6, 88)
        Me.grpIndicativoPrest.Name = "grpIndicativoPrest"
        Me.grpIndicativoPrest.Size = New System.Drawing.Size(889, 83)
        Me.grpIndicativoPrest.TabIndex = 9
        Me.grpIndicativoPrest.TabStop = False
        Me.grpIndicativoPrest.Text = "Indicativo de Prestação de Serviços em Obra de Construção Civil"
        'pnlTomador
        Me.pnlTomador.Controls.Add(Me.cmbtpInscTomador)
        Me.pnlTomador.Controls.Add(Me.Label13)
        Me.pnlTomador.Controls.Add(Me.Label20)
        Me.pnlTomador.Controls.Add(Me.txtnrInscTomador)
        Me.pnlTomador.Location = New System.Drawing.Point(417, 16)
        Me.pnlTomador.Name = "pnlTomador"
        Me.pnlTomador.Size = New System.Drawing.Size(443, 61)
        Me.pnlTomador.TabIndex = 8
        'cmbtpInscTomador
        Me.cmbtpInscTomador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInscTomador.DropDownWidth = 85
        Me.cmbtpInscTomador.FormattingEnabled = True
        Me.cmbtpInscTomador.Location = New System.Drawing.Point(25, 26)
        Me.cmbtpInscTomador.Name = "cmbtpInscTomador"
        Me.cmbtpInscTomador.Size = New System.Drawing.Size(85, 21)
        Me.cmbtpInscTomador.TabIndex = 8
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(149, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(199, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Número de inscrição do estabelecimento"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(22, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 13)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Tipo de inscrição"
        'txtnrInscTomador
        Me.txtnrInscTomador.Location = New System.Drawing.Point(152, 27)
        Me.txtnrInscTomador.MaxLength = 14
        Me.txtnrInscTomador.Name = "txtnrInscTomador"
        Me.txtnrInscTomador.Size = New System.Drawing.Size(152, 20)
        Me.txtnrInscTomador.TabIndex = 10
        'cmbindObra
        Me.cmbindObra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindObra.DropDownWidth = 355
        Me.cmbindObra.FormattingEnabled = True
        Me.cmbindObra.Location = New System.Drawing.Point(9, 42)
        Me.cmbindObra.Name = "cmbindObra"
        Me.cmbindObra.Size = New System.Drawing.Size(388, 21)
        Me.cmbindObra.TabIndex = 6
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Indicativo da Obra"
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.cmbtpInscEstab)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtnrInscEstab)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(889, 76)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Estabelecimento"
        'cmbtpInscEstab
        Me.cmbtpInscEstab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInscEstab.DropDownWidth = 85
        Me.cmbtpInscEstab.FormattingEnabled = True
        Me.cmbtpInscEstab.Location = New System.Drawing.Point(9, 37)
        Me.cmbtpInscEstab.Name = "cmbtpInscEstab"
        Me.cmbtpInscEstab.Size = New System.Drawing.Size(85, 21)
        Me.cmbtpInscEstab.TabIndex = 4
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(127, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(199, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Número de inscrição do estabelecimento"
        'txtnrInscEstab
        Me.txtnrInscEstab.Location = New System.Drawing.Point(130, 38)
        Me.txtnrInscEstab.MaxLength = 14
        Me.txtnrInscEstab.Name = "txtnrInscEstab"
        Me.txtnrInscEstab.Size = New System.Drawing.Size(152, 20)
        Me.txtnrInscEstab.TabIndex = 6
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Tipo de inscrição"
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.btnAdicionarNotas)
        Me.GroupBox5.Controls.Add(Me.lblRazaoSocialPart)
        Me.GroupBox5.Controls.Add(Me.cmbindCPRB)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.txtvlrTotalNRetAdic)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.txtvlrTotalNRetPrinc)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.txtvlrTotalRetAdic)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.txtvlrTotalRetPrinc)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.txtvlrTotalBaseRet)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.txtvlrTotalBruto)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.lblCNPJPrestador)
        Me.GroupBox5.Controls.Add(Me.txtCNPJPrestador)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 177)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(889, 221)
        Me.GroupBox5.TabIndex = 31
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Prestador de serviços mediante cessão de mão de obra ou empreitada"
        'btnAdicionarNotas
        Me.btnAdicionarNotas.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnAdicionarNotas.Location = New System.Drawing.Point(167, 33)
        Me.btnAdicionarNotas.Name = "btnAdicionarNotas"
        Me.btnAdicionarNotas.Size = New System.Drawing.Size(34, 23)
        Me.btnAdicionarNotas.TabIndex = 26
        Me.btnAdicionarNotas.UseVisualStyleBackColor = True
        'lblRazaoSocialPart
        Me.lblRazaoSocialPart.AutoSize = True
        Me.lblRazaoSocialPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRazaoSocialPart.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblRazaoSocialPart.Location = New System.Drawing.Point(207, 38)
        Me.lblRazaoSocialPart.Name = "lblRazaoSocialPart"
        Me.lblRazaoSocialPart.Size = New System.Drawing.Size(187, 13)
        Me.lblRazaoSocialPart.TabIndex = 25
        Me.lblRazaoSocialPart.Text = "                                             "
        'cmbindCPRB
        Me.cmbindCPRB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindCPRB.DropDownWidth = 480
        Me.cmbindCPRB.FormattingEnabled = True
        Me.cmbindCPRB.Location = New System.Drawing.Point(9, 80)
        Me.cmbindCPRB.Name = "cmbindCPRB"
        Me.cmbindCPRB.Size = New System.Drawing.Size(497, 21)
        Me.cmbindCPRB.TabIndex = 24
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(136, 13)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "Contribuição Previdenciária"
        'txtvlrTotalNRetAdic
        Me.txtvlrTotalNRetAdic.Location = New System.Drawing.Point(542, 181)
        Me.txtvlrTotalNRetAdic.Name = "txtvlrTotalNRetAdic"
        Me.txtvlrTotalNRetAdic.Size = New System.Drawing.Size(141, 20)
        Me.txtvlrTotalNRetAdic.TabIndex = 20
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(539, 165)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(139, 13)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Total da retenção adicional " & Global.Microsoft.VisualBasic.ChrW(9) & vbCrLf
        'txtvlrTotalNRetPrinc
        Me.txtvlrTotalNRetPrinc.Location = New System.Drawing.Point(365, 181)
        Me.txtvlrTotalNRetPrinc.Name = "txtvlrTotalNRetPrinc"
        Me.txtvlrTotalNRetPrinc.Size = New System.Drawing.Size(141, 20)
        Me.txtvlrTotalNRetPrinc.TabIndex = 18
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(362, 165)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(136, 13)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "Total da retenção principal " & Global.Microsoft.VisualBasic.ChrW(9) & vbCrLf
        'txtvlrTotalRetAdic
        Me.txtvlrTotalRetAdic.Location = New System.Drawing.Point(184, 181)
        Me.txtvlrTotalRetAdic.Name = "txtvlrTotalRetAdic"
        Me.txtvlrTotalRetAdic.Size = New System.Drawing.Size(141, 20)
        Me.txtvlrTotalRetAdic.TabIndex = 16
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(181, 165)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(154, 13)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "Total do adicional de retenção " & Global.Microsoft.VisualBasic.ChrW(9) & vbCrLf
        'txtvlrTotalRetPrinc
        Me.txtvlrTotalRetPrinc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtvlrTotalRetPrinc.Location = New System.Drawing.Point(9, 181)
        Me.txtvlrTotalRetPrinc.Name = "txtvlrTotalRetPrinc"
        Me.txtvlrTotalRetPrinc.Size = New System.Drawing.Size(141, 20)
        Me.txtvlrTotalRetPrinc.TabIndex = 14
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 165)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(94, 13)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Total da retenção " & Global.Microsoft.VisualBasic.ChrW(9) & vbCrLf
        'txtvlrTotalBaseRet
        Me.txtvlrTotalBaseRet.Location = New System.Drawing.Point(184, 129)
        Me.txtvlrTotalBaseRet.Name = "txtvlrTotalBaseRet"
        Me.txtvlrTotalBaseRet.Size = New System.Drawing.Size(141, 20)
        Me.txtvlrTotalBaseRet.TabIndex = 12
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(181, 113)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(332, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Total da base de cálculo da retenção da contribuição previdenciária " & Global.Microsoft.VisualBasic.ChrW(9) & vbCrLf
        'txtvlrTotalBruto
        Me.txtvlrTotalBruto.Location = New System.Drawing.Point(9, 129)
        Me.txtvlrTotalBruto.Name = "txtvlrTotalBruto"
        Me.txtvlrTotalBruto.Size = New System.Drawing.Size(141, 20)
        Me.txtvlrTotalBruto.TabIndex = 10
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 113)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(82, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Valor total Bruto"
        'lblCNPJPrestador
        Me.lblCNPJPrestador.AutoSize = True
        Me.lblCNPJPrestador.Location = New System.Drawing.Point(6, 19)
        Me.lblCNPJPrestador.Name = "lblCNPJPrestador"
        Me.lblCNPJPrestador.Size = New System.Drawing.Size(97, 13)
        Me.lblCNPJPrestador.TabIndex = 7
        Me.lblCNPJPrestador.Text = "CNPJ do Prestador"
        'txtCNPJPrestador
        Me.txtCNPJPrestador.Location = New System.Drawing.Point(9, 35)
        Me.txtCNPJPrestador.MaxLength = 14
        Me.txtCNPJPrestador.Name = "txtCNPJPrestador"
        Me.txtCNPJPrestador.Size = New System.Drawing.Size(152, 20)
        Me.txtCNPJPrestador.TabIndex = 6
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.tbpage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(0, 166)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(911, 501)
        Me.TabControl1.TabIndex = 32
        'TabPage1
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.grpInfoContrib)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(903, 475)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Informações Gerais"
        Me.TabPage1.UseVisualStyleBackColor = True
        'tbpage1
        Me.tbpage1.Controls.Add(Me.GroupBox3)
        Me.tbpage1.Controls.Add(Me.GroupBox5)
        Me.tbpage1.Controls.Add(Me.grpIndicativoPrest)
        Me.tbpage1.Location = New System.Drawing.Point(4, 22)
        Me.tbpage1.Name = "tbpage1"
        Me.tbpage1.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpage1.Size = New System.Drawing.Size(903, 475)
        Me.tbpage1.TabIndex = 0
        Me.tbpage1.Text = "Identificação do Estabelecimento/obra contratante dos Serviços"
        Me.tbpage1.UseVisualStyleBackColor = True
        'TabPage2
        Me.TabPage2.Controls.Add(Me.btnNovoItem)
        Me.TabPage2.Controls.Add(Me.btnExportarExcel)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.btnExcluir)
        Me.TabPage2.Controls.Add(Me.btnSalvarItem)
        Me.TabPage2.Controls.Add(Me.dtgNotas)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(903, 475)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Nota Fiscal"
        Me.TabPage2.UseVisualStyleBackColor = True
        'btnNovoItem
        Me.btnNovoItem.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoItem.Location = New System.Drawing.Point(850, 70)
        Me.btnNovoItem.Name = "btnNovoItem"
        Me.btnNovoItem.Size = New System.Drawing.Size(45, 45)
        Me.btnNovoItem.TabIndex = 75
        Me.btnNovoItem.UseVisualStyleBackColor = True
        'btnExportarExcel
        Me.btnExportarExcel.Image = My.Resources.Resources.excel
        Me.btnExportarExcel.Location = New System.Drawing.Point(850, 214)
        Me.btnExportarExcel.Name = "btnExportarExcel"
        Me.btnExportarExcel.Size = New System.Drawing.Size(45, 45)
        Me.btnExportarExcel.TabIndex = 74
        Me.btnExportarExcel.UseVisualStyleBackColor = True
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.txtvlrServicos20)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.txtvlrAdicional)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.txtvlrRetSub)
        Me.GroupBox6.Controls.Add(Me.txtvlrNRetAdic)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.txtvlrBaseRet)
        Me.GroupBox6.Controls.Add(Me.txtvlrRetencao)
        Me.GroupBox6.Controls.Add(Me.txtvlrNRetPrinc)
        Me.GroupBox6.Controls.Add(Me.txtvlrServicos15)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.txtvlrServicos25)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 132)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(832, 195)
        Me.GroupBox6.TabIndex = 73
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Informações sobre os tipos de Serviços"
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(167, 105)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(147, 52)
        Me.Label37.TabIndex = 63
        Me.Label37.Text = "Valor dos Serviços prestados " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "por segurados em condições " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "especiais (após 25 anos de " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "contribuição)" & Global.Microsoft.VisualBasic.ChrW(9)
        'txtvlrServicos20
        Me.txtvlrServicos20.Location = New System.Drawing.Point(17, 160)
        Me.txtvlrServicos20.Name = "txtvlrServicos20"
        Me.txtvlrServicos20.Size = New System.Drawing.Size(102, 20)
        Me.txtvlrServicos20.TabIndex = 55
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(319, 131)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(115, 26)
        Me.Label36.TabIndex = 58
        Me.Label36.Text = "Adicional apurado de " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "retenção da nota fiscal"
        'txtvlrAdicional
        Me.txtvlrAdicional.Location = New System.Drawing.Point(322, 160)
        Me.txtvlrAdicional.Name = "txtvlrAdicional"
        Me.txtvlrAdicional.Size = New System.Drawing.Size(102, 20)
        Me.txtvlrAdicional.TabIndex = 59
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(14, 105)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(147, 52)
        Me.Label25.TabIndex = 62
        Me.Label25.Text = "Valor dos Serviços prestados " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "por segurados em condições " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "especiais (após 20 anos de " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "contribuição)" & Global.Microsoft.VisualBasic.ChrW(9)
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(609, 16)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(147, 52)
        Me.Label39.TabIndex = 52
        Me.Label39.Text = "Valor dos Serviços prestados " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "por segurados em condições " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "especiais (após 15 anos de " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "contribuição)" & Global.Microsoft.VisualBasic.ChrW(9)
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(466, 42)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(94, 26)
        Me.Label40.TabIndex = 50
        Me.Label40.Text = "Valor da retenção " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "principal"
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(166, 41)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(129, 26)
        Me.Label30.TabIndex = 46
        Me.Label30.Text = "Preencher com o valor da" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "retenção apurada" & Global.Microsoft.VisualBasic.ChrW(9)
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(319, 28)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(106, 39)
        Me.Label29.TabIndex = 48
        Me.Label29.Text = "Valor da retenção " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "relativo aos serviços " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "subcontratados"
        'txtvlrRetSub
        Me.txtvlrRetSub.Location = New System.Drawing.Point(322, 70)
        Me.txtvlrRetSub.Name = "txtvlrRetSub"
        Me.txtvlrRetSub.Size = New System.Drawing.Size(102, 20)
        Me.txtvlrRetSub.TabIndex = 49
        'txtvlrNRetAdic
        Me.txtvlrNRetAdic.Location = New System.Drawing.Point(469, 160)
        Me.txtvlrNRetAdic.Name = "txtvlrNRetAdic"
        Me.txtvlrNRetAdic.Size = New System.Drawing.Size(102, 20)
        Me.txtvlrNRetAdic.TabIndex = 61
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(14, 29)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(143, 39)
        Me.Label31.TabIndex = 44
        Me.Label31.Text = "Valor da Base de cálculo " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "da retenção da contribuição " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "previdenciária"
        'txtvlrBaseRet
        Me.txtvlrBaseRet.Location = New System.Drawing.Point(17, 70)
        Me.txtvlrBaseRet.Name = "txtvlrBaseRet"
        Me.txtvlrBaseRet.Size = New System.Drawing.Size(102, 20)
        Me.txtvlrBaseRet.TabIndex = 45
        'txtvlrRetencao
        Me.txtvlrRetencao.Location = New System.Drawing.Point(169, 70)
        Me.txtvlrRetencao.Name = "txtvlrRetencao"
        Me.txtvlrRetencao.Size = New System.Drawing.Size(102, 20)
        Me.txtvlrRetencao.TabIndex = 47
        'txtvlrNRetPrinc
        Me.txtvlrNRetPrinc.Location = New System.Drawing.Point(469, 70)
        Me.txtvlrNRetPrinc.Name = "txtvlrNRetPrinc"
        Me.txtvlrNRetPrinc.Size = New System.Drawing.Size(102, 20)
        Me.txtvlrNRetPrinc.TabIndex = 51
        'txtvlrServicos15
        Me.txtvlrServicos15.Location = New System.Drawing.Point(612, 70)
        Me.txtvlrServicos15.Name = "txtvlrServicos15"
        Me.txtvlrServicos15.Size = New System.Drawing.Size(102, 20)
        Me.txtvlrServicos15.TabIndex = 53
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(466, 131)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(94, 26)
        Me.Label35.TabIndex = 60
        Me.Label35.Text = "Valor da retenção " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "adicional " & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'txtvlrServicos25
        Me.txtvlrServicos25.Location = New System.Drawing.Point(170, 160)
        Me.txtvlrServicos25.Name = "txtvlrServicos25"
        Me.txtvlrServicos25.Size = New System.Drawing.Size(102, 20)
        Me.txtvlrServicos25.TabIndex = 57
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.cmbtpServico)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.txtobs)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.txtserie)
        Me.GroupBox4.Controls.Add(Me.txtvlrBruto)
        Me.GroupBox4.Controls.Add(Me.txtnumDocto)
        Me.GroupBox4.Controls.Add(Me.label122121)
        Me.GroupBox4.Controls.Add(Me.dtpdtEmissaoNF)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(832, 120)
        Me.GroupBox4.TabIndex = 72
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Detalhamento da nota fiscal"
        'cmbtpServico
        Me.cmbtpServico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpServico.DropDownWidth = 414
        Me.cmbtpServico.FormattingEnabled = True
        Me.cmbtpServico.Location = New System.Drawing.Point(16, 80)
        Me.cmbtpServico.Name = "cmbtpServico"
        Me.cmbtpServico.Size = New System.Drawing.Size(448, 21)
        Me.cmbtpServico.TabIndex = 34
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(84, 18)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(153, 13)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "Número da Nota Fiscal/Fatura " & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'txtobs
        Me.txtobs.Location = New System.Drawing.Point(612, 37)
        Me.txtobs.MaxLength = 250
        Me.txtobs.Multiline = True
        Me.txtobs.Name = "txtobs"
        Me.txtobs.Size = New System.Drawing.Size(197, 64)
        Me.txtobs.TabIndex = 42
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(13, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(31, 13)
        Me.Label22.TabIndex = 33
        Me.Label22.Text = "Série"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(609, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 13)
        Me.Label26.TabIndex = 41
        Me.Label26.Text = "Observações"
        'txtserie
        Me.txtserie.Location = New System.Drawing.Point(16, 34)
        Me.txtserie.MaxLength = 5
        Me.txtserie.Name = "txtserie"
        Me.txtserie.ReadOnly = True
        Me.txtserie.Size = New System.Drawing.Size(55, 20)
        Me.txtserie.TabIndex = 34
        'txtvlrBruto
        Me.txtvlrBruto.Location = New System.Drawing.Point(477, 37)
        Me.txtvlrBruto.Name = "txtvlrBruto"
        Me.txtvlrBruto.Size = New System.Drawing.Size(102, 20)
        Me.txtvlrBruto.TabIndex = 40
        'txtnumDocto
        Me.txtnumDocto.Location = New System.Drawing.Point(87, 34)
        Me.txtnumDocto.MaxLength = 15
        Me.txtnumDocto.Name = "txtnumDocto"
        Me.txtnumDocto.ReadOnly = True
        Me.txtnumDocto.Size = New System.Drawing.Size(102, 20)
        Me.txtnumDocto.TabIndex = 36
        'label122121
        Me.label122121.AutoSize = True
        Me.label122121.Location = New System.Drawing.Point(474, 18)
        Me.label122121.Name = "label122121"
        Me.label122121.Size = New System.Drawing.Size(59, 13)
        Me.label122121.TabIndex = 39
        Me.label122121.Text = "Valor Bruto"
        'dtpdtEmissaoNF
        Me.dtpdtEmissaoNF.CustomFormat = "dd/MM/yyyy"
        Me.dtpdtEmissaoNF.Enabled = False
        Me.dtpdtEmissaoNF.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpdtEmissaoNF.Location = New System.Drawing.Point(258, 34)
        Me.dtpdtEmissaoNF.Name = "dtpdtEmissaoNF"
        Me.dtpdtEmissaoNF.ShowUpDown = True
        Me.dtpdtEmissaoNF.Size = New System.Drawing.Size(85, 20)
        Me.dtpdtEmissaoNF.TabIndex = 37
        Me.dtpdtEmissaoNF.Value = New Date(2018, 4, 5, 0, 0, 0, 0)
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(255, 18)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(196, 13)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "Data de Emissão da Nota Fiscal/Fatura " & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(13, 64)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(83, 13)
        Me.Label27.TabIndex = 35
        Me.Label27.Text = "Tipo de serviço " & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'btnExcluir
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.Location = New System.Drawing.Point(850, 166)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(45, 45)
        Me.btnExcluir.TabIndex = 35
        Me.btnExcluir.UseVisualStyleBackColor = True
        'btnSalvarItem
        Me.btnSalvarItem.Image = My.Resources.Resources.saveHS
        Me.btnSalvarItem.Location = New System.Drawing.Point(850, 118)
        Me.btnSalvarItem.Name = "btnSalvarItem"
        Me.btnSalvarItem.Size = New System.Drawing.Size(45, 45)
        Me.btnSalvarItem.TabIndex = 34
        Me.btnSalvarItem.UseVisualStyleBackColor = True
        'dtgNotas
        Me.dtgNotas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgNotas.Location = New System.Drawing.Point(4, 333)
        Me.dtgNotas.Name = "dtgNotas"
        Me.dtgNotas.Size = New System.Drawing.Size(896, 137)
        Me.dtgNotas.TabIndex = 33
        'TabPage3
        Me.TabPage3.Controls.Add(Me.GroupBox9)
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(903, 475)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Informações de processos relacionados a não retenção de contribuição previdenciár" & _
    "ia"
        Me.TabPage3.UseVisualStyleBackColor = True
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.Label45)
        Me.GroupBox9.Controls.Add(Me.txtvalorAdic)
        Me.GroupBox9.Controls.Add(Me.txtcodSuspAdic)
        Me.GroupBox9.Controls.Add(Me.Label46)
        Me.GroupBox9.Controls.Add(Me.txtnrProcRetAdic)
        Me.GroupBox9.Controls.Add(Me.Label47)
        Me.GroupBox9.Controls.Add(Me.cmbtpProcRetAdic)
        Me.GroupBox9.Controls.Add(Me.Label48)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 138)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(889, 126)
        Me.GroupBox9.TabIndex = 5
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Informações de processos relacionados a não retenção de contribuição previdenciár" & _
    "ia adicional."
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(6, 73)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(281, 13)
        Me.Label45.TabIndex = 36
        Me.Label45.Text = "Valor de retenção de contribuição previdenciária adicional"
        'txtvalorAdic
        Me.txtvalorAdic.Location = New System.Drawing.Point(9, 89)
        Me.txtvalorAdic.Name = "txtvalorAdic"
        Me.txtvalorAdic.Size = New System.Drawing.Size(102, 20)
        Me.txtvalorAdic.TabIndex = 35
        'txtcodSuspAdic
        Me.txtcodSuspAdic.Location = New System.Drawing.Point(318, 38)
        Me.txtcodSuspAdic.Name = "txtcodSuspAdic"
        Me.txtcodSuspAdic.Size = New System.Drawing.Size(102, 20)
        Me.txtcodSuspAdic.TabIndex = 34
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(315, 21)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(175, 13)
        Me.Label46.TabIndex = 33
        Me.Label46.Text = "Código do Indicativo da Suspensão"
        'txtnrProcRetAdic
        Me.txtnrProcRetAdic.Location = New System.Drawing.Point(192, 38)
        Me.txtnrProcRetAdic.Name = "txtnrProcRetAdic"
        Me.txtnrProcRetAdic.Size = New System.Drawing.Size(102, 20)
        Me.txtnrProcRetAdic.TabIndex = 32
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(189, 21)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(108, 13)
        Me.Label47.TabIndex = 31
        Me.Label47.Text = "Número do processo " & Global.Microsoft.VisualBasic.ChrW(9)
        'cmbtpProcRetAdic
        Me.cmbtpProcRetAdic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpProcRetAdic.DropDownWidth = 130
        Me.cmbtpProcRetAdic.FormattingEnabled = True
        Me.cmbtpProcRetAdic.Location = New System.Drawing.Point(9, 37)
        Me.cmbtpProcRetAdic.Name = "cmbtpProcRetAdic"
        Me.cmbtpProcRetAdic.Size = New System.Drawing.Size(161, 21)
        Me.cmbtpProcRetAdic.TabIndex = 2
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(6, 21)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(89, 13)
        Me.Label48.TabIndex = 3
        Me.Label48.Text = "Tipo de processo"
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.Label44)
        Me.GroupBox8.Controls.Add(Me.txtvalorPrinc)
        Me.GroupBox8.Controls.Add(Me.txtcodSuspPrinc)
        Me.GroupBox8.Controls.Add(Me.Label43)
        Me.GroupBox8.Controls.Add(Me.txtnrProcRetPrinc)
        Me.GroupBox8.Controls.Add(Me.Label42)
        Me.GroupBox8.Controls.Add(Me.cmbtpProcRetPrinc)
        Me.GroupBox8.Controls.Add(Me.Label41)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(889, 126)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Informações de processos relacionados a não retenção de contribuição previdenciár" & _
    "ia"
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 73)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(281, 13)
        Me.Label44.TabIndex = 36
        Me.Label44.Text = "Valor de retenção de contribuição previdenciária principal " & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'txtvalorPrinc
        Me.txtvalorPrinc.Location = New System.Drawing.Point(9, 89)
        Me.txtvalorPrinc.Name = "txtvalorPrinc"
        Me.txtvalorPrinc.Size = New System.Drawing.Size(102, 20)
        Me.txtvalorPrinc.TabIndex = 35
        'txtcodSuspPrinc
        Me.txtcodSuspPrinc.Location = New System.Drawing.Point(318, 37)
        Me.txtcodSuspPrinc.MaxLength = 14
        Me.txtcodSuspPrinc.Name = "txtcodSuspPrinc"
        Me.txtcodSuspPrinc.Size = New System.Drawing.Size(102, 20)
        Me.txtcodSuspPrinc.TabIndex = 34
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(315, 21)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(175, 13)
        Me.Label43.TabIndex = 33
        Me.Label43.Text = "Código do Indicativo da Suspensão"
        'txtnrProcRetPrinc
        Me.txtnrProcRetPrinc.Location = New System.Drawing.Point(192, 37)
        Me.txtnrProcRetPrinc.MaxLength = 21
        Me.txtnrProcRetPrinc.Name = "txtnrProcRetPrinc"
        Me.txtnrProcRetPrinc.Size = New System.Drawing.Size(102, 20)
        Me.txtnrProcRetPrinc.TabIndex = 32
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(189, 21)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(108, 13)
        Me.Label42.TabIndex = 31
        Me.Label42.Text = "Número do processo " & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'cmbtpProcRetPrinc
        Me.cmbtpProcRetPrinc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpProcRetPrinc.DropDownWidth = 130
        Me.cmbtpProcRetPrinc.FormattingEnabled = True
        Me.cmbtpProcRetPrinc.Location = New System.Drawing.Point(9, 37)
        Me.cmbtpProcRetPrinc.Name = "cmbtpProcRetPrinc"
        Me.cmbtpProcRetPrinc.Size = New System.Drawing.Size(161, 21)
        Me.cmbtpProcRetPrinc.TabIndex = 2
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 21)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(89, 13)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "Tipo de processo"
        'DataGridView1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(909, 136)
        Me.DataGridView1.TabIndex = 33
        'dtpGeracao
        Me.dtpGeracao.CustomFormat = "MM/yyyy"
        Me.dtpGeracao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeracao.Location = New System.Drawing.Point(242, 4)
        Me.dtpGeracao.Name = "dtpGeracao"
        Me.dtpGeracao.ShowUpDown = True
        Me.dtpGeracao.Size = New System.Drawing.Size(66, 20)
        Me.dtpGeracao.TabIndex = 34
        'R2010
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(911, 679)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpGeracao)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "R2010"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "R-2010 - Retenção Contribuição Previdenciária - Serviços Tomados"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpInfoContrib.ResumeLayout(False)
        Me.grpInfoContrib.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpIndicativoPrest.ResumeLayout(False)
        Me.grpIndicativoPrest.PerformLayout()
        Me.pnlTomador.ResumeLayout(False)
        Me.pnlTomador.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.tbpage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.dtgNotas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
