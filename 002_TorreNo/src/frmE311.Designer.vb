Partial Class frmE311
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tpE316 = New System.Windows.Forms.TabPage
        Me.tsE316 = New System.Windows.Forms.ToolStrip
        Me.btnE316Novo = New System.Windows.Forms.ToolStripButton
        Me.btnE316Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnE316Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.btnE316Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.gpE316 = New System.Windows.Forms.GroupBox
        Me.cmbE316UF = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblSequencial = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbE316Obrigacao = New System.Windows.Forms.ComboBox
        Me.txtE316CodigoReceita = New System.Windows.Forms.TextBox
        Me.cmbE316iOrigem = New System.Windows.Forms.ComboBox
        Me.txtE316Complemento = New System.Windows.Forms.TextBox
        Me.txtE316Processo = New System.Windows.Forms.TextBox
        Me.dtpE316DtVencimento = New System.Windows.Forms.DateTimePicker
        Me.txtE316NroProcesso = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtE316VlrObrigacao = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.dtgE316 = New System.Windows.Forms.DataGridView
        Me.tpE311 = New System.Windows.Forms.TabPage
        Me.tcE311_Filho = New System.Windows.Forms.TabControl
        Me.tpE313 = New System.Windows.Forms.TabPage
        Me.tsE313 = New System.Windows.Forms.ToolStrip
        Me.btnE313Novo = New System.Windows.Forms.ToolStripButton
        Me.btnE313Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnE313Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btnE313Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRelE313 = New System.Windows.Forms.ToolStripButton
        Me.gpE313 = New System.Windows.Forms.GroupBox
        Me.lblCHV_DOCe = New System.Windows.Forms.Label
        Me.txtCHV_DOCe = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.cmbIND_OPER = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtE313NUM_ITEM = New System.Windows.Forms.TextBox
        Me.cmbE313Modelo = New System.Windows.Forms.ComboBox
        Me.txtE313Sub = New System.Windows.Forms.TextBox
        Me.txtE313Serie = New System.Windows.Forms.TextBox
        Me.txtE313Participante = New System.Windows.Forms.TextBox
        Me.txtE313VlrAjuste = New System.Windows.Forms.TextBox
        Me.txtE313Item = New System.Windows.Forms.TextBox
        Me.dtpE313DtDoc = New System.Windows.Forms.DateTimePicker
        Me.txtE313NroDoc = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.dtgE313 = New System.Windows.Forms.DataGridView
        Me.gpE311 = New System.Windows.Forms.GroupBox
        Me.cmbE311UF = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFundamentacaoLegalParaGIA = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.btnHelpLegenda = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtOrigemTela = New System.Windows.Forms.TextBox
        Me.cmbE311CodigoAjuste = New System.Windows.Forms.ComboBox
        Me.txtE311DescricaoComplementar = New System.Windows.Forms.TextBox
        Me.txtE311VlrAjuste = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtgE311 = New System.Windows.Forms.DataGridView
        Me.tsE311 = New System.Windows.Forms.ToolStrip
        Me.btnE311Novo = New System.Windows.Forms.ToolStripButton
        Me.btnE311Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnE311Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnE311Refresh = New System.Windows.Forms.ToolStripButton
        Me.tcE311_Papis = New System.Windows.Forms.TabControl
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.tsE = New System.Windows.Forms.ToolStrip
        Me.btnE311Sair = New System.Windows.Forms.ToolStripButton
        Me.tpE316.SuspendLayout()
        Me.tsE316.SuspendLayout()
        Me.gpE316.SuspendLayout()
        CType(Me.dtgE316, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpE311.SuspendLayout()
        Me.tcE311_Filho.SuspendLayout()
        Me.tpE313.SuspendLayout()
        Me.tsE313.SuspendLayout()
        Me.gpE313.SuspendLayout()
        CType(Me.dtgE313, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpE311.SuspendLayout()
        CType(Me.dtgE311, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsE311.SuspendLayout()
        Me.tcE311_Papis.SuspendLayout()
        Me.tsE.SuspendLayout()
        Me.SuspendLayout()
        '
        'tpE316
        '
        Me.tpE316.Controls.Add(Me.tsE316)
        Me.tpE316.Controls.Add(Me.gpE316)
        Me.tpE316.Controls.Add(Me.dtgE316)
        Me.tpE316.Location = New System.Drawing.Point(4, 22)
        Me.tpE316.Name = "tpE316"
        Me.tpE316.Size = New System.Drawing.Size(622, 639)
        Me.tpE316.TabIndex = 2
        Me.tpE316.Text = "E316 ( obrigações a recolher )"
        Me.tpE316.UseVisualStyleBackColor = True
        '
        'tsE316
        '
        Me.tsE316.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE316Novo, Me.btnE316Salvar, Me.btnE316Excluir, Me.ToolStripSeparator11, Me.btnE316Refresh, Me.ToolStripSeparator12})
        Me.tsE316.Location = New System.Drawing.Point(0, 0)
        Me.tsE316.Name = "tsE316"
        Me.tsE316.Size = New System.Drawing.Size(622, 25)
        Me.tsE316.TabIndex = 101
        '
        'btnE316Novo
        '
        Me.btnE316Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE316Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnE316Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE316Novo.Name = "btnE316Novo"
        Me.btnE316Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE316Novo.Text = "ToolStripButton1"
        Me.btnE316Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE316Salvar
        '
        Me.btnE316Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE316Salvar.Image = My.Resources.Resources.saveHS
        Me.btnE316Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE316Salvar.Name = "btnE316Salvar"
        Me.btnE316Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE316Salvar.Text = "ToolStripButton2"
        Me.btnE316Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE316Excluir
        '
        Me.btnE316Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE316Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btnE316Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE316Excluir.Name = "btnE316Excluir"
        Me.btnE316Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE316Excluir.Text = "ToolStripButton3"
        Me.btnE316Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'btnE316Refresh
        '
        Me.btnE316Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE316Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnE316Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE316Refresh.Name = "btnE316Refresh"
        Me.btnE316Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE316Refresh.Text = "ToolStripButton1"
        Me.btnE316Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'gpE316
        '
        Me.gpE316.Controls.Add(Me.cmbE316UF)
        Me.gpE316.Controls.Add(Me.Label8)
        Me.gpE316.Controls.Add(Me.lblSequencial)
        Me.gpE316.Controls.Add(Me.Label3)
        Me.gpE316.Controls.Add(Me.cmbE316Obrigacao)
        Me.gpE316.Controls.Add(Me.txtE316CodigoReceita)
        Me.gpE316.Controls.Add(Me.cmbE316iOrigem)
        Me.gpE316.Controls.Add(Me.txtE316Complemento)
        Me.gpE316.Controls.Add(Me.txtE316Processo)
        Me.gpE316.Controls.Add(Me.dtpE316DtVencimento)
        Me.gpE316.Controls.Add(Me.txtE316NroProcesso)
        Me.gpE316.Controls.Add(Me.Label19)
        Me.gpE316.Controls.Add(Me.Label20)
        Me.gpE316.Controls.Add(Me.Label21)
        Me.gpE316.Controls.Add(Me.Label22)
        Me.gpE316.Controls.Add(Me.txtE316VlrObrigacao)
        Me.gpE316.Controls.Add(Me.Label23)
        Me.gpE316.Controls.Add(Me.Label27)
        Me.gpE316.Controls.Add(Me.Label28)
        Me.gpE316.Controls.Add(Me.Label29)
        Me.gpE316.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE316.Location = New System.Drawing.Point(5, 135)
        Me.gpE316.Name = "gpE316"
        Me.gpE316.Size = New System.Drawing.Size(610, 207)
        Me.gpE316.TabIndex = 100
        Me.gpE316.TabStop = False
        Me.gpE316.Text = "Obrigações a recolher"
        '
        'cmbE316UF
        '
        Me.cmbE316UF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE316UF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE316UF.FormattingEnabled = True
        Me.cmbE316UF.Location = New System.Drawing.Point(444, 95)
        Me.cmbE316UF.Name = "cmbE316UF"
        Me.cmbE316UF.Size = New System.Drawing.Size(46, 21)
        Me.cmbE316UF.TabIndex = 111
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(405, 98)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 112
        Me.Label8.Text = "UF:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSequencial
        '
        Me.lblSequencial.AutoSize = True
        Me.lblSequencial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSequencial.Location = New System.Drawing.Point(136, 172)
        Me.lblSequencial.Name = "lblSequencial"
        Me.lblSequencial.Size = New System.Drawing.Size(70, 13)
        Me.lblSequencial.TabIndex = 110
        Me.lblSequencial.Text = "lblSequencial"
        Me.lblSequencial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(40, 172)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "Sequencial Lcto:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbE316Obrigacao
        '
        Me.cmbE316Obrigacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE316Obrigacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE316Obrigacao.FormattingEnabled = True
        Me.cmbE316Obrigacao.Location = New System.Drawing.Point(140, 20)
        Me.cmbE316Obrigacao.Name = "cmbE316Obrigacao"
        Me.cmbE316Obrigacao.Size = New System.Drawing.Size(464, 21)
        Me.cmbE316Obrigacao.TabIndex = 1
        '
        'txtE316CodigoReceita
        '
        Me.txtE316CodigoReceita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE316CodigoReceita.Location = New System.Drawing.Point(140, 70)
        Me.txtE316CodigoReceita.MaxLength = 10
        Me.txtE316CodigoReceita.Name = "txtE316CodigoReceita"
        Me.txtE316CodigoReceita.Size = New System.Drawing.Size(160, 20)
        Me.txtE316CodigoReceita.TabIndex = 4
        '
        'cmbE316iOrigem
        '
        Me.cmbE316iOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE316iOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE316iOrigem.FormattingEnabled = True
        Me.cmbE316iOrigem.Location = New System.Drawing.Point(444, 70)
        Me.cmbE316iOrigem.Name = "cmbE316iOrigem"
        Me.cmbE316iOrigem.Size = New System.Drawing.Size(160, 21)
        Me.cmbE316iOrigem.TabIndex = 5
        '
        'txtE316Complemento
        '
        Me.txtE316Complemento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtE316Complemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE316Complemento.Location = New System.Drawing.Point(140, 145)
        Me.txtE316Complemento.MaxLength = 120
        Me.txtE316Complemento.Name = "txtE316Complemento"
        Me.txtE316Complemento.Size = New System.Drawing.Size(464, 20)
        Me.txtE316Complemento.TabIndex = 8
        '
        'txtE316Processo
        '
        Me.txtE316Processo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtE316Processo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE316Processo.Location = New System.Drawing.Point(140, 120)
        Me.txtE316Processo.MaxLength = 120
        Me.txtE316Processo.Name = "txtE316Processo"
        Me.txtE316Processo.Size = New System.Drawing.Size(464, 20)
        Me.txtE316Processo.TabIndex = 7
        '
        'dtpE316DtVencimento
        '
        Me.dtpE316DtVencimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpE316DtVencimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpE316DtVencimento.Location = New System.Drawing.Point(444, 45)
        Me.dtpE316DtVencimento.Name = "dtpE316DtVencimento"
        Me.dtpE316DtVencimento.Size = New System.Drawing.Size(96, 20)
        Me.dtpE316DtVencimento.TabIndex = 3
        Me.dtpE316DtVencimento.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtE316NroProcesso
        '
        Me.txtE316NroProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE316NroProcesso.Location = New System.Drawing.Point(140, 95)
        Me.txtE316NroProcesso.MaxLength = 60
        Me.txtE316NroProcesso.Name = "txtE316NroProcesso"
        Me.txtE316NroProcesso.Size = New System.Drawing.Size(160, 20)
        Me.txtE316NroProcesso.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(50, 145)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(77, 13)
        Me.Label19.TabIndex = 100
        Me.Label19.Text = "Complemento :"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(5, 120)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(123, 13)
        Me.Label20.TabIndex = 99
        Me.Label20.Text = "Descrição do Processo :"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(336, 70)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(93, 13)
        Me.Label21.TabIndex = 98
        Me.Label21.Text = "Indicador Origem :"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(56, 95)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 13)
        Me.Label22.TabIndex = 97
        Me.Label22.Text = "Nº Processo :"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtE316VlrObrigacao
        '
        Me.txtE316VlrObrigacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE316VlrObrigacao.Location = New System.Drawing.Point(140, 45)
        Me.txtE316VlrObrigacao.MaxLength = 15
        Me.txtE316VlrObrigacao.Name = "txtE316VlrObrigacao"
        Me.txtE316VlrObrigacao.Size = New System.Drawing.Size(160, 20)
        Me.txtE316VlrObrigacao.TabIndex = 2
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(27, 70)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(101, 13)
        Me.Label23.TabIndex = 47
        Me.Label23.Text = "Código da Receita :"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(11, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(117, 13)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "Obrigação a Recolher :"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(24, 45)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 13)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "Valor da Obrigação :"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(334, 45)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(95, 13)
        Me.Label29.TabIndex = 12
        Me.Label29.Text = "Data Vencimento :"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgE316
        '
        Me.dtgE316.AllowUserToAddRows = False
        Me.dtgE316.AllowUserToDeleteRows = False
        Me.dtgE316.AllowUserToOrderColumns = True
        Me.dtgE316.AllowUserToResizeColumns = False
        Me.dtgE316.AllowUserToResizeRows = False
        Me.dtgE316.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE316.Location = New System.Drawing.Point(5, 30)
        Me.dtgE316.Name = "dtgE316"
        Me.dtgE316.Size = New System.Drawing.Size(610, 100)
        Me.dtgE316.TabIndex = 93
        '
        'tpE311
        '
        Me.tpE311.Controls.Add(Me.tcE311_Filho)
        Me.tpE311.Controls.Add(Me.gpE311)
        Me.tpE311.Controls.Add(Me.dtgE311)
        Me.tpE311.Controls.Add(Me.tsE311)
        Me.tpE311.Location = New System.Drawing.Point(4, 22)
        Me.tpE311.Name = "tpE311"
        Me.tpE311.Padding = New System.Windows.Forms.Padding(3)
        Me.tpE311.Size = New System.Drawing.Size(622, 639)
        Me.tpE311.TabIndex = 0
        Me.tpE311.Text = "E311 ( ajuste, benefício e incentivo da apuração do ICMS )"
        Me.tpE311.UseVisualStyleBackColor = True
        '
        'tcE311_Filho
        '
        Me.tcE311_Filho.Controls.Add(Me.tpE313)
        Me.tcE311_Filho.Location = New System.Drawing.Point(5, 272)
        Me.tcE311_Filho.Name = "tcE311_Filho"
        Me.tcE311_Filho.SelectedIndex = 0
        Me.tcE311_Filho.Size = New System.Drawing.Size(610, 358)
        Me.tcE311_Filho.TabIndex = 0
        '
        'tpE313
        '
        Me.tpE313.Controls.Add(Me.tsE313)
        Me.tpE313.Controls.Add(Me.gpE313)
        Me.tpE313.Controls.Add(Me.dtgE313)
        Me.tpE313.Location = New System.Drawing.Point(4, 22)
        Me.tpE313.Name = "tpE313"
        Me.tpE313.Padding = New System.Windows.Forms.Padding(3)
        Me.tpE313.Size = New System.Drawing.Size(602, 332)
        Me.tpE313.TabIndex = 1
        Me.tpE313.Text = "E313 ( identificação dos documentos fiscais )"
        Me.tpE313.UseVisualStyleBackColor = True
        '
        'tsE313
        '
        Me.tsE313.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE313Novo, Me.btnE313Salvar, Me.btnE313Excluir, Me.ToolStripSeparator7, Me.btnE313Refresh, Me.ToolStripSeparator8, Me.btnRelE313})
        Me.tsE313.Location = New System.Drawing.Point(3, 3)
        Me.tsE313.Name = "tsE313"
        Me.tsE313.Size = New System.Drawing.Size(596, 25)
        Me.tsE313.TabIndex = 100
        '
        'btnE313Novo
        '
        Me.btnE313Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE313Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnE313Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE313Novo.Name = "btnE313Novo"
        Me.btnE313Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE313Novo.Text = "ToolStripButton1"
        Me.btnE313Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE313Salvar
        '
        Me.btnE313Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE313Salvar.Image = My.Resources.Resources.saveHS
        Me.btnE313Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE313Salvar.Name = "btnE313Salvar"
        Me.btnE313Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE313Salvar.Text = "ToolStripButton2"
        Me.btnE313Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE313Excluir
        '
        Me.btnE313Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE313Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btnE313Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE313Excluir.Name = "btnE313Excluir"
        Me.btnE313Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE313Excluir.Text = "ToolStripButton3"
        Me.btnE313Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnE313Refresh
        '
        Me.btnE313Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE313Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnE313Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE313Refresh.Name = "btnE313Refresh"
        Me.btnE313Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE313Refresh.Text = "ToolStripButton1"
        Me.btnE313Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'btnRelE313
        '
        Me.btnRelE313.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRelE313.Image = My.Resources.Resources.PrintHS
        Me.btnRelE313.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRelE313.Name = "btnRelE313"
        Me.btnRelE313.Size = New System.Drawing.Size(23, 22)
        Me.btnRelE313.Text = "ToolStripButton1"
        '
        'gpE313
        '
        Me.gpE313.Controls.Add(Me.lblCHV_DOCe)
        Me.gpE313.Controls.Add(Me.txtCHV_DOCe)
        Me.gpE313.Controls.Add(Me.Label32)
        Me.gpE313.Controls.Add(Me.cmbIND_OPER)
        Me.gpE313.Controls.Add(Me.Label1)
        Me.gpE313.Controls.Add(Me.txtE313NUM_ITEM)
        Me.gpE313.Controls.Add(Me.cmbE313Modelo)
        Me.gpE313.Controls.Add(Me.txtE313Sub)
        Me.gpE313.Controls.Add(Me.txtE313Serie)
        Me.gpE313.Controls.Add(Me.txtE313Participante)
        Me.gpE313.Controls.Add(Me.txtE313VlrAjuste)
        Me.gpE313.Controls.Add(Me.txtE313Item)
        Me.gpE313.Controls.Add(Me.dtpE313DtDoc)
        Me.gpE313.Controls.Add(Me.txtE313NroDoc)
        Me.gpE313.Controls.Add(Me.Label18)
        Me.gpE313.Controls.Add(Me.Label17)
        Me.gpE313.Controls.Add(Me.Label16)
        Me.gpE313.Controls.Add(Me.Label15)
        Me.gpE313.Controls.Add(Me.Label11)
        Me.gpE313.Controls.Add(Me.Label12)
        Me.gpE313.Controls.Add(Me.Label13)
        Me.gpE313.Controls.Add(Me.Label14)
        Me.gpE313.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE313.Location = New System.Drawing.Point(5, 135)
        Me.gpE313.Name = "gpE313"
        Me.gpE313.Size = New System.Drawing.Size(590, 194)
        Me.gpE313.TabIndex = 99
        Me.gpE313.TabStop = False
        Me.gpE313.Text = "Identificação dos documentos fiscais"
        '
        'lblCHV_DOCe
        '
        Me.lblCHV_DOCe.AutoSize = True
        Me.lblCHV_DOCe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCHV_DOCe.Location = New System.Drawing.Point(31, 171)
        Me.lblCHV_DOCe.Name = "lblCHV_DOCe"
        Me.lblCHV_DOCe.Size = New System.Drawing.Size(70, 13)
        Me.lblCHV_DOCe.TabIndex = 106
        Me.lblCHV_DOCe.Text = "Chave DOC :"
        Me.lblCHV_DOCe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCHV_DOCe
        '
        Me.txtCHV_DOCe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCHV_DOCe.Location = New System.Drawing.Point(125, 168)
        Me.txtCHV_DOCe.MaxLength = 44
        Me.txtCHV_DOCe.Name = "txtCHV_DOCe"
        Me.txtCHV_DOCe.Size = New System.Drawing.Size(455, 20)
        Me.txtCHV_DOCe.TabIndex = 105
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(440, 72)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(34, 13)
        Me.Label32.TabIndex = 104
        Me.Label32.Text = "Tipo :"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIND_OPER
        '
        Me.cmbIND_OPER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_OPER.FormattingEnabled = True
        Me.cmbIND_OPER.Items.AddRange(New Object() {"Entrada", "Saída"})
        Me.cmbIND_OPER.Location = New System.Drawing.Point(480, 72)
        Me.cmbIND_OPER.Name = "cmbIND_OPER"
        Me.cmbIND_OPER.Size = New System.Drawing.Size(100, 21)
        Me.cmbIND_OPER.TabIndex = 103
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(31, 146)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "Número do Item :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtE313NUM_ITEM
        '
        Me.txtE313NUM_ITEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE313NUM_ITEM.Location = New System.Drawing.Point(125, 143)
        Me.txtE313NUM_ITEM.MaxLength = 2
        Me.txtE313NUM_ITEM.Name = "txtE313NUM_ITEM"
        Me.txtE313NUM_ITEM.Size = New System.Drawing.Size(40, 20)
        Me.txtE313NUM_ITEM.TabIndex = 101
        '
        'cmbE313Modelo
        '
        Me.cmbE313Modelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE313Modelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE313Modelo.FormattingEnabled = True
        Me.cmbE313Modelo.Location = New System.Drawing.Point(125, 45)
        Me.cmbE313Modelo.Name = "cmbE313Modelo"
        Me.cmbE313Modelo.Size = New System.Drawing.Size(455, 21)
        Me.cmbE313Modelo.TabIndex = 2
        '
        'txtE313Sub
        '
        Me.txtE313Sub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE313Sub.Location = New System.Drawing.Point(480, 96)
        Me.txtE313Sub.MaxLength = 3
        Me.txtE313Sub.Name = "txtE313Sub"
        Me.txtE313Sub.Size = New System.Drawing.Size(100, 20)
        Me.txtE313Sub.TabIndex = 4
        '
        'txtE313Serie
        '
        Me.txtE313Serie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE313Serie.Location = New System.Drawing.Point(125, 72)
        Me.txtE313Serie.MaxLength = 4
        Me.txtE313Serie.Name = "txtE313Serie"
        Me.txtE313Serie.Size = New System.Drawing.Size(100, 20)
        Me.txtE313Serie.TabIndex = 3
        '
        'txtE313Participante
        '
        Me.txtE313Participante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE313Participante.Location = New System.Drawing.Point(125, 20)
        Me.txtE313Participante.MaxLength = 60
        Me.txtE313Participante.Name = "txtE313Participante"
        Me.txtE313Participante.Size = New System.Drawing.Size(455, 20)
        Me.txtE313Participante.TabIndex = 1
        '
        'txtE313VlrAjuste
        '
        Me.txtE313VlrAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE313VlrAjuste.Location = New System.Drawing.Point(480, 143)
        Me.txtE313VlrAjuste.MaxLength = 15
        Me.txtE313VlrAjuste.Name = "txtE313VlrAjuste"
        Me.txtE313VlrAjuste.Size = New System.Drawing.Size(100, 20)
        Me.txtE313VlrAjuste.TabIndex = 8
        '
        'txtE313Item
        '
        Me.txtE313Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE313Item.Location = New System.Drawing.Point(125, 119)
        Me.txtE313Item.MaxLength = 60
        Me.txtE313Item.Name = "txtE313Item"
        Me.txtE313Item.Size = New System.Drawing.Size(100, 20)
        Me.txtE313Item.TabIndex = 7
        '
        'dtpE313DtDoc
        '
        Me.dtpE313DtDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpE313DtDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpE313DtDoc.Location = New System.Drawing.Point(480, 119)
        Me.dtpE313DtDoc.Name = "dtpE313DtDoc"
        Me.dtpE313DtDoc.Size = New System.Drawing.Size(100, 20)
        Me.dtpE313DtDoc.TabIndex = 6
        Me.dtpE313DtDoc.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtE313NroDoc
        '
        Me.txtE313NroDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE313NroDoc.Location = New System.Drawing.Point(125, 96)
        Me.txtE313NroDoc.MaxLength = 10
        Me.txtE313NroDoc.Name = "txtE313NroDoc"
        Me.txtE313NroDoc.Size = New System.Drawing.Size(100, 20)
        Me.txtE313NroDoc.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(390, 146)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(84, 13)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = "Valor do Ajuste :"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(35, 122)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 13)
        Me.Label17.TabIndex = 99
        Me.Label17.Text = "Código do Item :"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(415, 125)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 13)
        Me.Label16.TabIndex = 98
        Me.Label16.Text = "Data Doc :"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(71, 99)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 13)
        Me.Label15.TabIndex = 97
        Me.Label15.Text = "Nº Doc :"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(442, 99)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "Sub :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(33, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Participante :"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(54, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Modelo :"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(82, 75)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Série :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgE313
        '
        Me.dtgE313.AllowUserToAddRows = False
        Me.dtgE313.AllowUserToDeleteRows = False
        Me.dtgE313.AllowUserToOrderColumns = True
        Me.dtgE313.AllowUserToResizeColumns = False
        Me.dtgE313.AllowUserToResizeRows = False
        Me.dtgE313.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE313.Location = New System.Drawing.Point(5, 30)
        Me.dtgE313.Name = "dtgE313"
        Me.dtgE313.Size = New System.Drawing.Size(590, 100)
        Me.dtgE313.TabIndex = 96
        '
        'gpE311
        '
        Me.gpE311.Controls.Add(Me.cmbE311UF)
        Me.gpE311.Controls.Add(Me.Label4)
        Me.gpE311.Controls.Add(Me.txtFundamentacaoLegalParaGIA)
        Me.gpE311.Controls.Add(Me.Label33)
        Me.gpE311.Controls.Add(Me.btnHelpLegenda)
        Me.gpE311.Controls.Add(Me.Label31)
        Me.gpE311.Controls.Add(Me.Label2)
        Me.gpE311.Controls.Add(Me.txtOrigemTela)
        Me.gpE311.Controls.Add(Me.cmbE311CodigoAjuste)
        Me.gpE311.Controls.Add(Me.txtE311DescricaoComplementar)
        Me.gpE311.Controls.Add(Me.txtE311VlrAjuste)
        Me.gpE311.Controls.Add(Me.Label5)
        Me.gpE311.Controls.Add(Me.Label6)
        Me.gpE311.Controls.Add(Me.Label7)
        Me.gpE311.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE311.Location = New System.Drawing.Point(5, 136)
        Me.gpE311.Name = "gpE311"
        Me.gpE311.Size = New System.Drawing.Size(610, 140)
        Me.gpE311.TabIndex = 96
        Me.gpE311.TabStop = False
        Me.gpE311.Text = "Ajuste, benefício e incentivo"
        '
        'cmbE311UF
        '
        Me.cmbE311UF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE311UF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE311UF.FormattingEnabled = True
        Me.cmbE311UF.Location = New System.Drawing.Point(553, 20)
        Me.cmbE311UF.Name = "cmbE311UF"
        Me.cmbE311UF.Size = New System.Drawing.Size(46, 21)
        Me.cmbE311UF.TabIndex = 73
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(527, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "UF:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFundamentacaoLegalParaGIA
        '
        Me.txtFundamentacaoLegalParaGIA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFundamentacaoLegalParaGIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFundamentacaoLegalParaGIA.Location = New System.Drawing.Point(4, 86)
        Me.txtFundamentacaoLegalParaGIA.MaxLength = 100
        Me.txtFundamentacaoLegalParaGIA.Name = "txtFundamentacaoLegalParaGIA"
        Me.txtFundamentacaoLegalParaGIA.Size = New System.Drawing.Size(600, 20)
        Me.txtFundamentacaoLegalParaGIA.TabIndex = 17
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(5, 70)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(442, 13)
        Me.Label33.TabIndex = 18
        Me.Label33.Text = "Fundamentação Legal associada ao SubItem ( preenchimento opcional para atender a " & _
            "GIA )"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHelpLegenda
        '
        Me.btnHelpLegenda.Image = My.Resources.Resources.Help
        Me.btnHelpLegenda.Location = New System.Drawing.Point(266, 107)
        Me.btnHelpLegenda.Name = "btnHelpLegenda"
        Me.btnHelpLegenda.Size = New System.Drawing.Size(92, 23)
        Me.btnHelpLegenda.TabIndex = 16
        Me.btnHelpLegenda.Text = "Legenda"
        Me.btnHelpLegenda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnHelpLegenda.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(159, 112)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(113, 13)
        Me.Label31.TabIndex = 15
        Me.Label31.Text = "(informe de 200 a 250)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Código da Descrição:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOrigemTela
        '
        Me.txtOrigemTela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrigemTela.Location = New System.Drawing.Point(118, 109)
        Me.txtOrigemTela.MaxLength = 3
        Me.txtOrigemTela.Name = "txtOrigemTela"
        Me.txtOrigemTela.Size = New System.Drawing.Size(35, 20)
        Me.txtOrigemTela.TabIndex = 13
        '
        'cmbE311CodigoAjuste
        '
        Me.cmbE311CodigoAjuste.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE311CodigoAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE311CodigoAjuste.FormattingEnabled = True
        Me.cmbE311CodigoAjuste.Location = New System.Drawing.Point(125, 20)
        Me.cmbE311CodigoAjuste.Name = "cmbE311CodigoAjuste"
        Me.cmbE311CodigoAjuste.Size = New System.Drawing.Size(394, 21)
        Me.cmbE311CodigoAjuste.TabIndex = 1
        '
        'txtE311DescricaoComplementar
        '
        Me.txtE311DescricaoComplementar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtE311DescricaoComplementar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE311DescricaoComplementar.Location = New System.Drawing.Point(125, 45)
        Me.txtE311DescricaoComplementar.MaxLength = 100
        Me.txtE311DescricaoComplementar.Name = "txtE311DescricaoComplementar"
        Me.txtE311DescricaoComplementar.Size = New System.Drawing.Size(479, 20)
        Me.txtE311DescricaoComplementar.TabIndex = 2
        '
        'txtE311VlrAjuste
        '
        Me.txtE311VlrAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE311VlrAjuste.Location = New System.Drawing.Point(481, 109)
        Me.txtE311VlrAjuste.MaxLength = 15
        Me.txtE311VlrAjuste.Name = "txtE311VlrAjuste"
        Me.txtE311VlrAjuste.Size = New System.Drawing.Size(123, 20)
        Me.txtE311VlrAjuste.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Código de Ajuste :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Desc. Complementar :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(399, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Valor do Ajuste :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgE311
        '
        Me.dtgE311.AllowUserToAddRows = False
        Me.dtgE311.AllowUserToDeleteRows = False
        Me.dtgE311.AllowUserToOrderColumns = True
        Me.dtgE311.AllowUserToResizeColumns = False
        Me.dtgE311.AllowUserToResizeRows = False
        Me.dtgE311.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE311.Location = New System.Drawing.Point(5, 30)
        Me.dtgE311.MultiSelect = False
        Me.dtgE311.Name = "dtgE311"
        Me.dtgE311.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgE311.Size = New System.Drawing.Size(610, 100)
        Me.dtgE311.TabIndex = 95
        '
        'tsE311
        '
        Me.tsE311.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE311Novo, Me.btnE311Salvar, Me.btnE311Excluir, Me.ToolStripSeparator3, Me.btnE311Refresh})
        Me.tsE311.Location = New System.Drawing.Point(3, 3)
        Me.tsE311.Name = "tsE311"
        Me.tsE311.Size = New System.Drawing.Size(616, 25)
        Me.tsE311.TabIndex = 94
        '
        'btnE311Novo
        '
        Me.btnE311Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE311Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnE311Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE311Novo.Name = "btnE311Novo"
        Me.btnE311Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE311Novo.Text = "ToolStripButton1"
        Me.btnE311Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE311Salvar
        '
        Me.btnE311Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE311Salvar.Image = My.Resources.Resources.saveHS
        Me.btnE311Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE311Salvar.Name = "btnE311Salvar"
        Me.btnE311Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE311Salvar.Text = "ToolStripButton2"
        Me.btnE311Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE311Excluir
        '
        Me.btnE311Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE311Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btnE311Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE311Excluir.Name = "btnE311Excluir"
        Me.btnE311Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE311Excluir.Text = "ToolStripButton3"
        Me.btnE311Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnE311Refresh
        '
        Me.btnE311Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE311Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnE311Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE311Refresh.Name = "btnE311Refresh"
        Me.btnE311Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE311Refresh.Text = "ToolStripButton1"
        Me.btnE311Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'tcE311_Papis
        '
        Me.tcE311_Papis.Controls.Add(Me.tpE311)
        Me.tcE311_Papis.Controls.Add(Me.tpE316)
        Me.tcE311_Papis.Location = New System.Drawing.Point(10, 30)
        Me.tcE311_Papis.Name = "tcE311_Papis"
        Me.tcE311_Papis.SelectedIndex = 0
        Me.tcE311_Papis.Size = New System.Drawing.Size(630, 665)
        Me.tcE311_Papis.TabIndex = 46
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(127, 4)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 1
        Me.dtpCompetencia.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripLabel1.Text = "Competência :"
        '
        'tsE
        '
        Me.tsE.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE311Sair, Me.ToolStripSeparator13, Me.ToolStripLabel1})
        Me.tsE.Location = New System.Drawing.Point(0, 0)
        Me.tsE.Name = "tsE"
        Me.tsE.Size = New System.Drawing.Size(647, 25)
        Me.tsE.TabIndex = 2
        '
        'btnE311Sair
        '
        Me.btnE311Sair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE311Sair.Image = My.Resources.Resources.sair
        Me.btnE311Sair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE311Sair.Name = "btnE311Sair"
        Me.btnE311Sair.Size = New System.Drawing.Size(23, 22)
        Me.btnE311Sair.Text = "ToolStripButton4"
        Me.btnE311Sair.ToolTipText = "Sair Fechando a Tela"
        '
        'frmE311
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(647, 707)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.tcE311_Papis)
        Me.Controls.Add(Me.tsE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmE311"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ajuste, Diferencial  de Alíquota - UF Origem/Destino"
        Me.tpE316.ResumeLayout(False)
        Me.tpE316.PerformLayout()
        Me.tsE316.ResumeLayout(False)
        Me.tsE316.PerformLayout()
        Me.gpE316.ResumeLayout(False)
        Me.gpE316.PerformLayout()
        CType(Me.dtgE316, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpE311.ResumeLayout(False)
        Me.tpE311.PerformLayout()
        Me.tcE311_Filho.ResumeLayout(False)
        Me.tpE313.ResumeLayout(False)
        Me.tpE313.PerformLayout()
        Me.tsE313.ResumeLayout(False)
        Me.tsE313.PerformLayout()
        Me.gpE313.ResumeLayout(False)
        Me.gpE313.PerformLayout()
        CType(Me.dtgE313, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpE311.ResumeLayout(False)
        Me.gpE311.PerformLayout()
        CType(Me.dtgE311, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsE311.ResumeLayout(False)
        Me.tsE311.PerformLayout()
        Me.tcE311_Papis.ResumeLayout(False)
        Me.tsE.ResumeLayout(False)
        Me.tsE.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
