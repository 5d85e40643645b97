Partial Class frmRFDM110M510
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tab = New System.Windows.Forms.TabControl
        Me.tpM105 = New System.Windows.Forms.TabPage
        Me.tsM105 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovoM105 = New System.Windows.Forms.ToolStripButton
        Me.btnSalvarM105 = New System.Windows.Forms.ToolStripButton
        Me.btnExcluirM105 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefreshM105 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSairM105 = New System.Windows.Forms.ToolStripButton
        Me.cmbAliqPIS = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btnMostrarR0111_PIS = New System.Windows.Forms.PictureBox
        Me.pctVL_BC_PIS_TOT = New System.Windows.Forms.PictureBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmbCSTPis = New System.Windows.Forms.ComboBox
        Me.cmbNatBCCred = New System.Windows.Forms.ComboBox
        Me.dgvM105 = New System.Windows.Forms.DataGridView
        Me.txtDESC_CRED = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblVL_BC_PIS_TOT = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtVL_BC_PIS_TOT = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblVL_BC_PIS_CUM = New System.Windows.Forms.Label
        Me.txtVL_BC_PIS_CUM = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblVL_BC_PIS_NC = New System.Windows.Forms.Label
        Me.txtVL_BC_PIS_NC = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblVL_BC_PIS_M105 = New System.Windows.Forms.Label
        Me.txtVL_BC_PIS_M105 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblQUANT_BC_PIS_TOT = New System.Windows.Forms.Label
        Me.txtQUANT_BC_PIS_TOT = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblQUANT_BC_PIS_M105 = New System.Windows.Forms.Label
        Me.txtQUANT_BC_PIS_M105 = New System.Windows.Forms.TextBox
        Me.btnPesquisarM105 = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbCOD_CREDPIS = New System.Windows.Forms.ComboBox
        Me.tpM110 = New System.Windows.Forms.TabPage
        Me.tsM110 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovoM110 = New System.Windows.Forms.ToolStripButton
        Me.btnSalvarM110 = New System.Windows.Forms.ToolStripButton
        Me.btnExcluirM110 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefreshAjusteM110 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSairPIS = New System.Windows.Forms.ToolStripButton
        Me.gp = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbCodCredM110 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtAliquotaM110 = New System.Windows.Forms.TextBox
        Me.cmbCOD_AJM110 = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbIndCredOriM110 = New System.Windows.Forms.ComboBox
        Me.txtDESCR_AJ_M110 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtNUM_DOCM110 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbIND_AJM110 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtVL_AJM110 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpDT_REFM110 = New System.Windows.Forms.DateTimePicker
        Me.Label29 = New System.Windows.Forms.Label
        Me.dtgM110 = New System.Windows.Forms.DataGridView
        Me.tpM115 = New System.Windows.Forms.TabPage
        Me.tsM115 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.btnM115Novo = New System.Windows.Forms.ToolStripButton
        Me.btnM115Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnM115Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator
        Me.btnM115Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcelM115 = New System.Windows.Forms.ToolStripButton
        Me.gbM115 = New System.Windows.Forms.GroupBox
        Me.txtDT_OPER_AJ_M115 = New System.Windows.Forms.DateTimePicker
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtINFO_COMPL_M115 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtM115COD_CTA = New System.Windows.Forms.TextBox
        Me.txtDESC_AJ_M115 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtDET_ALIQ_M115 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtDET_BC_CRED_M115 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.cmbM115CST_PIS = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtDET_VALOR_AJ_M115 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.dgvM115 = New System.Windows.Forms.DataGridView
        Me.tpM505 = New System.Windows.Forms.TabPage
        Me.tsM505 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovoM505 = New System.Windows.Forms.ToolStripButton
        Me.btnSalvarM505 = New System.Windows.Forms.ToolStripButton
        Me.BtnExcluirM505 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.btnrefreshM505 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSairM505 = New System.Windows.Forms.ToolStripButton
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.btnMostrarR0111_COFINS = New System.Windows.Forms.PictureBox
        Me.pctVL_BC_COFINS_TOT = New System.Windows.Forms.PictureBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.cmbCSTCOFINS = New System.Windows.Forms.ComboBox
        Me.ComboBox13 = New System.Windows.Forms.ComboBox
        Me.dgvM505 = New System.Windows.Forms.DataGridView
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.lblVL_BC_COFINS_TOT = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtVL_BC_COFINS_TOT = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.lblVL_BC_COFINS_CUM = New System.Windows.Forms.Label
        Me.txtVL_BC_COFINS_CUM = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.lblVL_BC_COFINS_NC = New System.Windows.Forms.Label
        Me.txtVL_BC_COFINS_NC = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.lblVL_BC_COFINS_M505 = New System.Windows.Forms.Label
        Me.txtVL_BC_COFINS_M505 = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.lblQUANT_BC_COFINS_TOT = New System.Windows.Forms.Label
        Me.txtQUANT_BC_COFINS_TOT = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.lblQUANT_BC_COFINS_M505 = New System.Windows.Forms.Label
        Me.txtQUANT_BC_COFINS_M505 = New System.Windows.Forms.TextBox
        Me.btnPesquisarM505 = New System.Windows.Forms.Button
        Me.Label62 = New System.Windows.Forms.Label
        Me.cmbAliqCOFINS = New System.Windows.Forms.ComboBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.cmbCOD_CREDCOFINS = New System.Windows.Forms.ComboBox
        Me.tpM510 = New System.Windows.Forms.TabPage
        Me.dtgM510 = New System.Windows.Forms.DataGridView
        Me.tsM510 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovoM510 = New System.Windows.Forms.ToolStripButton
        Me.btnSalvarM510 = New System.Windows.Forms.ToolStripButton
        Me.btnExcluirM510 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefreshAjusteM510 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSairCOFINS = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtDESCR_AJ_M510 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbCodCredM510 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAliquotaM510 = New System.Windows.Forms.TextBox
        Me.cmbCOD_AJM510 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbIndCredOriM510 = New System.Windows.Forms.ComboBox
        Me.txtNUM_DOCM510 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbIND_AJM510 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtVL_AJM510 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.dtpDT_REFM510 = New System.Windows.Forms.DateTimePicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.tpM515 = New System.Windows.Forms.TabPage
        Me.tsM515 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.btnM515Novo = New System.Windows.Forms.ToolStripButton
        Me.btnM515Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnM515Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator
        Me.btnM515Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcelM515 = New System.Windows.Forms.ToolStripButton
        Me.gbM515 = New System.Windows.Forms.GroupBox
        Me.txtDT_OPER_AJ_M515 = New System.Windows.Forms.DateTimePicker
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtINFO_COMPL_M515 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtM515COD_CTA = New System.Windows.Forms.TextBox
        Me.txtDESC_AJ_M515 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtDET_ALIQ_M515 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtDET_BC_CRED_M515 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.cmbM515CST_COFINS = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtDET_VALOR_AJ_M515 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.dgvM515 = New System.Windows.Forms.DataGridView
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.btnCaixasEntradas = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcel_M110 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcel_M510 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator
        Me.tab.SuspendLayout()
        Me.tpM105.SuspendLayout()
        Me.tsM105.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.btnMostrarR0111_PIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctVL_BC_PIS_TOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgvM105, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpM110.SuspendLayout()
        Me.tsM110.SuspendLayout()
        Me.gp.SuspendLayout()
        CType(Me.dtgM110, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpM115.SuspendLayout()
        Me.tsM115.SuspendLayout()
        Me.gbM115.SuspendLayout()
        CType(Me.dgvM115, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpM505.SuspendLayout()
        Me.tsM505.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.btnMostrarR0111_COFINS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctVL_BC_COFINS_TOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.dgvM505, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpM510.SuspendLayout()
        CType(Me.dtgM510, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsM510.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tpM515.SuspendLayout()
        Me.tsM515.SuspendLayout()
        Me.gbM515.SuspendLayout()
        CType(Me.dgvM515, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ts.SuspendLayout()
        Me.SuspendLayout()
        '
        'tab
        '
        Me.tab.Controls.Add(Me.tpM105)
        Me.tab.Controls.Add(Me.tpM110)
        Me.tab.Controls.Add(Me.tpM115)
        Me.tab.Controls.Add(Me.tpM505)
        Me.tab.Controls.Add(Me.tpM510)
        Me.tab.Controls.Add(Me.tpM515)
        Me.tab.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tab.Location = New System.Drawing.Point(0, 28)
        Me.tab.Name = "tab"
        Me.tab.SelectedIndex = 0
        Me.tab.Size = New System.Drawing.Size(804, 427)
        Me.tab.TabIndex = 105
        '
        'tpM105
        '
        Me.tpM105.Controls.Add(Me.tsM105)
        Me.tpM105.Controls.Add(Me.cmbAliqPIS)
        Me.tpM105.Controls.Add(Me.GroupBox5)
        Me.tpM105.Controls.Add(Me.Label20)
        Me.tpM105.Controls.Add(Me.cmbCOD_CREDPIS)
        Me.tpM105.Location = New System.Drawing.Point(4, 22)
        Me.tpM105.Name = "tpM105"
        Me.tpM105.Padding = New System.Windows.Forms.Padding(3)
        Me.tpM105.Size = New System.Drawing.Size(796, 401)
        Me.tpM105.TabIndex = 5
        Me.tpM105.Text = "(M105) - Detalhamento da Base de Cálculo"
        Me.tpM105.UseVisualStyleBackColor = True
        '
        'tsM105
        '
        Me.tsM105.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator13, Me.btnNovoM105, Me.btnSalvarM105, Me.btnExcluirM105, Me.ToolStripSeparator15, Me.btnRefreshM105, Me.ToolStripSeparator14, Me.btnSairM105})
        Me.tsM105.Location = New System.Drawing.Point(3, 3)
        Me.tsM105.Name = "tsM105"
        Me.tsM105.Size = New System.Drawing.Size(790, 25)
        Me.tsM105.TabIndex = 158
        Me.tsM105.Text = "ToolStrip1"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoM105
        '
        Me.btnNovoM105.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoM105.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoM105.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoM105.Name = "btnNovoM105"
        Me.btnNovoM105.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoM105.Text = "ToolStripButton1"
        Me.btnNovoM105.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvarM105
        '
        Me.btnSalvarM105.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarM105.Image = My.Resources.Resources.saveHS
        Me.btnSalvarM105.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarM105.Name = "btnSalvarM105"
        Me.btnSalvarM105.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarM105.Text = "ToolStripButton2"
        Me.btnSalvarM105.ToolTipText = "Salvar o Registro"
        '
        'btnExcluirM105
        '
        Me.btnExcluirM105.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirM105.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirM105.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirM105.Name = "btnExcluirM105"
        Me.btnExcluirM105.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirM105.Text = "ToolStripButton3"
        Me.btnExcluirM105.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshM105
        '
        Me.btnRefreshM105.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshM105.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefreshM105.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshM105.Name = "btnRefreshM105"
        Me.btnRefreshM105.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshM105.Text = "ToolStripButton1"
        Me.btnRefreshM105.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'btnSairM105
        '
        Me.btnSairM105.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairM105.Image = My.Resources.Resources.sair
        Me.btnSairM105.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairM105.Name = "btnSairM105"
        Me.btnSairM105.Size = New System.Drawing.Size(23, 22)
        Me.btnSairM105.Text = "ToolStripButton4"
        Me.btnSairM105.ToolTipText = "Sair Fechando a Tela"
        '
        'cmbAliqPIS
        '
        Me.cmbAliqPIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAliqPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAliqPIS.FormattingEnabled = True
        Me.cmbAliqPIS.Location = New System.Drawing.Point(599, 47)
        Me.cmbAliqPIS.Name = "cmbAliqPIS"
        Me.cmbAliqPIS.Size = New System.Drawing.Size(75, 21)
        Me.cmbAliqPIS.TabIndex = 157
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnMostrarR0111_PIS)
        Me.GroupBox5.Controls.Add(Me.pctVL_BC_PIS_TOT)
        Me.GroupBox5.Controls.Add(Me.GroupBox4)
        Me.GroupBox5.Controls.Add(Me.dgvM105)
        Me.GroupBox5.Controls.Add(Me.txtDESC_CRED)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.lblVL_BC_PIS_TOT)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.txtVL_BC_PIS_TOT)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.lblVL_BC_PIS_CUM)
        Me.GroupBox5.Controls.Add(Me.txtVL_BC_PIS_CUM)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.lblVL_BC_PIS_NC)
        Me.GroupBox5.Controls.Add(Me.txtVL_BC_PIS_NC)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.lblVL_BC_PIS_M105)
        Me.GroupBox5.Controls.Add(Me.txtVL_BC_PIS_M105)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.lblQUANT_BC_PIS_TOT)
        Me.GroupBox5.Controls.Add(Me.txtQUANT_BC_PIS_TOT)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.lblQUANT_BC_PIS_M105)
        Me.GroupBox5.Controls.Add(Me.txtQUANT_BC_PIS_M105)
        Me.GroupBox5.Controls.Add(Me.btnPesquisarM105)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Location = New System.Drawing.Point(9, 85)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(782, 330)
        Me.GroupBox5.TabIndex = 69
        Me.GroupBox5.TabStop = False
        '
        'btnMostrarR0111_PIS
        '
        Me.btnMostrarR0111_PIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.btnMostrarR0111_PIS.Image = My.Resources.Resources.PrintPreviewHS
        Me.btnMostrarR0111_PIS.Location = New System.Drawing.Point(758, 178)
        Me.btnMostrarR0111_PIS.Name = "btnMostrarR0111_PIS"
        Me.btnMostrarR0111_PIS.Size = New System.Drawing.Size(18, 20)
        Me.btnMostrarR0111_PIS.TabIndex = 143
        Me.btnMostrarR0111_PIS.TabStop = False
        '
        'pctVL_BC_PIS_TOT
        '
        Me.pctVL_BC_PIS_TOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pctVL_BC_PIS_TOT.Image = My.Resources.Resources.PrintPreviewHS
        Me.pctVL_BC_PIS_TOT.Location = New System.Drawing.Point(758, 159)
        Me.pctVL_BC_PIS_TOT.Name = "pctVL_BC_PIS_TOT"
        Me.pctVL_BC_PIS_TOT.Size = New System.Drawing.Size(18, 20)
        Me.pctVL_BC_PIS_TOT.TabIndex = 142
        Me.pctVL_BC_PIS_TOT.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmbCSTPis)
        Me.GroupBox4.Controls.Add(Me.cmbNatBCCred)
        Me.GroupBox4.Location = New System.Drawing.Point(374, 239)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(78, 64)
        Me.GroupBox4.TabIndex = 141
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Invisiveis"
        Me.GroupBox4.Visible = False
        '
        'cmbCSTPis
        '
        Me.cmbCSTPis.FormattingEnabled = True
        Me.cmbCSTPis.Location = New System.Drawing.Point(42, 23)
        Me.cmbCSTPis.Name = "cmbCSTPis"
        Me.cmbCSTPis.Size = New System.Drawing.Size(30, 21)
        Me.cmbCSTPis.TabIndex = 1
        '
        'cmbNatBCCred
        '
        Me.cmbNatBCCred.FormattingEnabled = True
        Me.cmbNatBCCred.Location = New System.Drawing.Point(6, 23)
        Me.cmbNatBCCred.Name = "cmbNatBCCred"
        Me.cmbNatBCCred.Size = New System.Drawing.Size(30, 21)
        Me.cmbNatBCCred.TabIndex = 0
        '
        'dgvM105
        '
        Me.dgvM105.AllowUserToAddRows = False
        Me.dgvM105.AllowUserToDeleteRows = False
        Me.dgvM105.AllowUserToOrderColumns = True
        Me.dgvM105.AllowUserToResizeColumns = False
        Me.dgvM105.AllowUserToResizeRows = False
        Me.dgvM105.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvM105.Location = New System.Drawing.Point(10, 39)
        Me.dgvM105.Name = "dgvM105"
        Me.dgvM105.Size = New System.Drawing.Size(770, 102)
        Me.dgvM105.TabIndex = 140
        '
        'txtDESC_CRED
        '
        Me.txtDESC_CRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDESC_CRED.Location = New System.Drawing.Point(16, 301)
        Me.txtDESC_CRED.MaxLength = 60
        Me.txtDESC_CRED.Name = "txtDESC_CRED"
        Me.txtDESC_CRED.Size = New System.Drawing.Size(745, 20)
        Me.txtDESC_CRED.TabIndex = 136
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 286)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 13)
        Me.Label15.TabIndex = 137
        Me.Label15.Text = "Descrição do Crédito"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVL_BC_PIS_TOT
        '
        Me.lblVL_BC_PIS_TOT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_BC_PIS_TOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_BC_PIS_TOT.CausesValidation = False
        Me.lblVL_BC_PIS_TOT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_BC_PIS_TOT.Location = New System.Drawing.Point(45, 159)
        Me.lblVL_BC_PIS_TOT.Name = "lblVL_BC_PIS_TOT"
        Me.lblVL_BC_PIS_TOT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_BC_PIS_TOT.Size = New System.Drawing.Size(608, 20)
        Me.lblVL_BC_PIS_TOT.TabIndex = 119
        Me.lblVL_BC_PIS_TOT.Text = "Valor Total da Base de Cálculo Escriturada nos Documentos Referente ao CST PIS"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.CausesValidation = False
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label16.Location = New System.Drawing.Point(19, 159)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label16.Size = New System.Drawing.Size(27, 20)
        Me.Label16.TabIndex = 118
        Me.Label16.Text = "04"
        '
        'txtVL_BC_PIS_TOT
        '
        Me.txtVL_BC_PIS_TOT.BackColor = System.Drawing.SystemColors.Control
        Me.txtVL_BC_PIS_TOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_BC_PIS_TOT.Location = New System.Drawing.Point(652, 159)
        Me.txtVL_BC_PIS_TOT.Name = "txtVL_BC_PIS_TOT"
        Me.txtVL_BC_PIS_TOT.ReadOnly = True
        Me.txtVL_BC_PIS_TOT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_BC_PIS_TOT.Size = New System.Drawing.Size(105, 20)
        Me.txtVL_BC_PIS_TOT.TabIndex = 120
        Me.txtVL_BC_PIS_TOT.Text = "0,00"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.CausesValidation = False
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label17.Location = New System.Drawing.Point(19, 178)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label17.Size = New System.Drawing.Size(27, 20)
        Me.Label17.TabIndex = 121
        Me.Label17.Text = "05"
        '
        'lblVL_BC_PIS_CUM
        '
        Me.lblVL_BC_PIS_CUM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_BC_PIS_CUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_BC_PIS_CUM.CausesValidation = False
        Me.lblVL_BC_PIS_CUM.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_BC_PIS_CUM.Location = New System.Drawing.Point(45, 178)
        Me.lblVL_BC_PIS_CUM.Name = "lblVL_BC_PIS_CUM"
        Me.lblVL_BC_PIS_CUM.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_BC_PIS_CUM.Size = New System.Drawing.Size(608, 20)
        Me.lblVL_BC_PIS_CUM.TabIndex = 122
        Me.lblVL_BC_PIS_CUM.Text = "Parcela do Valor Total da Base de Cálculo vinculada a receitas com incidência cum" & _
            "ulativa"
        '
        'txtVL_BC_PIS_CUM
        '
        Me.txtVL_BC_PIS_CUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_BC_PIS_CUM.Location = New System.Drawing.Point(652, 178)
        Me.txtVL_BC_PIS_CUM.Name = "txtVL_BC_PIS_CUM"
        Me.txtVL_BC_PIS_CUM.ReadOnly = True
        Me.txtVL_BC_PIS_CUM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_BC_PIS_CUM.Size = New System.Drawing.Size(105, 20)
        Me.txtVL_BC_PIS_CUM.TabIndex = 123
        Me.txtVL_BC_PIS_CUM.Text = "0,00"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.CausesValidation = False
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label19.Location = New System.Drawing.Point(19, 197)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label19.Size = New System.Drawing.Size(27, 20)
        Me.Label19.TabIndex = 124
        Me.Label19.Text = "06"
        '
        'lblVL_BC_PIS_NC
        '
        Me.lblVL_BC_PIS_NC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_BC_PIS_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_BC_PIS_NC.CausesValidation = False
        Me.lblVL_BC_PIS_NC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_BC_PIS_NC.Location = New System.Drawing.Point(45, 197)
        Me.lblVL_BC_PIS_NC.Name = "lblVL_BC_PIS_NC"
        Me.lblVL_BC_PIS_NC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_BC_PIS_NC.Size = New System.Drawing.Size(608, 20)
        Me.lblVL_BC_PIS_NC.TabIndex = 125
        Me.lblVL_BC_PIS_NC.Text = "Valor Total da Base de Cálculo do Crédito vinculada a receitas com incidência não" & _
            "-cumulativa  ( 04 - 05 )"
        '
        'txtVL_BC_PIS_NC
        '
        Me.txtVL_BC_PIS_NC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_BC_PIS_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_BC_PIS_NC.Location = New System.Drawing.Point(652, 197)
        Me.txtVL_BC_PIS_NC.Name = "txtVL_BC_PIS_NC"
        Me.txtVL_BC_PIS_NC.ReadOnly = True
        Me.txtVL_BC_PIS_NC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_BC_PIS_NC.Size = New System.Drawing.Size(105, 20)
        Me.txtVL_BC_PIS_NC.TabIndex = 126
        Me.txtVL_BC_PIS_NC.Text = "0,00"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.CausesValidation = False
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label22.Location = New System.Drawing.Point(19, 216)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label22.Size = New System.Drawing.Size(27, 20)
        Me.Label22.TabIndex = 127
        Me.Label22.Text = "07"
        '
        'lblVL_BC_PIS_M105
        '
        Me.lblVL_BC_PIS_M105.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_BC_PIS_M105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_BC_PIS_M105.CausesValidation = False
        Me.lblVL_BC_PIS_M105.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_BC_PIS_M105.Location = New System.Drawing.Point(45, 216)
        Me.lblVL_BC_PIS_M105.Name = "lblVL_BC_PIS_M105"
        Me.lblVL_BC_PIS_M105.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_BC_PIS_M105.Size = New System.Drawing.Size(608, 20)
        Me.lblVL_BC_PIS_M105.TabIndex = 128
        Me.lblVL_BC_PIS_M105.Text = "Valor da Base de Cálculo do Crédito, vinculada ao tipo de crédito escriturado"
        '
        'txtVL_BC_PIS_M105
        '
        Me.txtVL_BC_PIS_M105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_BC_PIS_M105.Location = New System.Drawing.Point(652, 216)
        Me.txtVL_BC_PIS_M105.Name = "txtVL_BC_PIS_M105"
        Me.txtVL_BC_PIS_M105.ReadOnly = True
        Me.txtVL_BC_PIS_M105.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_BC_PIS_M105.Size = New System.Drawing.Size(105, 20)
        Me.txtVL_BC_PIS_M105.TabIndex = 129
        Me.txtVL_BC_PIS_M105.Text = "0,00"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.CausesValidation = False
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label26.Location = New System.Drawing.Point(19, 235)
        Me.Label26.Name = "Label26"
        Me.Label26.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label26.Size = New System.Drawing.Size(27, 20)
        Me.Label26.TabIndex = 130
        Me.Label26.Text = "08"
        '
        'lblQUANT_BC_PIS_TOT
        '
        Me.lblQUANT_BC_PIS_TOT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblQUANT_BC_PIS_TOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQUANT_BC_PIS_TOT.CausesValidation = False
        Me.lblQUANT_BC_PIS_TOT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblQUANT_BC_PIS_TOT.Location = New System.Drawing.Point(45, 235)
        Me.lblQUANT_BC_PIS_TOT.Name = "lblQUANT_BC_PIS_TOT"
        Me.lblQUANT_BC_PIS_TOT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblQUANT_BC_PIS_TOT.Size = New System.Drawing.Size(608, 20)
        Me.lblQUANT_BC_PIS_TOT.TabIndex = 131
        Me.lblQUANT_BC_PIS_TOT.Text = "Quantidade Total da Base de Cálculo do Crédito apurado em Unidade de Medida de Pr" & _
            "oduto"
        '
        'txtQUANT_BC_PIS_TOT
        '
        Me.txtQUANT_BC_PIS_TOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQUANT_BC_PIS_TOT.Location = New System.Drawing.Point(652, 235)
        Me.txtQUANT_BC_PIS_TOT.Name = "txtQUANT_BC_PIS_TOT"
        Me.txtQUANT_BC_PIS_TOT.ReadOnly = True
        Me.txtQUANT_BC_PIS_TOT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtQUANT_BC_PIS_TOT.Size = New System.Drawing.Size(105, 20)
        Me.txtQUANT_BC_PIS_TOT.TabIndex = 132
        Me.txtQUANT_BC_PIS_TOT.Text = "0,00"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.CausesValidation = False
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label30.Location = New System.Drawing.Point(19, 254)
        Me.Label30.Name = "Label30"
        Me.Label30.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label30.Size = New System.Drawing.Size(27, 20)
        Me.Label30.TabIndex = 133
        Me.Label30.Text = "09"
        '
        'lblQUANT_BC_PIS_M105
        '
        Me.lblQUANT_BC_PIS_M105.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblQUANT_BC_PIS_M105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQUANT_BC_PIS_M105.CausesValidation = False
        Me.lblQUANT_BC_PIS_M105.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblQUANT_BC_PIS_M105.Location = New System.Drawing.Point(45, 254)
        Me.lblQUANT_BC_PIS_M105.Name = "lblQUANT_BC_PIS_M105"
        Me.lblQUANT_BC_PIS_M105.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblQUANT_BC_PIS_M105.Size = New System.Drawing.Size(608, 20)
        Me.lblQUANT_BC_PIS_M105.TabIndex = 134
        Me.lblQUANT_BC_PIS_M105.Text = "Parcela da Base de Cálculo do Crédito em Quantidade vinculada ao Tipo de Crédito " & _
            "Escriturado"
        '
        'txtQUANT_BC_PIS_M105
        '
        Me.txtQUANT_BC_PIS_M105.BackColor = System.Drawing.SystemColors.Control
        Me.txtQUANT_BC_PIS_M105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQUANT_BC_PIS_M105.Location = New System.Drawing.Point(652, 254)
        Me.txtQUANT_BC_PIS_M105.Name = "txtQUANT_BC_PIS_M105"
        Me.txtQUANT_BC_PIS_M105.ReadOnly = True
        Me.txtQUANT_BC_PIS_M105.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtQUANT_BC_PIS_M105.Size = New System.Drawing.Size(105, 20)
        Me.txtQUANT_BC_PIS_M105.TabIndex = 135
        Me.txtQUANT_BC_PIS_M105.Text = "0,00"
        '
        'btnPesquisarM105
        '
        Me.btnPesquisarM105.Location = New System.Drawing.Point(672, 9)
        Me.btnPesquisarM105.Name = "btnPesquisarM105"
        Me.btnPesquisarM105.Size = New System.Drawing.Size(104, 24)
        Me.btnPesquisarM105.TabIndex = 117
        Me.btnPesquisarM105.Text = "Pesquisar"
        Me.btnPesquisarM105.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(13, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(550, 13)
        Me.Label18.TabIndex = 116
        Me.Label18.Text = "Código da Natureza da Base de Cálculo do Crédito X Código da Situação Tributária " & _
            "PIS/PASEP"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(552, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 13)
        Me.Label20.TabIndex = 156
        Me.Label20.Text = "Aliq (%)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCOD_CREDPIS
        '
        Me.cmbCOD_CREDPIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_CREDPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOD_CREDPIS.FormattingEnabled = True
        Me.cmbCOD_CREDPIS.Location = New System.Drawing.Point(25, 47)
        Me.cmbCOD_CREDPIS.Name = "cmbCOD_CREDPIS"
        Me.cmbCOD_CREDPIS.Size = New System.Drawing.Size(521, 21)
        Me.cmbCOD_CREDPIS.TabIndex = 155
        '
        'tpM110
        '
        Me.tpM110.Controls.Add(Me.tsM110)
        Me.tpM110.Controls.Add(Me.gp)
        Me.tpM110.Controls.Add(Me.dtgM110)
        Me.tpM110.Location = New System.Drawing.Point(4, 22)
        Me.tpM110.Name = "tpM110"
        Me.tpM110.Size = New System.Drawing.Size(796, 401)
        Me.tpM110.TabIndex = 2
        Me.tpM110.Text = "(M110) - Ajustes do Crédito - PIS"
        Me.tpM110.UseVisualStyleBackColor = True
        '
        'tsM110
        '
        Me.tsM110.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.btnNovoM110, Me.btnSalvarM110, Me.btnExcluirM110, Me.ToolStripSeparator2, Me.btnRefreshAjusteM110, Me.ToolStripSeparator31, Me.btnSairPIS, Me.ToolStripSeparator4, Me.btnExcel_M110})
        Me.tsM110.Location = New System.Drawing.Point(0, 0)
        Me.tsM110.Name = "tsM110"
        Me.tsM110.Size = New System.Drawing.Size(796, 25)
        Me.tsM110.TabIndex = 107
        Me.tsM110.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoM110
        '
        Me.btnNovoM110.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoM110.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoM110.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoM110.Name = "btnNovoM110"
        Me.btnNovoM110.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoM110.Text = "ToolStripButton1"
        Me.btnNovoM110.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvarM110
        '
        Me.btnSalvarM110.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarM110.Image = My.Resources.Resources.saveHS
        Me.btnSalvarM110.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarM110.Name = "btnSalvarM110"
        Me.btnSalvarM110.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarM110.Text = "ToolStripButton2"
        Me.btnSalvarM110.ToolTipText = "Salvar o Registro"
        '
        'btnExcluirM110
        '
        Me.btnExcluirM110.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirM110.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirM110.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirM110.Name = "btnExcluirM110"
        Me.btnExcluirM110.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirM110.Text = "ToolStripButton3"
        Me.btnExcluirM110.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshAjusteM110
        '
        Me.btnRefreshAjusteM110.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshAjusteM110.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefreshAjusteM110.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshAjusteM110.Name = "btnRefreshAjusteM110"
        Me.btnRefreshAjusteM110.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshAjusteM110.Text = "ToolStripButton1"
        Me.btnRefreshAjusteM110.ToolTipText = "Atualizar Grid dos Registros"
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
        Me.gp.Controls.Add(Me.Label4)
        Me.gp.Controls.Add(Me.cmbCodCredM110)
        Me.gp.Controls.Add(Me.Label8)
        Me.gp.Controls.Add(Me.txtAliquotaM110)
        Me.gp.Controls.Add(Me.cmbCOD_AJM110)
        Me.gp.Controls.Add(Me.Label21)
        Me.gp.Controls.Add(Me.cmbIndCredOriM110)
        Me.gp.Controls.Add(Me.txtDESCR_AJ_M110)
        Me.gp.Controls.Add(Me.Label23)
        Me.gp.Controls.Add(Me.txtNUM_DOCM110)
        Me.gp.Controls.Add(Me.Label3)
        Me.gp.Controls.Add(Me.Label2)
        Me.gp.Controls.Add(Me.cmbIND_AJM110)
        Me.gp.Controls.Add(Me.Label10)
        Me.gp.Controls.Add(Me.txtVL_AJM110)
        Me.gp.Controls.Add(Me.Label1)
        Me.gp.Controls.Add(Me.dtpDT_REFM110)
        Me.gp.Controls.Add(Me.Label29)
        Me.gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp.Location = New System.Drawing.Point(11, 195)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(770, 174)
        Me.gp.TabIndex = 106
        Me.gp.TabStop = False
        Me.gp.Text = "Campos para Edição :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 13)
        Me.Label4.TabIndex = 153
        Me.Label4.Text = "Código Tipo de Credito:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCodCredM110
        '
        Me.cmbCodCredM110.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodCredM110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodCredM110.FormattingEnabled = True
        Me.cmbCodCredM110.Location = New System.Drawing.Point(144, 21)
        Me.cmbCodCredM110.Name = "cmbCodCredM110"
        Me.cmbCodCredM110.Size = New System.Drawing.Size(521, 21)
        Me.cmbCodCredM110.TabIndex = 152
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(591, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 148
        Me.Label8.Text = "Alíquota:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAliquotaM110
        '
        Me.txtAliquotaM110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliquotaM110.Location = New System.Drawing.Point(647, 111)
        Me.txtAliquotaM110.MaxLength = 0
        Me.txtAliquotaM110.Name = "txtAliquotaM110"
        Me.txtAliquotaM110.Size = New System.Drawing.Size(47, 20)
        Me.txtAliquotaM110.TabIndex = 147
        Me.txtAliquotaM110.Text = "99,99"
        Me.txtAliquotaM110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCOD_AJM110
        '
        Me.cmbCOD_AJM110.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_AJM110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOD_AJM110.FormattingEnabled = True
        Me.cmbCOD_AJM110.Location = New System.Drawing.Point(301, 69)
        Me.cmbCOD_AJM110.Name = "cmbCOD_AJM110"
        Me.cmbCOD_AJM110.Size = New System.Drawing.Size(360, 21)
        Me.cmbCOD_AJM110.TabIndex = 146
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(298, 93)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(105, 13)
        Me.Label21.TabIndex = 145
        Me.Label21.Text = "Indicador de Crédito:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIndCredOriM110
        '
        Me.cmbIndCredOriM110.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndCredOriM110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIndCredOriM110.FormattingEnabled = True
        Me.cmbIndCredOriM110.Location = New System.Drawing.Point(301, 111)
        Me.cmbIndCredOriM110.Name = "cmbIndCredOriM110"
        Me.cmbIndCredOriM110.Size = New System.Drawing.Size(259, 21)
        Me.cmbIndCredOriM110.TabIndex = 144
        '
        'txtDESCR_AJ_M110
        '
        Me.txtDESCR_AJ_M110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDESCR_AJ_M110.Location = New System.Drawing.Point(11, 144)
        Me.txtDESCR_AJ_M110.MaxLength = 60
        Me.txtDESCR_AJ_M110.Name = "txtDESCR_AJ_M110"
        Me.txtDESCR_AJ_M110.Size = New System.Drawing.Size(549, 20)
        Me.txtDESCR_AJ_M110.TabIndex = 117
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 128)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(91, 13)
        Me.Label23.TabIndex = 118
        Me.Label23.Text = "Detalhe do Ajuste"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNUM_DOCM110
        '
        Me.txtNUM_DOCM110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNUM_DOCM110.Location = New System.Drawing.Point(11, 108)
        Me.txtNUM_DOCM110.MaxLength = 60
        Me.txtNUM_DOCM110.Name = "txtNUM_DOCM110"
        Me.txtNUM_DOCM110.Size = New System.Drawing.Size(269, 20)
        Me.txtNUM_DOCM110.TabIndex = 117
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
        'cmbIND_AJM110
        '
        Me.cmbIND_AJM110.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_AJM110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIND_AJM110.FormattingEnabled = True
        Me.cmbIND_AJM110.Location = New System.Drawing.Point(8, 68)
        Me.cmbIND_AJM110.Name = "cmbIND_AJM110"
        Me.cmbIND_AJM110.Size = New System.Drawing.Size(147, 21)
        Me.cmbIND_AJM110.TabIndex = 13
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
        'txtVL_AJM110
        '
        Me.txtVL_AJM110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_AJM110.Location = New System.Drawing.Point(168, 69)
        Me.txtVL_AJM110.MaxLength = 0
        Me.txtVL_AJM110.Name = "txtVL_AJM110"
        Me.txtVL_AJM110.Size = New System.Drawing.Size(112, 20)
        Me.txtVL_AJM110.TabIndex = 5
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
        'dtpDT_REFM110
        '
        Me.dtpDT_REFM110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDT_REFM110.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDT_REFM110.Location = New System.Drawing.Point(681, 69)
        Me.dtpDT_REFM110.Name = "dtpDT_REFM110"
        Me.dtpDT_REFM110.Size = New System.Drawing.Size(85, 20)
        Me.dtpDT_REFM110.TabIndex = 4
        Me.dtpDT_REFM110.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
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
        'dtgM110
        '
        Me.dtgM110.AllowUserToAddRows = False
        Me.dtgM110.AllowUserToDeleteRows = False
        Me.dtgM110.AllowUserToOrderColumns = True
        Me.dtgM110.AllowUserToResizeColumns = False
        Me.dtgM110.AllowUserToResizeRows = False
        Me.dtgM110.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgM110.Location = New System.Drawing.Point(11, 37)
        Me.dtgM110.Name = "dtgM110"
        Me.dtgM110.Size = New System.Drawing.Size(770, 143)
        Me.dtgM110.TabIndex = 105
        '
        'tpM115
        '
        Me.tpM115.Controls.Add(Me.tsM115)
        Me.tpM115.Controls.Add(Me.gbM115)
        Me.tpM115.Controls.Add(Me.dgvM115)
        Me.tpM115.Location = New System.Drawing.Point(4, 22)
        Me.tpM115.Name = "tpM115"
        Me.tpM115.Padding = New System.Windows.Forms.Padding(3)
        Me.tpM115.Size = New System.Drawing.Size(796, 401)
        Me.tpM115.TabIndex = 6
        Me.tpM115.Text = "(M115) - Detalhamento dos ajustes do crédito de PIS/PASEP apurado"
        Me.tpM115.UseVisualStyleBackColor = True
        '
        'tsM115
        '
        Me.tsM115.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tsM115.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator25, Me.btnM115Novo, Me.btnM115Salvar, Me.btnM115Excluir, Me.ToolStripSeparator29, Me.btnM115Refresh, Me.ToolStripSeparator26, Me.btnExcelM115})
        Me.tsM115.Location = New System.Drawing.Point(3, 3)
        Me.tsM115.Name = "tsM115"
        Me.tsM115.Size = New System.Drawing.Size(790, 25)
        Me.tsM115.TabIndex = 146
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(6, 25)
        '
        'btnM115Novo
        '
        Me.btnM115Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnM115Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnM115Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnM115Novo.Name = "btnM115Novo"
        Me.btnM115Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnM115Novo.Text = "ToolStripButton1"
        Me.btnM115Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnM115Salvar
        '
        Me.btnM115Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnM115Salvar.Image = My.Resources.Resources.saveHS
        Me.btnM115Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnM115Salvar.Name = "btnM115Salvar"
        Me.btnM115Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnM115Salvar.Text = "ToolStripButton2"
        Me.btnM115Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnM115Excluir
        '
        Me.btnM115Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnM115Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btnM115Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnM115Excluir.Name = "btnM115Excluir"
        Me.btnM115Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnM115Excluir.Text = "ToolStripButton3"
        Me.btnM115Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 25)
        '
        'btnM115Refresh
        '
        Me.btnM115Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnM115Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnM115Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnM115Refresh.Name = "btnM115Refresh"
        Me.btnM115Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnM115Refresh.Text = "ToolStripButton1"
        Me.btnM115Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcelM115
        '
        Me.btnExcelM115.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcelM115.Image = My.Resources.Resources.excel
        Me.btnExcelM115.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcelM115.Name = "btnExcelM115"
        Me.btnExcelM115.Size = New System.Drawing.Size(23, 22)
        Me.btnExcelM115.Text = "Exportal Excel"
        '
        'gbM115
        '
        Me.gbM115.Controls.Add(Me.txtDT_OPER_AJ_M115)
        Me.gbM115.Controls.Add(Me.Label35)
        Me.gbM115.Controls.Add(Me.txtINFO_COMPL_M115)
        Me.gbM115.Controls.Add(Me.Label36)
        Me.gbM115.Controls.Add(Me.txtM115COD_CTA)
        Me.gbM115.Controls.Add(Me.txtDESC_AJ_M115)
        Me.gbM115.Controls.Add(Me.Label37)
        Me.gbM115.Controls.Add(Me.Label38)
        Me.gbM115.Controls.Add(Me.txtDET_ALIQ_M115)
        Me.gbM115.Controls.Add(Me.Label39)
        Me.gbM115.Controls.Add(Me.txtDET_BC_CRED_M115)
        Me.gbM115.Controls.Add(Me.Label40)
        Me.gbM115.Controls.Add(Me.cmbM115CST_PIS)
        Me.gbM115.Controls.Add(Me.Label41)
        Me.gbM115.Controls.Add(Me.txtDET_VALOR_AJ_M115)
        Me.gbM115.Controls.Add(Me.Label42)
        Me.gbM115.Location = New System.Drawing.Point(10, 130)
        Me.gbM115.Name = "gbM115"
        Me.gbM115.Size = New System.Drawing.Size(740, 218)
        Me.gbM115.TabIndex = 145
        Me.gbM115.TabStop = False
        Me.gbM115.Text = "::"
        '
        'txtDT_OPER_AJ_M115
        '
        Me.txtDT_OPER_AJ_M115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDT_OPER_AJ_M115.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDT_OPER_AJ_M115.Location = New System.Drawing.Point(579, 70)
        Me.txtDT_OPER_AJ_M115.Name = "txtDT_OPER_AJ_M115"
        Me.txtDT_OPER_AJ_M115.Size = New System.Drawing.Size(155, 20)
        Me.txtDT_OPER_AJ_M115.TabIndex = 159
        Me.txtDT_OPER_AJ_M115.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(6, 175)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(130, 13)
        Me.Label35.TabIndex = 158
        Me.Label35.Text = "Informação Complementar"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtINFO_COMPL_M115
        '
        Me.txtINFO_COMPL_M115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtINFO_COMPL_M115.Location = New System.Drawing.Point(6, 190)
        Me.txtINFO_COMPL_M115.MaxLength = 120
        Me.txtINFO_COMPL_M115.Name = "txtINFO_COMPL_M115"
        Me.txtINFO_COMPL_M115.Size = New System.Drawing.Size(728, 20)
        Me.txtINFO_COMPL_M115.TabIndex = 157
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(6, 135)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(268, 13)
        Me.Label36.TabIndex = 156
        Me.Label36.Text = "Código da Conta Analítica Contábil Debitada/Creditada"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtM115COD_CTA
        '
        Me.txtM115COD_CTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtM115COD_CTA.Location = New System.Drawing.Point(6, 150)
        Me.txtM115COD_CTA.MaxLength = 120
        Me.txtM115COD_CTA.Name = "txtM115COD_CTA"
        Me.txtM115COD_CTA.Size = New System.Drawing.Size(728, 20)
        Me.txtM115COD_CTA.TabIndex = 155
        '
        'txtDESC_AJ_M115
        '
        Me.txtDESC_AJ_M115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDESC_AJ_M115.Location = New System.Drawing.Point(6, 110)
        Me.txtDESC_AJ_M115.MaxLength = 120
        Me.txtDESC_AJ_M115.Name = "txtDESC_AJ_M115"
        Me.txtDESC_AJ_M115.Size = New System.Drawing.Size(728, 20)
        Me.txtDESC_AJ_M115.TabIndex = 153
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(6, 95)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(130, 13)
        Me.Label37.TabIndex = 154
        Me.Label37.Text = "Descrição das Operações"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(579, 55)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(95, 13)
        Me.Label38.TabIndex = 152
        Me.Label38.Text = "Data da Operação"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDET_ALIQ_M115
        '
        Me.txtDET_ALIQ_M115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDET_ALIQ_M115.Location = New System.Drawing.Point(388, 70)
        Me.txtDET_ALIQ_M115.MaxLength = 0
        Me.txtDET_ALIQ_M115.Name = "txtDET_ALIQ_M115"
        Me.txtDET_ALIQ_M115.Size = New System.Drawing.Size(155, 20)
        Me.txtDET_ALIQ_M115.TabIndex = 150
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(388, 55)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(94, 13)
        Me.Label39.TabIndex = 151
        Me.Label39.Text = "Alíquota de Ajuste"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDET_BC_CRED_M115
        '
        Me.txtDET_BC_CRED_M115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDET_BC_CRED_M115.Location = New System.Drawing.Point(197, 70)
        Me.txtDET_BC_CRED_M115.MaxLength = 0
        Me.txtDET_BC_CRED_M115.Name = "txtDET_BC_CRED_M115"
        Me.txtDET_BC_CRED_M115.Size = New System.Drawing.Size(155, 20)
        Me.txtDET_BC_CRED_M115.TabIndex = 148
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(197, 55)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(175, 13)
        Me.Label40.TabIndex = 149
        Me.Label40.Text = "Base de Cálculo geradora de ajuste"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbM115CST_PIS
        '
        Me.cmbM115CST_PIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbM115CST_PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbM115CST_PIS.FormattingEnabled = True
        Me.cmbM115CST_PIS.Location = New System.Drawing.Point(6, 30)
        Me.cmbM115CST_PIS.Name = "cmbM115CST_PIS"
        Me.cmbM115CST_PIS.Size = New System.Drawing.Size(728, 21)
        Me.cmbM115CST_PIS.TabIndex = 146
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(6, 15)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(147, 13)
        Me.Label41.TabIndex = 147
        Me.Label41.Text = "Código da Situação Tributária"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDET_VALOR_AJ_M115
        '
        Me.txtDET_VALOR_AJ_M115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDET_VALOR_AJ_M115.Location = New System.Drawing.Point(6, 70)
        Me.txtDET_VALOR_AJ_M115.MaxLength = 0
        Me.txtDET_VALOR_AJ_M115.Name = "txtDET_VALOR_AJ_M115"
        Me.txtDET_VALOR_AJ_M115.Size = New System.Drawing.Size(155, 20)
        Me.txtDET_VALOR_AJ_M115.TabIndex = 144
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(6, 55)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(166, 13)
        Me.Label42.TabIndex = 145
        Me.Label42.Text = "Contribuição Reduzida/Acrescida"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvM115
        '
        Me.dgvM115.AllowUserToAddRows = False
        Me.dgvM115.AllowUserToDeleteRows = False
        Me.dgvM115.AllowUserToOrderColumns = True
        Me.dgvM115.AllowUserToResizeColumns = False
        Me.dgvM115.AllowUserToResizeRows = False
        Me.dgvM115.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvM115.Location = New System.Drawing.Point(10, 30)
        Me.dgvM115.Name = "dgvM115"
        Me.dgvM115.Size = New System.Drawing.Size(740, 100)
        Me.dgvM115.TabIndex = 144
        '
        'tpM505
        '
        Me.tpM505.Controls.Add(Me.tsM505)
        Me.tpM505.Controls.Add(Me.GroupBox9)
        Me.tpM505.Controls.Add(Me.cmbAliqCOFINS)
        Me.tpM505.Controls.Add(Me.Label69)
        Me.tpM505.Controls.Add(Me.cmbCOD_CREDCOFINS)
        Me.tpM505.Location = New System.Drawing.Point(4, 22)
        Me.tpM505.Name = "tpM505"
        Me.tpM505.Padding = New System.Windows.Forms.Padding(3)
        Me.tpM505.Size = New System.Drawing.Size(796, 401)
        Me.tpM505.TabIndex = 4
        Me.tpM505.Text = "(M505) - Detalhamento da Base de Cálculo"
        Me.tpM505.UseVisualStyleBackColor = True
        '
        'tsM505
        '
        Me.tsM505.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator19, Me.btnNovoM505, Me.btnSalvarM505, Me.BtnExcluirM505, Me.ToolStripSeparator20, Me.btnrefreshM505, Me.ToolStripSeparator21, Me.btnSairM505})
        Me.tsM505.Location = New System.Drawing.Point(3, 3)
        Me.tsM505.Name = "tsM505"
        Me.tsM505.Size = New System.Drawing.Size(790, 25)
        Me.tsM505.TabIndex = 163
        Me.tsM505.Text = "ToolStrip1"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoM505
        '
        Me.btnNovoM505.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoM505.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoM505.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoM505.Name = "btnNovoM505"
        Me.btnNovoM505.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoM505.Text = "ToolStripButton1"
        Me.btnNovoM505.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvarM505
        '
        Me.btnSalvarM505.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarM505.Image = My.Resources.Resources.saveHS
        Me.btnSalvarM505.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarM505.Name = "btnSalvarM505"
        Me.btnSalvarM505.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarM505.Text = "ToolStripButton2"
        Me.btnSalvarM505.ToolTipText = "Salvar o Registro"
        '
        'BtnExcluirM505
        '
        Me.BtnExcluirM505.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnExcluirM505.Image = My.Resources.Resources.DeleteHS
        Me.BtnExcluirM505.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnExcluirM505.Name = "BtnExcluirM505"
        Me.BtnExcluirM505.Size = New System.Drawing.Size(23, 22)
        Me.BtnExcluirM505.Text = "ToolStripButton3"
        Me.BtnExcluirM505.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'btnrefreshM505
        '
        Me.btnrefreshM505.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnrefreshM505.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnrefreshM505.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnrefreshM505.Name = "btnrefreshM505"
        Me.btnrefreshM505.Size = New System.Drawing.Size(23, 22)
        Me.btnrefreshM505.Text = "ToolStripButton1"
        Me.btnrefreshM505.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 25)
        '
        'btnSairM505
        '
        Me.btnSairM505.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairM505.Image = My.Resources.Resources.sair
        Me.btnSairM505.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairM505.Name = "btnSairM505"
        Me.btnSairM505.Size = New System.Drawing.Size(23, 22)
        Me.btnSairM505.Text = "ToolStripButton4"
        Me.btnSairM505.ToolTipText = "Sair Fechando a Tela"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.btnMostrarR0111_COFINS)
        Me.GroupBox9.Controls.Add(Me.pctVL_BC_COFINS_TOT)
        Me.GroupBox9.Controls.Add(Me.GroupBox10)
        Me.GroupBox9.Controls.Add(Me.dgvM505)
        Me.GroupBox9.Controls.Add(Me.TextBox22)
        Me.GroupBox9.Controls.Add(Me.Label55)
        Me.GroupBox9.Controls.Add(Me.lblVL_BC_COFINS_TOT)
        Me.GroupBox9.Controls.Add(Me.Label56)
        Me.GroupBox9.Controls.Add(Me.txtVL_BC_COFINS_TOT)
        Me.GroupBox9.Controls.Add(Me.Label57)
        Me.GroupBox9.Controls.Add(Me.lblVL_BC_COFINS_CUM)
        Me.GroupBox9.Controls.Add(Me.txtVL_BC_COFINS_CUM)
        Me.GroupBox9.Controls.Add(Me.Label58)
        Me.GroupBox9.Controls.Add(Me.lblVL_BC_COFINS_NC)
        Me.GroupBox9.Controls.Add(Me.txtVL_BC_COFINS_NC)
        Me.GroupBox9.Controls.Add(Me.Label59)
        Me.GroupBox9.Controls.Add(Me.lblVL_BC_COFINS_M505)
        Me.GroupBox9.Controls.Add(Me.txtVL_BC_COFINS_M505)
        Me.GroupBox9.Controls.Add(Me.Label60)
        Me.GroupBox9.Controls.Add(Me.lblQUANT_BC_COFINS_TOT)
        Me.GroupBox9.Controls.Add(Me.txtQUANT_BC_COFINS_TOT)
        Me.GroupBox9.Controls.Add(Me.Label61)
        Me.GroupBox9.Controls.Add(Me.lblQUANT_BC_COFINS_M505)
        Me.GroupBox9.Controls.Add(Me.txtQUANT_BC_COFINS_M505)
        Me.GroupBox9.Controls.Add(Me.btnPesquisarM505)
        Me.GroupBox9.Controls.Add(Me.Label62)
        Me.GroupBox9.Location = New System.Drawing.Point(9, 85)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(782, 327)
        Me.GroupBox9.TabIndex = 162
        Me.GroupBox9.TabStop = False
        '
        'btnMostrarR0111_COFINS
        '
        Me.btnMostrarR0111_COFINS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.btnMostrarR0111_COFINS.Image = My.Resources.Resources.PrintPreviewHS
        Me.btnMostrarR0111_COFINS.Location = New System.Drawing.Point(758, 178)
        Me.btnMostrarR0111_COFINS.Name = "btnMostrarR0111_COFINS"
        Me.btnMostrarR0111_COFINS.Size = New System.Drawing.Size(18, 20)
        Me.btnMostrarR0111_COFINS.TabIndex = 144
        Me.btnMostrarR0111_COFINS.TabStop = False
        '
        'pctVL_BC_COFINS_TOT
        '
        Me.pctVL_BC_COFINS_TOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pctVL_BC_COFINS_TOT.Image = My.Resources.Resources.PrintPreviewHS
        Me.pctVL_BC_COFINS_TOT.Location = New System.Drawing.Point(758, 159)
        Me.pctVL_BC_COFINS_TOT.Name = "pctVL_BC_COFINS_TOT"
        Me.pctVL_BC_COFINS_TOT.Size = New System.Drawing.Size(18, 20)
        Me.pctVL_BC_COFINS_TOT.TabIndex = 142
        Me.pctVL_BC_COFINS_TOT.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.cmbCSTCOFINS)
        Me.GroupBox10.Controls.Add(Me.ComboBox13)
        Me.GroupBox10.Location = New System.Drawing.Point(374, 239)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(78, 64)
        Me.GroupBox10.TabIndex = 141
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Invisiveis"
        Me.GroupBox10.Visible = False
        '
        'cmbCSTCOFINS
        '
        Me.cmbCSTCOFINS.FormattingEnabled = True
        Me.cmbCSTCOFINS.Location = New System.Drawing.Point(42, 23)
        Me.cmbCSTCOFINS.Name = "cmbCSTCOFINS"
        Me.cmbCSTCOFINS.Size = New System.Drawing.Size(30, 21)
        Me.cmbCSTCOFINS.TabIndex = 1
        '
        'ComboBox13
        '
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(6, 23)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(30, 21)
        Me.ComboBox13.TabIndex = 0
        '
        'dgvM505
        '
        Me.dgvM505.AllowUserToAddRows = False
        Me.dgvM505.AllowUserToDeleteRows = False
        Me.dgvM505.AllowUserToOrderColumns = True
        Me.dgvM505.AllowUserToResizeColumns = False
        Me.dgvM505.AllowUserToResizeRows = False
        Me.dgvM505.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvM505.Location = New System.Drawing.Point(10, 39)
        Me.dgvM505.Name = "dgvM505"
        Me.dgvM505.Size = New System.Drawing.Size(770, 102)
        Me.dgvM505.TabIndex = 140
        '
        'TextBox22
        '
        Me.TextBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(16, 301)
        Me.TextBox22.MaxLength = 60
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(745, 20)
        Me.TextBox22.TabIndex = 136
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(16, 286)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(106, 13)
        Me.Label55.TabIndex = 137
        Me.Label55.Text = "Descrição do Crédito"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVL_BC_COFINS_TOT
        '
        Me.lblVL_BC_COFINS_TOT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_BC_COFINS_TOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_BC_COFINS_TOT.CausesValidation = False
        Me.lblVL_BC_COFINS_TOT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_BC_COFINS_TOT.Location = New System.Drawing.Point(45, 159)
        Me.lblVL_BC_COFINS_TOT.Name = "lblVL_BC_COFINS_TOT"
        Me.lblVL_BC_COFINS_TOT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_BC_COFINS_TOT.Size = New System.Drawing.Size(608, 20)
        Me.lblVL_BC_COFINS_TOT.TabIndex = 119
        Me.lblVL_BC_COFINS_TOT.Text = "Valor Total da Base de Cálculo Escriturada nos Documentos Referente ao CST COFINS"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.CausesValidation = False
        Me.Label56.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label56.Location = New System.Drawing.Point(19, 159)
        Me.Label56.Name = "Label56"
        Me.Label56.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label56.Size = New System.Drawing.Size(27, 20)
        Me.Label56.TabIndex = 118
        Me.Label56.Text = "04"
        '
        'txtVL_BC_COFINS_TOT
        '
        Me.txtVL_BC_COFINS_TOT.BackColor = System.Drawing.SystemColors.Control
        Me.txtVL_BC_COFINS_TOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_BC_COFINS_TOT.Location = New System.Drawing.Point(652, 159)
        Me.txtVL_BC_COFINS_TOT.Name = "txtVL_BC_COFINS_TOT"
        Me.txtVL_BC_COFINS_TOT.ReadOnly = True
        Me.txtVL_BC_COFINS_TOT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_BC_COFINS_TOT.Size = New System.Drawing.Size(105, 20)
        Me.txtVL_BC_COFINS_TOT.TabIndex = 120
        Me.txtVL_BC_COFINS_TOT.Text = "0,00"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.CausesValidation = False
        Me.Label57.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label57.Location = New System.Drawing.Point(19, 178)
        Me.Label57.Name = "Label57"
        Me.Label57.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label57.Size = New System.Drawing.Size(27, 20)
        Me.Label57.TabIndex = 121
        Me.Label57.Text = "05"
        '
        'lblVL_BC_COFINS_CUM
        '
        Me.lblVL_BC_COFINS_CUM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_BC_COFINS_CUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_BC_COFINS_CUM.CausesValidation = False
        Me.lblVL_BC_COFINS_CUM.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_BC_COFINS_CUM.Location = New System.Drawing.Point(45, 178)
        Me.lblVL_BC_COFINS_CUM.Name = "lblVL_BC_COFINS_CUM"
        Me.lblVL_BC_COFINS_CUM.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_BC_COFINS_CUM.Size = New System.Drawing.Size(608, 20)
        Me.lblVL_BC_COFINS_CUM.TabIndex = 122
        Me.lblVL_BC_COFINS_CUM.Text = "Parcela do Valor Total da Base de Cálculo vinculada a receitas com incidência cum" & _
            "ulativa"
        '
        'txtVL_BC_COFINS_CUM
        '
        Me.txtVL_BC_COFINS_CUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_BC_COFINS_CUM.Location = New System.Drawing.Point(652, 178)
        Me.txtVL_BC_COFINS_CUM.Name = "txtVL_BC_COFINS_CUM"
        Me.txtVL_BC_COFINS_CUM.ReadOnly = True
        Me.txtVL_BC_COFINS_CUM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_BC_COFINS_CUM.Size = New System.Drawing.Size(105, 20)
        Me.txtVL_BC_COFINS_CUM.TabIndex = 123
        Me.txtVL_BC_COFINS_CUM.Text = "0,00"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.CausesValidation = False
        Me.Label58.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label58.Location = New System.Drawing.Point(19, 197)
        Me.Label58.Name = "Label58"
        Me.Label58.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label58.Size = New System.Drawing.Size(27, 20)
        Me.Label58.TabIndex = 124
        Me.Label58.Text = "06"
        '
        'lblVL_BC_COFINS_NC
        '
        Me.lblVL_BC_COFINS_NC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_BC_COFINS_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_BC_COFINS_NC.CausesValidation = False
        Me.lblVL_BC_COFINS_NC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_BC_COFINS_NC.Location = New System.Drawing.Point(45, 197)
        Me.lblVL_BC_COFINS_NC.Name = "lblVL_BC_COFINS_NC"
        Me.lblVL_BC_COFINS_NC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_BC_COFINS_NC.Size = New System.Drawing.Size(608, 20)
        Me.lblVL_BC_COFINS_NC.TabIndex = 125
        Me.lblVL_BC_COFINS_NC.Text = "Valor Total da Base de Cálculo do Crédito vinculada a receitas com incidência não" & _
            "-cumulativa  ( 04 - 05 )"
        '
        'txtVL_BC_COFINS_NC
        '
        Me.txtVL_BC_COFINS_NC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_BC_COFINS_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_BC_COFINS_NC.Location = New System.Drawing.Point(652, 197)
        Me.txtVL_BC_COFINS_NC.Name = "txtVL_BC_COFINS_NC"
        Me.txtVL_BC_COFINS_NC.ReadOnly = True
        Me.txtVL_BC_COFINS_NC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_BC_COFINS_NC.Size = New System.Drawing.Size(105, 20)
        Me.txtVL_BC_COFINS_NC.TabIndex = 126
        Me.txtVL_BC_COFINS_NC.Text = "0,00"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.CausesValidation = False
        Me.Label59.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label59.Location = New System.Drawing.Point(19, 216)
        Me.Label59.Name = "Label59"
        Me.Label59.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label59.Size = New System.Drawing.Size(27, 20)
        Me.Label59.TabIndex = 127
        Me.Label59.Text = "07"
        '
        'lblVL_BC_COFINS_M505
        '
        Me.lblVL_BC_COFINS_M505.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_BC_COFINS_M505.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_BC_COFINS_M505.CausesValidation = False
        Me.lblVL_BC_COFINS_M505.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_BC_COFINS_M505.Location = New System.Drawing.Point(45, 216)
        Me.lblVL_BC_COFINS_M505.Name = "lblVL_BC_COFINS_M505"
        Me.lblVL_BC_COFINS_M505.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_BC_COFINS_M505.Size = New System.Drawing.Size(608, 20)
        Me.lblVL_BC_COFINS_M505.TabIndex = 128
        Me.lblVL_BC_COFINS_M505.Text = "Valor da Base de Cálculo do Crédito, vinculada ao tipo de crédito escriturado"
        '
        'txtVL_BC_COFINS_M505
        '
        Me.txtVL_BC_COFINS_M505.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_BC_COFINS_M505.Location = New System.Drawing.Point(652, 216)
        Me.txtVL_BC_COFINS_M505.Name = "txtVL_BC_COFINS_M505"
        Me.txtVL_BC_COFINS_M505.ReadOnly = True
        Me.txtVL_BC_COFINS_M505.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_BC_COFINS_M505.Size = New System.Drawing.Size(105, 20)
        Me.txtVL_BC_COFINS_M505.TabIndex = 129
        Me.txtVL_BC_COFINS_M505.Text = "0,00"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.CausesValidation = False
        Me.Label60.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label60.Location = New System.Drawing.Point(19, 235)
        Me.Label60.Name = "Label60"
        Me.Label60.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label60.Size = New System.Drawing.Size(27, 20)
        Me.Label60.TabIndex = 130
        Me.Label60.Text = "08"
        '
        'lblQUANT_BC_COFINS_TOT
        '
        Me.lblQUANT_BC_COFINS_TOT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblQUANT_BC_COFINS_TOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQUANT_BC_COFINS_TOT.CausesValidation = False
        Me.lblQUANT_BC_COFINS_TOT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblQUANT_BC_COFINS_TOT.Location = New System.Drawing.Point(45, 235)
        Me.lblQUANT_BC_COFINS_TOT.Name = "lblQUANT_BC_COFINS_TOT"
        Me.lblQUANT_BC_COFINS_TOT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblQUANT_BC_COFINS_TOT.Size = New System.Drawing.Size(608, 20)
        Me.lblQUANT_BC_COFINS_TOT.TabIndex = 131
        Me.lblQUANT_BC_COFINS_TOT.Text = "Quantidade Total da Base de Cálculo do Crédito apurado em Unidade de Medida de Pr" & _
            "oduto"
        '
        'txtQUANT_BC_COFINS_TOT
        '
        Me.txtQUANT_BC_COFINS_TOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQUANT_BC_COFINS_TOT.Location = New System.Drawing.Point(652, 235)
        Me.txtQUANT_BC_COFINS_TOT.Name = "txtQUANT_BC_COFINS_TOT"
        Me.txtQUANT_BC_COFINS_TOT.ReadOnly = True
        Me.txtQUANT_BC_COFINS_TOT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtQUANT_BC_COFINS_TOT.Size = New System.Drawing.Size(105, 20)
        Me.txtQUANT_BC_COFINS_TOT.TabIndex = 132
        Me.txtQUANT_BC_COFINS_TOT.Text = "0,00"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.CausesValidation = False
        Me.Label61.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label61.Location = New System.Drawing.Point(19, 254)
        Me.Label61.Name = "Label61"
        Me.Label61.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label61.Size = New System.Drawing.Size(27, 20)
        Me.Label61.TabIndex = 133
        Me.Label61.Text = "09"
        '
        'lblQUANT_BC_COFINS_M505
        '
        Me.lblQUANT_BC_COFINS_M505.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblQUANT_BC_COFINS_M505.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQUANT_BC_COFINS_M505.CausesValidation = False
        Me.lblQUANT_BC_COFINS_M505.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblQUANT_BC_COFINS_M505.Location = New System.Drawing.Point(45, 254)
        Me.lblQUANT_BC_COFINS_M505.Name = "lblQUANT_BC_COFINS_M505"
        Me.lblQUANT_BC_COFINS_M505.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblQUANT_BC_COFINS_M505.Size = New System.Drawing.Size(608, 20)
        Me.lblQUANT_BC_COFINS_M505.TabIndex = 134
        Me.lblQUANT_BC_COFINS_M505.Text = "Parcela da Base de Cálculo do Crédito em Quantidade vinculada ao Tipo de Crédito " & _
            "Escriturado"
        '
        'txtQUANT_BC_COFINS_M505
        '
        Me.txtQUANT_BC_COFINS_M505.BackColor = System.Drawing.SystemColors.Control
        Me.txtQUANT_BC_COFINS_M505.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQUANT_BC_COFINS_M505.Location = New System.Drawing.Point(652, 254)
        Me.txtQUANT_BC_COFINS_M505.Name = "txtQUANT_BC_COFINS_M505"
        Me.txtQUANT_BC_COFINS_M505.ReadOnly = True
        Me.txtQUANT_BC_COFINS_M505.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtQUANT_BC_COFINS_M505.Size = New System.Drawing.Size(105, 20)
        Me.txtQUANT_BC_COFINS_M505.TabIndex = 135
        Me.txtQUANT_BC_COFINS_M505.Text = "0,00"
        '
        'btnPesquisarM505
        '
        Me.btnPesquisarM505.Location = New System.Drawing.Point(672, 9)
        Me.btnPesquisarM505.Name = "btnPesquisarM505"
        Me.btnPesquisarM505.Size = New System.Drawing.Size(104, 24)
        Me.btnPesquisarM505.TabIndex = 117
        Me.btnPesquisarM505.Text = "Pesquisar"
        Me.btnPesquisarM505.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(13, 20)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(529, 13)
        Me.Label62.TabIndex = 116
        Me.Label62.Text = "Código da Natureza da Base de Cálculo do Crédito X Código da Situação Tributária " & _
            "COFINS"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAliqCOFINS
        '
        Me.cmbAliqCOFINS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAliqCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAliqCOFINS.FormattingEnabled = True
        Me.cmbAliqCOFINS.Location = New System.Drawing.Point(599, 47)
        Me.cmbAliqCOFINS.Name = "cmbAliqCOFINS"
        Me.cmbAliqCOFINS.Size = New System.Drawing.Size(75, 21)
        Me.cmbAliqCOFINS.TabIndex = 161
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(552, 50)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(41, 13)
        Me.Label69.TabIndex = 160
        Me.Label69.Text = "Aliq (%)"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCOD_CREDCOFINS
        '
        Me.cmbCOD_CREDCOFINS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_CREDCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOD_CREDCOFINS.FormattingEnabled = True
        Me.cmbCOD_CREDCOFINS.Location = New System.Drawing.Point(25, 47)
        Me.cmbCOD_CREDCOFINS.Name = "cmbCOD_CREDCOFINS"
        Me.cmbCOD_CREDCOFINS.Size = New System.Drawing.Size(521, 21)
        Me.cmbCOD_CREDCOFINS.TabIndex = 159
        '
        'tpM510
        '
        Me.tpM510.Controls.Add(Me.dtgM510)
        Me.tpM510.Controls.Add(Me.tsM510)
        Me.tpM510.Controls.Add(Me.GroupBox1)
        Me.tpM510.Location = New System.Drawing.Point(4, 22)
        Me.tpM510.Name = "tpM510"
        Me.tpM510.Padding = New System.Windows.Forms.Padding(3)
        Me.tpM510.Size = New System.Drawing.Size(796, 401)
        Me.tpM510.TabIndex = 3
        Me.tpM510.Text = "(M510) - Ajustes do Crédito - COFINS"
        Me.tpM510.UseVisualStyleBackColor = True
        '
        'dtgM510
        '
        Me.dtgM510.AllowUserToAddRows = False
        Me.dtgM510.AllowUserToDeleteRows = False
        Me.dtgM510.AllowUserToOrderColumns = True
        Me.dtgM510.AllowUserToResizeColumns = False
        Me.dtgM510.AllowUserToResizeRows = False
        Me.dtgM510.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgM510.Location = New System.Drawing.Point(11, 40)
        Me.dtgM510.Name = "dtgM510"
        Me.dtgM510.Size = New System.Drawing.Size(770, 143)
        Me.dtgM510.TabIndex = 508
        '
        'tsM510
        '
        Me.tsM510.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.btnNovoM510, Me.btnSalvarM510, Me.btnExcluirM510, Me.ToolStripSeparator5, Me.btnRefreshAjusteM510, Me.ToolStripSeparator6, Me.btnSairCOFINS, Me.ToolStripSeparator32, Me.btnExcel_M510})
        Me.tsM510.Location = New System.Drawing.Point(3, 3)
        Me.tsM510.Name = "tsM510"
        Me.tsM510.Size = New System.Drawing.Size(790, 25)
        Me.tsM510.TabIndex = 507
        Me.tsM510.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoM510
        '
        Me.btnNovoM510.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoM510.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoM510.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoM510.Name = "btnNovoM510"
        Me.btnNovoM510.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoM510.Text = "ToolStripButton1"
        Me.btnNovoM510.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvarM510
        '
        Me.btnSalvarM510.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarM510.Image = My.Resources.Resources.saveHS
        Me.btnSalvarM510.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarM510.Name = "btnSalvarM510"
        Me.btnSalvarM510.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarM510.Text = "ToolStripButton2"
        Me.btnSalvarM510.ToolTipText = "Salvar o Registro"
        '
        'btnExcluirM510
        '
        Me.btnExcluirM510.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirM510.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirM510.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirM510.Name = "btnExcluirM510"
        Me.btnExcluirM510.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirM510.Text = "ToolStripButton3"
        Me.btnExcluirM510.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshAjusteM510
        '
        Me.btnRefreshAjusteM510.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshAjusteM510.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefreshAjusteM510.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshAjusteM510.Name = "btnRefreshAjusteM510"
        Me.btnRefreshAjusteM510.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshAjusteM510.Text = "ToolStripButton1"
        Me.btnRefreshAjusteM510.ToolTipText = "Atualizar Grid dos Registros"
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
        Me.GroupBox1.Controls.Add(Me.txtDESCR_AJ_M510)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.cmbCodCredM510)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtAliquotaM510)
        Me.GroupBox1.Controls.Add(Me.cmbCOD_AJM510)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbIndCredOriM510)
        Me.GroupBox1.Controls.Add(Me.txtNUM_DOCM510)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cmbIND_AJM510)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtVL_AJM510)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.dtpDT_REFM510)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(11, 202)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(770, 181)
        Me.GroupBox1.TabIndex = 506
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Campos para Edição :"
        '
        'txtDESCR_AJ_M510
        '
        Me.txtDESCR_AJ_M510.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDESCR_AJ_M510.Location = New System.Drawing.Point(9, 154)
        Me.txtDESCR_AJ_M510.MaxLength = 60
        Me.txtDESCR_AJ_M510.Name = "txtDESCR_AJ_M510"
        Me.txtDESCR_AJ_M510.Size = New System.Drawing.Size(549, 20)
        Me.txtDESCR_AJ_M510.TabIndex = 156
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 138)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(91, 13)
        Me.Label24.TabIndex = 157
        Me.Label24.Text = "Detalhe do Ajuste"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(28, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(118, 13)
        Me.Label14.TabIndex = 155
        Me.Label14.Text = "Código Tipo de Credito:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCodCredM510
        '
        Me.cmbCodCredM510.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodCredM510.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodCredM510.FormattingEnabled = True
        Me.cmbCodCredM510.Location = New System.Drawing.Point(152, 18)
        Me.cmbCodCredM510.Name = "cmbCodCredM510"
        Me.cmbCodCredM510.Size = New System.Drawing.Size(521, 21)
        Me.cmbCodCredM510.TabIndex = 154
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(590, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 150
        Me.Label5.Text = "Alíquota:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAliquotaM510
        '
        Me.txtAliquotaM510.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliquotaM510.Location = New System.Drawing.Point(646, 114)
        Me.txtAliquotaM510.MaxLength = 0
        Me.txtAliquotaM510.Name = "txtAliquotaM510"
        Me.txtAliquotaM510.Size = New System.Drawing.Size(47, 20)
        Me.txtAliquotaM510.TabIndex = 149
        Me.txtAliquotaM510.Text = "99,99"
        Me.txtAliquotaM510.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCOD_AJM510
        '
        Me.cmbCOD_AJM510.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_AJM510.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOD_AJM510.FormattingEnabled = True
        Me.cmbCOD_AJM510.Location = New System.Drawing.Point(299, 72)
        Me.cmbCOD_AJM510.Name = "cmbCOD_AJM510"
        Me.cmbCOD_AJM510.Size = New System.Drawing.Size(360, 21)
        Me.cmbCOD_AJM510.TabIndex = 146
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(296, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 13)
        Me.Label6.TabIndex = 145
        Me.Label6.Text = "Indicador de Crédito:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIndCredOriM510
        '
        Me.cmbIndCredOriM510.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndCredOriM510.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIndCredOriM510.FormattingEnabled = True
        Me.cmbIndCredOriM510.Location = New System.Drawing.Point(299, 114)
        Me.cmbIndCredOriM510.Name = "cmbIndCredOriM510"
        Me.cmbIndCredOriM510.Size = New System.Drawing.Size(259, 21)
        Me.cmbIndCredOriM510.TabIndex = 144
        '
        'txtNUM_DOCM510
        '
        Me.txtNUM_DOCM510.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNUM_DOCM510.Location = New System.Drawing.Point(9, 111)
        Me.txtNUM_DOCM510.MaxLength = 60
        Me.txtNUM_DOCM510.Name = "txtNUM_DOCM510"
        Me.txtNUM_DOCM510.Size = New System.Drawing.Size(269, 20)
        Me.txtNUM_DOCM510.TabIndex = 117
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 95)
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
        Me.Label9.Location = New System.Drawing.Point(296, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 116
        Me.Label9.Text = "Código do Ajuste"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIND_AJM510
        '
        Me.cmbIND_AJM510.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_AJM510.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIND_AJM510.FormattingEnabled = True
        Me.cmbIND_AJM510.Location = New System.Drawing.Point(6, 71)
        Me.cmbIND_AJM510.Name = "cmbIND_AJM510"
        Me.cmbIND_AJM510.Size = New System.Drawing.Size(147, 21)
        Me.cmbIND_AJM510.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(137, 13)
        Me.Label11.TabIndex = 114
        Me.Label11.Text = "Indicador do Tipo de Ajuste"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_AJM510
        '
        Me.txtVL_AJM510.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_AJM510.Location = New System.Drawing.Point(166, 72)
        Me.txtVL_AJM510.MaxLength = 0
        Me.txtVL_AJM510.Name = "txtVL_AJM510"
        Me.txtVL_AJM510.Size = New System.Drawing.Size(112, 20)
        Me.txtVL_AJM510.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(163, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 13)
        Me.Label12.TabIndex = 102
        Me.Label12.Text = "Valor do Ajuste"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDT_REFM510
        '
        Me.dtpDT_REFM510.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDT_REFM510.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDT_REFM510.Location = New System.Drawing.Point(679, 72)
        Me.dtpDT_REFM510.Name = "dtpDT_REFM510"
        Me.dtpDT_REFM510.Size = New System.Drawing.Size(85, 20)
        Me.dtpDT_REFM510.TabIndex = 4
        Me.dtpDT_REFM510.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(676, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Data Referência"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpM515
        '
        Me.tpM515.Controls.Add(Me.tsM515)
        Me.tpM515.Controls.Add(Me.gbM515)
        Me.tpM515.Controls.Add(Me.dgvM515)
        Me.tpM515.Location = New System.Drawing.Point(4, 22)
        Me.tpM515.Name = "tpM515"
        Me.tpM515.Padding = New System.Windows.Forms.Padding(3)
        Me.tpM515.Size = New System.Drawing.Size(796, 401)
        Me.tpM515.TabIndex = 7
        Me.tpM515.Text = "(M515) - Detalhamento dos ajustes do crédito de COFINS apurado"
        Me.tpM515.UseVisualStyleBackColor = True
        '
        'tsM515
        '
        Me.tsM515.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tsM515.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator27, Me.btnM515Novo, Me.btnM515Salvar, Me.btnM515Excluir, Me.ToolStripSeparator30, Me.btnM515Refresh, Me.ToolStripSeparator28, Me.btnExcelM515})
        Me.tsM515.Location = New System.Drawing.Point(3, 3)
        Me.tsM515.Name = "tsM515"
        Me.tsM515.Size = New System.Drawing.Size(790, 25)
        Me.tsM515.TabIndex = 146
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 25)
        '
        'btnM515Novo
        '
        Me.btnM515Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnM515Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnM515Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnM515Novo.Name = "btnM515Novo"
        Me.btnM515Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnM515Novo.Text = "ToolStripButton1"
        Me.btnM515Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnM515Salvar
        '
        Me.btnM515Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnM515Salvar.Image = My.Resources.Resources.saveHS
        Me.btnM515Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnM515Salvar.Name = "btnM515Salvar"
        Me.btnM515Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnM515Salvar.Text = "ToolStripButton2"
        Me.btnM515Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnM515Excluir
        '
        Me.btnM515Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnM515Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btnM515Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnM515Excluir.Name = "btnM515Excluir"
        Me.btnM515Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnM515Excluir.Text = "ToolStripButton3"
        Me.btnM515Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(6, 25)
        '
        'btnM515Refresh
        '
        Me.btnM515Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnM515Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnM515Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnM515Refresh.Name = "btnM515Refresh"
        Me.btnM515Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnM515Refresh.Text = "ToolStripButton1"
        Me.btnM515Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcelM515
        '
        Me.btnExcelM515.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcelM515.Image = My.Resources.Resources.excel
        Me.btnExcelM515.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcelM515.Name = "btnExcelM515"
        Me.btnExcelM515.Size = New System.Drawing.Size(23, 22)
        Me.btnExcelM515.Text = "Exportal Excel"
        '
        'gbM515
        '
        Me.gbM515.Controls.Add(Me.txtDT_OPER_AJ_M515)
        Me.gbM515.Controls.Add(Me.Label25)
        Me.gbM515.Controls.Add(Me.txtINFO_COMPL_M515)
        Me.gbM515.Controls.Add(Me.Label27)
        Me.gbM515.Controls.Add(Me.txtM515COD_CTA)
        Me.gbM515.Controls.Add(Me.txtDESC_AJ_M515)
        Me.gbM515.Controls.Add(Me.Label28)
        Me.gbM515.Controls.Add(Me.Label31)
        Me.gbM515.Controls.Add(Me.txtDET_ALIQ_M515)
        Me.gbM515.Controls.Add(Me.Label32)
        Me.gbM515.Controls.Add(Me.txtDET_BC_CRED_M515)
        Me.gbM515.Controls.Add(Me.Label33)
        Me.gbM515.Controls.Add(Me.cmbM515CST_COFINS)
        Me.gbM515.Controls.Add(Me.Label34)
        Me.gbM515.Controls.Add(Me.txtDET_VALOR_AJ_M515)
        Me.gbM515.Controls.Add(Me.Label43)
        Me.gbM515.Location = New System.Drawing.Point(10, 130)
        Me.gbM515.Name = "gbM515"
        Me.gbM515.Size = New System.Drawing.Size(740, 218)
        Me.gbM515.TabIndex = 145
        Me.gbM515.TabStop = False
        Me.gbM515.Text = "::"
        '
        'txtDT_OPER_AJ_M515
        '
        Me.txtDT_OPER_AJ_M515.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDT_OPER_AJ_M515.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDT_OPER_AJ_M515.Location = New System.Drawing.Point(579, 70)
        Me.txtDT_OPER_AJ_M515.Name = "txtDT_OPER_AJ_M515"
        Me.txtDT_OPER_AJ_M515.Size = New System.Drawing.Size(155, 20)
        Me.txtDT_OPER_AJ_M515.TabIndex = 159
        Me.txtDT_OPER_AJ_M515.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(6, 175)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(130, 13)
        Me.Label25.TabIndex = 158
        Me.Label25.Text = "Informação Complementar"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtINFO_COMPL_M515
        '
        Me.txtINFO_COMPL_M515.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtINFO_COMPL_M515.Location = New System.Drawing.Point(6, 190)
        Me.txtINFO_COMPL_M515.MaxLength = 120
        Me.txtINFO_COMPL_M515.Name = "txtINFO_COMPL_M515"
        Me.txtINFO_COMPL_M515.Size = New System.Drawing.Size(728, 20)
        Me.txtINFO_COMPL_M515.TabIndex = 157
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(6, 135)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(268, 13)
        Me.Label27.TabIndex = 156
        Me.Label27.Text = "Código da Conta Analítica Contábil Debitada/Creditada"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtM515COD_CTA
        '
        Me.txtM515COD_CTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtM515COD_CTA.Location = New System.Drawing.Point(6, 150)
        Me.txtM515COD_CTA.MaxLength = 120
        Me.txtM515COD_CTA.Name = "txtM515COD_CTA"
        Me.txtM515COD_CTA.Size = New System.Drawing.Size(728, 20)
        Me.txtM515COD_CTA.TabIndex = 155
        '
        'txtDESC_AJ_M515
        '
        Me.txtDESC_AJ_M515.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDESC_AJ_M515.Location = New System.Drawing.Point(6, 110)
        Me.txtDESC_AJ_M515.MaxLength = 120
        Me.txtDESC_AJ_M515.Name = "txtDESC_AJ_M515"
        Me.txtDESC_AJ_M515.Size = New System.Drawing.Size(728, 20)
        Me.txtDESC_AJ_M515.TabIndex = 153
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(6, 95)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(130, 13)
        Me.Label28.TabIndex = 154
        Me.Label28.Text = "Descrição das Operações"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(579, 55)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(95, 13)
        Me.Label31.TabIndex = 152
        Me.Label31.Text = "Data da Operação"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDET_ALIQ_M515
        '
        Me.txtDET_ALIQ_M515.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDET_ALIQ_M515.Location = New System.Drawing.Point(388, 70)
        Me.txtDET_ALIQ_M515.MaxLength = 0
        Me.txtDET_ALIQ_M515.Name = "txtDET_ALIQ_M515"
        Me.txtDET_ALIQ_M515.Size = New System.Drawing.Size(155, 20)
        Me.txtDET_ALIQ_M515.TabIndex = 150
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(388, 55)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(94, 13)
        Me.Label32.TabIndex = 151
        Me.Label32.Text = "Alíquota de Ajuste"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDET_BC_CRED_M515
        '
        Me.txtDET_BC_CRED_M515.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDET_BC_CRED_M515.Location = New System.Drawing.Point(197, 70)
        Me.txtDET_BC_CRED_M515.MaxLength = 0
        Me.txtDET_BC_CRED_M515.Name = "txtDET_BC_CRED_M515"
        Me.txtDET_BC_CRED_M515.Size = New System.Drawing.Size(155, 20)
        Me.txtDET_BC_CRED_M515.TabIndex = 148
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(197, 55)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(175, 13)
        Me.Label33.TabIndex = 149
        Me.Label33.Text = "Base de Cálculo geradora de ajuste"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbM515CST_COFINS
        '
        Me.cmbM515CST_COFINS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbM515CST_COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbM515CST_COFINS.FormattingEnabled = True
        Me.cmbM515CST_COFINS.Location = New System.Drawing.Point(6, 30)
        Me.cmbM515CST_COFINS.Name = "cmbM515CST_COFINS"
        Me.cmbM515CST_COFINS.Size = New System.Drawing.Size(728, 21)
        Me.cmbM515CST_COFINS.TabIndex = 146
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 15)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(147, 13)
        Me.Label34.TabIndex = 147
        Me.Label34.Text = "Código da Situação Tributária"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDET_VALOR_AJ_M515
        '
        Me.txtDET_VALOR_AJ_M515.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDET_VALOR_AJ_M515.Location = New System.Drawing.Point(6, 70)
        Me.txtDET_VALOR_AJ_M515.MaxLength = 0
        Me.txtDET_VALOR_AJ_M515.Name = "txtDET_VALOR_AJ_M515"
        Me.txtDET_VALOR_AJ_M515.Size = New System.Drawing.Size(155, 20)
        Me.txtDET_VALOR_AJ_M515.TabIndex = 144
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(6, 55)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(166, 13)
        Me.Label43.TabIndex = 145
        Me.Label43.Text = "Contribuição Reduzida/Acrescida"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvM515
        '
        Me.dgvM515.AllowUserToAddRows = False
        Me.dgvM515.AllowUserToDeleteRows = False
        Me.dgvM515.AllowUserToOrderColumns = True
        Me.dgvM515.AllowUserToResizeColumns = False
        Me.dgvM515.AllowUserToResizeRows = False
        Me.dgvM515.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvM515.Location = New System.Drawing.Point(10, 30)
        Me.dgvM515.Name = "dgvM515"
        Me.dgvM515.Size = New System.Drawing.Size(740, 100)
        Me.dgvM515.TabIndex = 144
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.NewDocumentHS
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Entrar com Novo Registro"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.saveHS
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Salvar o Registro"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.DeleteHS
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.ToolStripButton3.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.RefreshDocViewHS
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "ToolStripButton1"
        Me.ToolStripButton4.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.sair
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "ToolStripButton4"
        Me.ToolStripButton5.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = My.Resources.Resources.NewDocumentHS
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "ToolStripButton1"
        Me.ToolStripButton6.ToolTipText = "Entrar com Novo Registro"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = My.Resources.Resources.saveHS
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "ToolStripButton2"
        Me.ToolStripButton7.ToolTipText = "Salvar o Registro"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = My.Resources.Resources.DeleteHS
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "ToolStripButton3"
        Me.ToolStripButton8.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = My.Resources.Resources.RefreshDocViewHS
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ToolStripButton1"
        Me.ToolStripButton9.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = My.Resources.Resources.sair
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "ToolStripButton4"
        Me.ToolStripButton10.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.NewDocumentHS
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "ToolStripButton1"
        Me.ToolStripButton11.ToolTipText = "Entrar com Novo Registro"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = My.Resources.Resources.saveHS
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "ToolStripButton2"
        Me.ToolStripButton12.ToolTipText = "Salvar o Registro"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = My.Resources.Resources.DeleteHS
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "ToolStripButton3"
        Me.ToolStripButton13.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = My.Resources.Resources.RefreshDocViewHS
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton14.Text = "ToolStripButton1"
        Me.ToolStripButton14.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = My.Resources.Resources.sair
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton15.Text = "ToolStripButton4"
        Me.ToolStripButton15.ToolTipText = "Sair Fechando a Tela"
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator22, Me.btnSair, Me.ToolStripSeparator23, Me.btnCaixasEntradas, Me.ToolStripSeparator24})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(804, 25)
        Me.ts.TabIndex = 146
        Me.ts.Visible = False
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        '
        'btnCaixasEntradas
        '
        Me.btnCaixasEntradas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCaixasEntradas.Image = My.Resources.Resources.MoveToFolderHS
        Me.btnCaixasEntradas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCaixasEntradas.Name = "btnCaixasEntradas"
        Me.btnCaixasEntradas.Size = New System.Drawing.Size(29, 22)
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcel_M110
        '
        Me.btnExcel_M110.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcel_M110.Image = My.Resources.Resources.excel
        Me.btnExcel_M110.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcel_M110.Name = "btnExcel_M110"
        Me.btnExcel_M110.Size = New System.Drawing.Size(23, 22)
        Me.btnExcel_M110.Text = "ToolStripButton16"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcel_M510
        '
        Me.btnExcel_M510.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcel_M510.Image = My.Resources.Resources.excel
        Me.btnExcel_M510.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcel_M510.Name = "btnExcel_M510"
        Me.btnExcel_M510.Size = New System.Drawing.Size(23, 22)
        Me.btnExcel_M510.Text = "ToolStripButton17"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(6, 25)
        '
        'frmRFDM110M510
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 454)
        Me.Controls.Add(Me.ts)
        Me.Controls.Add(Me.tab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRFDM110M510"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Crédito de PIS/PASEP do Período"
        Me.tab.ResumeLayout(False)
        Me.tpM105.ResumeLayout(False)
        Me.tpM105.PerformLayout()
        Me.tsM105.ResumeLayout(False)
        Me.tsM105.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.btnMostrarR0111_PIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctVL_BC_PIS_TOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.dgvM105, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpM110.ResumeLayout(False)
        Me.tpM110.PerformLayout()
        Me.tsM110.ResumeLayout(False)
        Me.tsM110.PerformLayout()
        Me.gp.ResumeLayout(False)
        Me.gp.PerformLayout()
        CType(Me.dtgM110, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpM115.ResumeLayout(False)
        Me.tpM115.PerformLayout()
        Me.tsM115.ResumeLayout(False)
        Me.tsM115.PerformLayout()
        Me.gbM115.ResumeLayout(False)
        Me.gbM115.PerformLayout()
        CType(Me.dgvM115, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpM505.ResumeLayout(False)
        Me.tpM505.PerformLayout()
        Me.tsM505.ResumeLayout(False)
        Me.tsM505.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.btnMostrarR0111_COFINS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctVL_BC_COFINS_TOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.dgvM505, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpM510.ResumeLayout(False)
        Me.tpM510.PerformLayout()
        CType(Me.dtgM510, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsM510.ResumeLayout(False)
        Me.tsM510.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tpM515.ResumeLayout(False)
        Me.tpM515.PerformLayout()
        Me.tsM515.ResumeLayout(False)
        Me.tsM515.PerformLayout()
        Me.gbM515.ResumeLayout(False)
        Me.gbM515.PerformLayout()
        CType(Me.dgvM515, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
