<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmF120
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
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.gp = New System.Windows.Forms.GroupBox
        Me.cmbCodCred = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtPARC_OPER_NAO_BC_CRED = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbIND_UTIL_BEM_IMOB = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbIDENT_BEM_IMOB = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCOD_CCUS = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbIND_ORIG_CRED = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbNAT_BC_CRED = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbCST_COFINS = New System.Windows.Forms.ComboBox
        Me.txtVL_COFINS = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtVL_BC_COFINS = New System.Windows.Forms.TextBox
        Me.txtALIQ_COFINS = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.gpPIS = New System.Windows.Forms.GroupBox
        Me.cmbCST_PIS = New System.Windows.Forms.ComboBox
        Me.txtVL_PIS = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtVL_BC_PIS = New System.Windows.Forms.TextBox
        Me.txtALIQ_PIS = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtVL_OPER_DEP = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.cmbCOD_CTA = New System.Windows.Forms.ComboBox
        Me.cmbDESC_BEM_IMOB = New System.Windows.Forms.ComboBox
        Me.ts.SuspendLayout()
        Me.gp.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gpPIS.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(225, 4)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 1
        Me.dtpCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator13, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.ToolStripSeparator11, Me.btnRefresh, Me.ToolStripSeparator12, Me.ToolStripLabel1})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(794, 25)
        Me.ts.TabIndex = 102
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
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "ToolStripButton1"
        Me.btnNovo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton2"
        Me.btnSalvar.ToolTipText = "Salvar o Registro"
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "ToolStripButton3"
        Me.btnExcluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        '
        'gp
        '
        Me.gp.Controls.Add(Me.cmbDESC_BEM_IMOB)
        Me.gp.Controls.Add(Me.cmbCOD_CTA)
        Me.gp.Controls.Add(Me.cmbCodCred)
        Me.gp.Controls.Add(Me.Label17)
        Me.gp.Controls.Add(Me.txtPARC_OPER_NAO_BC_CRED)
        Me.gp.Controls.Add(Me.Label16)
        Me.gp.Controls.Add(Me.cmbIND_UTIL_BEM_IMOB)
        Me.gp.Controls.Add(Me.Label15)
        Me.gp.Controls.Add(Me.cmbIDENT_BEM_IMOB)
        Me.gp.Controls.Add(Me.Label14)
        Me.gp.Controls.Add(Me.Label13)
        Me.gp.Controls.Add(Me.txtCOD_CCUS)
        Me.gp.Controls.Add(Me.Label12)
        Me.gp.Controls.Add(Me.Label11)
        Me.gp.Controls.Add(Me.cmbIND_ORIG_CRED)
        Me.gp.Controls.Add(Me.Label10)
        Me.gp.Controls.Add(Me.cmbNAT_BC_CRED)
        Me.gp.Controls.Add(Me.Label9)
        Me.gp.Controls.Add(Me.GroupBox1)
        Me.gp.Controls.Add(Me.gpPIS)
        Me.gp.Controls.Add(Me.txtVL_OPER_DEP)
        Me.gp.Controls.Add(Me.Label1)
        Me.gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp.Location = New System.Drawing.Point(10, 145)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(770, 359)
        Me.gp.TabIndex = 104
        Me.gp.TabStop = False
        Me.gp.Text = "Campos para Edição :"
        '
        'cmbCodCred
        '
        Me.cmbCodCred.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodCred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodCred.FormattingEnabled = True
        Me.cmbCodCred.Location = New System.Drawing.Point(10, 331)
        Me.cmbCodCred.Name = "cmbCodCred"
        Me.cmbCodCred.Size = New System.Drawing.Size(750, 21)
        Me.cmbCodCred.TabIndex = 163
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 316)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(226, 13)
        Me.Label17.TabIndex = 162
        Me.Label17.Text = "Código de Crédito Vinculado à Receita (4.3.6):"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPARC_OPER_NAO_BC_CRED
        '
        Me.txtPARC_OPER_NAO_BC_CRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPARC_OPER_NAO_BC_CRED.Location = New System.Drawing.Point(622, 107)
        Me.txtPARC_OPER_NAO_BC_CRED.MaxLength = 0
        Me.txtPARC_OPER_NAO_BC_CRED.Name = "txtPARC_OPER_NAO_BC_CRED"
        Me.txtPARC_OPER_NAO_BC_CRED.Size = New System.Drawing.Size(138, 20)
        Me.txtPARC_OPER_NAO_BC_CRED.TabIndex = 6
        Me.txtPARC_OPER_NAO_BC_CRED.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(390, 110)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(226, 13)
        Me.Label16.TabIndex = 126
        Me.Label16.Text = "Parcela do Encargo de Depreciação a Excluir:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIND_UTIL_BEM_IMOB
        '
        Me.cmbIND_UTIL_BEM_IMOB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_UTIL_BEM_IMOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIND_UTIL_BEM_IMOB.FormattingEnabled = True
        Me.cmbIND_UTIL_BEM_IMOB.Location = New System.Drawing.Point(390, 80)
        Me.cmbIND_UTIL_BEM_IMOB.Name = "cmbIND_UTIL_BEM_IMOB"
        Me.cmbIND_UTIL_BEM_IMOB.Size = New System.Drawing.Size(370, 21)
        Me.cmbIND_UTIL_BEM_IMOB.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(390, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(162, 13)
        Me.Label15.TabIndex = 124
        Me.Label15.Text = "Indicador da Utilização dos Bens"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIDENT_BEM_IMOB
        '
        Me.cmbIDENT_BEM_IMOB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIDENT_BEM_IMOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIDENT_BEM_IMOB.FormattingEnabled = True
        Me.cmbIDENT_BEM_IMOB.Location = New System.Drawing.Point(10, 80)
        Me.cmbIDENT_BEM_IMOB.Name = "cmbIDENT_BEM_IMOB"
        Me.cmbIDENT_BEM_IMOB.Size = New System.Drawing.Size(370, 21)
        Me.cmbIDENT_BEM_IMOB.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(10, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(149, 13)
        Me.Label14.TabIndex = 122
        Me.Label14.Text = "Identificação dos Bens/Grupo"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(338, 269)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(164, 13)
        Me.Label13.TabIndex = 120
        Me.Label13.Text = "Descrição Complementar do Bem"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCOD_CCUS
        '
        Me.txtCOD_CCUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOD_CCUS.Location = New System.Drawing.Point(193, 284)
        Me.txtCOD_CCUS.MaxLength = 60
        Me.txtCOD_CCUS.Name = "txtCOD_CCUS"
        Me.txtCOD_CCUS.Size = New System.Drawing.Size(139, 20)
        Me.txtCOD_CCUS.TabIndex = 16
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(193, 269)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(139, 13)
        Me.Label12.TabIndex = 117
        Me.Label12.Text = "Código do Centro de Custos"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 269)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(171, 13)
        Me.Label11.TabIndex = 116
        Me.Label11.Text = "Conta Analítica Contábil Deb/Cred"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIND_ORIG_CRED
        '
        Me.cmbIND_ORIG_CRED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_ORIG_CRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIND_ORIG_CRED.FormattingEnabled = True
        Me.cmbIND_ORIG_CRED.Location = New System.Drawing.Point(390, 35)
        Me.cmbIND_ORIG_CRED.Name = "cmbIND_ORIG_CRED"
        Me.cmbIND_ORIG_CRED.Size = New System.Drawing.Size(370, 21)
        Me.cmbIND_ORIG_CRED.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(390, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(141, 13)
        Me.Label10.TabIndex = 114
        Me.Label10.Text = "Indicador da Origem do Bem"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNAT_BC_CRED
        '
        Me.cmbNAT_BC_CRED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNAT_BC_CRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNAT_BC_CRED.FormattingEnabled = True
        Me.cmbNAT_BC_CRED.Location = New System.Drawing.Point(10, 35)
        Me.cmbNAT_BC_CRED.Name = "cmbNAT_BC_CRED"
        Me.cmbNAT_BC_CRED.Size = New System.Drawing.Size(370, 21)
        Me.cmbNAT_BC_CRED.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(161, 13)
        Me.Label9.TabIndex = 112
        Me.Label9.Text = "Código da Base Cálculo Créditos"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbCST_COFINS)
        Me.GroupBox1.Controls.Add(Me.txtVL_COFINS)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtVL_BC_COFINS)
        Me.GroupBox1.Controls.Add(Me.txtALIQ_COFINS)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(390, 142)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(375, 115)
        Me.GroupBox1.TabIndex = 110
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "COFINS :"
        '
        'cmbCST_COFINS
        '
        Me.cmbCST_COFINS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCST_COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCST_COFINS.FormattingEnabled = True
        Me.cmbCST_COFINS.Location = New System.Drawing.Point(5, 42)
        Me.cmbCST_COFINS.Name = "cmbCST_COFINS"
        Me.cmbCST_COFINS.Size = New System.Drawing.Size(365, 21)
        Me.cmbCST_COFINS.TabIndex = 11
        '
        'txtVL_COFINS
        '
        Me.txtVL_COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_COFINS.ForeColor = System.Drawing.Color.Blue
        Me.txtVL_COFINS.Location = New System.Drawing.Point(255, 82)
        Me.txtVL_COFINS.MaxLength = 0
        Me.txtVL_COFINS.Name = "txtVL_COFINS"
        Me.txtVL_COFINS.ReadOnly = True
        Me.txtVL_COFINS.Size = New System.Drawing.Size(115, 20)
        Me.txtVL_COFINS.TabIndex = 107
        Me.txtVL_COFINS.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(255, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 108
        Me.Label5.Text = "Valor"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 98
        Me.Label6.Text = "Situação"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_BC_COFINS
        '
        Me.txtVL_BC_COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_BC_COFINS.Location = New System.Drawing.Point(5, 82)
        Me.txtVL_BC_COFINS.MaxLength = 0
        Me.txtVL_BC_COFINS.Name = "txtVL_BC_COFINS"
        Me.txtVL_BC_COFINS.Size = New System.Drawing.Size(115, 20)
        Me.txtVL_BC_COFINS.TabIndex = 12
        '
        'txtALIQ_COFINS
        '
        Me.txtALIQ_COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtALIQ_COFINS.Location = New System.Drawing.Point(130, 82)
        Me.txtALIQ_COFINS.MaxLength = 0
        Me.txtALIQ_COFINS.Name = "txtALIQ_COFINS"
        Me.txtALIQ_COFINS.Size = New System.Drawing.Size(115, 20)
        Me.txtALIQ_COFINS.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(130, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 106
        Me.Label7.Text = "Alíquota"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 13)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "Base de Cálculo"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gpPIS
        '
        Me.gpPIS.Controls.Add(Me.cmbCST_PIS)
        Me.gpPIS.Controls.Add(Me.txtVL_PIS)
        Me.gpPIS.Controls.Add(Me.Label4)
        Me.gpPIS.Controls.Add(Me.Label21)
        Me.gpPIS.Controls.Add(Me.txtVL_BC_PIS)
        Me.gpPIS.Controls.Add(Me.txtALIQ_PIS)
        Me.gpPIS.Controls.Add(Me.Label3)
        Me.gpPIS.Controls.Add(Me.Label2)
        Me.gpPIS.Location = New System.Drawing.Point(9, 142)
        Me.gpPIS.Name = "gpPIS"
        Me.gpPIS.Size = New System.Drawing.Size(375, 115)
        Me.gpPIS.TabIndex = 109
        Me.gpPIS.TabStop = False
        Me.gpPIS.Text = "PIS/PASEP :"
        '
        'cmbCST_PIS
        '
        Me.cmbCST_PIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCST_PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCST_PIS.FormattingEnabled = True
        Me.cmbCST_PIS.Location = New System.Drawing.Point(5, 42)
        Me.cmbCST_PIS.Name = "cmbCST_PIS"
        Me.cmbCST_PIS.Size = New System.Drawing.Size(365, 21)
        Me.cmbCST_PIS.TabIndex = 7
        '
        'txtVL_PIS
        '
        Me.txtVL_PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_PIS.ForeColor = System.Drawing.Color.Blue
        Me.txtVL_PIS.Location = New System.Drawing.Point(255, 82)
        Me.txtVL_PIS.MaxLength = 0
        Me.txtVL_PIS.Name = "txtVL_PIS"
        Me.txtVL_PIS.ReadOnly = True
        Me.txtVL_PIS.Size = New System.Drawing.Size(115, 20)
        Me.txtVL_PIS.TabIndex = 107
        Me.txtVL_PIS.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(255, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 108
        Me.Label4.Text = "Valor"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(5, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 13)
        Me.Label21.TabIndex = 98
        Me.Label21.Text = "Situação"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_BC_PIS
        '
        Me.txtVL_BC_PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_BC_PIS.Location = New System.Drawing.Point(5, 82)
        Me.txtVL_BC_PIS.MaxLength = 0
        Me.txtVL_BC_PIS.Name = "txtVL_BC_PIS"
        Me.txtVL_BC_PIS.Size = New System.Drawing.Size(115, 20)
        Me.txtVL_BC_PIS.TabIndex = 8
        Me.txtVL_BC_PIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtALIQ_PIS
        '
        Me.txtALIQ_PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtALIQ_PIS.Location = New System.Drawing.Point(130, 82)
        Me.txtALIQ_PIS.MaxLength = 0
        Me.txtALIQ_PIS.Name = "txtALIQ_PIS"
        Me.txtALIQ_PIS.Size = New System.Drawing.Size(115, 20)
        Me.txtALIQ_PIS.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(130, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Alíquota"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "Base de Cálculo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_OPER_DEP
        '
        Me.txtVL_OPER_DEP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_OPER_DEP.Location = New System.Drawing.Point(187, 107)
        Me.txtVL_OPER_DEP.MaxLength = 0
        Me.txtVL_OPER_DEP.Name = "txtVL_OPER_DEP"
        Me.txtVL_OPER_DEP.Size = New System.Drawing.Size(193, 20)
        Me.txtVL_OPER_DEP.TabIndex = 5
        Me.txtVL_OPER_DEP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 13)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "Valor do Encargo de Depreciação:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.AllowUserToOrderColumns = True
        Me.dtg.AllowUserToResizeColumns = False
        Me.dtg.AllowUserToResizeRows = False
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg.Location = New System.Drawing.Point(10, 30)
        Me.dtg.Name = "dtg"
        Me.dtg.Size = New System.Drawing.Size(770, 109)
        Me.dtg.TabIndex = 103
        '
        'cmbCOD_CTA
        '
        Me.cmbCOD_CTA.FormattingEnabled = True
        Me.cmbCOD_CTA.Location = New System.Drawing.Point(13, 284)
        Me.cmbCOD_CTA.Name = "cmbCOD_CTA"
        Me.cmbCOD_CTA.Size = New System.Drawing.Size(174, 21)
        Me.cmbCOD_CTA.TabIndex = 168
        '
        'cmbDESC_BEM_IMOB
        '
        Me.cmbDESC_BEM_IMOB.FormattingEnabled = True
        Me.cmbDESC_BEM_IMOB.Location = New System.Drawing.Point(341, 284)
        Me.cmbDESC_BEM_IMOB.Name = "cmbDESC_BEM_IMOB"
        Me.cmbDESC_BEM_IMOB.Size = New System.Drawing.Size(423, 21)
        Me.cmbDESC_BEM_IMOB.TabIndex = 169
        '
        'frmF120
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 507)
        Me.ControlBox = False
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmF120"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Depreciação e Amortização dos Bens Incorporados ao Ativo Imobilizado"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.gp.ResumeLayout(False)
        Me.gp.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gpPIS.ResumeLayout(False)
        Me.gpPIS.PerformLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents gp As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCST_PIS As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtVL_OPER_DEP As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gpPIS As System.Windows.Forms.GroupBox
    Friend WithEvents txtVL_PIS As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtVL_BC_PIS As System.Windows.Forms.TextBox
    Friend WithEvents txtALIQ_PIS As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCST_COFINS As System.Windows.Forms.ComboBox
    Friend WithEvents txtVL_COFINS As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtVL_BC_COFINS As System.Windows.Forms.TextBox
    Friend WithEvents txtALIQ_COFINS As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbNAT_BC_CRED As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbIND_ORIG_CRED As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCOD_CCUS As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbIDENT_BEM_IMOB As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbIND_UTIL_BEM_IMOB As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPARC_OPER_NAO_BC_CRED As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbCodCred As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbCOD_CTA As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDESC_BEM_IMOB As System.Windows.Forms.ComboBox
End Class
