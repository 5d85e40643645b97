Partial Class frmTORROREXDivergenciasICMSCreditoOutorgado
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTORROREXDivergenciasICMSCreditoOutorgado))
        Me.dtg = New System.Windows.Forms.DataGridView()
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbTipoDocumento = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.txtNroNF = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnCreditoOutorgado = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDivergenciaCreditoOutorgado = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCreditoOutorgadoComMediaNoFaturamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGerarEstornoE113 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGerarPlanilhaExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.txtAte = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnReprocessarTicket = New System.Windows.Forms.ToolStripButton()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.btnProdutosAtalho = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtDe = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.dtg2 = New System.Windows.Forms.DataGridView()
        Me.lblTotolCreditoOutorgado = New System.Windows.Forms.Label()
        Me.txtRegrasCreditoOutorgado = New System.Windows.Forms.TextBox()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolBar1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dtg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.AllowUserToOrderColumns = True
        Me.dtg.AllowUserToResizeColumns = False
        Me.dtg.AllowUserToResizeRows = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtg.DefaultCellStyle = DataGridViewCellStyle9
        Me.dtg.Location = New System.Drawing.Point(-1, 26)
        Me.dtg.Name = "dtg"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dtg.Size = New System.Drawing.Size(1229, 551)
        Me.dtg.TabIndex = 139
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.ToolStripSeparator4, Me.cmbTipoDocumento, Me.ToolStripSeparator9, Me.ToolStripLabel4, Me.txtNroNF, Me.ToolStripSeparator6, Me.btnRefresh, Me.ToolStripSeparator3, Me.btnOpcoes, Me.ToolStripSeparator5, Me.btnImprimir, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripLabel3, Me.ToolStripLabel5, Me.txtAte, Me.ToolStripSeparator19, Me.btnReprocessarTicket, Me.btnHelp})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(1224, 25)
        Me.ToolBar1.TabIndex = 128
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = Global.TorreNo.My.Resources.Resources.sair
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
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripLabel2.Text = "Tipo Docto:"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'cmbTipoDocumento
        '
        Me.cmbTipoDocumento.AccessibleDescription = "v"
        Me.cmbTipoDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDocumento.Name = "cmbTipoDocumento"
        Me.cmbTipoDocumento.Size = New System.Drawing.Size(200, 25)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(79, 22)
        Me.ToolStripLabel4.Text = "NF Nro (opc):"
        '
        'txtNroNF
        '
        Me.txtNroNF.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtNroNF.ForeColor = System.Drawing.Color.Blue
        Me.txtNroNF.Name = "txtNroNF"
        Me.txtNroNF.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = Global.TorreNo.My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.ToolTipText = "Visualizar Movimento Importado/Filtrado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCreditoOutorgado, Me.btnDivergenciaCreditoOutorgado, Me.btnCreditoOutorgadoComMediaNoFaturamento, Me.ToolStripSeparator7, Me.btnGerarEstornoE113, Me.ToolStripSeparator12, Me.btnGerarPlanilhaExcel})
        Me.btnOpcoes.Image = Global.TorreNo.My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        '
        'btnCreditoOutorgado
        '
        Me.btnCreditoOutorgado.CheckOnClick = True
        Me.btnCreditoOutorgado.Name = "btnCreditoOutorgado"
        Me.btnCreditoOutorgado.Size = New System.Drawing.Size(424, 22)
        Me.btnCreditoOutorgado.Text = "1 – Relatório Crédito Outorgado -  Portaria SRE N.09/22 -  Artigo 1º"
        '
        'btnDivergenciaCreditoOutorgado
        '
        Me.btnDivergenciaCreditoOutorgado.CheckOnClick = True
        Me.btnDivergenciaCreditoOutorgado.Name = "btnDivergenciaCreditoOutorgado"
        Me.btnDivergenciaCreditoOutorgado.Size = New System.Drawing.Size(424, 22)
        Me.btnDivergenciaCreditoOutorgado.Text = "2 - Divergência itens E113 x Cadastro"
        '
        'btnCreditoOutorgadoComMediaNoFaturamento
        '
        Me.btnCreditoOutorgadoComMediaNoFaturamento.CheckOnClick = True
        Me.btnCreditoOutorgadoComMediaNoFaturamento.Name = "btnCreditoOutorgadoComMediaNoFaturamento"
        Me.btnCreditoOutorgadoComMediaNoFaturamento.Size = New System.Drawing.Size(424, 22)
        Me.btnCreditoOutorgadoComMediaNoFaturamento.Text = "2 – Relatório Crédito Outorgado -  Portaria SRE N.09/22 -  Artigo 5º"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(421, 6)
        '
        'btnGerarEstornoE113
        '
        Me.btnGerarEstornoE113.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnGerarEstornoE113.Name = "btnGerarEstornoE113"
        Me.btnGerarEstornoE113.Size = New System.Drawing.Size(424, 22)
        Me.btnGerarEstornoE113.Text = "Gerar Estornos de Crédito (E113)"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(421, 6)
        '
        'btnGerarPlanilhaExcel
        '
        Me.btnGerarPlanilhaExcel.Image = Global.TorreNo.My.Resources.Resources.excel
        Me.btnGerarPlanilhaExcel.Name = "btnGerarPlanilhaExcel"
        Me.btnGerarPlanilhaExcel.Size = New System.Drawing.Size(424, 22)
        Me.btnGerarPlanilhaExcel.Text = "Exportar Conteúdo da Grid para a Planilha Excel"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnImprimir
        '
        Me.btnImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnImprimir.Image = Global.TorreNo.My.Resources.Resources.PrintHS
        Me.btnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(23, 22)
        Me.btnImprimir.Text = "ToolStripButton1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.AutoSize = False
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(50, 22)
        Me.ToolStripLabel3.Text = "Dia:"
        Me.ToolStripLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripLabel5.Text = "Dia Final (opcional):"
        '
        'txtAte
        '
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(23, 25)
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'btnReprocessarTicket
        '
        Me.btnReprocessarTicket.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnReprocessarTicket.Image = Global.TorreNo.My.Resources.Resources.SychronizeListHS
        Me.btnReprocessarTicket.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReprocessarTicket.Name = "btnReprocessarTicket"
        Me.btnReprocessarTicket.Size = New System.Drawing.Size(23, 22)
        Me.btnReprocessarTicket.Text = "ToolStripButton1"
        Me.btnReprocessarTicket.ToolTipText = "Reprocessar Ticket"
        '
        'btnHelp
        '
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelp.Image = Global.TorreNo.My.Resources.Resources.Help
        Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(23, 22)
        Me.btnHelp.Text = "Regras do Relatório"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(683, 3)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 147
        Me.dtpCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'btnProdutosAtalho
        '
        Me.btnProdutosAtalho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProdutosAtalho.Location = New System.Drawing.Point(1086, 2)
        Me.btnProdutosAtalho.Name = "btnProdutosAtalho"
        Me.btnProdutosAtalho.Size = New System.Drawing.Size(137, 23)
        Me.btnProdutosAtalho.TabIndex = 171
        Me.btnProdutosAtalho.Text = "Atalho Cadastro Produtos"
        Me.btnProdutosAtalho.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 580)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1224, 22)
        Me.StatusStrip1.TabIndex = 173
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(175, 16)
        '
        'lblStatus
        '
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(52, 17)
        Me.lblStatus.Text = "lblStatus"
        '
        'txtDe
        '
        Me.txtDe.Location = New System.Drawing.Point(777, 2)
        Me.txtDe.MaxLength = 2
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(23, 20)
        Me.txtDe.TabIndex = 175
        Me.txtDe.Text = "01"
        '
        'dtg2
        '
        Me.dtg2.AllowUserToAddRows = False
        Me.dtg2.AllowUserToDeleteRows = False
        Me.dtg2.AllowUserToOrderColumns = True
        Me.dtg2.AllowUserToResizeColumns = False
        Me.dtg2.AllowUserToResizeRows = False
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dtg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtg2.DefaultCellStyle = DataGridViewCellStyle12
        Me.dtg2.Location = New System.Drawing.Point(0, 392)
        Me.dtg2.Name = "dtg2"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg2.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dtg2.Size = New System.Drawing.Size(1229, 185)
        Me.dtg2.TabIndex = 179
        Me.dtg2.Visible = False
        '
        'lblTotolCreditoOutorgado
        '
        Me.lblTotolCreditoOutorgado.AutoSize = True
        Me.lblTotolCreditoOutorgado.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblTotolCreditoOutorgado.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotolCreditoOutorgado.Location = New System.Drawing.Point(55, 328)
        Me.lblTotolCreditoOutorgado.Name = "lblTotolCreditoOutorgado"
        Me.lblTotolCreditoOutorgado.Size = New System.Drawing.Size(45, 18)
        Me.lblTotolCreditoOutorgado.TabIndex = 180
        Me.lblTotolCreditoOutorgado.Text = "Total:"
        '
        'txtRegrasCreditoOutorgado
        '
        Me.txtRegrasCreditoOutorgado.Location = New System.Drawing.Point(12, 471)
        Me.txtRegrasCreditoOutorgado.Multiline = True
        Me.txtRegrasCreditoOutorgado.Name = "txtRegrasCreditoOutorgado"
        Me.txtRegrasCreditoOutorgado.Size = New System.Drawing.Size(650, 92)
        Me.txtRegrasCreditoOutorgado.TabIndex = 181
        Me.txtRegrasCreditoOutorgado.Text = resources.GetString("txtRegrasCreditoOutorgado.Text")
        '
        'frmTORROREXDivergenciasICMSCreditoOutorgado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1224, 602)
        Me.Controls.Add(Me.txtRegrasCreditoOutorgado)
        Me.Controls.Add(Me.lblTotolCreditoOutorgado)
        Me.Controls.Add(Me.dtg2)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnProdutosAtalho)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.dtg)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmTORROREXDivergenciasICMSCreditoOutorgado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Divergências ICMS Entradas/Saídas"
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dtg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
End Class
