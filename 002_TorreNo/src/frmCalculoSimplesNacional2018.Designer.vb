<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculoSimplesNacional2018
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalculoSimplesNacional2018))
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbCaixaEntrada = New System.Windows.Forms.ToolStripComboBox()
        Me.Opções = New System.Windows.Forms.ToolStripDropDownButton()
        Me.chkConsolidado = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFaturamento = New System.Windows.Forms.ToolStripButton()
        Me.btnCalcular = New System.Windows.Forms.ToolStripButton()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDetalhamento = New System.Windows.Forms.ToolStripButton()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabAcumulado = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblTotalAnual = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtgFaturamentoAnual = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTotalFolhaPgto = New System.Windows.Forms.Label()
        Me.lblTotalFaturamento = New System.Windows.Forms.Label()
        Me.dtgFolhaPgto = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtgFaturamento = New System.Windows.Forms.DataGridView()
        Me.tabAnexo1 = New System.Windows.Forms.TabPage()
        Me.btnContinuar = New System.Windows.Forms.Button()
        Me.cklbSubAnexos = New System.Windows.Forms.CheckedListBox()
        Me.rdbOutrosAnexosN = New System.Windows.Forms.RadioButton()
        Me.rdbAnexoI = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosM = New System.Windows.Forms.RadioButton()
        Me.rdbAnexoIE = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosL = New System.Windows.Forms.RadioButton()
        Me.rdbAnexoII = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosK = New System.Windows.Forms.RadioButton()
        Me.rdbAnexoIIE = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosJ = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosE = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosI = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosF = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosH = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosG = New System.Windows.Forms.RadioButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tabCalculos = New System.Windows.Forms.TabPage()
        Me.lblTextoAba = New System.Windows.Forms.Label()
        Me.dtg = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ToolBar1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabAcumulado.SuspendLayout()
        CType(Me.dtgFaturamentoAnual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgFolhaPgto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgFaturamento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAnexo1.SuspendLayout()
        Me.tabCalculos.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.ToolStripLabel4, Me.cmbCaixaEntrada, Me.Opções, Me.ToolStripSeparator5, Me.btnRefresh, Me.ToolStripSeparator4, Me.btnFaturamento, Me.btnCalcular, Me.btnSalvar, Me.btnImprimir, Me.ToolStripSeparator6, Me.btnDetalhamento})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(1234, 25)
        Me.ToolBar1.TabIndex = 130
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
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel4.Text = "Empresa:"
        '
        'cmbCaixaEntrada
        '
        Me.cmbCaixaEntrada.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCaixaEntrada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCaixaEntrada.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCaixaEntrada.MaxDropDownItems = 12
        Me.cmbCaixaEntrada.Name = "cmbCaixaEntrada"
        Me.cmbCaixaEntrada.Size = New System.Drawing.Size(420, 25)
        '
        'Opções
        '
        Me.Opções.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Opções.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.chkConsolidado})
        Me.Opções.Image = Global.TorreNo.My.Resources.Resources.Filter2HS
        Me.Opções.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Opções.Name = "Opções"
        Me.Opções.Size = New System.Drawing.Size(29, 22)
        Me.Opções.Text = "ToolStripDropDownButton1"
        '
        'chkConsolidado
        '
        Me.chkConsolidado.CheckOnClick = True
        Me.chkConsolidado.Name = "chkConsolidado"
        Me.chkConsolidado.Size = New System.Drawing.Size(152, 22)
        Me.chkConsolidado.Text = "Consolidado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = Global.TorreNo.My.Resources.Resources.RefreshDocViewHS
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
        Me.btnFaturamento.Image = Global.TorreNo.My.Resources.Resources.PropertiesHS
        Me.btnFaturamento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFaturamento.Name = "btnFaturamento"
        Me.btnFaturamento.Size = New System.Drawing.Size(23, 22)
        Me.btnFaturamento.Text = "Buscar Faturamentos"
        Me.btnFaturamento.Visible = False
        '
        'btnCalcular
        '
        Me.btnCalcular.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCalcular.Image = Global.TorreNo.My.Resources.Resources.compareversionsHS
        Me.btnCalcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(23, 22)
        Me.btnCalcular.Text = "Calcular Competência"
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.Visible = False
        '
        'btnImprimir
        '
        Me.btnImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnImprimir.Image = Global.TorreNo.My.Resources.Resources.PrintHS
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
        Me.btnDetalhamento.Image = Global.TorreNo.My.Resources.Resources.SendToBackHS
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabAcumulado)
        Me.TabControl1.Controls.Add(Me.tabAnexo1)
        Me.TabControl1.Controls.Add(Me.tabCalculos)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(0, 29)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1234, 543)
        Me.TabControl1.TabIndex = 192
        '
        'tabAcumulado
        '
        Me.tabAcumulado.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tabAcumulado.Controls.Add(Me.Panel3)
        Me.tabAcumulado.Controls.Add(Me.Label5)
        Me.tabAcumulado.Controls.Add(Me.Label10)
        Me.tabAcumulado.Controls.Add(Me.Panel2)
        Me.tabAcumulado.Controls.Add(Me.lblTotalAnual)
        Me.tabAcumulado.Controls.Add(Me.Panel1)
        Me.tabAcumulado.Controls.Add(Me.dtgFaturamentoAnual)
        Me.tabAcumulado.Controls.Add(Me.Label4)
        Me.tabAcumulado.Controls.Add(Me.Label2)
        Me.tabAcumulado.Controls.Add(Me.Label1)
        Me.tabAcumulado.Controls.Add(Me.lblTotalFolhaPgto)
        Me.tabAcumulado.Controls.Add(Me.lblTotalFaturamento)
        Me.tabAcumulado.Controls.Add(Me.dtgFolhaPgto)
        Me.tabAcumulado.Controls.Add(Me.Label3)
        Me.tabAcumulado.Controls.Add(Me.dtgFaturamento)
        Me.tabAcumulado.ImageIndex = 0
        Me.tabAcumulado.Location = New System.Drawing.Point(4, 23)
        Me.tabAcumulado.Name = "tabAcumulado"
        Me.tabAcumulado.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAcumulado.Size = New System.Drawing.Size(1226, 516)
        Me.tabAcumulado.TabIndex = 0
        Me.tabAcumulado.Text = "Principal"
        Me.tabAcumulado.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(837, 71)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(248, 1)
        Me.Panel3.TabIndex = 140
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(903, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 15)
        Me.Label5.TabIndex = 140
        Me.Label5.Text = "Receita Bruta Anual"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(841, 421)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 15)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Total :"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(494, 71)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(248, 1)
        Me.Panel2.TabIndex = 139
        '
        'lblTotalAnual
        '
        Me.lblTotalAnual.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotalAnual.Location = New System.Drawing.Point(923, 421)
        Me.lblTotalAnual.Name = "lblTotalAnual"
        Me.lblTotalAnual.Size = New System.Drawing.Size(158, 13)
        Me.lblTotalAnual.TabIndex = 2
        Me.lblTotalAnual.Text = "0.00"
        Me.lblTotalAnual.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(151, 71)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(248, 1)
        Me.Panel1.TabIndex = 138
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgFaturamentoAnual.DefaultCellStyle = DataGridViewCellStyle2
        Me.dtgFaturamentoAnual.Location = New System.Drawing.Point(841, 81)
        Me.dtgFaturamentoAnual.Name = "dtgFaturamentoAnual"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgFaturamentoAnual.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtgFaturamentoAnual.Size = New System.Drawing.Size(240, 337)
        Me.dtgFaturamentoAnual.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(570, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 15)
        Me.Label4.TabIndex = 137
        Me.Label4.Text = "Valores da Folha"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(498, 421)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Total :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(155, 421)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Total :"
        '
        'lblTotalFolhaPgto
        '
        Me.lblTotalFolhaPgto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotalFolhaPgto.Location = New System.Drawing.Point(580, 421)
        Me.lblTotalFolhaPgto.Name = "lblTotalFolhaPgto"
        Me.lblTotalFolhaPgto.Size = New System.Drawing.Size(158, 13)
        Me.lblTotalFolhaPgto.TabIndex = 2
        Me.lblTotalFolhaPgto.Text = "0.00"
        Me.lblTotalFolhaPgto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalFaturamento
        '
        Me.lblTotalFaturamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotalFaturamento.Location = New System.Drawing.Point(232, 421)
        Me.lblTotalFaturamento.Name = "lblTotalFaturamento"
        Me.lblTotalFaturamento.Size = New System.Drawing.Size(163, 13)
        Me.lblTotalFaturamento.TabIndex = 1
        Me.lblTotalFaturamento.Text = "0.00"
        Me.lblTotalFaturamento.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtgFolhaPgto
        '
        Me.dtgFolhaPgto.AllowUserToAddRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgFolhaPgto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dtgFolhaPgto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgFolhaPgto.DefaultCellStyle = DataGridViewCellStyle5
        Me.dtgFolhaPgto.Location = New System.Drawing.Point(498, 81)
        Me.dtgFolhaPgto.Name = "dtgFolhaPgto"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgFolhaPgto.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dtgFolhaPgto.Size = New System.Drawing.Size(240, 337)
        Me.dtgFolhaPgto.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(151, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(248, 15)
        Me.Label3.TabIndex = 136
        Me.Label3.Text = "Receita Bruta Acumulada Ultimos 12 Meses"
        '
        'dtgFaturamento
        '
        Me.dtgFaturamento.AllowUserToAddRows = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgFaturamento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dtgFaturamento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgFaturamento.DefaultCellStyle = DataGridViewCellStyle8
        Me.dtgFaturamento.Location = New System.Drawing.Point(155, 81)
        Me.dtgFaturamento.Name = "dtgFaturamento"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgFaturamento.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dtgFaturamento.Size = New System.Drawing.Size(240, 337)
        Me.dtgFaturamento.TabIndex = 0
        '
        'tabAnexo1
        '
        Me.tabAnexo1.Controls.Add(Me.btnContinuar)
        Me.tabAnexo1.Controls.Add(Me.cklbSubAnexos)
        Me.tabAnexo1.Controls.Add(Me.rdbOutrosAnexosN)
        Me.tabAnexo1.Controls.Add(Me.rdbAnexoI)
        Me.tabAnexo1.Controls.Add(Me.rdbOutrosAnexosM)
        Me.tabAnexo1.Controls.Add(Me.rdbAnexoIE)
        Me.tabAnexo1.Controls.Add(Me.rdbOutrosAnexosL)
        Me.tabAnexo1.Controls.Add(Me.rdbAnexoII)
        Me.tabAnexo1.Controls.Add(Me.rdbOutrosAnexosK)
        Me.tabAnexo1.Controls.Add(Me.rdbAnexoIIE)
        Me.tabAnexo1.Controls.Add(Me.rdbOutrosAnexosJ)
        Me.tabAnexo1.Controls.Add(Me.rdbOutrosAnexosE)
        Me.tabAnexo1.Controls.Add(Me.rdbOutrosAnexosI)
        Me.tabAnexo1.Controls.Add(Me.rdbOutrosAnexosF)
        Me.tabAnexo1.Controls.Add(Me.rdbOutrosAnexosH)
        Me.tabAnexo1.Controls.Add(Me.rdbOutrosAnexosG)
        Me.tabAnexo1.Location = New System.Drawing.Point(4, 23)
        Me.tabAnexo1.Name = "tabAnexo1"
        Me.tabAnexo1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAnexo1.Size = New System.Drawing.Size(1226, 516)
        Me.tabAnexo1.TabIndex = 1
        Me.tabAnexo1.Text = "Atividades Econômicas com Receita no Período de Apuração"
        Me.tabAnexo1.UseVisualStyleBackColor = True
        '
        'btnContinuar
        '
        Me.btnContinuar.Location = New System.Drawing.Point(540, 485)
        Me.btnContinuar.Name = "btnContinuar"
        Me.btnContinuar.Size = New System.Drawing.Size(155, 23)
        Me.btnContinuar.TabIndex = 43
        Me.btnContinuar.Text = "Continuar"
        Me.btnContinuar.UseVisualStyleBackColor = True
        '
        'cklbSubAnexos
        '
        Me.cklbSubAnexos.FormattingEnabled = True
        Me.cklbSubAnexos.Location = New System.Drawing.Point(3, 315)
        Me.cklbSubAnexos.Name = "cklbSubAnexos"
        Me.cklbSubAnexos.Size = New System.Drawing.Size(1220, 154)
        Me.cklbSubAnexos.TabIndex = 42
        '
        'rdbOutrosAnexosN
        '
        Me.rdbOutrosAnexosN.AutoSize = True
        Me.rdbOutrosAnexosN.Location = New System.Drawing.Point(8, 292)
        Me.rdbOutrosAnexosN.Name = "rdbOutrosAnexosN"
        Me.rdbOutrosAnexosN.Size = New System.Drawing.Size(346, 17)
        Me.rdbOutrosAnexosN.TabIndex = 41
        Me.rdbOutrosAnexosN.Text = "Atividades com incidência simultânea de IPI e de ISS para o exterior"
        Me.rdbOutrosAnexosN.UseVisualStyleBackColor = True
        '
        'rdbAnexoI
        '
        Me.rdbAnexoI.AutoSize = True
        Me.rdbAnexoI.Location = New System.Drawing.Point(8, 6)
        Me.rdbAnexoI.Name = "rdbAnexoI"
        Me.rdbAnexoI.Size = New System.Drawing.Size(252, 17)
        Me.rdbAnexoI.TabIndex = 0
        Me.rdbAnexoI.TabStop = True
        Me.rdbAnexoI.Text = "Revenda de mercadorias, exceto para o exterior"
        Me.rdbAnexoI.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosM
        '
        Me.rdbOutrosAnexosM.AutoSize = True
        Me.rdbOutrosAnexosM.Location = New System.Drawing.Point(8, 272)
        Me.rdbOutrosAnexosM.Name = "rdbOutrosAnexosM"
        Me.rdbOutrosAnexosM.Size = New System.Drawing.Size(384, 17)
        Me.rdbOutrosAnexosM.TabIndex = 40
        Me.rdbOutrosAnexosM.Text = "Atividades com incidência simultânea de IPI e de ISS, exceto para o exterior"
        Me.rdbOutrosAnexosM.UseVisualStyleBackColor = True
        '
        'rdbAnexoIE
        '
        Me.rdbAnexoIE.AutoSize = True
        Me.rdbAnexoIE.Location = New System.Drawing.Point(8, 26)
        Me.rdbAnexoIE.Name = "rdbAnexoIE"
        Me.rdbAnexoIE.Size = New System.Drawing.Size(214, 17)
        Me.rdbAnexoIE.TabIndex = 1
        Me.rdbAnexoIE.TabStop = True
        Me.rdbAnexoIE.Text = "Revenda de mercadorias para o exterior"
        Me.rdbAnexoIE.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosL
        '
        Me.rdbOutrosAnexosL.AutoSize = True
        Me.rdbOutrosAnexosL.Location = New System.Drawing.Point(8, 239)
        Me.rdbOutrosAnexosL.Name = "rdbOutrosAnexosL"
        Me.rdbOutrosAnexosL.Size = New System.Drawing.Size(765, 30)
        Me.rdbOutrosAnexosL.TabIndex = 39
        Me.rdbOutrosAnexosL.Text = resources.GetString("rdbOutrosAnexosL.Text")
        Me.rdbOutrosAnexosL.UseVisualStyleBackColor = True
        '
        'rdbAnexoII
        '
        Me.rdbAnexoII.AutoSize = True
        Me.rdbAnexoII.Location = New System.Drawing.Point(8, 46)
        Me.rdbAnexoII.Name = "rdbAnexoII"
        Me.rdbAnexoII.Size = New System.Drawing.Size(394, 17)
        Me.rdbAnexoII.TabIndex = 2
        Me.rdbAnexoII.TabStop = True
        Me.rdbAnexoII.Text = "Venda de mercadorias industrializadas pelo contribuinte, exceto para o exterior"
        Me.rdbAnexoII.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosK
        '
        Me.rdbOutrosAnexosK.AutoSize = True
        Me.rdbOutrosAnexosK.Location = New System.Drawing.Point(8, 206)
        Me.rdbOutrosAnexosK.Name = "rdbOutrosAnexosK"
        Me.rdbOutrosAnexosK.Size = New System.Drawing.Size(765, 30)
        Me.rdbOutrosAnexosK.TabIndex = 38
        Me.rdbOutrosAnexosK.Text = resources.GetString("rdbOutrosAnexosK.Text")
        Me.rdbOutrosAnexosK.UseVisualStyleBackColor = True
        '
        'rdbAnexoIIE
        '
        Me.rdbAnexoIIE.AutoSize = True
        Me.rdbAnexoIIE.Location = New System.Drawing.Point(8, 66)
        Me.rdbAnexoIIE.Name = "rdbAnexoIIE"
        Me.rdbAnexoIIE.Size = New System.Drawing.Size(356, 17)
        Me.rdbAnexoIIE.TabIndex = 3
        Me.rdbAnexoIIE.TabStop = True
        Me.rdbAnexoIIE.Text = "Venda de mercadorias industrializadas pelo contribuinte para o exterior"
        Me.rdbAnexoIIE.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosJ
        '
        Me.rdbOutrosAnexosJ.AutoSize = True
        Me.rdbOutrosAnexosJ.Location = New System.Drawing.Point(8, 186)
        Me.rdbOutrosAnexosJ.Name = "rdbOutrosAnexosJ"
        Me.rdbOutrosAnexosJ.Size = New System.Drawing.Size(530, 17)
        Me.rdbOutrosAnexosJ.TabIndex = 37
        Me.rdbOutrosAnexosJ.Text = "Prestação de Serviços relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 1" & _
    "16/2003, para o exterior"
        Me.rdbOutrosAnexosJ.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosE
        '
        Me.rdbOutrosAnexosE.AutoSize = True
        Me.rdbOutrosAnexosE.Checked = True
        Me.rdbOutrosAnexosE.Location = New System.Drawing.Point(8, 86)
        Me.rdbOutrosAnexosE.Name = "rdbOutrosAnexosE"
        Me.rdbOutrosAnexosE.Size = New System.Drawing.Size(255, 17)
        Me.rdbOutrosAnexosE.TabIndex = 32
        Me.rdbOutrosAnexosE.TabStop = True
        Me.rdbOutrosAnexosE.Text = "Locação de bens móveis, exceto para o exterior "
        Me.rdbOutrosAnexosE.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosI
        '
        Me.rdbOutrosAnexosI.AutoSize = True
        Me.rdbOutrosAnexosI.Location = New System.Drawing.Point(8, 166)
        Me.rdbOutrosAnexosI.Name = "rdbOutrosAnexosI"
        Me.rdbOutrosAnexosI.Size = New System.Drawing.Size(202, 17)
        Me.rdbOutrosAnexosI.TabIndex = 36
        Me.rdbOutrosAnexosI.Text = "Prestação de Serviços para o exterior"
        Me.rdbOutrosAnexosI.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosF
        '
        Me.rdbOutrosAnexosF.AutoSize = True
        Me.rdbOutrosAnexosF.Location = New System.Drawing.Point(8, 106)
        Me.rdbOutrosAnexosF.Name = "rdbOutrosAnexosF"
        Me.rdbOutrosAnexosF.Size = New System.Drawing.Size(217, 17)
        Me.rdbOutrosAnexosF.TabIndex = 33
        Me.rdbOutrosAnexosF.Text = "Locação de bens móveis para o exterior "
        Me.rdbOutrosAnexosF.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosH
        '
        Me.rdbOutrosAnexosH.AutoSize = True
        Me.rdbOutrosAnexosH.Location = New System.Drawing.Point(8, 146)
        Me.rdbOutrosAnexosH.Name = "rdbOutrosAnexosH"
        Me.rdbOutrosAnexosH.Size = New System.Drawing.Size(592, 17)
        Me.rdbOutrosAnexosH.TabIndex = 35
        Me.rdbOutrosAnexosH.Text = "Prestação de Serviços relacionados nos subitens 7.02, 7.05 e 16.1 da lista anexa " & _
    "à LC 116/2003, exceto para o exterior"
        Me.rdbOutrosAnexosH.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosG
        '
        Me.rdbOutrosAnexosG.AutoSize = True
        Me.rdbOutrosAnexosG.Location = New System.Drawing.Point(8, 126)
        Me.rdbOutrosAnexosG.Name = "rdbOutrosAnexosG"
        Me.rdbOutrosAnexosG.Size = New System.Drawing.Size(240, 17)
        Me.rdbOutrosAnexosG.TabIndex = 34
        Me.rdbOutrosAnexosG.Text = "Prestação de Serviços, exceto para o exterior"
        Me.rdbOutrosAnexosG.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Book_StackOfReportsHS.png")
        '
        'tabCalculos
        '
        Me.tabCalculos.Controls.Add(Me.Panel4)
        Me.tabCalculos.Controls.Add(Me.dtg)
        Me.tabCalculos.Controls.Add(Me.lblTextoAba)
        Me.tabCalculos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabCalculos.ForeColor = System.Drawing.Color.Green
        Me.tabCalculos.Location = New System.Drawing.Point(4, 23)
        Me.tabCalculos.Name = "tabCalculos"
        Me.tabCalculos.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCalculos.Size = New System.Drawing.Size(1226, 516)
        Me.tabCalculos.TabIndex = 2
        Me.tabCalculos.Text = "Receitas"
        Me.tabCalculos.UseVisualStyleBackColor = True
        '
        'lblTextoAba
        '
        Me.lblTextoAba.Location = New System.Drawing.Point(3, 3)
        Me.lblTextoAba.Name = "lblTextoAba"
        Me.lblTextoAba.Size = New System.Drawing.Size(1220, 50)
        Me.lblTextoAba.TabIndex = 0
        Me.lblTextoAba.Text = "lblTextoAba"
        Me.lblTextoAba.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTextoAba.Visible = False
        '
        'dtg
        '
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg.Location = New System.Drawing.Point(3, 73)
        Me.dtg.Name = "dtg"
        Me.dtg.Size = New System.Drawing.Size(1217, 320)
        Me.dtg.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(11, 56)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1201, 1)
        Me.Panel4.TabIndex = 2
        '
        'frmCalculoSimplesNacional2018
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1234, 572)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.ToolBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalculoSimplesNacional2018"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ImplantarFaturamentos"
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabAcumulado.ResumeLayout(False)
        Me.tabAcumulado.PerformLayout()
        CType(Me.dtgFaturamentoAnual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgFolhaPgto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgFaturamento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAnexo1.ResumeLayout(False)
        Me.tabAnexo1.PerformLayout()
        Me.tabCalculos.ResumeLayout(False)
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabAcumulado As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotalFaturamento As System.Windows.Forms.Label
    Friend WithEvents dtgFaturamento As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalFolhaPgto As System.Windows.Forms.Label
    Friend WithEvents dtgFolhaPgto As System.Windows.Forms.DataGridView
    Friend WithEvents tabAnexo1 As System.Windows.Forms.TabPage
    Friend WithEvents btnCalcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDetalhamento As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFaturamento As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblTotalAnual As System.Windows.Forms.Label
    Friend WithEvents dtgFaturamentoAnual As System.Windows.Forms.DataGridView
    Friend WithEvents rdbAnexoI As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAnexoIIE As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAnexoII As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAnexoIE As System.Windows.Forms.RadioButton
    Friend WithEvents cklbSubAnexos As System.Windows.Forms.CheckedListBox
    Friend WithEvents rdbOutrosAnexosN As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosM As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosL As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosK As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosJ As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosI As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosH As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosG As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosF As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosE As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmbCaixaEntrada As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Opções As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents chkConsolidado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnContinuar As System.Windows.Forms.Button
    Friend WithEvents tabCalculos As System.Windows.Forms.TabPage
    Friend WithEvents lblTextoAba As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
End Class
