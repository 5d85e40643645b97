Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGareICMS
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
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnImprimir = New System.Windows.Forms.ToolStripMenuItem
        Me.lblUFST = New System.Windows.Forms.ToolStripLabel
        Me.cmbUF = New System.Windows.Forms.ToolStripComboBox
        Me.cmbCodReceita = New System.Windows.Forms.ToolStripComboBox
        Dim ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.GbDadosEmpresa = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtgE116 = New System.Windows.Forms.DataGridView
        Me.txtOberservacoes = New System.Windows.Forms.TextBox
        Me.lblTelefone = New System.Windows.Forms.Label
        Me.lblUf = New System.Windows.Forms.Label
        Me.lblCNAE = New System.Windows.Forms.Label
        Me.lblMunicipio = New System.Windows.Forms.Label
        Me.lblEndereco = New System.Windows.Forms.Label
        Me.lblRazaoSocial = New System.Windows.Forms.Label
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Observacoes = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtCNAE = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtTelefone = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtUF = New System.Windows.Forms.TextBox
        Me.txtMunicipio = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtEndereco = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtRazaoSocial = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.txtDataVenc = New System.Windows.Forms.TextBox
        Me.txtCodRec = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtIE = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.txtCnpjCpf = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.txtReferencia = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.txtVl_Rec = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.txtJuros_mora = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.txtHonorariosAdvocaricios = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.txtMulta_Mora = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.txtAcrescFinanceiro = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.txtVl_total = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblCodReceita = New System.Windows.Forms.Label
        Me.lblIE = New System.Windows.Forms.Label
        Me.lblCNPJCPF = New System.Windows.Forms.Label
        Me.lblVl_Rec = New System.Windows.Forms.Label
        Me.lblReferencia = New System.Windows.Forms.Label
        Me.lblValorTotal = New System.Windows.Forms.Label
        Me.txtVL_Juros_mora = New System.Windows.Forms.TextBox
        Me.txtVL_Multa_Mora = New System.Windows.Forms.TextBox
        Me.txtVL_AcrescFinanceiro = New System.Windows.Forms.TextBox
        Me.txtVl_HonorariosAdvocaricios = New System.Windows.Forms.TextBox
        Me.pnlGuia = New System.Windows.Forms.Panel
        ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolBar1.SuspendLayout()
        Me.GbDadosEmpresa.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtgE116, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGuia.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripLabel1
        '
        ToolStripLabel1.Name = "ToolStripLabel1"
        ToolStripLabel1.Size = New System.Drawing.Size(84, 22)
        ToolStripLabel1.Text = "Competência :"
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator4, Me.btnOpcoes, Me.lblUFST, Me.cmbUF, Me.cmbCodReceita, ToolStripLabel1})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(958, 25)
        Me.ToolBar1.TabIndex = 128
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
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
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImprimir})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        '
        'btnImprimir
        '
        Me.btnImprimir.Image = My.Resources.Resources.PrintHS
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(183, 22)
        Me.btnImprimir.Text = "Imprimir GARE ICMS"
        '
        'lblUFST
        '
        Me.lblUFST.Name = "lblUFST"
        Me.lblUFST.Size = New System.Drawing.Size(27, 22)
        Me.lblUFST.Text = "UF :"
        '
        'cmbUF
        '
        Me.cmbUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(75, 25)
        '
        'cmbCodReceita
        '
        Me.cmbCodReceita.Name = "cmbCodReceita"
        Me.cmbCodReceita.Size = New System.Drawing.Size(121, 25)
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(409, 2)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 186
        Me.dtpCompetencia.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'GbDadosEmpresa
        '
        Me.GbDadosEmpresa.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GbDadosEmpresa.Controls.Add(Me.GroupBox1)
        Me.GbDadosEmpresa.Controls.Add(Me.txtOberservacoes)
        Me.GbDadosEmpresa.Controls.Add(Me.lblTelefone)
        Me.GbDadosEmpresa.Controls.Add(Me.lblUf)
        Me.GbDadosEmpresa.Controls.Add(Me.lblCNAE)
        Me.GbDadosEmpresa.Controls.Add(Me.lblMunicipio)
        Me.GbDadosEmpresa.Controls.Add(Me.lblEndereco)
        Me.GbDadosEmpresa.Controls.Add(Me.lblRazaoSocial)
        Me.GbDadosEmpresa.Controls.Add(Me.TextBox29)
        Me.GbDadosEmpresa.Controls.Add(Me.Label22)
        Me.GbDadosEmpresa.Controls.Add(Me.TextBox28)
        Me.GbDadosEmpresa.Controls.Add(Me.Label21)
        Me.GbDadosEmpresa.Controls.Add(Me.Observacoes)
        Me.GbDadosEmpresa.Controls.Add(Me.Label20)
        Me.GbDadosEmpresa.Controls.Add(Me.txtCNAE)
        Me.GbDadosEmpresa.Controls.Add(Me.TextBox23)
        Me.GbDadosEmpresa.Controls.Add(Me.Label19)
        Me.GbDadosEmpresa.Controls.Add(Me.txtTelefone)
        Me.GbDadosEmpresa.Controls.Add(Me.TextBox17)
        Me.GbDadosEmpresa.Controls.Add(Me.Label18)
        Me.GbDadosEmpresa.Controls.Add(Me.Label17)
        Me.GbDadosEmpresa.Controls.Add(Me.txtUF)
        Me.GbDadosEmpresa.Controls.Add(Me.txtMunicipio)
        Me.GbDadosEmpresa.Controls.Add(Me.PictureBox1)
        Me.GbDadosEmpresa.Controls.Add(Me.TextBox14)
        Me.GbDadosEmpresa.Controls.Add(Me.TextBox3)
        Me.GbDadosEmpresa.Controls.Add(Me.Label16)
        Me.GbDadosEmpresa.Controls.Add(Me.Label15)
        Me.GbDadosEmpresa.Controls.Add(Me.Label14)
        Me.GbDadosEmpresa.Controls.Add(Me.txtEndereco)
        Me.GbDadosEmpresa.Controls.Add(Me.TextBox13)
        Me.GbDadosEmpresa.Controls.Add(Me.Label7)
        Me.GbDadosEmpresa.Controls.Add(Me.txtRazaoSocial)
        Me.GbDadosEmpresa.Controls.Add(Me.TextBox5)
        Me.GbDadosEmpresa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbDadosEmpresa.Location = New System.Drawing.Point(16, 30)
        Me.GbDadosEmpresa.Name = "GbDadosEmpresa"
        Me.GbDadosEmpresa.Size = New System.Drawing.Size(544, 458)
        Me.GbDadosEmpresa.TabIndex = 187
        Me.GbDadosEmpresa.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtgE116)
        Me.GroupBox1.Location = New System.Drawing.Point(338, 226)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox1.TabIndex = 304
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Invisiveis"
        Me.GroupBox1.Visible = False
        '
        'dtgE116
        '
        Me.dtgE116.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE116.Location = New System.Drawing.Point(6, 19)
        Me.dtgE116.Name = "dtgE116"
        Me.dtgE116.Size = New System.Drawing.Size(95, 62)
        Me.dtgE116.TabIndex = 0
        '
        'txtOberservacoes
        '
        Me.txtOberservacoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOberservacoes.Location = New System.Drawing.Point(1, 221)
        Me.txtOberservacoes.Multiline = True
        Me.txtOberservacoes.Name = "txtOberservacoes"
        Me.txtOberservacoes.Size = New System.Drawing.Size(543, 163)
        Me.txtOberservacoes.TabIndex = 297
        '
        'lblTelefone
        '
        Me.lblTelefone.AutoSize = True
        Me.lblTelefone.Location = New System.Drawing.Point(290, 171)
        Me.lblTelefone.Name = "lblTelefone"
        Me.lblTelefone.Size = New System.Drawing.Size(63, 13)
        Me.lblTelefone.TabIndex = 295
        Me.lblTelefone.Text = "LblTelefone"
        '
        'lblUf
        '
        Me.lblUf.AutoSize = True
        Me.lblUf.Location = New System.Drawing.Point(213, 171)
        Me.lblUf.Name = "lblUf"
        Me.lblUf.Size = New System.Drawing.Size(28, 13)
        Me.lblUf.TabIndex = 294
        Me.lblUf.Text = "lblUf"
        '
        'lblCNAE
        '
        Me.lblCNAE.AutoSize = True
        Me.lblCNAE.Location = New System.Drawing.Point(432, 171)
        Me.lblCNAE.Name = "lblCNAE"
        Me.lblCNAE.Size = New System.Drawing.Size(46, 13)
        Me.lblCNAE.TabIndex = 296
        Me.lblCNAE.Text = "lblCNAE"
        '
        'lblMunicipio
        '
        Me.lblMunicipio.AutoSize = True
        Me.lblMunicipio.Location = New System.Drawing.Point(8, 171)
        Me.lblMunicipio.Name = "lblMunicipio"
        Me.lblMunicipio.Size = New System.Drawing.Size(62, 13)
        Me.lblMunicipio.TabIndex = 293
        Me.lblMunicipio.Text = "lblMunicipio"
        '
        'lblEndereco
        '
        Me.lblEndereco.AutoSize = True
        Me.lblEndereco.Location = New System.Drawing.Point(115, 134)
        Me.lblEndereco.Name = "lblEndereco"
        Me.lblEndereco.Size = New System.Drawing.Size(63, 13)
        Me.lblEndereco.TabIndex = 292
        Me.lblEndereco.Text = "lblEndereco"
        '
        'lblRazaoSocial
        '
        Me.lblRazaoSocial.AutoSize = True
        Me.lblRazaoSocial.Location = New System.Drawing.Point(115, 97)
        Me.lblRazaoSocial.Name = "lblRazaoSocial"
        Me.lblRazaoSocial.Size = New System.Drawing.Size(77, 13)
        Me.lblRazaoSocial.TabIndex = 291
        Me.lblRazaoSocial.Text = "lblRazaoSocial"
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.Color.White
        Me.TextBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(1, 384)
        Me.TextBox29.Multiline = True
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ReadOnly = True
        Me.TextBox29.Size = New System.Drawing.Size(37, 37)
        Me.TextBox29.TabIndex = 290
        Me.TextBox29.Text = "20"
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Window
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(43, 392)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(141, 13)
        Me.Label22.TabIndex = 289
        Me.Label22.Text = "Autenticação Mecânica"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.Color.White
        Me.TextBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(1, 187)
        Me.TextBox28.Multiline = True
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.ReadOnly = True
        Me.TextBox28.Size = New System.Drawing.Size(37, 37)
        Me.TextBox28.TabIndex = 288
        Me.TextBox28.Text = "19"
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Window
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(43, 193)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 13)
        Me.Label21.TabIndex = 287
        Me.Label21.Text = "Observações"
        '
        'Observacoes
        '
        Me.Observacoes.BackColor = System.Drawing.Color.White
        Me.Observacoes.Enabled = False
        Me.Observacoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Observacoes.Location = New System.Drawing.Point(1, 187)
        Me.Observacoes.Multiline = True
        Me.Observacoes.Name = "Observacoes"
        Me.Observacoes.ReadOnly = True
        Me.Observacoes.Size = New System.Drawing.Size(543, 58)
        Me.Observacoes.TabIndex = 286
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Window
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(430, 156)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 9)
        Me.Label20.TabIndex = 284
        Me.Label20.Text = "CNAE"
        '
        'txtCNAE
        '
        Me.txtCNAE.BackColor = System.Drawing.Color.White
        Me.txtCNAE.Enabled = False
        Me.txtCNAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNAE.Location = New System.Drawing.Point(424, 150)
        Me.txtCNAE.Multiline = True
        Me.txtCNAE.Name = "txtCNAE"
        Me.txtCNAE.ReadOnly = True
        Me.txtCNAE.Size = New System.Drawing.Size(120, 37)
        Me.txtCNAE.TabIndex = 283
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.Color.White
        Me.TextBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(387, 150)
        Me.TextBox23.Multiline = True
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.Size = New System.Drawing.Size(37, 37)
        Me.TextBox23.TabIndex = 282
        Me.TextBox23.Text = "18"
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Window
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(278, 153)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(55, 13)
        Me.Label19.TabIndex = 281
        Me.Label19.Text = "Telefone"
        '
        'txtTelefone
        '
        Me.txtTelefone.BackColor = System.Drawing.Color.White
        Me.txtTelefone.Enabled = False
        Me.txtTelefone.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefone.Location = New System.Drawing.Point(284, 150)
        Me.txtTelefone.Multiline = True
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.ReadOnly = True
        Me.txtTelefone.Size = New System.Drawing.Size(103, 37)
        Me.txtTelefone.TabIndex = 280
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.White
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(247, 150)
        Me.TextBox17.Multiline = True
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(37, 37)
        Me.TextBox17.TabIndex = 279
        Me.TextBox17.Text = "17"
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 153)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 13)
        Me.Label18.TabIndex = 278
        Me.Label18.Text = "Município"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Window
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(205, 153)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(22, 13)
        Me.Label17.TabIndex = 277
        Me.Label17.Text = "UF"
        '
        'txtUF
        '
        Me.txtUF.BackColor = System.Drawing.Color.White
        Me.txtUF.Enabled = False
        Me.txtUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUF.Location = New System.Drawing.Point(207, 150)
        Me.txtUF.Multiline = True
        Me.txtUF.Name = "txtUF"
        Me.txtUF.ReadOnly = True
        Me.txtUF.Size = New System.Drawing.Size(42, 37)
        Me.txtUF.TabIndex = 276
        '
        'txtMunicipio
        '
        Me.txtMunicipio.BackColor = System.Drawing.Color.White
        Me.txtMunicipio.Enabled = False
        Me.txtMunicipio.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMunicipio.Location = New System.Drawing.Point(1, 150)
        Me.txtMunicipio.Multiline = True
        Me.txtMunicipio.Name = "txtMunicipio"
        Me.txtMunicipio.ReadOnly = True
        Me.txtMunicipio.Size = New System.Drawing.Size(206, 37)
        Me.txtMunicipio.TabIndex = 275
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.GareICMS
        Me.PictureBox1.Location = New System.Drawing.Point(10, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(70, 69)
        Me.PictureBox1.TabIndex = 274
        Me.PictureBox1.TabStop = False
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox14.Location = New System.Drawing.Point(435, 39)
        Me.TextBox14.Multiline = True
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(109, 37)
        Me.TextBox14.TabIndex = 273
        Me.TextBox14.Text = "ICMS"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.MenuText
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Location = New System.Drawing.Point(435, 7)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(109, 37)
        Me.TextBox3.TabIndex = 265
        Me.TextBox3.Text = "GARE"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(114, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(324, 20)
        Me.Label16.TabIndex = 271
        Me.Label16.Text = "GUIA DE ARRECADAÇÃO ESTADUAL"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(86, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(229, 30)
        Me.Label15.TabIndex = 270
        Me.Label15.Text = "GOVERNO DO ESTADO DE SÃO PAULO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SECRETARIA DA FAZENDA"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(44, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 268
        Me.Label14.Text = "Endereço"
        '
        'txtEndereco
        '
        Me.txtEndereco.BackColor = System.Drawing.Color.White
        Me.txtEndereco.Enabled = False
        Me.txtEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(37, 113)
        Me.txtEndereco.Multiline = True
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.ReadOnly = True
        Me.txtEndereco.Size = New System.Drawing.Size(507, 37)
        Me.txtEndereco.TabIndex = 269
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.White
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(1, 113)
        Me.TextBox13.Multiline = True
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(37, 37)
        Me.TextBox13.TabIndex = 267
        Me.TextBox13.Text = "16"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(44, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 265
        Me.Label7.Text = "Contribuinte"
        '
        'txtRazaoSocial
        '
        Me.txtRazaoSocial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRazaoSocial.BackColor = System.Drawing.Color.White
        Me.txtRazaoSocial.Enabled = False
        Me.txtRazaoSocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocial.Location = New System.Drawing.Point(37, 76)
        Me.txtRazaoSocial.Multiline = True
        Me.txtRazaoSocial.Name = "txtRazaoSocial"
        Me.txtRazaoSocial.ReadOnly = True
        Me.txtRazaoSocial.Size = New System.Drawing.Size(507, 37)
        Me.txtRazaoSocial.TabIndex = 266
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(1, 76)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(37, 37)
        Me.TextBox5.TabIndex = 265
        Me.TextBox5.Text = "15"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(583, 16)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(37, 37)
        Me.TextBox1.TabIndex = 203
        Me.TextBox1.Text = "02"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(583, 53)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(37, 37)
        Me.TextBox2.TabIndex = 204
        Me.TextBox2.Text = "03"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDataVenc
        '
        Me.txtDataVenc.BackColor = System.Drawing.Color.White
        Me.txtDataVenc.Enabled = False
        Me.txtDataVenc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataVenc.Location = New System.Drawing.Point(703, 16)
        Me.txtDataVenc.Multiline = True
        Me.txtDataVenc.Name = "txtDataVenc"
        Me.txtDataVenc.ReadOnly = True
        Me.txtDataVenc.Size = New System.Drawing.Size(228, 37)
        Me.txtDataVenc.TabIndex = 216
        Me.txtDataVenc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCodRec
        '
        Me.txtCodRec.BackColor = System.Drawing.Color.White
        Me.txtCodRec.Enabled = False
        Me.txtCodRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodRec.Location = New System.Drawing.Point(619, 53)
        Me.txtCodRec.Multiline = True
        Me.txtCodRec.Name = "txtCodRec"
        Me.txtCodRec.ReadOnly = True
        Me.txtCodRec.Size = New System.Drawing.Size(312, 37)
        Me.txtCodRec.TabIndex = 217
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.Color.White
        Me.TextBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold)
        Me.TextBox27.Location = New System.Drawing.Point(619, 16)
        Me.TextBox27.Multiline = True
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.Size = New System.Drawing.Size(88, 37)
        Me.TextBox27.TabIndex = 229
        Me.TextBox27.Text = "  Data de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  Vencimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(628, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 230
        Me.Label1.Text = "Código de Receita"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(628, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 231
        Me.Label2.Text = "Inscrição Estadual"
        '
        'txtIE
        '
        Me.txtIE.BackColor = System.Drawing.Color.White
        Me.txtIE.Enabled = False
        Me.txtIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIE.Location = New System.Drawing.Point(619, 90)
        Me.txtIE.Multiline = True
        Me.txtIE.Name = "txtIE"
        Me.txtIE.ReadOnly = True
        Me.txtIE.Size = New System.Drawing.Size(312, 37)
        Me.txtIE.TabIndex = 231
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(583, 90)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(37, 37)
        Me.TextBox4.TabIndex = 230
        Me.TextBox4.Text = "04"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCnpjCpf
        '
        Me.txtCnpjCpf.BackColor = System.Drawing.Color.White
        Me.txtCnpjCpf.Enabled = False
        Me.txtCnpjCpf.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCnpjCpf.Location = New System.Drawing.Point(619, 127)
        Me.txtCnpjCpf.Multiline = True
        Me.txtCnpjCpf.Name = "txtCnpjCpf"
        Me.txtCnpjCpf.ReadOnly = True
        Me.txtCnpjCpf.Size = New System.Drawing.Size(312, 37)
        Me.txtCnpjCpf.TabIndex = 233
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(583, 127)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(37, 37)
        Me.TextBox6.TabIndex = 232
        Me.TextBox6.Text = "05"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.White
        Me.TextBox7.Enabled = False
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(619, 164)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(312, 37)
        Me.TextBox7.TabIndex = 238
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.White
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(583, 164)
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(37, 37)
        Me.TextBox8.TabIndex = 237
        Me.TextBox8.Text = "06"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtReferencia
        '
        Me.txtReferencia.BackColor = System.Drawing.Color.White
        Me.txtReferencia.Enabled = False
        Me.txtReferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReferencia.Location = New System.Drawing.Point(619, 201)
        Me.txtReferencia.Multiline = True
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.ReadOnly = True
        Me.txtReferencia.Size = New System.Drawing.Size(312, 37)
        Me.txtReferencia.TabIndex = 240
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.White
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(583, 201)
        Me.TextBox10.Multiline = True
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(37, 37)
        Me.TextBox10.TabIndex = 239
        Me.TextBox10.Text = "07"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.White
        Me.TextBox11.Enabled = False
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(619, 238)
        Me.TextBox11.Multiline = True
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(312, 37)
        Me.TextBox11.TabIndex = 242
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.White
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(583, 238)
        Me.TextBox12.Multiline = True
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(37, 37)
        Me.TextBox12.TabIndex = 241
        Me.TextBox12.Text = "08"
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVl_Rec
        '
        Me.txtVl_Rec.BackColor = System.Drawing.Color.White
        Me.txtVl_Rec.Enabled = False
        Me.txtVl_Rec.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVl_Rec.Location = New System.Drawing.Point(619, 275)
        Me.txtVl_Rec.Multiline = True
        Me.txtVl_Rec.Name = "txtVl_Rec"
        Me.txtVl_Rec.ReadOnly = True
        Me.txtVl_Rec.Size = New System.Drawing.Size(312, 37)
        Me.txtVl_Rec.TabIndex = 244
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.White
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(583, 275)
        Me.TextBox16.Multiline = True
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(37, 37)
        Me.TextBox16.TabIndex = 243
        Me.TextBox16.Text = "09"
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtJuros_mora
        '
        Me.txtJuros_mora.BackColor = System.Drawing.Color.White
        Me.txtJuros_mora.Enabled = False
        Me.txtJuros_mora.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJuros_mora.Location = New System.Drawing.Point(619, 312)
        Me.txtJuros_mora.Multiline = True
        Me.txtJuros_mora.Name = "txtJuros_mora"
        Me.txtJuros_mora.ReadOnly = True
        Me.txtJuros_mora.Size = New System.Drawing.Size(312, 37)
        Me.txtJuros_mora.TabIndex = 246
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.White
        Me.TextBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(583, 312)
        Me.TextBox18.Multiline = True
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.ReadOnly = True
        Me.TextBox18.Size = New System.Drawing.Size(37, 37)
        Me.TextBox18.TabIndex = 245
        Me.TextBox18.Text = "10"
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHonorariosAdvocaricios
        '
        Me.txtHonorariosAdvocaricios.BackColor = System.Drawing.Color.White
        Me.txtHonorariosAdvocaricios.Enabled = False
        Me.txtHonorariosAdvocaricios.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHonorariosAdvocaricios.Location = New System.Drawing.Point(619, 414)
        Me.txtHonorariosAdvocaricios.Multiline = True
        Me.txtHonorariosAdvocaricios.Name = "txtHonorariosAdvocaricios"
        Me.txtHonorariosAdvocaricios.ReadOnly = True
        Me.txtHonorariosAdvocaricios.Size = New System.Drawing.Size(312, 37)
        Me.txtHonorariosAdvocaricios.TabIndex = 248
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.Color.White
        Me.TextBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(583, 414)
        Me.TextBox20.Multiline = True
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(37, 37)
        Me.TextBox20.TabIndex = 247
        Me.TextBox20.Text = "13"
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMulta_Mora
        '
        Me.txtMulta_Mora.BackColor = System.Drawing.Color.White
        Me.txtMulta_Mora.Enabled = False
        Me.txtMulta_Mora.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMulta_Mora.Location = New System.Drawing.Point(619, 344)
        Me.txtMulta_Mora.Multiline = True
        Me.txtMulta_Mora.Name = "txtMulta_Mora"
        Me.txtMulta_Mora.ReadOnly = True
        Me.txtMulta_Mora.Size = New System.Drawing.Size(312, 37)
        Me.txtMulta_Mora.TabIndex = 250
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.Color.White
        Me.TextBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(583, 344)
        Me.TextBox22.Multiline = True
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(37, 37)
        Me.TextBox22.TabIndex = 249
        Me.TextBox22.Text = "11"
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAcrescFinanceiro
        '
        Me.txtAcrescFinanceiro.BackColor = System.Drawing.Color.White
        Me.txtAcrescFinanceiro.Enabled = False
        Me.txtAcrescFinanceiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcrescFinanceiro.Location = New System.Drawing.Point(619, 377)
        Me.txtAcrescFinanceiro.Multiline = True
        Me.txtAcrescFinanceiro.Name = "txtAcrescFinanceiro"
        Me.txtAcrescFinanceiro.ReadOnly = True
        Me.txtAcrescFinanceiro.Size = New System.Drawing.Size(312, 37)
        Me.txtAcrescFinanceiro.TabIndex = 252
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.Color.White
        Me.TextBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(583, 377)
        Me.TextBox24.Multiline = True
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.Size = New System.Drawing.Size(37, 37)
        Me.TextBox24.TabIndex = 251
        Me.TextBox24.Text = "12"
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVl_total
        '
        Me.txtVl_total.BackColor = System.Drawing.Color.White
        Me.txtVl_total.Enabled = False
        Me.txtVl_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVl_total.Location = New System.Drawing.Point(619, 451)
        Me.txtVl_total.Multiline = True
        Me.txtVl_total.Name = "txtVl_total"
        Me.txtVl_total.ReadOnly = True
        Me.txtVl_total.Size = New System.Drawing.Size(312, 37)
        Me.txtVl_total.TabIndex = 254
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.Color.White
        Me.TextBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.Location = New System.Drawing.Point(583, 451)
        Me.TextBox26.Multiline = True
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.Size = New System.Drawing.Size(37, 37)
        Me.TextBox26.TabIndex = 253
        Me.TextBox26.Text = "14"
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(626, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 13)
        Me.Label8.TabIndex = 255
        Me.Label8.Text = "CNPJ ou CPF"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Window
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(628, 167)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(256, 13)
        Me.Label9.TabIndex = 256
        Me.Label9.Text = "Inscrição na Dívida Ativa ou N. da Etiqueta"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(628, 204)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(134, 13)
        Me.Label10.TabIndex = 257
        Me.Label10.Text = "Referência (mês/ ano)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Window
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(628, 241)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(218, 13)
        Me.Label11.TabIndex = 258
        Me.Label11.Text = "N. AIIM ou N. DI ou N. Parcelamento"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Window
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(629, 278)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(205, 12)
        Me.Label12.TabIndex = 259
        Me.Label12.Text = "Valor da Receita (Nominal ou Corrigida)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(626, 315)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 13)
        Me.Label13.TabIndex = 260
        Me.Label13.Text = "Juros de MORA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(626, 347)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(188, 9)
        Me.Label3.TabIndex = 261
        Me.Label3.Text = "Multa de MORA ou por Infração (Nominal)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(626, 384)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 13)
        Me.Label4.TabIndex = 262
        Me.Label4.Text = "Acréscimo Financeiro"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(627, 417)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 13)
        Me.Label5.TabIndex = 263
        Me.Label5.Text = "Honorários Advocáticios"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(628, 454)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 264
        Me.Label6.Text = "Valor Total"
        '
        'lblCodReceita
        '
        Me.lblCodReceita.AutoSize = True
        Me.lblCodReceita.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblCodReceita.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodReceita.Location = New System.Drawing.Point(835, 67)
        Me.lblCodReceita.Name = "lblCodReceita"
        Me.lblCodReceita.Size = New System.Drawing.Size(0, 20)
        Me.lblCodReceita.TabIndex = 297
        '
        'lblIE
        '
        Me.lblIE.AutoSize = True
        Me.lblIE.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIE.Location = New System.Drawing.Point(793, 102)
        Me.lblIE.Name = "lblIE"
        Me.lblIE.Size = New System.Drawing.Size(45, 20)
        Me.lblIE.TabIndex = 298
        Me.lblIE.Text = "lblIE"
        '
        'lblCNPJCPF
        '
        Me.lblCNPJCPF.AutoSize = True
        Me.lblCNPJCPF.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblCNPJCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCNPJCPF.Location = New System.Drawing.Point(775, 139)
        Me.lblCNPJCPF.Name = "lblCNPJCPF"
        Me.lblCNPJCPF.Size = New System.Drawing.Size(105, 20)
        Me.lblCNPJCPF.TabIndex = 299
        Me.lblCNPJCPF.Text = "lblCNPJCPF"
        '
        'lblVl_Rec
        '
        Me.lblVl_Rec.AutoSize = True
        Me.lblVl_Rec.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblVl_Rec.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblVl_Rec.Location = New System.Drawing.Point(810, 289)
        Me.lblVl_Rec.Name = "lblVl_Rec"
        Me.lblVl_Rec.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVl_Rec.Size = New System.Drawing.Size(44, 20)
        Me.lblVl_Rec.TabIndex = 299
        Me.lblVl_Rec.Text = "0.00"
        Me.lblVl_Rec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReferencia
        '
        Me.lblReferencia.AutoSize = True
        Me.lblReferencia.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblReferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblReferencia.Location = New System.Drawing.Point(813, 215)
        Me.lblReferencia.Name = "lblReferencia"
        Me.lblReferencia.Size = New System.Drawing.Size(115, 20)
        Me.lblReferencia.TabIndex = 299
        Me.lblReferencia.Text = "lblReferencia"
        '
        'lblValorTotal
        '
        Me.lblValorTotal.AutoSize = True
        Me.lblValorTotal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblValorTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblValorTotal.Location = New System.Drawing.Point(810, 454)
        Me.lblValorTotal.Name = "lblValorTotal"
        Me.lblValorTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblValorTotal.Size = New System.Drawing.Size(115, 20)
        Me.lblValorTotal.TabIndex = 300
        Me.lblValorTotal.Text = "LblValorTotal"
        Me.lblValorTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVL_Juros_mora
        '
        Me.txtVL_Juros_mora.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_Juros_mora.Location = New System.Drawing.Point(840, 318)
        Me.txtVL_Juros_mora.Name = "txtVL_Juros_mora"
        Me.txtVL_Juros_mora.Size = New System.Drawing.Size(91, 26)
        Me.txtVL_Juros_mora.TabIndex = 298
        Me.txtVL_Juros_mora.Text = "0.00"
        '
        'txtVL_Multa_Mora
        '
        Me.txtVL_Multa_Mora.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_Multa_Mora.Location = New System.Drawing.Point(840, 350)
        Me.txtVL_Multa_Mora.Name = "txtVL_Multa_Mora"
        Me.txtVL_Multa_Mora.Size = New System.Drawing.Size(91, 26)
        Me.txtVL_Multa_Mora.TabIndex = 301
        Me.txtVL_Multa_Mora.Text = "0.00"
        '
        'txtVL_AcrescFinanceiro
        '
        Me.txtVL_AcrescFinanceiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_AcrescFinanceiro.Location = New System.Drawing.Point(840, 388)
        Me.txtVL_AcrescFinanceiro.Name = "txtVL_AcrescFinanceiro"
        Me.txtVL_AcrescFinanceiro.Size = New System.Drawing.Size(91, 26)
        Me.txtVL_AcrescFinanceiro.TabIndex = 302
        Me.txtVL_AcrescFinanceiro.Text = "0.00"
        '
        'txtVl_HonorariosAdvocaricios
        '
        Me.txtVl_HonorariosAdvocaricios.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVl_HonorariosAdvocaricios.Location = New System.Drawing.Point(840, 425)
        Me.txtVl_HonorariosAdvocaricios.Name = "txtVl_HonorariosAdvocaricios"
        Me.txtVl_HonorariosAdvocaricios.Size = New System.Drawing.Size(91, 26)
        Me.txtVl_HonorariosAdvocaricios.TabIndex = 303
        Me.txtVl_HonorariosAdvocaricios.Text = "0.00"
        '
        'pnlGuia
        '
        Me.pnlGuia.Controls.Add(Me.lblCodReceita)
        Me.pnlGuia.Controls.Add(Me.GbDadosEmpresa)
        Me.pnlGuia.Controls.Add(Me.txtVl_HonorariosAdvocaricios)
        Me.pnlGuia.Controls.Add(Me.TextBox1)
        Me.pnlGuia.Controls.Add(Me.Label3)
        Me.pnlGuia.Controls.Add(Me.TextBox2)
        Me.pnlGuia.Controls.Add(Me.txtVL_AcrescFinanceiro)
        Me.pnlGuia.Controls.Add(Me.txtDataVenc)
        Me.pnlGuia.Controls.Add(Me.txtVL_Multa_Mora)
        Me.pnlGuia.Controls.Add(Me.txtVL_Juros_mora)
        Me.pnlGuia.Controls.Add(Me.TextBox27)
        Me.pnlGuia.Controls.Add(Me.lblValorTotal)
        Me.pnlGuia.Controls.Add(Me.TextBox4)
        Me.pnlGuia.Controls.Add(Me.lblVl_Rec)
        Me.pnlGuia.Controls.Add(Me.lblReferencia)
        Me.pnlGuia.Controls.Add(Me.Label2)
        Me.pnlGuia.Controls.Add(Me.Label6)
        Me.pnlGuia.Controls.Add(Me.TextBox6)
        Me.pnlGuia.Controls.Add(Me.lblCNPJCPF)
        Me.pnlGuia.Controls.Add(Me.Label1)
        Me.pnlGuia.Controls.Add(Me.lblIE)
        Me.pnlGuia.Controls.Add(Me.Label5)
        Me.pnlGuia.Controls.Add(Me.TextBox8)
        Me.pnlGuia.Controls.Add(Me.Label4)
        Me.pnlGuia.Controls.Add(Me.Label13)
        Me.pnlGuia.Controls.Add(Me.TextBox10)
        Me.pnlGuia.Controls.Add(Me.Label12)
        Me.pnlGuia.Controls.Add(Me.TextBox12)
        Me.pnlGuia.Controls.Add(Me.Label11)
        Me.pnlGuia.Controls.Add(Me.TextBox16)
        Me.pnlGuia.Controls.Add(Me.Label10)
        Me.pnlGuia.Controls.Add(Me.txtVl_Rec)
        Me.pnlGuia.Controls.Add(Me.Label9)
        Me.pnlGuia.Controls.Add(Me.TextBox18)
        Me.pnlGuia.Controls.Add(Me.Label8)
        Me.pnlGuia.Controls.Add(Me.txtJuros_mora)
        Me.pnlGuia.Controls.Add(Me.txtVl_total)
        Me.pnlGuia.Controls.Add(Me.TextBox20)
        Me.pnlGuia.Controls.Add(Me.TextBox26)
        Me.pnlGuia.Controls.Add(Me.txtHonorariosAdvocaricios)
        Me.pnlGuia.Controls.Add(Me.txtAcrescFinanceiro)
        Me.pnlGuia.Controls.Add(Me.TextBox22)
        Me.pnlGuia.Controls.Add(Me.TextBox24)
        Me.pnlGuia.Controls.Add(Me.txtMulta_Mora)
        Me.pnlGuia.Controls.Add(Me.txtCodRec)
        Me.pnlGuia.Controls.Add(Me.txtIE)
        Me.pnlGuia.Controls.Add(Me.txtCnpjCpf)
        Me.pnlGuia.Controls.Add(Me.TextBox7)
        Me.pnlGuia.Controls.Add(Me.txtReferencia)
        Me.pnlGuia.Controls.Add(Me.TextBox11)
        Me.pnlGuia.Location = New System.Drawing.Point(4, 37)
        Me.pnlGuia.Name = "pnlGuia"
        Me.pnlGuia.Size = New System.Drawing.Size(946, 502)
        Me.pnlGuia.TabIndex = 304
        '
        'frmGareICMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(958, 557)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlGuia)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.ToolBar1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGareICMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GARE ICMS"
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.GbDadosEmpresa.ResumeLayout(False)
        Me.GbDadosEmpresa.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dtgE116, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGuia.ResumeLayout(False)
        Me.pnlGuia.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents GbDadosEmpresa As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDataVenc As System.Windows.Forms.TextBox
    Friend WithEvents txtCodRec As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtIE As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCnpjCpf As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents txtVl_Rec As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents txtJuros_mora As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents txtHonorariosAdvocaricios As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents txtMulta_Mora As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents txtAcrescFinanceiro As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents txtVl_total As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRazaoSocial As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtUF As System.Windows.Forms.TextBox
    Friend WithEvents txtMunicipio As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCNAE As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtTelefone As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Observacoes As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents lblRazaoSocial As System.Windows.Forms.Label
    Friend WithEvents lblCNAE As System.Windows.Forms.Label
    Friend WithEvents lblTelefone As System.Windows.Forms.Label
    Friend WithEvents lblUf As System.Windows.Forms.Label
    Friend WithEvents lblMunicipio As System.Windows.Forms.Label
    Friend WithEvents lblEndereco As System.Windows.Forms.Label
    Friend WithEvents txtOberservacoes As System.Windows.Forms.TextBox
    Friend WithEvents lblCodReceita As System.Windows.Forms.Label
    Friend WithEvents lblIE As System.Windows.Forms.Label
    Friend WithEvents lblCNPJCPF As System.Windows.Forms.Label
    Friend WithEvents lblVl_Rec As System.Windows.Forms.Label
    Friend WithEvents lblReferencia As System.Windows.Forms.Label
    Friend WithEvents lblValorTotal As System.Windows.Forms.Label
    Friend WithEvents txtVL_Juros_mora As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_Multa_Mora As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_AcrescFinanceiro As System.Windows.Forms.TextBox
    Friend WithEvents txtVl_HonorariosAdvocaricios As System.Windows.Forms.TextBox
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbCodReceita As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtgE116 As System.Windows.Forms.DataGridView
    Friend WithEvents lblUFST As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbUF As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents pnlGuia As System.Windows.Forms.Panel
End Class
