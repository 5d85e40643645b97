<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmF150
    Inherits System.Windows.Forms.Form

    'Descarta os substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovo = New System.Windows.Forms.ToolStripButton()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.gp = New System.Windows.Forms.GroupBox()
        Me.txtVL_BC_MEN_EST = New System.Windows.Forms.TextBox()
        Me.cmbCodCred = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtVL_BC_EST = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtEST_IMP = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDESC_EST = New System.Windows.Forms.TextBox()
        Me.txtCOD_CTA = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbNAT_BC_CRED = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbCST_COFINS = New System.Windows.Forms.ComboBox()
        Me.txtVL_CRED_COFINS = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtALIQ_COFINS = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.gpPIS = New System.Windows.Forms.GroupBox()
        Me.cmbCST_PIS = New System.Windows.Forms.ComboBox()
        Me.txtVL_CRED_PIS = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtALIQ_PIS = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtVL_TOT_EST = New System.Windows.Forms.TextBox()
        Me.dtg = New System.Windows.Forms.DataGridView()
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
        Me.gp.Controls.Add(Me.txtVL_BC_MEN_EST)
        Me.gp.Controls.Add(Me.cmbCodCred)
        Me.gp.Controls.Add(Me.Label12)
        Me.gp.Controls.Add(Me.Label1)
        Me.gp.Controls.Add(Me.txtVL_BC_EST)
        Me.gp.Controls.Add(Me.Label18)
        Me.gp.Controls.Add(Me.Label17)
        Me.gp.Controls.Add(Me.txtEST_IMP)
        Me.gp.Controls.Add(Me.Label16)
        Me.gp.Controls.Add(Me.Label13)
        Me.gp.Controls.Add(Me.txtDESC_EST)
        Me.gp.Controls.Add(Me.txtCOD_CTA)
        Me.gp.Controls.Add(Me.Label11)
        Me.gp.Controls.Add(Me.cmbNAT_BC_CRED)
        Me.gp.Controls.Add(Me.Label9)
        Me.gp.Controls.Add(Me.GroupBox1)
        Me.gp.Controls.Add(Me.gpPIS)
        Me.gp.Controls.Add(Me.txtVL_TOT_EST)
        Me.gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp.Location = New System.Drawing.Point(10, 187)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(770, 310)
        Me.gp.TabIndex = 104
        Me.gp.TabStop = False
        Me.gp.Text = "Campos para Edição :"
        '
        'txtVL_BC_MEN_EST
        '
        Me.txtVL_BC_MEN_EST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_BC_MEN_EST.ForeColor = System.Drawing.Color.Blue
        Me.txtVL_BC_MEN_EST.Location = New System.Drawing.Point(579, 65)
        Me.txtVL_BC_MEN_EST.MaxLength = 0
        Me.txtVL_BC_MEN_EST.Name = "txtVL_BC_MEN_EST"
        Me.txtVL_BC_MEN_EST.ReadOnly = True
        Me.txtVL_BC_MEN_EST.Size = New System.Drawing.Size(175, 20)
        Me.txtVL_BC_MEN_EST.TabIndex = 163
        Me.txtVL_BC_MEN_EST.TabStop = False
        Me.txtVL_BC_MEN_EST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCodCred
        '
        Me.cmbCodCred.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodCred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodCred.FormattingEnabled = True
        Me.cmbCodCred.Location = New System.Drawing.Point(6, 277)
        Me.cmbCodCred.Name = "cmbCodCred"
        Me.cmbCodCred.Size = New System.Drawing.Size(750, 21)
        Me.cmbCodCred.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 262)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(226, 13)
        Me.Label12.TabIndex = 162
        Me.Label12.Text = "Código de Crédito Vinculado à Receita (4.3.6):"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(576, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 13)
        Me.Label1.TabIndex = 132
        Me.Label1.Text = "Valor da Base de Cálculo Mensal"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_BC_EST
        '
        Me.txtVL_BC_EST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_BC_EST.Location = New System.Drawing.Point(386, 65)
        Me.txtVL_BC_EST.MaxLength = 0
        Me.txtVL_BC_EST.Name = "txtVL_BC_EST"
        Me.txtVL_BC_EST.Size = New System.Drawing.Size(175, 20)
        Me.txtVL_BC_EST.TabIndex = 4
        Me.txtVL_BC_EST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(386, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(162, 13)
        Me.Label18.TabIndex = 130
        Me.Label18.Text = "Valor Base de Cálculo do Crédito"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(158, 13)
        Me.Label17.TabIndex = 128
        Me.Label17.Text = "Valor Total do Estoque Abertura"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEST_IMP
        '
        Me.txtEST_IMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEST_IMP.Location = New System.Drawing.Point(196, 65)
        Me.txtEST_IMP.MaxLength = 0
        Me.txtEST_IMP.Name = "txtEST_IMP"
        Me.txtEST_IMP.Size = New System.Drawing.Size(175, 20)
        Me.txtEST_IMP.TabIndex = 3
        Me.txtEST_IMP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(196, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(170, 13)
        Me.Label16.TabIndex = 126
        Me.Label16.Text = "Parcela do Estoque Abertura Bens"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(201, 214)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 13)
        Me.Label13.TabIndex = 120
        Me.Label13.Text = "Descrição do Estoque"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDESC_EST
        '
        Me.txtDESC_EST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDESC_EST.Location = New System.Drawing.Point(199, 229)
        Me.txtDESC_EST.MaxLength = 100
        Me.txtDESC_EST.Name = "txtDESC_EST"
        Me.txtDESC_EST.Size = New System.Drawing.Size(557, 20)
        Me.txtDESC_EST.TabIndex = 13
        '
        'txtCOD_CTA
        '
        Me.txtCOD_CTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOD_CTA.Location = New System.Drawing.Point(6, 229)
        Me.txtCOD_CTA.MaxLength = 60
        Me.txtCOD_CTA.Name = "txtCOD_CTA"
        Me.txtCOD_CTA.Size = New System.Drawing.Size(180, 20)
        Me.txtCOD_CTA.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 214)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(174, 13)
        Me.Label11.TabIndex = 116
        Me.Label11.Text = "Conta  Analítica Contábil Deb/Cred"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNAT_BC_CRED
        '
        Me.cmbNAT_BC_CRED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNAT_BC_CRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNAT_BC_CRED.FormattingEnabled = True
        Me.cmbNAT_BC_CRED.Location = New System.Drawing.Point(177, 17)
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
        Me.GroupBox1.Controls.Add(Me.txtVL_CRED_COFINS)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtALIQ_COFINS)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(386, 93)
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
        Me.cmbCST_COFINS.TabIndex = 9
        '
        'txtVL_CRED_COFINS
        '
        Me.txtVL_CRED_COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_CRED_COFINS.ForeColor = System.Drawing.Color.Blue
        Me.txtVL_CRED_COFINS.Location = New System.Drawing.Point(195, 82)
        Me.txtVL_CRED_COFINS.MaxLength = 0
        Me.txtVL_CRED_COFINS.Name = "txtVL_CRED_COFINS"
        Me.txtVL_CRED_COFINS.ReadOnly = True
        Me.txtVL_CRED_COFINS.Size = New System.Drawing.Size(175, 20)
        Me.txtVL_CRED_COFINS.TabIndex = 11
        Me.txtVL_CRED_COFINS.TabStop = False
        Me.txtVL_CRED_COFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(195, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 13)
        Me.Label5.TabIndex = 108
        Me.Label5.Text = "Valor Crédito Presumido"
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
        'txtALIQ_COFINS
        '
        Me.txtALIQ_COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtALIQ_COFINS.Location = New System.Drawing.Point(5, 82)
        Me.txtALIQ_COFINS.MaxLength = 0
        Me.txtALIQ_COFINS.Name = "txtALIQ_COFINS"
        Me.txtALIQ_COFINS.Size = New System.Drawing.Size(175, 20)
        Me.txtALIQ_COFINS.TabIndex = 10
        Me.txtALIQ_COFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 106
        Me.Label7.Text = "Alíquota"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gpPIS
        '
        Me.gpPIS.Controls.Add(Me.cmbCST_PIS)
        Me.gpPIS.Controls.Add(Me.txtVL_CRED_PIS)
        Me.gpPIS.Controls.Add(Me.Label4)
        Me.gpPIS.Controls.Add(Me.Label21)
        Me.gpPIS.Controls.Add(Me.txtALIQ_PIS)
        Me.gpPIS.Controls.Add(Me.Label3)
        Me.gpPIS.Location = New System.Drawing.Point(6, 93)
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
        Me.cmbCST_PIS.TabIndex = 6
        '
        'txtVL_CRED_PIS
        '
        Me.txtVL_CRED_PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_CRED_PIS.ForeColor = System.Drawing.Color.Blue
        Me.txtVL_CRED_PIS.Location = New System.Drawing.Point(195, 82)
        Me.txtVL_CRED_PIS.MaxLength = 0
        Me.txtVL_CRED_PIS.Name = "txtVL_CRED_PIS"
        Me.txtVL_CRED_PIS.ReadOnly = True
        Me.txtVL_CRED_PIS.Size = New System.Drawing.Size(175, 20)
        Me.txtVL_CRED_PIS.TabIndex = 8
        Me.txtVL_CRED_PIS.TabStop = False
        Me.txtVL_CRED_PIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(195, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 13)
        Me.Label4.TabIndex = 108
        Me.Label4.Text = "Valor Crédito Presumido"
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
        'txtALIQ_PIS
        '
        Me.txtALIQ_PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtALIQ_PIS.Location = New System.Drawing.Point(5, 82)
        Me.txtALIQ_PIS.MaxLength = 0
        Me.txtALIQ_PIS.Name = "txtALIQ_PIS"
        Me.txtALIQ_PIS.Size = New System.Drawing.Size(175, 20)
        Me.txtALIQ_PIS.TabIndex = 7
        Me.txtALIQ_PIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Alíquota"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_TOT_EST
        '
        Me.txtVL_TOT_EST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_TOT_EST.Location = New System.Drawing.Point(6, 65)
        Me.txtVL_TOT_EST.MaxLength = 0
        Me.txtVL_TOT_EST.Name = "txtVL_TOT_EST"
        Me.txtVL_TOT_EST.Size = New System.Drawing.Size(175, 20)
        Me.txtVL_TOT_EST.TabIndex = 2
        Me.txtVL_TOT_EST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.dtg.Size = New System.Drawing.Size(770, 151)
        Me.dtg.TabIndex = 103
        '
        'frmF150
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmF150"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Crédito Presumido Sobre Estoque de Abertura"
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
    Friend WithEvents txtVL_TOT_EST As System.Windows.Forms.TextBox
    Friend WithEvents gpPIS As System.Windows.Forms.GroupBox
    Friend WithEvents txtVL_CRED_PIS As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtALIQ_PIS As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCST_COFINS As System.Windows.Forms.ComboBox
    Friend WithEvents txtVL_CRED_COFINS As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtALIQ_COFINS As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbNAT_BC_CRED As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDESC_EST As System.Windows.Forms.TextBox
    Friend WithEvents txtCOD_CTA As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtEST_IMP As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtVL_BC_EST As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbCodCred As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtVL_BC_MEN_EST As System.Windows.Forms.TextBox
End Class
