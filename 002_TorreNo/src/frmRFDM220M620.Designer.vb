Partial Class frmRFDM220M620
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido por Windows Form Designer

    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tab = New System.Windows.Forms.TabControl()
        Me.tpM215 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtINFO_COMPLM215 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtCOD_CTAM215 = New System.Windows.Forms.TextBox()
        Me.lblCOD_CTA = New System.Windows.Forms.Label()
        Me.txtDESCR_AJM215 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbCodContribuicaoM215 = New System.Windows.Forms.ComboBox()
        Me.cmbCOD_AJM215 = New System.Windows.Forms.ComboBox()
        Me.txtNUM_DOCM215 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbIND_AJM215 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtVL_AJM215 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dtpDT_REFM215 = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtgM215 = New System.Windows.Forms.DataGridView()
        Me.tsM215 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovoM215 = New System.Windows.Forms.ToolStripButton()
        Me.btnSalvarM215 = New System.Windows.Forms.ToolStripButton()
        Me.btnExcluirM215 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton3 = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnNaoUtilizarM215 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcelM215 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshAjusteM215 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSairM215 = New System.Windows.Forms.ToolStripButton()
        Me.tpM220 = New System.Windows.Forms.TabPage()
        Me.tsM220 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovoM220 = New System.Windows.Forms.ToolStripButton()
        Me.btnSalvarM220 = New System.Windows.Forms.ToolStripButton()
        Me.btnExcluirM220 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnNaoUtilizarM220 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcelM220 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshAjusteM220 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSairPIS = New System.Windows.Forms.ToolStripButton()
        Me.gp = New System.Windows.Forms.GroupBox()
        Me.txtDESCR_AJM220 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbCodContribuicaoM220 = New System.Windows.Forms.ComboBox()
        Me.cmbCOD_AJM220 = New System.Windows.Forms.ComboBox()
        Me.txtNUM_DOCM220 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbIND_AJM220 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtVL_AJM220 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpDT_REFM220 = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.dtgM220 = New System.Windows.Forms.DataGridView()
        Me.tpM615 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtINFO_COMPLM615 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCOD_CTAM615 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDESCR_AJM615 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbCodContribuicaoM615 = New System.Windows.Forms.ComboBox()
        Me.cmbCOD_AJM615 = New System.Windows.Forms.ComboBox()
        Me.txtNUM_DOCM615 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbIND_AJM615 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtVL_AJM615 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.dtpDT_REFM615 = New System.Windows.Forms.DateTimePicker()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.dtgM615 = New System.Windows.Forms.DataGridView()
        Me.tsM615 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovoM615 = New System.Windows.Forms.ToolStripButton()
        Me.btnSalvarM615 = New System.Windows.Forms.ToolStripButton()
        Me.btnExcluirM615 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton4 = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnNaoUtilizarM615 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcelM615 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshAjusteM615 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSairM615 = New System.Windows.Forms.ToolStripButton()
        Me.tpM620 = New System.Windows.Forms.TabPage()
        Me.tsM620 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovoM620 = New System.Windows.Forms.ToolStripButton()
        Me.btnSalvarM620 = New System.Windows.Forms.ToolStripButton()
        Me.btnExcluirM620 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnNaoUtilizarM620 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcelM620 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshAjusteM620 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSairCOFINS = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDESCR_AJM620 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbCodContribuicaoM620 = New System.Windows.Forms.ComboBox()
        Me.cmbCOD_AJM620 = New System.Windows.Forms.ComboBox()
        Me.txtNUM_DOCM620 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbIND_AJM620 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtVL_AJM620 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtpDT_REFM620 = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtgM620 = New System.Windows.Forms.DataGridView()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbCST_PIS = New System.Windows.Forms.ComboBox()
        Me.cmbCST_COFINS = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tab.SuspendLayout()
        Me.tpM215.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dtgM215, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsM215.SuspendLayout()
        Me.tpM220.SuspendLayout()
        Me.tsM220.SuspendLayout()
        Me.gp.SuspendLayout()
        CType(Me.dtgM220, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpM615.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dtgM615, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsM615.SuspendLayout()
        Me.tpM620.SuspendLayout()
        Me.tsM620.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtgM620, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tab
        '
        Me.tab.Controls.Add(Me.tpM215)
        Me.tab.Controls.Add(Me.tpM220)
        Me.tab.Controls.Add(Me.tpM615)
        Me.tab.Controls.Add(Me.tpM620)
        Me.tab.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tab.Location = New System.Drawing.Point(5, 12)
        Me.tab.Name = "tab"
        Me.tab.SelectedIndex = 0
        Me.tab.Size = New System.Drawing.Size(799, 382)
        Me.tab.TabIndex = 105
        '
        'tpM215
        '
        Me.tpM215.Controls.Add(Me.GroupBox2)
        Me.tpM215.Controls.Add(Me.dtgM215)
        Me.tpM215.Controls.Add(Me.tsM215)
        Me.tpM215.Location = New System.Drawing.Point(4, 22)
        Me.tpM215.Name = "tpM215"
        Me.tpM215.Size = New System.Drawing.Size(791, 356)
        Me.tpM215.TabIndex = 4
        Me.tpM215.Text = "(M215) - Ajustes da Base de Cálculo - PIS"
        Me.tpM215.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbCST_PIS)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.txtINFO_COMPLM215)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtCOD_CTAM215)
        Me.GroupBox2.Controls.Add(Me.lblCOD_CTA)
        Me.GroupBox2.Controls.Add(Me.txtDESCR_AJM215)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.cmbCodContribuicaoM215)
        Me.GroupBox2.Controls.Add(Me.cmbCOD_AJM215)
        Me.GroupBox2.Controls.Add(Me.txtNUM_DOCM215)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.cmbIND_AJM215)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtVL_AJM215)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.dtpDT_REFM215)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 157)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(770, 196)
        Me.GroupBox2.TabIndex = 110
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Campos para Edição :"
        '
        'txtINFO_COMPLM215
        '
        Me.txtINFO_COMPLM215.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtINFO_COMPLM215.Location = New System.Drawing.Point(302, 142)
        Me.txtINFO_COMPLM215.MaxLength = 120
        Me.txtINFO_COMPLM215.Multiline = True
        Me.txtINFO_COMPLM215.Name = "txtINFO_COMPLM215"
        Me.txtINFO_COMPLM215.Size = New System.Drawing.Size(462, 20)
        Me.txtINFO_COMPLM215.TabIndex = 158
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(301, 127)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 13)
        Me.Label21.TabIndex = 159
        Me.Label21.Text = "Informação Complementar"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCOD_CTAM215
        '
        Me.txtCOD_CTAM215.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOD_CTAM215.Location = New System.Drawing.Point(11, 142)
        Me.txtCOD_CTAM215.MaxLength = 60
        Me.txtCOD_CTAM215.Name = "txtCOD_CTAM215"
        Me.txtCOD_CTAM215.Size = New System.Drawing.Size(269, 20)
        Me.txtCOD_CTAM215.TabIndex = 156
        '
        'lblCOD_CTA
        '
        Me.lblCOD_CTA.AutoSize = True
        Me.lblCOD_CTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOD_CTA.Location = New System.Drawing.Point(8, 126)
        Me.lblCOD_CTA.Name = "lblCOD_CTA"
        Me.lblCOD_CTA.Size = New System.Drawing.Size(76, 13)
        Me.lblCOD_CTA.TabIndex = 157
        Me.lblCOD_CTA.Text = "Conta Contábil"
        Me.lblCOD_CTA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDESCR_AJM215
        '
        Me.txtDESCR_AJM215.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDESCR_AJM215.Location = New System.Drawing.Point(301, 102)
        Me.txtDESCR_AJM215.MaxLength = 120
        Me.txtDESCR_AJM215.Name = "txtDESCR_AJM215"
        Me.txtDESCR_AJM215.Size = New System.Drawing.Size(462, 20)
        Me.txtDESCR_AJM215.TabIndex = 154
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(301, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 13)
        Me.Label14.TabIndex = 155
        Me.Label14.Text = "Descrição Resumida"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(20, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(152, 13)
        Me.Label15.TabIndex = 153
        Me.Label15.Text = "Código da Contribuição Social:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCodContribuicaoM215
        '
        Me.cmbCodContribuicaoM215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodContribuicaoM215.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodContribuicaoM215.FormattingEnabled = True
        Me.cmbCodContribuicaoM215.Location = New System.Drawing.Point(178, 21)
        Me.cmbCodContribuicaoM215.Name = "cmbCodContribuicaoM215"
        Me.cmbCodContribuicaoM215.Size = New System.Drawing.Size(487, 21)
        Me.cmbCodContribuicaoM215.TabIndex = 152
        '
        'cmbCOD_AJM215
        '
        Me.cmbCOD_AJM215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_AJM215.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOD_AJM215.FormattingEnabled = True
        Me.cmbCOD_AJM215.Location = New System.Drawing.Point(301, 63)
        Me.cmbCOD_AJM215.Name = "cmbCOD_AJM215"
        Me.cmbCOD_AJM215.Size = New System.Drawing.Size(360, 21)
        Me.cmbCOD_AJM215.TabIndex = 146
        '
        'txtNUM_DOCM215
        '
        Me.txtNUM_DOCM215.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNUM_DOCM215.Location = New System.Drawing.Point(11, 102)
        Me.txtNUM_DOCM215.MaxLength = 60
        Me.txtNUM_DOCM215.Name = "txtNUM_DOCM215"
        Me.txtNUM_DOCM215.Size = New System.Drawing.Size(269, 20)
        Me.txtNUM_DOCM215.TabIndex = 117
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 86)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(106, 13)
        Me.Label16.TabIndex = 118
        Me.Label16.Text = "Número do Processo"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(298, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 13)
        Me.Label17.TabIndex = 116
        Me.Label17.Text = "Código do Ajuste"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIND_AJM215
        '
        Me.cmbIND_AJM215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_AJM215.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIND_AJM215.FormattingEnabled = True
        Me.cmbIND_AJM215.Location = New System.Drawing.Point(8, 62)
        Me.cmbIND_AJM215.Name = "cmbIND_AJM215"
        Me.cmbIND_AJM215.Size = New System.Drawing.Size(147, 21)
        Me.cmbIND_AJM215.TabIndex = 13
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 47)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(137, 13)
        Me.Label18.TabIndex = 114
        Me.Label18.Text = "Indicador do Tipo de Ajuste"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_AJM215
        '
        Me.txtVL_AJM215.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_AJM215.Location = New System.Drawing.Point(168, 63)
        Me.txtVL_AJM215.MaxLength = 0
        Me.txtVL_AJM215.Name = "txtVL_AJM215"
        Me.txtVL_AJM215.Size = New System.Drawing.Size(112, 20)
        Me.txtVL_AJM215.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(165, 47)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 13)
        Me.Label19.TabIndex = 102
        Me.Label19.Text = "Valor do Ajuste"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDT_REFM215
        '
        Me.dtpDT_REFM215.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDT_REFM215.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDT_REFM215.Location = New System.Drawing.Point(681, 63)
        Me.dtpDT_REFM215.Name = "dtpDT_REFM215"
        Me.dtpDT_REFM215.Size = New System.Drawing.Size(85, 20)
        Me.dtpDT_REFM215.TabIndex = 4
        Me.dtpDT_REFM215.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(678, 47)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Data Referência"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgM215
        '
        Me.dtgM215.AllowUserToAddRows = False
        Me.dtgM215.AllowUserToDeleteRows = False
        Me.dtgM215.AllowUserToOrderColumns = True
        Me.dtgM215.AllowUserToResizeColumns = False
        Me.dtgM215.AllowUserToResizeRows = False
        Me.dtgM215.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgM215.Location = New System.Drawing.Point(10, 26)
        Me.dtgM215.Name = "dtgM215"
        Me.dtgM215.Size = New System.Drawing.Size(770, 125)
        Me.dtgM215.TabIndex = 109
        '
        'tsM215
        '
        Me.tsM215.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator9, Me.btnNovoM215, Me.btnSalvarM215, Me.btnExcluirM215, Me.ToolStripSeparator10, Me.ToolStripSplitButton3, Me.ToolStripSeparator12, Me.btnRefreshAjusteM215, Me.ToolStripSeparator13, Me.btnSairM215})
        Me.tsM215.Location = New System.Drawing.Point(0, 0)
        Me.tsM215.Name = "tsM215"
        Me.tsM215.Size = New System.Drawing.Size(791, 25)
        Me.tsM215.TabIndex = 108
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoM215
        '
        Me.btnNovoM215.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoM215.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoM215.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoM215.Name = "btnNovoM215"
        Me.btnNovoM215.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoM215.Text = "ToolStripButton1"
        Me.btnNovoM215.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvarM215
        '
        Me.btnSalvarM215.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarM215.Image = My.Resources.Resources.saveHS
        Me.btnSalvarM215.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarM215.Name = "btnSalvarM215"
        Me.btnSalvarM215.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarM215.Text = "ToolStripButton2"
        Me.btnSalvarM215.ToolTipText = "Salvar o Registro"
        '
        'btnExcluirM215
        '
        Me.btnExcluirM215.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirM215.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirM215.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirM215.Name = "btnExcluirM215"
        Me.btnExcluirM215.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirM215.Text = "ToolStripButton3"
        Me.btnExcluirM215.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton3
        '
        Me.ToolStripSplitButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNaoUtilizarM215, Me.ToolStripSeparator11, Me.btnExcelM215})
        Me.ToolStripSplitButton3.Image = My.Resources.Resources.OptionsHS
        Me.ToolStripSplitButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton3.Name = "ToolStripSplitButton3"
        Me.ToolStripSplitButton3.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton3.Text = "ToolStripSplitButton1"
        '
        'btnNaoUtilizarM215
        '
        Me.btnNaoUtilizarM215.Name = "btnNaoUtilizarM215"
        Me.btnNaoUtilizarM215.Size = New System.Drawing.Size(284, 22)
        Me.btnNaoUtilizarM215.Text = "Utilizar / Não Utilizar Ajuste Automático"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(281, 6)
        '
        'btnExcelM215
        '
        Me.btnExcelM215.Image = My.Resources.Resources.excel
        Me.btnExcelM215.Name = "btnExcelM215"
        Me.btnExcelM215.Size = New System.Drawing.Size(284, 22)
        Me.btnExcelM215.Text = "Exportar Excel"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshAjusteM215
        '
        Me.btnRefreshAjusteM215.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshAjusteM215.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefreshAjusteM215.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshAjusteM215.Name = "btnRefreshAjusteM215"
        Me.btnRefreshAjusteM215.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshAjusteM215.Text = "ToolStripButton1"
        Me.btnRefreshAjusteM215.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btnSairM215
        '
        Me.btnSairM215.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairM215.Image = My.Resources.Resources.sair
        Me.btnSairM215.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairM215.Name = "btnSairM215"
        Me.btnSairM215.Size = New System.Drawing.Size(23, 22)
        Me.btnSairM215.Text = "ToolStripButton4"
        Me.btnSairM215.ToolTipText = "Sair Fechando a Tela"
        '
        'tpM220
        '
        Me.tpM220.Controls.Add(Me.tsM220)
        Me.tpM220.Controls.Add(Me.gp)
        Me.tpM220.Controls.Add(Me.dtgM220)
        Me.tpM220.Location = New System.Drawing.Point(4, 22)
        Me.tpM220.Name = "tpM220"
        Me.tpM220.Size = New System.Drawing.Size(791, 356)
        Me.tpM220.TabIndex = 2
        Me.tpM220.Text = "(M220) - Ajustes do Débito - PIS"
        Me.tpM220.UseVisualStyleBackColor = True
        '
        'tsM220
        '
        Me.tsM220.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.btnNovoM220, Me.btnSalvarM220, Me.btnExcluirM220, Me.ToolStripSeparator2, Me.ToolStripSplitButton1, Me.ToolStripSeparator7, Me.btnRefreshAjusteM220, Me.ToolStripSeparator4, Me.btnSairPIS})
        Me.tsM220.Location = New System.Drawing.Point(0, 0)
        Me.tsM220.Name = "tsM220"
        Me.tsM220.Size = New System.Drawing.Size(791, 25)
        Me.tsM220.TabIndex = 107
        Me.tsM220.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoM220
        '
        Me.btnNovoM220.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoM220.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoM220.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoM220.Name = "btnNovoM220"
        Me.btnNovoM220.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoM220.Text = "ToolStripButton1"
        Me.btnNovoM220.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvarM220
        '
        Me.btnSalvarM220.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarM220.Image = My.Resources.Resources.saveHS
        Me.btnSalvarM220.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarM220.Name = "btnSalvarM220"
        Me.btnSalvarM220.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarM220.Text = "ToolStripButton2"
        Me.btnSalvarM220.ToolTipText = "Salvar o Registro"
        '
        'btnExcluirM220
        '
        Me.btnExcluirM220.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirM220.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirM220.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirM220.Name = "btnExcluirM220"
        Me.btnExcluirM220.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirM220.Text = "ToolStripButton3"
        Me.btnExcluirM220.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNaoUtilizarM220, Me.ToolStripMenuItem1, Me.btnExcelM220})
        Me.ToolStripSplitButton1.Image = My.Resources.Resources.OptionsHS
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        '
        'btnNaoUtilizarM220
        '
        Me.btnNaoUtilizarM220.Name = "btnNaoUtilizarM220"
        Me.btnNaoUtilizarM220.Size = New System.Drawing.Size(284, 22)
        Me.btnNaoUtilizarM220.Text = "Utilizar / Não Utilizar Ajuste Automático"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(281, 6)
        '
        'btnExcelM220
        '
        Me.btnExcelM220.Image = My.Resources.Resources.excel
        Me.btnExcelM220.Name = "btnExcelM220"
        Me.btnExcelM220.Size = New System.Drawing.Size(284, 22)
        Me.btnExcelM220.Text = "Exportar Excel"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshAjusteM220
        '
        Me.btnRefreshAjusteM220.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshAjusteM220.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefreshAjusteM220.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshAjusteM220.Name = "btnRefreshAjusteM220"
        Me.btnRefreshAjusteM220.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshAjusteM220.Text = "ToolStripButton1"
        Me.btnRefreshAjusteM220.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnSairPIS
        '
        Me.btnSairPIS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairPIS.Image = My.Resources.Resources.sair
        Me.btnSairPIS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairPIS.Name = "btnSairPIS"
        Me.btnSairPIS.Size = New System.Drawing.Size(23, 22)
        Me.btnSairPIS.Text = "ToolStripButton4"
        Me.btnSairPIS.ToolTipText = "Sair Fechando a Tela"
        '
        'gp
        '
        Me.gp.Controls.Add(Me.txtDESCR_AJM220)
        Me.gp.Controls.Add(Me.Label8)
        Me.gp.Controls.Add(Me.Label4)
        Me.gp.Controls.Add(Me.cmbCodContribuicaoM220)
        Me.gp.Controls.Add(Me.cmbCOD_AJM220)
        Me.gp.Controls.Add(Me.txtNUM_DOCM220)
        Me.gp.Controls.Add(Me.Label3)
        Me.gp.Controls.Add(Me.Label2)
        Me.gp.Controls.Add(Me.cmbIND_AJM220)
        Me.gp.Controls.Add(Me.Label10)
        Me.gp.Controls.Add(Me.txtVL_AJM220)
        Me.gp.Controls.Add(Me.Label1)
        Me.gp.Controls.Add(Me.dtpDT_REFM220)
        Me.gp.Controls.Add(Me.Label29)
        Me.gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp.Location = New System.Drawing.Point(11, 195)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(770, 147)
        Me.gp.TabIndex = 106
        Me.gp.TabStop = False
        Me.gp.Text = "Campos para Edição :"
        '
        'txtDESCR_AJM220
        '
        Me.txtDESCR_AJM220.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDESCR_AJM220.Location = New System.Drawing.Point(301, 108)
        Me.txtDESCR_AJM220.MaxLength = 120
        Me.txtDESCR_AJM220.Name = "txtDESCR_AJM220"
        Me.txtDESCR_AJM220.Size = New System.Drawing.Size(462, 20)
        Me.txtDESCR_AJM220.TabIndex = 154
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(301, 93)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 13)
        Me.Label8.TabIndex = 155
        Me.Label8.Text = "Descrição Resumida"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 13)
        Me.Label4.TabIndex = 153
        Me.Label4.Text = "Código da Contribuição Social:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCodContribuicaoM220
        '
        Me.cmbCodContribuicaoM220.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodContribuicaoM220.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodContribuicaoM220.FormattingEnabled = True
        Me.cmbCodContribuicaoM220.Location = New System.Drawing.Point(178, 21)
        Me.cmbCodContribuicaoM220.Name = "cmbCodContribuicaoM220"
        Me.cmbCodContribuicaoM220.Size = New System.Drawing.Size(487, 21)
        Me.cmbCodContribuicaoM220.TabIndex = 152
        '
        'cmbCOD_AJM220
        '
        Me.cmbCOD_AJM220.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_AJM220.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOD_AJM220.FormattingEnabled = True
        Me.cmbCOD_AJM220.Location = New System.Drawing.Point(301, 69)
        Me.cmbCOD_AJM220.Name = "cmbCOD_AJM220"
        Me.cmbCOD_AJM220.Size = New System.Drawing.Size(360, 21)
        Me.cmbCOD_AJM220.TabIndex = 146
        '
        'txtNUM_DOCM220
        '
        Me.txtNUM_DOCM220.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNUM_DOCM220.Location = New System.Drawing.Point(11, 108)
        Me.txtNUM_DOCM220.MaxLength = 60
        Me.txtNUM_DOCM220.Name = "txtNUM_DOCM220"
        Me.txtNUM_DOCM220.Size = New System.Drawing.Size(269, 20)
        Me.txtNUM_DOCM220.TabIndex = 117
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 118
        Me.Label3.Text = "Número do Processo"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(298, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 116
        Me.Label2.Text = "Código do Ajuste"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIND_AJM220
        '
        Me.cmbIND_AJM220.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_AJM220.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIND_AJM220.FormattingEnabled = True
        Me.cmbIND_AJM220.Location = New System.Drawing.Point(8, 68)
        Me.cmbIND_AJM220.Name = "cmbIND_AJM220"
        Me.cmbIND_AJM220.Size = New System.Drawing.Size(147, 21)
        Me.cmbIND_AJM220.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 53)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(137, 13)
        Me.Label10.TabIndex = 114
        Me.Label10.Text = "Indicador do Tipo de Ajuste"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_AJM220
        '
        Me.txtVL_AJM220.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_AJM220.Location = New System.Drawing.Point(168, 69)
        Me.txtVL_AJM220.MaxLength = 0
        Me.txtVL_AJM220.Name = "txtVL_AJM220"
        Me.txtVL_AJM220.Size = New System.Drawing.Size(112, 20)
        Me.txtVL_AJM220.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(165, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "Valor do Ajuste"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDT_REFM220
        '
        Me.dtpDT_REFM220.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDT_REFM220.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDT_REFM220.Location = New System.Drawing.Point(681, 69)
        Me.dtpDT_REFM220.Name = "dtpDT_REFM220"
        Me.dtpDT_REFM220.Size = New System.Drawing.Size(85, 20)
        Me.dtpDT_REFM220.TabIndex = 4
        Me.dtpDT_REFM220.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(678, 53)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(85, 13)
        Me.Label29.TabIndex = 12
        Me.Label29.Text = "Data Referência"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgM220
        '
        Me.dtgM220.AllowUserToAddRows = False
        Me.dtgM220.AllowUserToDeleteRows = False
        Me.dtgM220.AllowUserToOrderColumns = True
        Me.dtgM220.AllowUserToResizeColumns = False
        Me.dtgM220.AllowUserToResizeRows = False
        Me.dtgM220.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgM220.Location = New System.Drawing.Point(11, 37)
        Me.dtgM220.Name = "dtgM220"
        Me.dtgM220.Size = New System.Drawing.Size(770, 143)
        Me.dtgM220.TabIndex = 105
        '
        'tpM615
        '
        Me.tpM615.Controls.Add(Me.GroupBox3)
        Me.tpM615.Controls.Add(Me.dtgM615)
        Me.tpM615.Controls.Add(Me.tsM615)
        Me.tpM615.Location = New System.Drawing.Point(4, 22)
        Me.tpM615.Name = "tpM615"
        Me.tpM615.Size = New System.Drawing.Size(791, 356)
        Me.tpM615.TabIndex = 5
        Me.tpM615.Text = "(M615) - Ajustes da Base de Cálculo - COFINS"
        Me.tpM615.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbCST_COFINS)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.txtINFO_COMPLM615)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtCOD_CTAM615)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.txtDESCR_AJM615)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.cmbCodContribuicaoM615)
        Me.GroupBox3.Controls.Add(Me.cmbCOD_AJM615)
        Me.GroupBox3.Controls.Add(Me.txtNUM_DOCM615)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.cmbIND_AJM615)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.txtVL_AJM615)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.dtpDT_REFM615)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(10, 159)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(770, 196)
        Me.GroupBox3.TabIndex = 113
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Campos para Edição :"
        '
        'txtINFO_COMPLM615
        '
        Me.txtINFO_COMPLM615.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtINFO_COMPLM615.Location = New System.Drawing.Point(301, 141)
        Me.txtINFO_COMPLM615.MaxLength = 120
        Me.txtINFO_COMPLM615.Multiline = True
        Me.txtINFO_COMPLM615.Name = "txtINFO_COMPLM615"
        Me.txtINFO_COMPLM615.Size = New System.Drawing.Size(462, 20)
        Me.txtINFO_COMPLM615.TabIndex = 158
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(301, 126)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(130, 13)
        Me.Label22.TabIndex = 159
        Me.Label22.Text = "Informação Complementar"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCOD_CTAM615
        '
        Me.txtCOD_CTAM615.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOD_CTAM615.Location = New System.Drawing.Point(11, 141)
        Me.txtCOD_CTAM615.MaxLength = 60
        Me.txtCOD_CTAM615.Name = "txtCOD_CTAM615"
        Me.txtCOD_CTAM615.Size = New System.Drawing.Size(269, 20)
        Me.txtCOD_CTAM615.TabIndex = 156
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 125)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(76, 13)
        Me.Label23.TabIndex = 157
        Me.Label23.Text = "Conta Contábil"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDESCR_AJM615
        '
        Me.txtDESCR_AJM615.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDESCR_AJM615.Location = New System.Drawing.Point(301, 101)
        Me.txtDESCR_AJM615.MaxLength = 120
        Me.txtDESCR_AJM615.Name = "txtDESCR_AJM615"
        Me.txtDESCR_AJM615.Size = New System.Drawing.Size(462, 20)
        Me.txtDESCR_AJM615.TabIndex = 154
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(301, 86)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(105, 13)
        Me.Label24.TabIndex = 155
        Me.Label24.Text = "Descrição Resumida"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(20, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(152, 13)
        Me.Label25.TabIndex = 153
        Me.Label25.Text = "Código da Contribuição Social:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCodContribuicaoM615
        '
        Me.cmbCodContribuicaoM615.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodContribuicaoM615.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodContribuicaoM615.FormattingEnabled = True
        Me.cmbCodContribuicaoM615.Location = New System.Drawing.Point(178, 21)
        Me.cmbCodContribuicaoM615.Name = "cmbCodContribuicaoM615"
        Me.cmbCodContribuicaoM615.Size = New System.Drawing.Size(487, 21)
        Me.cmbCodContribuicaoM615.TabIndex = 152
        '
        'cmbCOD_AJM615
        '
        Me.cmbCOD_AJM615.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_AJM615.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOD_AJM615.FormattingEnabled = True
        Me.cmbCOD_AJM615.Location = New System.Drawing.Point(301, 62)
        Me.cmbCOD_AJM615.Name = "cmbCOD_AJM615"
        Me.cmbCOD_AJM615.Size = New System.Drawing.Size(360, 21)
        Me.cmbCOD_AJM615.TabIndex = 146
        '
        'txtNUM_DOCM615
        '
        Me.txtNUM_DOCM615.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNUM_DOCM615.Location = New System.Drawing.Point(11, 101)
        Me.txtNUM_DOCM615.MaxLength = 60
        Me.txtNUM_DOCM615.Name = "txtNUM_DOCM615"
        Me.txtNUM_DOCM615.Size = New System.Drawing.Size(269, 20)
        Me.txtNUM_DOCM615.TabIndex = 117
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 85)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(106, 13)
        Me.Label26.TabIndex = 118
        Me.Label26.Text = "Número do Processo"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(298, 46)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 13)
        Me.Label27.TabIndex = 116
        Me.Label27.Text = "Código do Ajuste"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIND_AJM615
        '
        Me.cmbIND_AJM615.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_AJM615.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIND_AJM615.FormattingEnabled = True
        Me.cmbIND_AJM615.Location = New System.Drawing.Point(8, 61)
        Me.cmbIND_AJM615.Name = "cmbIND_AJM615"
        Me.cmbIND_AJM615.Size = New System.Drawing.Size(147, 21)
        Me.cmbIND_AJM615.TabIndex = 13
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 46)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(137, 13)
        Me.Label28.TabIndex = 114
        Me.Label28.Text = "Indicador do Tipo de Ajuste"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_AJM615
        '
        Me.txtVL_AJM615.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_AJM615.Location = New System.Drawing.Point(168, 62)
        Me.txtVL_AJM615.MaxLength = 0
        Me.txtVL_AJM615.Name = "txtVL_AJM615"
        Me.txtVL_AJM615.Size = New System.Drawing.Size(112, 20)
        Me.txtVL_AJM615.TabIndex = 5
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(165, 46)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(78, 13)
        Me.Label30.TabIndex = 102
        Me.Label30.Text = "Valor do Ajuste"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDT_REFM615
        '
        Me.dtpDT_REFM615.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDT_REFM615.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDT_REFM615.Location = New System.Drawing.Point(681, 62)
        Me.dtpDT_REFM615.Name = "dtpDT_REFM615"
        Me.dtpDT_REFM615.Size = New System.Drawing.Size(85, 20)
        Me.dtpDT_REFM615.TabIndex = 4
        Me.dtpDT_REFM615.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(678, 46)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(85, 13)
        Me.Label31.TabIndex = 12
        Me.Label31.Text = "Data Referência"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgM615
        '
        Me.dtgM615.AllowUserToAddRows = False
        Me.dtgM615.AllowUserToDeleteRows = False
        Me.dtgM615.AllowUserToOrderColumns = True
        Me.dtgM615.AllowUserToResizeColumns = False
        Me.dtgM615.AllowUserToResizeRows = False
        Me.dtgM615.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgM615.Location = New System.Drawing.Point(10, 28)
        Me.dtgM615.Name = "dtgM615"
        Me.dtgM615.Size = New System.Drawing.Size(770, 125)
        Me.dtgM615.TabIndex = 112
        '
        'tsM615
        '
        Me.tsM615.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator14, Me.btnNovoM615, Me.btnSalvarM615, Me.btnExcluirM615, Me.ToolStripSeparator15, Me.ToolStripSplitButton4, Me.ToolStripSeparator17, Me.btnRefreshAjusteM615, Me.ToolStripSeparator18, Me.btnSairM615})
        Me.tsM615.Location = New System.Drawing.Point(0, 0)
        Me.tsM615.Name = "tsM615"
        Me.tsM615.Size = New System.Drawing.Size(791, 25)
        Me.tsM615.TabIndex = 111
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoM615
        '
        Me.btnNovoM615.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoM615.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoM615.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoM615.Name = "btnNovoM615"
        Me.btnNovoM615.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoM615.Text = "ToolStripButton1"
        Me.btnNovoM615.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvarM615
        '
        Me.btnSalvarM615.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarM615.Image = My.Resources.Resources.saveHS
        Me.btnSalvarM615.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarM615.Name = "btnSalvarM615"
        Me.btnSalvarM615.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarM615.Text = "ToolStripButton2"
        Me.btnSalvarM615.ToolTipText = "Salvar o Registro"
        '
        'btnExcluirM615
        '
        Me.btnExcluirM615.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirM615.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirM615.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirM615.Name = "btnExcluirM615"
        Me.btnExcluirM615.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirM615.Text = "ToolStripButton3"
        Me.btnExcluirM615.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton4
        '
        Me.ToolStripSplitButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNaoUtilizarM615, Me.ToolStripSeparator16, Me.btnExcelM615})
        Me.ToolStripSplitButton4.Image = My.Resources.Resources.OptionsHS
        Me.ToolStripSplitButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton4.Name = "ToolStripSplitButton4"
        Me.ToolStripSplitButton4.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton4.Text = "ToolStripSplitButton1"
        '
        'btnNaoUtilizarM615
        '
        Me.btnNaoUtilizarM615.Name = "btnNaoUtilizarM615"
        Me.btnNaoUtilizarM615.Size = New System.Drawing.Size(284, 22)
        Me.btnNaoUtilizarM615.Text = "Utilizar / Não Utilizar Ajuste Automático"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(281, 6)
        '
        'btnExcelM615
        '
        Me.btnExcelM615.Image = My.Resources.Resources.excel
        Me.btnExcelM615.Name = "btnExcelM615"
        Me.btnExcelM615.Size = New System.Drawing.Size(284, 22)
        Me.btnExcelM615.Text = "Exportar Excel"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshAjusteM615
        '
        Me.btnRefreshAjusteM615.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshAjusteM615.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefreshAjusteM615.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshAjusteM615.Name = "btnRefreshAjusteM615"
        Me.btnRefreshAjusteM615.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshAjusteM615.Text = "ToolStripButton1"
        Me.btnRefreshAjusteM615.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'btnSairM615
        '
        Me.btnSairM615.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairM615.Image = My.Resources.Resources.sair
        Me.btnSairM615.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairM615.Name = "btnSairM615"
        Me.btnSairM615.Size = New System.Drawing.Size(23, 22)
        Me.btnSairM615.Text = "ToolStripButton4"
        Me.btnSairM615.ToolTipText = "Sair Fechando a Tela"
        '
        'tpM620
        '
        Me.tpM620.Controls.Add(Me.tsM620)
        Me.tpM620.Controls.Add(Me.GroupBox1)
        Me.tpM620.Controls.Add(Me.dtgM620)
        Me.tpM620.Location = New System.Drawing.Point(4, 22)
        Me.tpM620.Name = "tpM620"
        Me.tpM620.Padding = New System.Windows.Forms.Padding(3)
        Me.tpM620.Size = New System.Drawing.Size(791, 356)
        Me.tpM620.TabIndex = 3
        Me.tpM620.Text = "(M620) - Ajustes do Débito - COFINS"
        Me.tpM620.UseVisualStyleBackColor = True
        '
        'tsM620
        '
        Me.tsM620.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.btnNovoM620, Me.btnSalvarM620, Me.btnExcluirM620, Me.ToolStripSeparator8, Me.ToolStripSplitButton2, Me.ToolStripSeparator5, Me.btnRefreshAjusteM620, Me.ToolStripSeparator6, Me.btnSairCOFINS})
        Me.tsM620.Location = New System.Drawing.Point(3, 3)
        Me.tsM620.Name = "tsM620"
        Me.tsM620.Size = New System.Drawing.Size(785, 25)
        Me.tsM620.TabIndex = 507
        Me.tsM620.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoM620
        '
        Me.btnNovoM620.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoM620.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoM620.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoM620.Name = "btnNovoM620"
        Me.btnNovoM620.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoM620.Text = "ToolStripButton1"
        Me.btnNovoM620.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvarM620
        '
        Me.btnSalvarM620.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarM620.Image = My.Resources.Resources.saveHS
        Me.btnSalvarM620.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarM620.Name = "btnSalvarM620"
        Me.btnSalvarM620.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarM620.Text = "ToolStripButton2"
        Me.btnSalvarM620.ToolTipText = "Salvar o Registro"
        '
        'btnExcluirM620
        '
        Me.btnExcluirM620.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirM620.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirM620.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirM620.Name = "btnExcluirM620"
        Me.btnExcluirM620.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirM620.Text = "ToolStripButton3"
        Me.btnExcluirM620.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNaoUtilizarM620, Me.ToolStripMenuItem2, Me.btnExcelM620})
        Me.ToolStripSplitButton2.Image = My.Resources.Resources.OptionsHS
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton2.Text = "ToolStripSplitButton1"
        '
        'btnNaoUtilizarM620
        '
        Me.btnNaoUtilizarM620.Name = "btnNaoUtilizarM620"
        Me.btnNaoUtilizarM620.Size = New System.Drawing.Size(284, 22)
        Me.btnNaoUtilizarM620.Text = "Utilizar / Não Utilizar Ajuste Automático"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(281, 6)
        '
        'btnExcelM620
        '
        Me.btnExcelM620.Image = My.Resources.Resources.excel
        Me.btnExcelM620.Name = "btnExcelM620"
        Me.btnExcelM620.Size = New System.Drawing.Size(284, 22)
        Me.btnExcelM620.Text = "Exportar Excel"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshAjusteM620
        '
        Me.btnRefreshAjusteM620.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshAjusteM620.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefreshAjusteM620.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshAjusteM620.Name = "btnRefreshAjusteM620"
        Me.btnRefreshAjusteM620.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshAjusteM620.Text = "ToolStripButton1"
        Me.btnRefreshAjusteM620.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnSairCOFINS
        '
        Me.btnSairCOFINS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairCOFINS.Image = My.Resources.Resources.sair
        Me.btnSairCOFINS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairCOFINS.Name = "btnSairCOFINS"
        Me.btnSairCOFINS.Size = New System.Drawing.Size(23, 22)
        Me.btnSairCOFINS.Text = "ToolStripButton4"
        Me.btnSairCOFINS.ToolTipText = "Sair Fechando a Tela"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDESCR_AJM620)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbCodContribuicaoM620)
        Me.GroupBox1.Controls.Add(Me.cmbCOD_AJM620)
        Me.GroupBox1.Controls.Add(Me.txtNUM_DOCM620)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cmbIND_AJM620)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtVL_AJM620)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.dtpDT_REFM620)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(11, 203)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(770, 147)
        Me.GroupBox1.TabIndex = 509
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Campos para Edição :"
        '
        'txtDESCR_AJM620
        '
        Me.txtDESCR_AJM620.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDESCR_AJM620.Location = New System.Drawing.Point(301, 108)
        Me.txtDESCR_AJM620.MaxLength = 120
        Me.txtDESCR_AJM620.Name = "txtDESCR_AJM620"
        Me.txtDESCR_AJM620.Size = New System.Drawing.Size(462, 20)
        Me.txtDESCR_AJM620.TabIndex = 154
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(301, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 155
        Me.Label5.Text = "Descrição Resumida"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(20, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 13)
        Me.Label6.TabIndex = 153
        Me.Label6.Text = "Código da Contribuição Social:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCodContribuicaoM620
        '
        Me.cmbCodContribuicaoM620.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodContribuicaoM620.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodContribuicaoM620.FormattingEnabled = True
        Me.cmbCodContribuicaoM620.Location = New System.Drawing.Point(178, 21)
        Me.cmbCodContribuicaoM620.Name = "cmbCodContribuicaoM620"
        Me.cmbCodContribuicaoM620.Size = New System.Drawing.Size(487, 21)
        Me.cmbCodContribuicaoM620.TabIndex = 152
        '
        'cmbCOD_AJM620
        '
        Me.cmbCOD_AJM620.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_AJM620.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOD_AJM620.FormattingEnabled = True
        Me.cmbCOD_AJM620.Location = New System.Drawing.Point(301, 69)
        Me.cmbCOD_AJM620.Name = "cmbCOD_AJM620"
        Me.cmbCOD_AJM620.Size = New System.Drawing.Size(360, 21)
        Me.cmbCOD_AJM620.TabIndex = 146
        '
        'txtNUM_DOCM620
        '
        Me.txtNUM_DOCM620.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNUM_DOCM620.Location = New System.Drawing.Point(11, 108)
        Me.txtNUM_DOCM620.MaxLength = 60
        Me.txtNUM_DOCM620.Name = "txtNUM_DOCM620"
        Me.txtNUM_DOCM620.Size = New System.Drawing.Size(269, 20)
        Me.txtNUM_DOCM620.TabIndex = 117
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 13)
        Me.Label7.TabIndex = 118
        Me.Label7.Text = "Número do Processo"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(298, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 116
        Me.Label9.Text = "Código do Ajuste"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIND_AJM620
        '
        Me.cmbIND_AJM620.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_AJM620.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIND_AJM620.FormattingEnabled = True
        Me.cmbIND_AJM620.Location = New System.Drawing.Point(8, 68)
        Me.cmbIND_AJM620.Name = "cmbIND_AJM620"
        Me.cmbIND_AJM620.Size = New System.Drawing.Size(147, 21)
        Me.cmbIND_AJM620.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(137, 13)
        Me.Label11.TabIndex = 114
        Me.Label11.Text = "Indicador do Tipo de Ajuste"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_AJM620
        '
        Me.txtVL_AJM620.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_AJM620.Location = New System.Drawing.Point(168, 69)
        Me.txtVL_AJM620.MaxLength = 0
        Me.txtVL_AJM620.Name = "txtVL_AJM620"
        Me.txtVL_AJM620.Size = New System.Drawing.Size(112, 20)
        Me.txtVL_AJM620.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(165, 53)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 13)
        Me.Label12.TabIndex = 102
        Me.Label12.Text = "Valor do Ajuste"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDT_REFM620
        '
        Me.dtpDT_REFM620.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDT_REFM620.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDT_REFM620.Location = New System.Drawing.Point(678, 70)
        Me.dtpDT_REFM620.Name = "dtpDT_REFM620"
        Me.dtpDT_REFM620.Size = New System.Drawing.Size(85, 20)
        Me.dtpDT_REFM620.TabIndex = 4
        Me.dtpDT_REFM620.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(675, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Data Referência"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgM620
        '
        Me.dtgM620.AllowUserToAddRows = False
        Me.dtgM620.AllowUserToDeleteRows = False
        Me.dtgM620.AllowUserToOrderColumns = True
        Me.dtgM620.AllowUserToResizeColumns = False
        Me.dtgM620.AllowUserToResizeRows = False
        Me.dtgM620.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgM620.Location = New System.Drawing.Point(11, 40)
        Me.dtgM620.Name = "dtgM620"
        Me.dtgM620.Size = New System.Drawing.Size(770, 143)
        Me.dtgM620.TabIndex = 508
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(10, 172)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(31, 13)
        Me.Label32.TabIndex = 161
        Me.Label32.Text = "CST:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCST_PIS
        '
        Me.cmbCST_PIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCST_PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCST_PIS.FormattingEnabled = True
        Me.cmbCST_PIS.Location = New System.Drawing.Point(41, 168)
        Me.cmbCST_PIS.Name = "cmbCST_PIS"
        Me.cmbCST_PIS.Size = New System.Drawing.Size(365, 21)
        Me.cmbCST_PIS.TabIndex = 162
        '
        'cmbCST_COFINS
        '
        Me.cmbCST_COFINS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCST_COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCST_COFINS.FormattingEnabled = True
        Me.cmbCST_COFINS.Location = New System.Drawing.Point(44, 168)
        Me.cmbCST_COFINS.Name = "cmbCST_COFINS"
        Me.cmbCST_COFINS.Size = New System.Drawing.Size(365, 21)
        Me.cmbCST_COFINS.TabIndex = 160
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 171)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(31, 13)
        Me.Label33.TabIndex = 161
        Me.Label33.Text = "CST:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmRFDM220M620
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 403)
        Me.Controls.Add(Me.tab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRFDM220M620"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Débito de PIS/PASEP do Período"
        Me.tab.ResumeLayout(False)
        Me.tpM215.ResumeLayout(False)
        Me.tpM215.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dtgM215, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsM215.ResumeLayout(False)
        Me.tsM215.PerformLayout()
        Me.tpM220.ResumeLayout(False)
        Me.tpM220.PerformLayout()
        Me.tsM220.ResumeLayout(False)
        Me.tsM220.PerformLayout()
        Me.gp.ResumeLayout(False)
        Me.gp.PerformLayout()
        CType(Me.dtgM220, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpM615.ResumeLayout(False)
        Me.tpM615.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dtgM615, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsM615.ResumeLayout(False)
        Me.tsM615.PerformLayout()
        Me.tpM620.ResumeLayout(False)
        Me.tpM620.PerformLayout()
        Me.tsM620.ResumeLayout(False)
        Me.tsM620.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dtgM620, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
