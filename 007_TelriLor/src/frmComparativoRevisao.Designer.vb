Partial Class frmComparativoRevisao
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConsultar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bntOperarExcel = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnGerarTemplate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImportarPlanilha = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSalvarImportacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnProcessarComparativo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImprimirRelatorio = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEstatistica = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOperarXML = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnImportarXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarImportacao2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnProcessarComparativo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImprimirRelatorio2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEstatistica2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.lstBaseSPEDPlanilha = New System.Windows.Forms.ListBox()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblReferenciaisNaoLocalizadosPerc = New System.Windows.Forms.Label()
        Me.lblReferenciaisLocalizadosPerc = New System.Windows.Forms.Label()
        Me.lblReferenciaisNaoLocalizados = New System.Windows.Forms.Label()
        Me.lblReferenciaisLocalizados = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.btnFechar = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblTotCOFINS_Aliq_Perc = New System.Windows.Forms.Label()
        Me.lblTotCOFINS_Aliq = New System.Windows.Forms.Label()
        Me.lblTotCOFINS_CST_Perc = New System.Windows.Forms.Label()
        Me.lblTotCOFINS_CST = New System.Windows.Forms.Label()
        Me.lblTotCOFINS_Perc = New System.Windows.Forms.Label()
        Me.lblTotCOFINS = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblTotPIS_Aliq_Perc = New System.Windows.Forms.Label()
        Me.lblTotPIS_Aliq = New System.Windows.Forms.Label()
        Me.lblTotPIS_CST_Perc = New System.Windows.Forms.Label()
        Me.lblTotPIS_CST = New System.Windows.Forms.Label()
        Me.lblTotPIS_Perc = New System.Windows.Forms.Label()
        Me.lblTotPIS = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblTotIPI_Aliq_Perc = New System.Windows.Forms.Label()
        Me.lblTotIPI_Aliq = New System.Windows.Forms.Label()
        Me.lblTotIPI_CST_Perc = New System.Windows.Forms.Label()
        Me.lblTotIPI_CST = New System.Windows.Forms.Label()
        Me.lblTotIPI_Perc = New System.Windows.Forms.Label()
        Me.lblTotIPI = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblTotICMS_Aliq_Perc = New System.Windows.Forms.Label()
        Me.lblTotICMS_Aliq = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblTotICMS_CST_Perc = New System.Windows.Forms.Label()
        Me.lblTotICMS_CST = New System.Windows.Forms.Label()
        Me.lblTotICMS_Perc = New System.Windows.Forms.Label()
        Me.lblTotICMS = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTotProdutos = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbCaixaEntradaPlanilha = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbCentralizadorPlanilha = New System.Windows.Forms.ComboBox()
        Me.lstBaseSPEDFornecedor = New System.Windows.Forms.ListBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbRegimeTributario = New System.Windows.Forms.ComboBox()
        Me.cmbUF = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cmbCaixaEntradaFornecedor = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbCentralizadorFornecedor = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbIndAtiv = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator4, Me.btnConsultar, Me.ToolStripSeparator1, Me.bntOperarExcel, Me.ToolStripSeparator7, Me.btnOperarXML, Me.ToolStripSeparator2})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1274, 25)
        Me.ToolStrip.TabIndex = 7
        Me.ToolStrip.Text = "ToolStrip1"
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnConsultar
        '
        Me.btnConsultar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConsultar.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnConsultar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(23, 22)
        Me.btnConsultar.Text = "ToolStripButton1"
        Me.btnConsultar.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'bntOperarExcel
        '
        Me.bntOperarExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bntOperarExcel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGerarTemplate, Me.ToolStripMenuItem1, Me.btnImportarPlanilha, Me.btnSalvarImportacao, Me.ToolStripMenuItem3, Me.btnProcessarComparativo, Me.ToolStripMenuItem2, Me.btnImprimirRelatorio, Me.btnEstatistica})
        Me.bntOperarExcel.Image = My.Resources.Resources.OptionsHS
        Me.bntOperarExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bntOperarExcel.Name = "bntOperarExcel"
        Me.bntOperarExcel.Size = New System.Drawing.Size(29, 22)
        Me.bntOperarExcel.Text = "ToolStripDropDownButton1"
        '
        'btnGerarTemplate
        '
        Me.btnGerarTemplate.Image = My.Resources.Resources.NewDocumentHS
        Me.btnGerarTemplate.Name = "btnGerarTemplate"
        Me.btnGerarTemplate.Size = New System.Drawing.Size(444, 22)
        Me.btnGerarTemplate.Text = "Passo 1 - Gerar Planilha Template para subir cadastro a ser comparado"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(441, 6)
        '
        'btnImportarPlanilha
        '
        Me.btnImportarPlanilha.Image = My.Resources.Resources.excel
        Me.btnImportarPlanilha.Name = "btnImportarPlanilha"
        Me.btnImportarPlanilha.Size = New System.Drawing.Size(444, 22)
        Me.btnImportarPlanilha.Text = "Passo 2 - Importar Planilha Cadastro a ser comparado"
        '
        'btnSalvarImportacao
        '
        Me.btnSalvarImportacao.Image = My.Resources.Resources.saveHS
        Me.btnSalvarImportacao.Name = "btnSalvarImportacao"
        Me.btnSalvarImportacao.Size = New System.Drawing.Size(444, 22)
        Me.btnSalvarImportacao.Text = "Passo 3 - Subir Planilha Cadastro a ser comparado"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(441, 6)
        '
        'btnProcessarComparativo
        '
        Me.btnProcessarComparativo.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnProcessarComparativo.Name = "btnProcessarComparativo"
        Me.btnProcessarComparativo.Size = New System.Drawing.Size(444, 22)
        Me.btnProcessarComparativo.Text = "Passo 4 - Processar Comparativo"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(441, 6)
        '
        'btnImprimirRelatorio
        '
        Me.btnImprimirRelatorio.Image = My.Resources.Resources.PrintHS
        Me.btnImprimirRelatorio.Name = "btnImprimirRelatorio"
        Me.btnImprimirRelatorio.Size = New System.Drawing.Size(444, 22)
        Me.btnImprimirRelatorio.Text = "Imprimir Relatorio"
        '
        'btnEstatistica
        '
        Me.btnEstatistica.Image = My.Resources.Resources.graphhs
        Me.btnEstatistica.Name = "btnEstatistica"
        Me.btnEstatistica.Size = New System.Drawing.Size(444, 22)
        Me.btnEstatistica.Text = "Ver Estatistica"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnOperarXML
        '
        Me.btnOperarXML.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOperarXML.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImportarXML, Me.ToolStripMenuItem4, Me.btnSalvarImportacao2, Me.ToolStripSeparator3, Me.btnProcessarComparativo2, Me.ToolStripSeparator5, Me.btnImprimirRelatorio2, Me.btnEstatistica2})
        Me.btnOperarXML.Image = My.Resources.Resources.OptionsHS
        Me.btnOperarXML.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOperarXML.Name = "btnOperarXML"
        Me.btnOperarXML.Size = New System.Drawing.Size(29, 22)
        Me.btnOperarXML.Text = "ToolStripDropDownButton1"
        '
        'btnImportarXML
        '
        Me.btnImportarXML.Image = My.Resources.Resources.XMLFileHS
        Me.btnImportarXML.Name = "btnImportarXML"
        Me.btnImportarXML.Size = New System.Drawing.Size(293, 22)
        Me.btnImportarXML.Text = "Passo 1 - Ler Produtos de XMLs"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(290, 6)
        '
        'btnSalvarImportacao2
        '
        Me.btnSalvarImportacao2.Image = My.Resources.Resources.saveHS
        Me.btnSalvarImportacao2.Name = "btnSalvarImportacao2"
        Me.btnSalvarImportacao2.Size = New System.Drawing.Size(293, 22)
        Me.btnSalvarImportacao2.Text = "Passo 2 - Subir Produtos a ser comparado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(290, 6)
        '
        'btnProcessarComparativo2
        '
        Me.btnProcessarComparativo2.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnProcessarComparativo2.Name = "btnProcessarComparativo2"
        Me.btnProcessarComparativo2.Size = New System.Drawing.Size(293, 22)
        Me.btnProcessarComparativo2.Text = "Passo 3 - Processar Comparativo"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(290, 6)
        '
        'btnImprimirRelatorio2
        '
        Me.btnImprimirRelatorio2.Image = My.Resources.Resources.PrintHS
        Me.btnImprimirRelatorio2.Name = "btnImprimirRelatorio2"
        Me.btnImprimirRelatorio2.Size = New System.Drawing.Size(293, 22)
        Me.btnImprimirRelatorio2.Text = "Imprimir Relatorio"
        '
        'btnEstatistica2
        '
        Me.btnEstatistica2.Image = My.Resources.Resources.graphhs
        Me.btnEstatistica2.Name = "btnEstatistica2"
        Me.btnEstatistica2.Size = New System.Drawing.Size(293, 22)
        Me.btnEstatistica2.Text = "Ver Estatistica"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 150)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1268, 472)
        Me.DataGridView1.TabIndex = 6
        '
        'lstBaseSPEDPlanilha
        '
        Me.lstBaseSPEDPlanilha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBaseSPEDPlanilha.FormattingEnabled = True
        Me.lstBaseSPEDPlanilha.Location = New System.Drawing.Point(1100, 26)
        Me.lstBaseSPEDPlanilha.Name = "lstBaseSPEDPlanilha"
        Me.lstBaseSPEDPlanilha.Size = New System.Drawing.Size(131, 17)
        Me.lstBaseSPEDPlanilha.TabIndex = 8
        Me.lstBaseSPEDPlanilha.Visible = False
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 625)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1274, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 149
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(250, 16)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.Chart1)
        Me.Panel1.Controls.Add(Me.btnFechar)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(236, 159)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(816, 451)
        Me.Panel1.TabIndex = 150
        Me.Panel1.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblReferenciaisNaoLocalizadosPerc)
        Me.GroupBox4.Controls.Add(Me.lblReferenciaisLocalizadosPerc)
        Me.GroupBox4.Controls.Add(Me.lblReferenciaisNaoLocalizados)
        Me.GroupBox4.Controls.Add(Me.lblReferenciaisLocalizados)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Location = New System.Drawing.Point(551, 68)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(250, 76)
        Me.GroupBox4.TabIndex = 154
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Referenciais:"
        '
        'lblReferenciaisNaoLocalizadosPerc
        '
        Me.lblReferenciaisNaoLocalizadosPerc.AutoSize = True
        Me.lblReferenciaisNaoLocalizadosPerc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferenciaisNaoLocalizadosPerc.Location = New System.Drawing.Point(192, 52)
        Me.lblReferenciaisNaoLocalizadosPerc.Name = "lblReferenciaisNaoLocalizadosPerc"
        Me.lblReferenciaisNaoLocalizadosPerc.Size = New System.Drawing.Size(42, 13)
        Me.lblReferenciaisNaoLocalizadosPerc.TabIndex = 157
        Me.lblReferenciaisNaoLocalizadosPerc.Text = "999,9%"
        '
        'lblReferenciaisLocalizadosPerc
        '
        Me.lblReferenciaisLocalizadosPerc.AutoSize = True
        Me.lblReferenciaisLocalizadosPerc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferenciaisLocalizadosPerc.Location = New System.Drawing.Point(192, 24)
        Me.lblReferenciaisLocalizadosPerc.Name = "lblReferenciaisLocalizadosPerc"
        Me.lblReferenciaisLocalizadosPerc.Size = New System.Drawing.Size(42, 13)
        Me.lblReferenciaisLocalizadosPerc.TabIndex = 156
        Me.lblReferenciaisLocalizadosPerc.Text = "999,9%"
        '
        'lblReferenciaisNaoLocalizados
        '
        Me.lblReferenciaisNaoLocalizados.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblReferenciaisNaoLocalizados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferenciaisNaoLocalizados.Location = New System.Drawing.Point(114, 48)
        Me.lblReferenciaisNaoLocalizados.Name = "lblReferenciaisNaoLocalizados"
        Me.lblReferenciaisNaoLocalizados.Size = New System.Drawing.Size(72, 18)
        Me.lblReferenciaisNaoLocalizados.TabIndex = 155
        Me.lblReferenciaisNaoLocalizados.Text = "999999"
        Me.lblReferenciaisNaoLocalizados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReferenciaisLocalizados
        '
        Me.lblReferenciaisLocalizados.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblReferenciaisLocalizados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferenciaisLocalizados.Location = New System.Drawing.Point(114, 20)
        Me.lblReferenciaisLocalizados.Name = "lblReferenciaisLocalizados"
        Me.lblReferenciaisLocalizados.Size = New System.Drawing.Size(72, 18)
        Me.lblReferenciaisLocalizados.TabIndex = 154
        Me.lblReferenciaisLocalizados.Text = "999999"
        Me.lblReferenciaisLocalizados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 13)
        Me.Label10.TabIndex = 153
        Me.Label10.Text = "Não Localizados:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(30, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 152
        Me.Label7.Text = "Localizados:"
        '
        'Chart1
        '
        ChartArea2.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea2)
        Legend2.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend2)
        Me.Chart1.Location = New System.Drawing.Point(14, 166)
        Me.Chart1.Name = "Chart1"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Size = New System.Drawing.Size(787, 271)
        Me.Chart1.TabIndex = 151
        Me.Chart1.Text = "Chart1"
        '
        'btnFechar
        '
        Me.btnFechar.Location = New System.Drawing.Point(652, 25)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(75, 31)
        Me.btnFechar.TabIndex = 1
        Me.btnFechar.Text = "Fechar"
        Me.btnFechar.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblTotCOFINS_Aliq_Perc)
        Me.GroupBox1.Controls.Add(Me.lblTotCOFINS_Aliq)
        Me.GroupBox1.Controls.Add(Me.lblTotCOFINS_CST_Perc)
        Me.GroupBox1.Controls.Add(Me.lblTotCOFINS_CST)
        Me.GroupBox1.Controls.Add(Me.lblTotCOFINS_Perc)
        Me.GroupBox1.Controls.Add(Me.lblTotCOFINS)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.lblTotPIS_Aliq_Perc)
        Me.GroupBox1.Controls.Add(Me.lblTotPIS_Aliq)
        Me.GroupBox1.Controls.Add(Me.lblTotPIS_CST_Perc)
        Me.GroupBox1.Controls.Add(Me.lblTotPIS_CST)
        Me.GroupBox1.Controls.Add(Me.lblTotPIS_Perc)
        Me.GroupBox1.Controls.Add(Me.lblTotPIS)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.lblTotIPI_Aliq_Perc)
        Me.GroupBox1.Controls.Add(Me.lblTotIPI_Aliq)
        Me.GroupBox1.Controls.Add(Me.lblTotIPI_CST_Perc)
        Me.GroupBox1.Controls.Add(Me.lblTotIPI_CST)
        Me.GroupBox1.Controls.Add(Me.lblTotIPI_Perc)
        Me.GroupBox1.Controls.Add(Me.lblTotIPI)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.lblTotICMS_Aliq_Perc)
        Me.GroupBox1.Controls.Add(Me.lblTotICMS_Aliq)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lblTotICMS_CST_Perc)
        Me.GroupBox1.Controls.Add(Me.lblTotICMS_CST)
        Me.GroupBox1.Controls.Add(Me.lblTotICMS_Perc)
        Me.GroupBox1.Controls.Add(Me.lblTotICMS)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblTotProdutos)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(527, 140)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Produtos"
        '
        'lblTotCOFINS_Aliq_Perc
        '
        Me.lblTotCOFINS_Aliq_Perc.AutoSize = True
        Me.lblTotCOFINS_Aliq_Perc.ForeColor = System.Drawing.Color.DarkViolet
        Me.lblTotCOFINS_Aliq_Perc.Location = New System.Drawing.Point(472, 112)
        Me.lblTotCOFINS_Aliq_Perc.Name = "lblTotCOFINS_Aliq_Perc"
        Me.lblTotCOFINS_Aliq_Perc.Size = New System.Drawing.Size(42, 13)
        Me.lblTotCOFINS_Aliq_Perc.TabIndex = 33
        Me.lblTotCOFINS_Aliq_Perc.Text = "999,9%"
        '
        'lblTotCOFINS_Aliq
        '
        Me.lblTotCOFINS_Aliq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotCOFINS_Aliq.ForeColor = System.Drawing.Color.DarkViolet
        Me.lblTotCOFINS_Aliq.Location = New System.Drawing.Point(417, 112)
        Me.lblTotCOFINS_Aliq.Name = "lblTotCOFINS_Aliq"
        Me.lblTotCOFINS_Aliq.Size = New System.Drawing.Size(50, 13)
        Me.lblTotCOFINS_Aliq.TabIndex = 32
        Me.lblTotCOFINS_Aliq.Text = "999999"
        Me.lblTotCOFINS_Aliq.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotCOFINS_CST_Perc
        '
        Me.lblTotCOFINS_CST_Perc.AutoSize = True
        Me.lblTotCOFINS_CST_Perc.ForeColor = System.Drawing.Color.DarkViolet
        Me.lblTotCOFINS_CST_Perc.Location = New System.Drawing.Point(358, 112)
        Me.lblTotCOFINS_CST_Perc.Name = "lblTotCOFINS_CST_Perc"
        Me.lblTotCOFINS_CST_Perc.Size = New System.Drawing.Size(42, 13)
        Me.lblTotCOFINS_CST_Perc.TabIndex = 31
        Me.lblTotCOFINS_CST_Perc.Text = "999,9%"
        '
        'lblTotCOFINS_CST
        '
        Me.lblTotCOFINS_CST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotCOFINS_CST.ForeColor = System.Drawing.Color.DarkViolet
        Me.lblTotCOFINS_CST.Location = New System.Drawing.Point(303, 112)
        Me.lblTotCOFINS_CST.Name = "lblTotCOFINS_CST"
        Me.lblTotCOFINS_CST.Size = New System.Drawing.Size(50, 13)
        Me.lblTotCOFINS_CST.TabIndex = 30
        Me.lblTotCOFINS_CST.Text = "999999"
        Me.lblTotCOFINS_CST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotCOFINS_Perc
        '
        Me.lblTotCOFINS_Perc.AutoSize = True
        Me.lblTotCOFINS_Perc.ForeColor = System.Drawing.Color.DarkViolet
        Me.lblTotCOFINS_Perc.Location = New System.Drawing.Point(250, 112)
        Me.lblTotCOFINS_Perc.Name = "lblTotCOFINS_Perc"
        Me.lblTotCOFINS_Perc.Size = New System.Drawing.Size(42, 13)
        Me.lblTotCOFINS_Perc.TabIndex = 29
        Me.lblTotCOFINS_Perc.Text = "999,9%"
        '
        'lblTotCOFINS
        '
        Me.lblTotCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotCOFINS.ForeColor = System.Drawing.Color.DarkViolet
        Me.lblTotCOFINS.Location = New System.Drawing.Point(195, 112)
        Me.lblTotCOFINS.Name = "lblTotCOFINS"
        Me.lblTotCOFINS.Size = New System.Drawing.Size(50, 13)
        Me.lblTotCOFINS.TabIndex = 28
        Me.lblTotCOFINS.Text = "999999"
        Me.lblTotCOFINS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(10, 112)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(179, 13)
        Me.Label32.TabIndex = 27
        Me.Label32.Text = "Tiveram Revisões no COFINS:"
        '
        'lblTotPIS_Aliq_Perc
        '
        Me.lblTotPIS_Aliq_Perc.AutoSize = True
        Me.lblTotPIS_Aliq_Perc.ForeColor = System.Drawing.Color.Red
        Me.lblTotPIS_Aliq_Perc.Location = New System.Drawing.Point(472, 92)
        Me.lblTotPIS_Aliq_Perc.Name = "lblTotPIS_Aliq_Perc"
        Me.lblTotPIS_Aliq_Perc.Size = New System.Drawing.Size(42, 13)
        Me.lblTotPIS_Aliq_Perc.TabIndex = 26
        Me.lblTotPIS_Aliq_Perc.Text = "999,9%"
        '
        'lblTotPIS_Aliq
        '
        Me.lblTotPIS_Aliq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotPIS_Aliq.ForeColor = System.Drawing.Color.Red
        Me.lblTotPIS_Aliq.Location = New System.Drawing.Point(417, 92)
        Me.lblTotPIS_Aliq.Name = "lblTotPIS_Aliq"
        Me.lblTotPIS_Aliq.Size = New System.Drawing.Size(50, 13)
        Me.lblTotPIS_Aliq.TabIndex = 25
        Me.lblTotPIS_Aliq.Text = "999999"
        Me.lblTotPIS_Aliq.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotPIS_CST_Perc
        '
        Me.lblTotPIS_CST_Perc.AutoSize = True
        Me.lblTotPIS_CST_Perc.ForeColor = System.Drawing.Color.Red
        Me.lblTotPIS_CST_Perc.Location = New System.Drawing.Point(358, 92)
        Me.lblTotPIS_CST_Perc.Name = "lblTotPIS_CST_Perc"
        Me.lblTotPIS_CST_Perc.Size = New System.Drawing.Size(42, 13)
        Me.lblTotPIS_CST_Perc.TabIndex = 24
        Me.lblTotPIS_CST_Perc.Text = "999,9%"
        '
        'lblTotPIS_CST
        '
        Me.lblTotPIS_CST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotPIS_CST.ForeColor = System.Drawing.Color.Red
        Me.lblTotPIS_CST.Location = New System.Drawing.Point(303, 92)
        Me.lblTotPIS_CST.Name = "lblTotPIS_CST"
        Me.lblTotPIS_CST.Size = New System.Drawing.Size(50, 13)
        Me.lblTotPIS_CST.TabIndex = 23
        Me.lblTotPIS_CST.Text = "999999"
        Me.lblTotPIS_CST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotPIS_Perc
        '
        Me.lblTotPIS_Perc.AutoSize = True
        Me.lblTotPIS_Perc.ForeColor = System.Drawing.Color.Red
        Me.lblTotPIS_Perc.Location = New System.Drawing.Point(250, 92)
        Me.lblTotPIS_Perc.Name = "lblTotPIS_Perc"
        Me.lblTotPIS_Perc.Size = New System.Drawing.Size(42, 13)
        Me.lblTotPIS_Perc.TabIndex = 22
        Me.lblTotPIS_Perc.Text = "999,9%"
        '
        'lblTotPIS
        '
        Me.lblTotPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotPIS.ForeColor = System.Drawing.Color.Red
        Me.lblTotPIS.Location = New System.Drawing.Point(195, 92)
        Me.lblTotPIS.Name = "lblTotPIS"
        Me.lblTotPIS.Size = New System.Drawing.Size(50, 13)
        Me.lblTotPIS.TabIndex = 21
        Me.lblTotPIS.Text = "999999"
        Me.lblTotPIS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(35, 92)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(154, 13)
        Me.Label25.TabIndex = 20
        Me.Label25.Text = "Tiveram Revisões no PIS:"
        '
        'lblTotIPI_Aliq_Perc
        '
        Me.lblTotIPI_Aliq_Perc.AutoSize = True
        Me.lblTotIPI_Aliq_Perc.ForeColor = System.Drawing.Color.Green
        Me.lblTotIPI_Aliq_Perc.Location = New System.Drawing.Point(472, 72)
        Me.lblTotIPI_Aliq_Perc.Name = "lblTotIPI_Aliq_Perc"
        Me.lblTotIPI_Aliq_Perc.Size = New System.Drawing.Size(42, 13)
        Me.lblTotIPI_Aliq_Perc.TabIndex = 19
        Me.lblTotIPI_Aliq_Perc.Text = "999,9%"
        '
        'lblTotIPI_Aliq
        '
        Me.lblTotIPI_Aliq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIPI_Aliq.ForeColor = System.Drawing.Color.Green
        Me.lblTotIPI_Aliq.Location = New System.Drawing.Point(417, 72)
        Me.lblTotIPI_Aliq.Name = "lblTotIPI_Aliq"
        Me.lblTotIPI_Aliq.Size = New System.Drawing.Size(50, 13)
        Me.lblTotIPI_Aliq.TabIndex = 18
        Me.lblTotIPI_Aliq.Text = "999999"
        Me.lblTotIPI_Aliq.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotIPI_CST_Perc
        '
        Me.lblTotIPI_CST_Perc.AutoSize = True
        Me.lblTotIPI_CST_Perc.ForeColor = System.Drawing.Color.Green
        Me.lblTotIPI_CST_Perc.Location = New System.Drawing.Point(358, 72)
        Me.lblTotIPI_CST_Perc.Name = "lblTotIPI_CST_Perc"
        Me.lblTotIPI_CST_Perc.Size = New System.Drawing.Size(42, 13)
        Me.lblTotIPI_CST_Perc.TabIndex = 17
        Me.lblTotIPI_CST_Perc.Text = "999,9%"
        '
        'lblTotIPI_CST
        '
        Me.lblTotIPI_CST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIPI_CST.ForeColor = System.Drawing.Color.Green
        Me.lblTotIPI_CST.Location = New System.Drawing.Point(303, 72)
        Me.lblTotIPI_CST.Name = "lblTotIPI_CST"
        Me.lblTotIPI_CST.Size = New System.Drawing.Size(50, 13)
        Me.lblTotIPI_CST.TabIndex = 16
        Me.lblTotIPI_CST.Text = "999999"
        Me.lblTotIPI_CST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotIPI_Perc
        '
        Me.lblTotIPI_Perc.AutoSize = True
        Me.lblTotIPI_Perc.ForeColor = System.Drawing.Color.Green
        Me.lblTotIPI_Perc.Location = New System.Drawing.Point(250, 72)
        Me.lblTotIPI_Perc.Name = "lblTotIPI_Perc"
        Me.lblTotIPI_Perc.Size = New System.Drawing.Size(42, 13)
        Me.lblTotIPI_Perc.TabIndex = 15
        Me.lblTotIPI_Perc.Text = "999,9%"
        '
        'lblTotIPI
        '
        Me.lblTotIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIPI.ForeColor = System.Drawing.Color.Green
        Me.lblTotIPI.Location = New System.Drawing.Point(195, 72)
        Me.lblTotIPI.Name = "lblTotIPI"
        Me.lblTotIPI.Size = New System.Drawing.Size(50, 13)
        Me.lblTotIPI.TabIndex = 14
        Me.lblTotIPI.Text = "999999"
        Me.lblTotIPI.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(39, 72)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(150, 13)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Tiveram Revisões no IPI:"
        '
        'lblTotICMS_Aliq_Perc
        '
        Me.lblTotICMS_Aliq_Perc.AutoSize = True
        Me.lblTotICMS_Aliq_Perc.ForeColor = System.Drawing.Color.Blue
        Me.lblTotICMS_Aliq_Perc.Location = New System.Drawing.Point(472, 52)
        Me.lblTotICMS_Aliq_Perc.Name = "lblTotICMS_Aliq_Perc"
        Me.lblTotICMS_Aliq_Perc.Size = New System.Drawing.Size(42, 13)
        Me.lblTotICMS_Aliq_Perc.TabIndex = 12
        Me.lblTotICMS_Aliq_Perc.Text = "999,9%"
        '
        'lblTotICMS_Aliq
        '
        Me.lblTotICMS_Aliq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotICMS_Aliq.ForeColor = System.Drawing.Color.Blue
        Me.lblTotICMS_Aliq.Location = New System.Drawing.Point(417, 52)
        Me.lblTotICMS_Aliq.Name = "lblTotICMS_Aliq"
        Me.lblTotICMS_Aliq.Size = New System.Drawing.Size(50, 13)
        Me.lblTotICMS_Aliq.TabIndex = 11
        Me.lblTotICMS_Aliq.Text = "999999"
        Me.lblTotICMS_Aliq.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(408, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 24)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Na Alíquota"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(303, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 24)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "No CST"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotICMS_CST_Perc
        '
        Me.lblTotICMS_CST_Perc.AutoSize = True
        Me.lblTotICMS_CST_Perc.ForeColor = System.Drawing.Color.Blue
        Me.lblTotICMS_CST_Perc.Location = New System.Drawing.Point(358, 52)
        Me.lblTotICMS_CST_Perc.Name = "lblTotICMS_CST_Perc"
        Me.lblTotICMS_CST_Perc.Size = New System.Drawing.Size(42, 13)
        Me.lblTotICMS_CST_Perc.TabIndex = 8
        Me.lblTotICMS_CST_Perc.Text = "999,9%"
        '
        'lblTotICMS_CST
        '
        Me.lblTotICMS_CST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotICMS_CST.ForeColor = System.Drawing.Color.Blue
        Me.lblTotICMS_CST.Location = New System.Drawing.Point(303, 52)
        Me.lblTotICMS_CST.Name = "lblTotICMS_CST"
        Me.lblTotICMS_CST.Size = New System.Drawing.Size(50, 13)
        Me.lblTotICMS_CST.TabIndex = 7
        Me.lblTotICMS_CST.Text = "999999"
        Me.lblTotICMS_CST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotICMS_Perc
        '
        Me.lblTotICMS_Perc.AutoSize = True
        Me.lblTotICMS_Perc.ForeColor = System.Drawing.Color.Blue
        Me.lblTotICMS_Perc.Location = New System.Drawing.Point(250, 52)
        Me.lblTotICMS_Perc.Name = "lblTotICMS_Perc"
        Me.lblTotICMS_Perc.Size = New System.Drawing.Size(42, 13)
        Me.lblTotICMS_Perc.TabIndex = 6
        Me.lblTotICMS_Perc.Text = "999,9%"
        '
        'lblTotICMS
        '
        Me.lblTotICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotICMS.ForeColor = System.Drawing.Color.Blue
        Me.lblTotICMS.Location = New System.Drawing.Point(195, 52)
        Me.lblTotICMS.Name = "lblTotICMS"
        Me.lblTotICMS.Size = New System.Drawing.Size(50, 13)
        Me.lblTotICMS.TabIndex = 5
        Me.lblTotICMS.Text = "999999"
        Me.lblTotICMS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(25, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Tiveram Revisões no ICMS:"
        '
        'lblTotProdutos
        '
        Me.lblTotProdutos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotProdutos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotProdutos.Location = New System.Drawing.Point(195, 21)
        Me.lblTotProdutos.Name = "lblTotProdutos"
        Me.lblTotProdutos.Size = New System.Drawing.Size(97, 24)
        Me.lblTotProdutos.TabIndex = 3
        Me.lblTotProdutos.Text = "999999"
        Me.lblTotProdutos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(64, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Qtde Total Produtos:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 151
        Me.Label2.Text = "Centralizador:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbCaixaEntradaPlanilha)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmbCentralizadorPlanilha)
        Me.GroupBox2.Controls.Add(Me.lstBaseSPEDPlanilha)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.lstBaseSPEDFornecedor)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1250, 44)
        Me.GroupBox2.TabIndex = 152
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Caixa Entrada que Tera Sua Planilha Analisada"
        '
        'cmbCaixaEntradaPlanilha
        '
        Me.cmbCaixaEntradaPlanilha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCaixaEntradaPlanilha.FormattingEnabled = True
        Me.cmbCaixaEntradaPlanilha.Location = New System.Drawing.Point(599, 15)
        Me.cmbCaixaEntradaPlanilha.Name = "cmbCaixaEntradaPlanilha"
        Me.cmbCaixaEntradaPlanilha.Size = New System.Drawing.Size(426, 21)
        Me.cmbCaixaEntradaPlanilha.TabIndex = 154
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(502, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 153
        Me.Label3.Text = "Caixa de Entrada:"
        '
        'cmbCentralizadorPlanilha
        '
        Me.cmbCentralizadorPlanilha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentralizadorPlanilha.FormattingEnabled = True
        Me.cmbCentralizadorPlanilha.Location = New System.Drawing.Point(91, 16)
        Me.cmbCentralizadorPlanilha.Name = "cmbCentralizadorPlanilha"
        Me.cmbCentralizadorPlanilha.Size = New System.Drawing.Size(397, 21)
        Me.cmbCentralizadorPlanilha.TabIndex = 152
        '
        'lstBaseSPEDFornecedor
        '
        Me.lstBaseSPEDFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBaseSPEDFornecedor.FormattingEnabled = True
        Me.lstBaseSPEDFornecedor.Location = New System.Drawing.Point(1044, 10)
        Me.lstBaseSPEDFornecedor.Name = "lstBaseSPEDFornecedor"
        Me.lstBaseSPEDFornecedor.Size = New System.Drawing.Size(80, 17)
        Me.lstBaseSPEDFornecedor.TabIndex = 8
        Me.lstBaseSPEDFornecedor.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbIndAtiv)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.cmbRegimeTributario)
        Me.GroupBox3.Controls.Add(Me.cmbUF)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.cmbCaixaEntradaFornecedor)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.cmbCentralizadorFornecedor)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 78)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1250, 64)
        Me.GroupBox3.TabIndex = 153
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Caixa Entrada Cujo Cadastro de Produto Revisado Fornecerá os Impostos para a Compa" & _
            "ração"
        '
        'cmbRegimeTributario
        '
        Me.cmbRegimeTributario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRegimeTributario.FormattingEnabled = True
        Me.cmbRegimeTributario.Location = New System.Drawing.Point(1118, 13)
        Me.cmbRegimeTributario.Name = "cmbRegimeTributario"
        Me.cmbRegimeTributario.Size = New System.Drawing.Size(126, 21)
        Me.cmbRegimeTributario.TabIndex = 197
        '
        'cmbUF
        '
        Me.cmbUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUF.FormattingEnabled = True
        Me.cmbUF.Location = New System.Drawing.Point(1064, 13)
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(48, 21)
        Me.cmbUF.TabIndex = 195
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(1031, 17)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(27, 13)
        Me.Label36.TabIndex = 194
        Me.Label36.Text = "UF:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCaixaEntradaFornecedor
        '
        Me.cmbCaixaEntradaFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCaixaEntradaFornecedor.FormattingEnabled = True
        Me.cmbCaixaEntradaFornecedor.Location = New System.Drawing.Point(599, 16)
        Me.cmbCaixaEntradaFornecedor.Name = "cmbCaixaEntradaFornecedor"
        Me.cmbCaixaEntradaFornecedor.Size = New System.Drawing.Size(426, 21)
        Me.cmbCaixaEntradaFornecedor.TabIndex = 154
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(502, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 153
        Me.Label5.Text = "Caixa de Entrada:"
        '
        'cmbCentralizadorFornecedor
        '
        Me.cmbCentralizadorFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentralizadorFornecedor.FormattingEnabled = True
        Me.cmbCentralizadorFornecedor.Location = New System.Drawing.Point(91, 17)
        Me.cmbCentralizadorFornecedor.Name = "cmbCentralizadorFornecedor"
        Me.cmbCentralizadorFornecedor.Size = New System.Drawing.Size(397, 21)
        Me.cmbCentralizadorFornecedor.TabIndex = 152
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 151
        Me.Label6.Text = "Centralizador:"
        '
        'cmbIndAtiv
        '
        Me.cmbIndAtiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndAtiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIndAtiv.FormattingEnabled = True
        Me.cmbIndAtiv.Location = New System.Drawing.Point(1038, 40)
        Me.cmbIndAtiv.Name = "cmbIndAtiv"
        Me.cmbIndAtiv.Size = New System.Drawing.Size(206, 21)
        Me.cmbIndAtiv.TabIndex = 155
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(866, 43)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(159, 13)
        Me.Label28.TabIndex = 156
        Me.Label28.Text = "Indicador de Atividade (SEFAZ):"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmComparativoRevisao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1274, 647)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComparativoRevisao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(TelriLor) - Gerar Comparativo Cadastro do Cliente x Revisado"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
