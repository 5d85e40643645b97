<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TORROREXMatrizImpostos_TIPI2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tpEFDMatrizNCM = New System.Windows.Forms.TabPage()
        Me.chkSemData = New System.Windows.Forms.CheckBox()
        Me.chkComData = New System.Windows.Forms.CheckBox()
        Me.chkSomenteReferenciais = New System.Windows.Forms.CheckBox()
        Me.btnRemoverRevisado = New System.Windows.Forms.Button()
        Me.btnRevisado = New System.Windows.Forms.Button()
        Me.dgvEFDMatrizNCM = New System.Windows.Forms.DataGridView()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpEFDMatrizNCMCapitulo = New System.Windows.Forms.TabPage()
        Me.dgvEFDMatrizNCMCapitulo = New System.Windows.Forms.DataGridView()
        Me.tpEFDMatrizNCMIBPT = New System.Windows.Forms.TabPage()
        Me.btnConsultarAdHocWS = New System.Windows.Forms.Button()
        Me.optIBPTDivergencia = New System.Windows.Forms.RadioButton()
        Me.optIBPTProcessado = New System.Windows.Forms.RadioButton()
        Me.optIBPTAtual = New System.Windows.Forms.RadioButton()
        Me.dgvEFDMatrizNCMIBPT2 = New System.Windows.Forms.DataGridView()
        Me.tbWebServiceIBPT = New System.Windows.Forms.TabPage()
        Me.btnEfetivarProcessamento = New System.Windows.Forms.Button()
        Me.lstUF = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLOG = New System.Windows.Forms.TextBox()
        Me.grpProcessamento = New System.Windows.Forms.GroupBox()
        Me.lblCronometro = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNCM = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblInicio = New System.Windows.Forms.Label()
        Me.lblQtdeUF = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblUF = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblQtdeNCM = New System.Windows.Forms.Label()
        Me.lblFim = New System.Windows.Forms.Label()
        Me.ProgressBar3 = New System.Windows.Forms.ProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAte = New System.Windows.Forms.DateTimePicker()
        Me.txtDe = New System.Windows.Forms.DateTimePicker()
        Me.btnIniciarProcessamentoWS = New System.Windows.Forms.Button()
        Me.tbEFDGestaoNCM = New System.Windows.Forms.TabPage()
        Me.lblQuantidadeGridGestaoNCM = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.rdSemEan = New System.Windows.Forms.RadioButton()
        Me.rdComEan = New System.Windows.Forms.RadioButton()
        Me.rdTodos = New System.Windows.Forms.RadioButton()
        Me.dgvEFDGestaoNCM = New System.Windows.Forms.DataGridView()
        Me.MenuGestaoNCM = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnExcluirRegistrosSelecionadosGestaoNCM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovo = New System.Windows.Forms.ToolStripButton()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExportExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbFiltro = New System.Windows.Forms.ToolStripComboBox()
        Me.txtFiltro = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblPlanilha = New System.Windows.Forms.ToolStripLabel()
        Me.txtPathPlanilha = New System.Windows.Forms.ToolStripTextBox()
        Me.btnBrowse = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEditar = New System.Windows.Forms.ToolStripButton()
        Me.ExptTeampleateGestaoNCM = New System.Windows.Forms.ToolStripButton()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblUltimoRegistro = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Cronometro = New System.Windows.Forms.Timer(Me.components)
        Me.tpEFDMatrizNCM.SuspendLayout()
        CType(Me.dgvEFDMatrizNCM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tc.SuspendLayout()
        Me.tpEFDMatrizNCMCapitulo.SuspendLayout()
        CType(Me.dgvEFDMatrizNCMCapitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpEFDMatrizNCMIBPT.SuspendLayout()
        CType(Me.dgvEFDMatrizNCMIBPT2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbWebServiceIBPT.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpProcessamento.SuspendLayout()
        Me.tbEFDGestaoNCM.SuspendLayout()
        CType(Me.dgvEFDGestaoNCM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuGestaoNCM.SuspendLayout()
        Me.ts.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        'tpEFDMatrizNCM  
        Me.tpEFDMatrizNCM.Controls.Add(Me.chkSemData)
        Me.tpEFDMatrizNCM.Controls.Add(Me.chkComData)
        Me.tpEFDMatrizNCM.Controls.Add(Me.chkSomenteReferenciais)
        Me.tpEFDMatrizNCM.Controls.Add(Me.btnRemoverRevisado)
        Me.tpEFDMatrizNCM.Controls.Add(Me.btnRevisado)
        Me.tpEFDMatrizNCM.Controls.Add(Me.dgvEFDMatrizNCM)
        Me.tpEFDMatrizNCM.Location = New System.Drawing.Point(4, 22)
        Me.tpEFDMatrizNCM.Name = "tpEFDMatrizNCM"
        Me.tpEFDMatrizNCM.Size = New System.Drawing.Size(1012, 454)
        Me.tpEFDMatrizNCM.TabIndex = 2
        Me.tpEFDMatrizNCM.Text = "EFDMatrizNCM ( TIPI )"
        Me.tpEFDMatrizNCM.UseVisualStyleBackColor = True
        'chkSemData  
        Me.chkSemData.AutoSize = True
        Me.chkSemData.Checked = True
        Me.chkSemData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSemData.Location = New System.Drawing.Point(352, 427)
        Me.chkSemData.Name = "chkSemData"
        Me.chkSemData.Size = New System.Drawing.Size(130, 17)
        Me.chkSemData.TabIndex = 98
        Me.chkSemData.Text = "Sem Data de Revisao"
        Me.chkSemData.UseVisualStyleBackColor = True
        'chkComData  
        Me.chkComData.AutoSize = True
        Me.chkComData.Checked = True
        Me.chkComData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkComData.Location = New System.Drawing.Point(216, 427)
        Me.chkComData.Name = "chkComData"
        Me.chkComData.Size = New System.Drawing.Size(130, 17)
        Me.chkComData.TabIndex = 97
        Me.chkComData.Text = "Com Data de Revisao"
        Me.chkComData.UseVisualStyleBackColor = True
        'chkSomenteReferenciais  
        Me.chkSomenteReferenciais.AutoSize = True
        Me.chkSomenteReferenciais.Checked = True
        Me.chkSomenteReferenciais.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSomenteReferenciais.Location = New System.Drawing.Point(30, 427)
        Me.chkSomenteReferenciais.Name = "chkSomenteReferenciais"
        Me.chkSomenteReferenciais.Size = New System.Drawing.Size(180, 17)
        Me.chkSomenteReferenciais.TabIndex = 96
        Me.chkSomenteReferenciais.Text = "Somente NCM com Referenciais"
        Me.chkSomenteReferenciais.UseVisualStyleBackColor = True
        'btnRemoverRevisado  
        Me.btnRemoverRevisado.Location = New System.Drawing.Point(823, 421)
        Me.btnRemoverRevisado.Name = "btnRemoverRevisado"
        Me.btnRemoverRevisado.Size = New System.Drawing.Size(179, 23)
        Me.btnRemoverRevisado.TabIndex = 95
        Me.btnRemoverRevisado.Text = "Remover Revisado Integralmente"
        Me.btnRemoverRevisado.UseVisualStyleBackColor = True
        'btnRevisado  
        Me.btnRevisado.Location = New System.Drawing.Point(622, 421)
        Me.btnRevisado.Name = "btnRevisado"
        Me.btnRevisado.Size = New System.Drawing.Size(179, 23)
        Me.btnRevisado.TabIndex = 94
        Me.btnRevisado.Text = "Revisado Integralmente"
        Me.btnRevisado.UseVisualStyleBackColor = True
        'dgvEFDMatrizNCM  
        Me.dgvEFDMatrizNCM.AllowUserToAddRows = False
        Me.dgvEFDMatrizNCM.AllowUserToDeleteRows = False
        Me.dgvEFDMatrizNCM.AllowUserToOrderColumns = True
        Me.dgvEFDMatrizNCM.AllowUserToResizeColumns = False
        Me.dgvEFDMatrizNCM.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEFDMatrizNCM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEFDMatrizNCM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEFDMatrizNCM.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvEFDMatrizNCM.Location = New System.Drawing.Point(6, 6)
        Me.dgvEFDMatrizNCM.Name = "dgvEFDMatrizNCM"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEFDMatrizNCM.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvEFDMatrizNCM.Size = New System.Drawing.Size(1000, 407)
        Me.dgvEFDMatrizNCM.TabIndex = 93
        'tc  
        Me.tc.Controls.Add(Me.tpEFDMatrizNCMCapitulo)
        Me.tc.Controls.Add(Me.tpEFDMatrizNCM)
        Me.tc.Controls.Add(Me.tpEFDMatrizNCMIBPT)
        Me.tc.Controls.Add(Me.tbWebServiceIBPT)
        Me.tc.Controls.Add(Me.tbEFDGestaoNCM)
        Me.tc.Location = New System.Drawing.Point(0, 28)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(1020, 480)
        Me.tc.TabIndex = 49
        'tpEFDMatrizNCMCapitulo  
        Me.tpEFDMatrizNCMCapitulo.Controls.Add(Me.dgvEFDMatrizNCMCapitulo)
        Me.tpEFDMatrizNCMCapitulo.Location = New System.Drawing.Point(4, 22)
        Me.tpEFDMatrizNCMCapitulo.Name = "tpEFDMatrizNCMCapitulo"
        Me.tpEFDMatrizNCMCapitulo.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEFDMatrizNCMCapitulo.Size = New System.Drawing.Size(1012, 454)
        Me.tpEFDMatrizNCMCapitulo.TabIndex = 0
        Me.tpEFDMatrizNCMCapitulo.Text = "EFDMatrizNCMCapitulo"
        Me.tpEFDMatrizNCMCapitulo.UseVisualStyleBackColor = True
        'dgvEFDMatrizNCMCapitulo  
        Me.dgvEFDMatrizNCMCapitulo.AllowUserToAddRows = False
        Me.dgvEFDMatrizNCMCapitulo.AllowUserToDeleteRows = False
        Me.dgvEFDMatrizNCMCapitulo.AllowUserToOrderColumns = True
        Me.dgvEFDMatrizNCMCapitulo.AllowUserToResizeColumns = False
        Me.dgvEFDMatrizNCMCapitulo.AllowUserToResizeRows = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEFDMatrizNCMCapitulo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvEFDMatrizNCMCapitulo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEFDMatrizNCMCapitulo.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgvEFDMatrizNCMCapitulo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEFDMatrizNCMCapitulo.Location = New System.Drawing.Point(6, 6)
        Me.dgvEFDMatrizNCMCapitulo.Name = "dgvEFDMatrizNCMCapitulo"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEFDMatrizNCMCapitulo.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvEFDMatrizNCMCapitulo.Size = New System.Drawing.Size(1000, 442)
        Me.dgvEFDMatrizNCMCapitulo.TabIndex = 95
        'tpEFDMatrizNCMIBPT  
        Me.tpEFDMatrizNCMIBPT.Controls.Add(Me.btnConsultarAdHocWS)
        Me.tpEFDMatrizNCMIBPT.Controls.Add(Me.optIBPTDivergencia)
        Me.tpEFDMatrizNCMIBPT.Controls.Add(Me.optIBPTProcessado)
        Me.tpEFDMatrizNCMIBPT.Controls.Add(Me.optIBPTAtual)
        Me.tpEFDMatrizNCMIBPT.Controls.Add(Me.dgvEFDMatrizNCMIBPT2)
        Me.tpEFDMatrizNCMIBPT.Location = New System.Drawing.Point(4, 22)
        Me.tpEFDMatrizNCMIBPT.Name = "tpEFDMatrizNCMIBPT"
        Me.tpEFDMatrizNCMIBPT.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEFDMatrizNCMIBPT.Size = New System.Drawing.Size(1012, 454)
        Me.tpEFDMatrizNCMIBPT.TabIndex = 3
        Me.tpEFDMatrizNCMIBPT.Text = "EFDMatrizNCMIBPT"
        Me.tpEFDMatrizNCMIBPT.UseVisualStyleBackColor = True
        'btnConsultarAdHocWS  
        Me.btnConsultarAdHocWS.Location = New System.Drawing.Point(783, 6)
        Me.btnConsultarAdHocWS.Name = "btnConsultarAdHocWS"
        Me.btnConsultarAdHocWS.Size = New System.Drawing.Size(219, 22)
        Me.btnConsultarAdHocWS.TabIndex = 103
        Me.btnConsultarAdHocWS.Text = "Consultar NCM Selecionado no WS"
        Me.btnConsultarAdHocWS.UseVisualStyleBackColor = True
        'optIBPTDivergencia  
        Me.optIBPTDivergencia.AutoSize = True
        Me.optIBPTDivergencia.Location = New System.Drawing.Point(316, 10)
        Me.optIBPTDivergencia.Name = "optIBPTDivergencia"
        Me.optIBPTDivergencia.Size = New System.Drawing.Size(415, 17)
        Me.optIBPTDivergencia.TabIndex = 99
        Me.optIBPTDivergencia.Text = "Somente Registros com Divergencia entre o Atual x Processado pelo Web Service"
        Me.optIBPTDivergencia.UseVisualStyleBackColor = True
        'optIBPTProcessado  
        Me.optIBPTProcessado.AutoSize = True
        Me.optIBPTProcessado.Location = New System.Drawing.Point(123, 10)
        Me.optIBPTProcessado.Name = "optIBPTProcessado"
        Me.optIBPTProcessado.Size = New System.Drawing.Size(169, 17)
        Me.optIBPTProcessado.TabIndex = 98
        Me.optIBPTProcessado.Text = "Processado pelo Web Service"
        Me.optIBPTProcessado.UseVisualStyleBackColor = True
        'optIBPTAtual  
        Me.optIBPTAtual.AutoSize = True
        Me.optIBPTAtual.Checked = True
        Me.optIBPTAtual.Location = New System.Drawing.Point(18, 10)
        Me.optIBPTAtual.Name = "optIBPTAtual"
        Me.optIBPTAtual.Size = New System.Drawing.Size(85, 17)
        Me.optIBPTAtual.TabIndex = 97
        Me.optIBPTAtual.TabStop = True
        Me.optIBPTAtual.Text = "Tabela Atual"
        Me.optIBPTAtual.UseVisualStyleBackColor = True
        'dgvEFDMatrizNCMIBPT2  
        Me.dgvEFDMatrizNCMIBPT2.AllowUserToAddRows = False
        Me.dgvEFDMatrizNCMIBPT2.AllowUserToDeleteRows = False
        Me.dgvEFDMatrizNCMIBPT2.AllowUserToOrderColumns = True
        Me.dgvEFDMatrizNCMIBPT2.AllowUserToResizeColumns = False
        Me.dgvEFDMatrizNCMIBPT2.AllowUserToResizeRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEFDMatrizNCMIBPT2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEFDMatrizNCMIBPT2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEFDMatrizNCMIBPT2.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEFDMatrizNCMIBPT2.Location = New System.Drawing.Point(6, 33)
        Me.dgvEFDMatrizNCMIBPT2.Name = "dgvEFDMatrizNCMIBPT2"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEFDMatrizNCMIBPT2.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEFDMatrizNCMIBPT2.Size = New System.Drawing.Size(1000, 415)
        Me.dgvEFDMatrizNCMIBPT2.TabIndex = 96
        'tbWebServiceIBPT  
        Me.tbWebServiceIBPT.Controls.Add(Me.btnEfetivarProcessamento)
        Me.tbWebServiceIBPT.Controls.Add(Me.lstUF)
        Me.tbWebServiceIBPT.Controls.Add(Me.GroupBox1)
        Me.tbWebServiceIBPT.Location = New System.Drawing.Point(4, 22)
        Me.tbWebServiceIBPT.Name = "tbWebServiceIBPT"
        Me.tbWebServiceIBPT.Size = New System.Drawing.Size(1012, 454)
        Me.tbWebServiceIBPT.TabIndex = 4
        Me.tbWebServiceIBPT.Text = "WebServiceIBPT"
        Me.tbWebServiceIBPT.UseVisualStyleBackColor = True
        'btnEfetivarProcessamento  
        Me.btnEfetivarProcessamento.Location = New System.Drawing.Point(106, 408)
        Me.btnEfetivarProcessamento.Name = "btnEfetivarProcessamento"
        Me.btnEfetivarProcessamento.Size = New System.Drawing.Size(204, 32)
        Me.btnEfetivarProcessamento.TabIndex = 101
        Me.btnEfetivarProcessamento.Text = "Efetivar o Processamento Efetuado"
        Me.btnEfetivarProcessamento.UseVisualStyleBackColor = True
        'lstUF  
        Me.lstUF.FormattingEnabled = True
        Me.lstUF.Location = New System.Drawing.Point(29, 23)
        Me.lstUF.Name = "lstUF"
        Me.lstUF.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstUF.Size = New System.Drawing.Size(372, 368)
        Me.lstUF.TabIndex = 100
        'GroupBox1  
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtLOG)
        Me.GroupBox1.Controls.Add(Me.grpProcessamento)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtAte)
        Me.GroupBox1.Controls.Add(Me.txtDe)
        Me.GroupBox1.Controls.Add(Me.btnIniciarProcessamentoWS)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(449, 23)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(524, 415)
        Me.GroupBox1.TabIndex = 99
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PROCESSAMENTO"
        'Label8  
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(26, 294)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(167, 13)
        Me.Label8.TabIndex = 105
        Me.Label8.Text = "Log Erro do Processamento:"
        'txtLOG  
        Me.txtLOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLOG.Location = New System.Drawing.Point(28, 310)
        Me.txtLOG.MaxLength = 0
        Me.txtLOG.Multiline = True
        Me.txtLOG.Name = "txtLOG"
        Me.txtLOG.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLOG.Size = New System.Drawing.Size(474, 97)
        Me.txtLOG.TabIndex = 104
        'grpProcessamento  
        Me.grpProcessamento.Controls.Add(Me.lblCronometro)
        Me.grpProcessamento.Controls.Add(Me.Label7)
        Me.grpProcessamento.Controls.Add(Me.ProgressBar2)
        Me.grpProcessamento.Controls.Add(Me.Label1)
        Me.grpProcessamento.Controls.Add(Me.lblNCM)
        Me.grpProcessamento.Controls.Add(Me.Label3)
        Me.grpProcessamento.Controls.Add(Me.lblInicio)
        Me.grpProcessamento.Controls.Add(Me.lblQtdeUF)
        Me.grpProcessamento.Controls.Add(Me.Label9)
        Me.grpProcessamento.Controls.Add(Me.lblUF)
        Me.grpProcessamento.Controls.Add(Me.Label5)
        Me.grpProcessamento.Controls.Add(Me.Label6)
        Me.grpProcessamento.Controls.Add(Me.lblQtdeNCM)
        Me.grpProcessamento.Controls.Add(Me.lblFim)
        Me.grpProcessamento.Controls.Add(Me.ProgressBar3)
        Me.grpProcessamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpProcessamento.Location = New System.Drawing.Point(28, 90)
        Me.grpProcessamento.Name = "grpProcessamento"
        Me.grpProcessamento.Size = New System.Drawing.Size(475, 191)
        Me.grpProcessamento.TabIndex = 101
        Me.grpProcessamento.TabStop = False
        Me.grpProcessamento.Text = "Processsamento em Andamento"
        'lblCronometro  
        Me.lblCronometro.AutoSize = True
        Me.lblCronometro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCronometro.Location = New System.Drawing.Point(359, 60)
        Me.lblCronometro.Name = "lblCronometro"
        Me.lblCronometro.Size = New System.Drawing.Size(49, 13)
        Me.lblCronometro.TabIndex = 14
        Me.lblCronometro.Text = "99:99:99"
        'Label7  
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(261, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Tempo Decorrido:"
        'ProgressBar2  
        Me.ProgressBar2.Location = New System.Drawing.Point(20, 105)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(434, 23)
        Me.ProgressBar2.TabIndex = 6
        'Label1  
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(34, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Processando NCM:"
        'lblNCM  
        Me.lblNCM.AutoSize = True
        Me.lblNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNCM.Location = New System.Drawing.Point(155, 28)
        Me.lblNCM.Name = "lblNCM"
        Me.lblNCM.Size = New System.Drawing.Size(55, 13)
        Me.lblNCM.TabIndex = 1
        Me.lblNCM.Text = "99999999"
        'Label3  
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(264, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Data/Hora Inicio:"
        'lblInicio  
        Me.lblInicio.AutoSize = True
        Me.lblInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInicio.Location = New System.Drawing.Point(359, 23)
        Me.lblInicio.Name = "lblInicio"
        Me.lblInicio.Size = New System.Drawing.Size(95, 13)
        Me.lblInicio.TabIndex = 3
        Me.lblInicio.Text = "99/99/9999 99:99"
        'lblQtdeUF  
        Me.lblQtdeUF.AutoSize = True
        Me.lblQtdeUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtdeUF.Location = New System.Drawing.Point(382, 139)
        Me.lblQtdeUF.Name = "lblQtdeUF"
        Me.lblQtdeUF.Size = New System.Drawing.Size(72, 13)
        Me.lblQtdeUF.TabIndex = 12
        Me.lblQtdeUF.Text = "99999/99999"
        Me.lblQtdeUF.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label9  
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(17, 139)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "UFs Já Executadas:"
        'lblUF  
        Me.lblUF.AutoSize = True
        Me.lblUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUF.Location = New System.Drawing.Point(112, 89)
        Me.lblUF.Name = "lblUF"
        Me.lblUF.Size = New System.Drawing.Size(21, 13)
        Me.lblUF.TabIndex = 8
        Me.lblUF.Text = "XX"
        'Label5  
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(273, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Data/Hora Fim:"
        'Label6  
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Progresso da UF:"
        'lblQtdeNCM  
        Me.lblQtdeNCM.AutoSize = True
        Me.lblQtdeNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtdeNCM.Location = New System.Drawing.Point(382, 89)
        Me.lblQtdeNCM.Name = "lblQtdeNCM"
        Me.lblQtdeNCM.Size = New System.Drawing.Size(72, 13)
        Me.lblQtdeNCM.TabIndex = 11
        Me.lblQtdeNCM.Text = "99999/99999"
        Me.lblQtdeNCM.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblFim  
        Me.lblFim.AutoSize = True
        Me.lblFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFim.Location = New System.Drawing.Point(359, 42)
        Me.lblFim.Name = "lblFim"
        Me.lblFim.Size = New System.Drawing.Size(95, 13)
        Me.lblFim.TabIndex = 5
        Me.lblFim.Text = "99/99/9999 99:99"
        'ProgressBar3  
        Me.ProgressBar3.Location = New System.Drawing.Point(20, 155)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(434, 23)
        Me.ProgressBar3.TabIndex = 9
        'Label4  
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(26, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(205, 13)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Considerar Final da Vigência como sendo:"
        'Label2  
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 13)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "Considerar Inicio da Vigência como sendo:"
        'txtAte  
        Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAte.Location = New System.Drawing.Point(237, 54)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(97, 20)
        Me.txtAte.TabIndex = 101
        Me.txtAte.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        'txtDe  
        Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDe.Location = New System.Drawing.Point(237, 24)
        Me.txtDe.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(96, 20)
        Me.txtDe.TabIndex = 100
        Me.txtDe.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        'btnIniciarProcessamentoWS  
        Me.btnIniciarProcessamentoWS.Location = New System.Drawing.Point(366, 25)
        Me.btnIniciarProcessamentoWS.Name = "btnIniciarProcessamentoWS"
        Me.btnIniciarProcessamentoWS.Size = New System.Drawing.Size(130, 49)
        Me.btnIniciarProcessamentoWS.TabIndex = 99
        Me.btnIniciarProcessamentoWS.Text = "Iniciar Processamento"
        Me.btnIniciarProcessamentoWS.UseVisualStyleBackColor = True
        'tbEFDGestaoNCM  
        Me.tbEFDGestaoNCM.Controls.Add(Me.lblQuantidadeGridGestaoNCM)
        Me.tbEFDGestaoNCM.Controls.Add(Me.Label10)
        Me.tbEFDGestaoNCM.Controls.Add(Me.rdSemEan)
        Me.tbEFDGestaoNCM.Controls.Add(Me.rdComEan)
        Me.tbEFDGestaoNCM.Controls.Add(Me.rdTodos)
        Me.tbEFDGestaoNCM.Controls.Add(Me.dgvEFDGestaoNCM)
        Me.tbEFDGestaoNCM.Location = New System.Drawing.Point(4, 22)
        Me.tbEFDGestaoNCM.Name = "tbEFDGestaoNCM"
        Me.tbEFDGestaoNCM.Size = New System.Drawing.Size(1012, 454)
        Me.tbEFDGestaoNCM.TabIndex = 5
        Me.tbEFDGestaoNCM.Text = "Gestão NCM"
        Me.tbEFDGestaoNCM.UseVisualStyleBackColor = True
        'lblQuantidadeGridGestaoNCM  
        Me.lblQuantidadeGridGestaoNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuantidadeGridGestaoNCM.Location = New System.Drawing.Point(175, 438)
        Me.lblQuantidadeGridGestaoNCM.Name = "lblQuantidadeGridGestaoNCM"
        Me.lblQuantidadeGridGestaoNCM.Size = New System.Drawing.Size(99, 13)
        Me.lblQuantidadeGridGestaoNCM.TabIndex = 100
        Me.lblQuantidadeGridGestaoNCM.Text = "0"
        'Label10  
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 438)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(167, 13)
        Me.Label10.TabIndex = 100
        Me.Label10.Text = "Quantidade de registros na GRID:"
        'rdSemEan  
        Me.rdSemEan.AutoSize = True
        Me.rdSemEan.Location = New System.Drawing.Point(551, 10)
        Me.rdSemEan.Name = "rdSemEan"
        Me.rdSemEan.Size = New System.Drawing.Size(68, 17)
        Me.rdSemEan.TabIndex = 99
        Me.rdSemEan.TabStop = True
        Me.rdSemEan.Text = "Sem Ean"
        Me.rdSemEan.UseVisualStyleBackColor = True
        'rdComEan  
        Me.rdComEan.AutoSize = True
        Me.rdComEan.Location = New System.Drawing.Point(455, 10)
        Me.rdComEan.Name = "rdComEan"
        Me.rdComEan.Size = New System.Drawing.Size(68, 17)
        Me.rdComEan.TabIndex = 98
        Me.rdComEan.TabStop = True
        Me.rdComEan.Text = "Com Ean"
        Me.rdComEan.UseVisualStyleBackColor = True
        'rdTodos  
        Me.rdTodos.AutoSize = True
        Me.rdTodos.Location = New System.Drawing.Point(359, 10)
        Me.rdTodos.Name = "rdTodos"
        Me.rdTodos.Size = New System.Drawing.Size(55, 17)
        Me.rdTodos.TabIndex = 97
        Me.rdTodos.TabStop = True
        Me.rdTodos.Text = "Todos"
        Me.rdTodos.UseVisualStyleBackColor = True
        'dgvEFDGestaoNCM  
        Me.dgvEFDGestaoNCM.AllowUserToAddRows = False
        Me.dgvEFDGestaoNCM.AllowUserToDeleteRows = False
        Me.dgvEFDGestaoNCM.AllowUserToOrderColumns = True
        Me.dgvEFDGestaoNCM.AllowUserToResizeColumns = False
        Me.dgvEFDGestaoNCM.AllowUserToResizeRows = False
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEFDGestaoNCM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvEFDGestaoNCM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEFDGestaoNCM.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvEFDGestaoNCM.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEFDGestaoNCM.Location = New System.Drawing.Point(6, 34)
        Me.dgvEFDGestaoNCM.Name = "dgvEFDGestaoNCM"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEFDGestaoNCM.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvEFDGestaoNCM.Size = New System.Drawing.Size(1000, 401)
        Me.dgvEFDGestaoNCM.TabIndex = 96
        'MenuGestaoNCM  
        Me.MenuGestaoNCM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnExcluirRegistrosSelecionadosGestaoNCM})
        Me.MenuGestaoNCM.Name = "MenuGestaoNCM"
        Me.MenuGestaoNCM.Size = New System.Drawing.Size(229, 26)
        'btnExcluirRegistrosSelecionadosGestaoNCM  
        Me.btnExcluirRegistrosSelecionadosGestaoNCM.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirRegistrosSelecionadosGestaoNCM.Name = "btnExcluirRegistrosSelecionadosGestaoNCM"
        Me.btnExcluirRegistrosSelecionadosGestaoNCM.Size = New System.Drawing.Size(228, 22)
        Me.btnExcluirRegistrosSelecionadosGestaoNCM.Text = "Excluir registros selecionados"
        'ts  
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator5, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.ToolStripSeparator3, Me.btnRefresh, Me.ToolStripSeparator4, Me.btnExportExcel, Me.ToolStripSeparator6, Me.ToolStripLabel1, Me.cmbFiltro, Me.txtFiltro, Me.ToolStripSeparator2, Me.lblPlanilha, Me.txtPathPlanilha, Me.btnBrowse, Me.ToolStripSeparator1, Me.btnEditar, Me.ExptTeampleateGestaoNCM})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1018, 25)
        Me.ts.TabIndex = 95
        'btnSair  
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton1"
        'ToolStripSeparator5  
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        'btnNovo  
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.ToolTipText = "Entrar com Novo Registro"
        'btnSalvar  
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.ToolTipText = "Salvar o Registro"
        'btnExcluir  
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.ToolTipText = "Excluir o Registro Selecionado"
        Me.btnExcluir.Visible = False
        'ToolStripSeparator3  
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        'btnRefresh  
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.ToolTipText = "Atualizar Grid dos Registros"
        'ToolStripSeparator4  
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        'btnExportExcel  
        Me.btnExportExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcel.Image = My.Resources.Resources.excel
        Me.btnExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcel.Text = "ToolStripButton2"
        Me.btnExportExcel.ToolTipText = "Exportar para Excel"
        'ToolStripSeparator6  
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        'ToolStripLabel1  
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripLabel1.Text = "Filtro :"
        'cmbFiltro  
        Me.cmbFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltro.Name = "cmbFiltro"
        Me.cmbFiltro.Size = New System.Drawing.Size(121, 25)
        'txtFiltro  
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(100, 25)
        'ToolStripSeparator2  
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'lblPlanilha  
        Me.lblPlanilha.Name = "lblPlanilha"
        Me.lblPlanilha.Size = New System.Drawing.Size(103, 22)
        Me.lblPlanilha.Text = "Procurar Planilha :"
        'txtPathPlanilha  
        Me.txtPathPlanilha.Enabled = False
        Me.txtPathPlanilha.Name = "txtPathPlanilha"
        Me.txtPathPlanilha.Size = New System.Drawing.Size(400, 25)
        'btnBrowse  
        Me.btnBrowse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBrowse.Image = My.Resources.Resources.openHS
        Me.btnBrowse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(23, 22)
        Me.btnBrowse.Text = "ToolStripButton1"
        Me.btnBrowse.ToolTipText = "Buscar Planilha Excell"
        'ToolStripSeparator1  
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'btnEditar  
        Me.btnEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEditar.Image = My.Resources.Resources.EditInformationHS
        Me.btnEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(23, 22)
        Me.btnEditar.Text = "ToolStripButton1"
        Me.btnEditar.Visible = False
        'ExptTeampleateGestaoNCM  
        Me.ExptTeampleateGestaoNCM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExptTeampleateGestaoNCM.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.ExptTeampleateGestaoNCM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExptTeampleateGestaoNCM.Name = "ExptTeampleateGestaoNCM"
        Me.ExptTeampleateGestaoNCM.Size = New System.Drawing.Size(23, 22)
        Me.ExptTeampleateGestaoNCM.Text = "Exportar Teampleate Importação Gestão NCM"
        'ofd  
        Me.ofd.FileName = "OpenFileDialog1"
        'StatusStrip1  
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.lblUltimoRegistro})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 520)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1018, 22)
        Me.StatusStrip1.TabIndex = 96
        Me.StatusStrip1.Text = "StatusStrip1"
        'ProgressBar1  
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(250, 16)
        'lblUltimoRegistro  
        Me.lblUltimoRegistro.Name = "lblUltimoRegistro"
        Me.lblUltimoRegistro.Size = New System.Drawing.Size(99, 17)
        Me.lblUltimoRegistro.Text = "lblUltimoRegistro"
        'Cronometro  
        Me.Cronometro.Enabled = True
        Me.Cronometro.Interval = 50
        'TORROREXMatrizImpostos_TIPI2  
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 542)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ts)
        Me.Controls.Add(Me.tc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TORROREXMatrizImpostos_TIPI2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(TelriLor) - Manutenção das Tabelas EFDMatrizNCM..."
        Me.tpEFDMatrizNCM.ResumeLayout(False)
        Me.tpEFDMatrizNCM.PerformLayout()
        CType(Me.dgvEFDMatrizNCM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tc.ResumeLayout(False)
        Me.tpEFDMatrizNCMCapitulo.ResumeLayout(False)
        CType(Me.dgvEFDMatrizNCMCapitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpEFDMatrizNCMIBPT.ResumeLayout(False)
        Me.tpEFDMatrizNCMIBPT.PerformLayout()
        CType(Me.dgvEFDMatrizNCMIBPT2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbWebServiceIBPT.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpProcessamento.ResumeLayout(False)
        Me.grpProcessamento.PerformLayout()
        Me.tbEFDGestaoNCM.ResumeLayout(False)
        Me.tbEFDGestaoNCM.PerformLayout()
        CType(Me.dgvEFDGestaoNCM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuGestaoNCM.ResumeLayout(False)
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnBrowse As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnConsultarAdHocWS As System.Windows.Forms.Button
    Friend WithEvents btnEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluirRegistrosSelecionadosGestaoNCM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExportExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnIniciarProcessamentoWS As System.Windows.Forms.Button
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkComData As System.Windows.Forms.CheckBox
    Friend WithEvents chkSemData As System.Windows.Forms.CheckBox
    Friend WithEvents chkSomenteReferenciais As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFiltro As System.Windows.Forms.ToolStripComboBox
    Private components As System.ComponentModel.IContainer
    Friend WithEvents grpProcessamento As System.Windows.Forms.GroupBox
    Friend WithEvents lblPlanilha As System.Windows.Forms.ToolStripLabel
    Friend WithEvents optIBPTAtual As System.Windows.Forms.RadioButton
    Friend WithEvents optIBPTDivergencia As System.Windows.Forms.RadioButton
    Friend WithEvents optIBPTProcessado As System.Windows.Forms.RadioButton
    Friend WithEvents rdComEan As System.Windows.Forms.RadioButton
    Friend WithEvents rdSemEan As System.Windows.Forms.RadioButton
    Friend WithEvents rdTodos As System.Windows.Forms.RadioButton
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tbWebServiceIBPT As System.Windows.Forms.TabPage
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents txtFiltro As System.Windows.Forms.ToolStripTextBox
End Class
