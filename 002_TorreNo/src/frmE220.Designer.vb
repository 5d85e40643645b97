Partial Class frmE220
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tpE250 = New System.Windows.Forms.TabPage
        Me.tsE250 = New System.Windows.Forms.ToolStrip
        Me.btnE250Novo = New System.Windows.Forms.ToolStripButton
        Me.btnE250Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnE250Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.btnE250Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.gpE250 = New System.Windows.Forms.GroupBox
        Me.cmbCodigoRecEFDICMS = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblSequencial = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbE250UF = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbE250Obrigacao = New System.Windows.Forms.ComboBox
        Me.txtE250CodigoReceita = New System.Windows.Forms.TextBox
        Me.cmbE250iOrigem = New System.Windows.Forms.ComboBox
        Me.txtE250Complemento = New System.Windows.Forms.TextBox
        Me.txtE250Processo = New System.Windows.Forms.TextBox
        Me.dtpE250DtVencimento = New System.Windows.Forms.DateTimePicker
        Me.txtE250NroProcesso = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtE250VlrObrigacao = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.dtgE250 = New System.Windows.Forms.DataGridView
        Me.tpE220 = New System.Windows.Forms.TabPage
        Me.tcE220_Filho = New System.Windows.Forms.TabControl
        Me.tpE230 = New System.Windows.Forms.TabPage
        Me.tsE230 = New System.Windows.Forms.ToolStrip
        Me.btnE230Novo = New System.Windows.Forms.ToolStripButton
        Me.btnE230Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnE230Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnE230Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.gpE230 = New System.Windows.Forms.GroupBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cmbE230iOrigem = New System.Windows.Forms.ComboBox
        Me.txtE230Complemento = New System.Windows.Forms.TextBox
        Me.txtE230Processo = New System.Windows.Forms.TextBox
        Me.txtE230NroDA = New System.Windows.Forms.TextBox
        Me.txtE230NroProcesso = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.dtgE230 = New System.Windows.Forms.DataGridView
        Me.tpE240 = New System.Windows.Forms.TabPage
        Me.tsE240 = New System.Windows.Forms.ToolStrip
        Me.btnE240Novo = New System.Windows.Forms.ToolStripButton
        Me.btnE240Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnE240Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btnE240Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.gpE240 = New System.Windows.Forms.GroupBox
        Me.lblCHV_DOCe = New System.Windows.Forms.Label
        Me.txtE240CHV_DOC = New System.Windows.Forms.TextBox
        Me.lnkCadParticipante = New System.Windows.Forms.LinkLabel
        Me.cmbE240Modelo = New System.Windows.Forms.ComboBox
        Me.txtE240Sub = New System.Windows.Forms.TextBox
        Me.txtE240Serie = New System.Windows.Forms.TextBox
        Me.txtE240Participante = New System.Windows.Forms.TextBox
        Me.txtE240VlrAjuste = New System.Windows.Forms.TextBox
        Me.txtE240Item = New System.Windows.Forms.TextBox
        Me.dtpE240DtDoc = New System.Windows.Forms.DateTimePicker
        Me.txtE240NroDoc = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.dtgE240 = New System.Windows.Forms.DataGridView
        Me.gpE220 = New System.Windows.Forms.GroupBox
        Me.cmbE220UF = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbE220CodigoAjuste = New System.Windows.Forms.ComboBox
        Me.txtE220DescricaoComplementar = New System.Windows.Forms.TextBox
        Me.txtE220VlrAjuste = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtgE220 = New System.Windows.Forms.DataGridView
        Me.tsE220 = New System.Windows.Forms.ToolStrip
        Me.btnE220Novo = New System.Windows.Forms.ToolStripButton
        Me.btnE220Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnE220Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnE220Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tcE220_Papis = New System.Windows.Forms.TabControl
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.tsE = New System.Windows.Forms.ToolStrip
        Me.btnE220Sair = New System.Windows.Forms.ToolStripButton
        Me.tpE250.SuspendLayout()
        Me.tsE250.SuspendLayout()
        Me.gpE250.SuspendLayout()
        CType(Me.dtgE250, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpE220.SuspendLayout()
        Me.tcE220_Filho.SuspendLayout()
        Me.tpE230.SuspendLayout()
        Me.tsE230.SuspendLayout()
        Me.gpE230.SuspendLayout()
        CType(Me.dtgE230, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpE240.SuspendLayout()
        Me.tsE240.SuspendLayout()
        Me.gpE240.SuspendLayout()
        CType(Me.dtgE240, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpE220.SuspendLayout()
        CType(Me.dtgE220, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsE220.SuspendLayout()
        Me.tcE220_Papis.SuspendLayout()
        Me.tsE.SuspendLayout()
        Me.SuspendLayout()
        '
        'tpE250
        '
        Me.tpE250.Controls.Add(Me.tsE250)
        Me.tpE250.Controls.Add(Me.gpE250)
        Me.tpE250.Controls.Add(Me.dtgE250)
        Me.tpE250.Location = New System.Drawing.Point(4, 22)
        Me.tpE250.Name = "tpE250"
        Me.tpE250.Size = New System.Drawing.Size(622, 609)
        Me.tpE250.TabIndex = 2
        Me.tpE250.Text = "E250 ( obrigações a recolher )"
        Me.tpE250.UseVisualStyleBackColor = True
        '
        'tsE250
        '
        Me.tsE250.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE250Novo, Me.btnE250Salvar, Me.btnE250Excluir, Me.ToolStripSeparator11, Me.btnE250Refresh, Me.ToolStripSeparator12})
        Me.tsE250.Location = New System.Drawing.Point(0, 0)
        Me.tsE250.Name = "tsE250"
        Me.tsE250.Size = New System.Drawing.Size(622, 25)
        Me.tsE250.TabIndex = 101
        '
        'btnE250Novo
        '
        Me.btnE250Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE250Novo.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnE250Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE250Novo.Name = "btnE250Novo"
        Me.btnE250Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE250Novo.Text = "ToolStripButton1"
        Me.btnE250Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE250Salvar
        '
        Me.btnE250Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE250Salvar.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnE250Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE250Salvar.Name = "btnE250Salvar"
        Me.btnE250Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE250Salvar.Text = "ToolStripButton2"
        Me.btnE250Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE250Excluir
        '
        Me.btnE250Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE250Excluir.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnE250Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE250Excluir.Name = "btnE250Excluir"
        Me.btnE250Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE250Excluir.Text = "ToolStripButton3"
        Me.btnE250Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'btnE250Refresh
        '
        Me.btnE250Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE250Refresh.Image = Global.TorreNo.My.Resources.Resources.RefreshDocViewHS
        Me.btnE250Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE250Refresh.Name = "btnE250Refresh"
        Me.btnE250Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE250Refresh.Text = "ToolStripButton1"
        Me.btnE250Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'gpE250
        '
        Me.gpE250.Controls.Add(Me.cmbCodigoRecEFDICMS)
        Me.gpE250.Controls.Add(Me.Label24)
        Me.gpE250.Controls.Add(Me.lblSequencial)
        Me.gpE250.Controls.Add(Me.Label3)
        Me.gpE250.Controls.Add(Me.cmbE250UF)
        Me.gpE250.Controls.Add(Me.Label2)
        Me.gpE250.Controls.Add(Me.cmbE250Obrigacao)
        Me.gpE250.Controls.Add(Me.txtE250CodigoReceita)
        Me.gpE250.Controls.Add(Me.cmbE250iOrigem)
        Me.gpE250.Controls.Add(Me.txtE250Complemento)
        Me.gpE250.Controls.Add(Me.txtE250Processo)
        Me.gpE250.Controls.Add(Me.dtpE250DtVencimento)
        Me.gpE250.Controls.Add(Me.txtE250NroProcesso)
        Me.gpE250.Controls.Add(Me.Label19)
        Me.gpE250.Controls.Add(Me.Label20)
        Me.gpE250.Controls.Add(Me.Label21)
        Me.gpE250.Controls.Add(Me.Label22)
        Me.gpE250.Controls.Add(Me.txtE250VlrObrigacao)
        Me.gpE250.Controls.Add(Me.Label23)
        Me.gpE250.Controls.Add(Me.Label27)
        Me.gpE250.Controls.Add(Me.Label28)
        Me.gpE250.Controls.Add(Me.Label29)
        Me.gpE250.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE250.Location = New System.Drawing.Point(5, 135)
        Me.gpE250.Name = "gpE250"
        Me.gpE250.Size = New System.Drawing.Size(610, 254)
        Me.gpE250.TabIndex = 100
        Me.gpE250.TabStop = False
        Me.gpE250.Text = "Obrigações a recolher"
        '
        'cmbCodigoRecEFDICMS
        '
        Me.cmbCodigoRecEFDICMS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodigoRecEFDICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodigoRecEFDICMS.FormattingEnabled = True
        Me.cmbCodigoRecEFDICMS.Location = New System.Drawing.Point(153, 123)
        Me.cmbCodigoRecEFDICMS.Name = "cmbCodigoRecEFDICMS"
        Me.cmbCodigoRecEFDICMS.Size = New System.Drawing.Size(451, 21)
        Me.cmbCodigoRecEFDICMS.TabIndex = 110
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(22, 126)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(125, 13)
        Me.Label24.TabIndex = 109
        Me.Label24.Text = "Cod. Receita EFD-ICMS:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSequencial
        '
        Me.lblSequencial.AutoSize = True
        Me.lblSequencial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSequencial.Location = New System.Drawing.Point(150, 223)
        Me.lblSequencial.Name = "lblSequencial"
        Me.lblSequencial.Size = New System.Drawing.Size(70, 13)
        Me.lblSequencial.TabIndex = 108
        Me.lblSequencial.Text = "lblSequencial"
        Me.lblSequencial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(54, 223)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 107
        Me.Label3.Text = "Sequencial Lcto:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbE250UF
        '
        Me.cmbE250UF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE250UF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE250UF.FormattingEnabled = True
        Me.cmbE250UF.Location = New System.Drawing.Point(444, 45)
        Me.cmbE250UF.Name = "cmbE250UF"
        Me.cmbE250UF.Size = New System.Drawing.Size(46, 21)
        Me.cmbE250UF.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(405, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "UF:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbE250Obrigacao
        '
        Me.cmbE250Obrigacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE250Obrigacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE250Obrigacao.FormattingEnabled = True
        Me.cmbE250Obrigacao.Location = New System.Drawing.Point(153, 18)
        Me.cmbE250Obrigacao.Name = "cmbE250Obrigacao"
        Me.cmbE250Obrigacao.Size = New System.Drawing.Size(451, 21)
        Me.cmbE250Obrigacao.TabIndex = 1
        '
        'txtE250CodigoReceita
        '
        Me.txtE250CodigoReceita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE250CodigoReceita.Location = New System.Drawing.Point(153, 70)
        Me.txtE250CodigoReceita.MaxLength = 10
        Me.txtE250CodigoReceita.Name = "txtE250CodigoReceita"
        Me.txtE250CodigoReceita.Size = New System.Drawing.Size(160, 20)
        Me.txtE250CodigoReceita.TabIndex = 4
        '
        'cmbE250iOrigem
        '
        Me.cmbE250iOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE250iOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE250iOrigem.FormattingEnabled = True
        Me.cmbE250iOrigem.Location = New System.Drawing.Point(153, 96)
        Me.cmbE250iOrigem.Name = "cmbE250iOrigem"
        Me.cmbE250iOrigem.Size = New System.Drawing.Size(160, 21)
        Me.cmbE250iOrigem.TabIndex = 7
        '
        'txtE250Complemento
        '
        Me.txtE250Complemento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtE250Complemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE250Complemento.Location = New System.Drawing.Point(153, 200)
        Me.txtE250Complemento.MaxLength = 120
        Me.txtE250Complemento.Name = "txtE250Complemento"
        Me.txtE250Complemento.Size = New System.Drawing.Size(464, 20)
        Me.txtE250Complemento.TabIndex = 9
        '
        'txtE250Processo
        '
        Me.txtE250Processo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtE250Processo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE250Processo.Location = New System.Drawing.Point(153, 175)
        Me.txtE250Processo.MaxLength = 120
        Me.txtE250Processo.Name = "txtE250Processo"
        Me.txtE250Processo.Size = New System.Drawing.Size(464, 20)
        Me.txtE250Processo.TabIndex = 8
        '
        'dtpE250DtVencimento
        '
        Me.dtpE250DtVencimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpE250DtVencimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpE250DtVencimento.Location = New System.Drawing.Point(444, 70)
        Me.dtpE250DtVencimento.Name = "dtpE250DtVencimento"
        Me.dtpE250DtVencimento.Size = New System.Drawing.Size(96, 20)
        Me.dtpE250DtVencimento.TabIndex = 5
        Me.dtpE250DtVencimento.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtE250NroProcesso
        '
        Me.txtE250NroProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE250NroProcesso.Location = New System.Drawing.Point(153, 150)
        Me.txtE250NroProcesso.MaxLength = 60
        Me.txtE250NroProcesso.Name = "txtE250NroProcesso"
        Me.txtE250NroProcesso.Size = New System.Drawing.Size(160, 20)
        Me.txtE250NroProcesso.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(70, 203)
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
        Me.Label20.Location = New System.Drawing.Point(24, 178)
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
        Me.Label21.Location = New System.Drawing.Point(54, 99)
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
        Me.Label22.Location = New System.Drawing.Point(75, 153)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 13)
        Me.Label22.TabIndex = 97
        Me.Label22.Text = "Nº Processo :"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtE250VlrObrigacao
        '
        Me.txtE250VlrObrigacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE250VlrObrigacao.Location = New System.Drawing.Point(153, 45)
        Me.txtE250VlrObrigacao.MaxLength = 15
        Me.txtE250VlrObrigacao.Name = "txtE250VlrObrigacao"
        Me.txtE250VlrObrigacao.Size = New System.Drawing.Size(160, 20)
        Me.txtE250VlrObrigacao.TabIndex = 2
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(5, 76)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(142, 13)
        Me.Label23.TabIndex = 47
        Me.Label23.Text = "Cod. da Receita a Recolher:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(30, 21)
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
        Me.Label28.Location = New System.Drawing.Point(43, 48)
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
        Me.Label29.Location = New System.Drawing.Point(334, 67)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(95, 13)
        Me.Label29.TabIndex = 12
        Me.Label29.Text = "Data Vencimento :"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgE250
        '
        Me.dtgE250.AllowUserToAddRows = False
        Me.dtgE250.AllowUserToDeleteRows = False
        Me.dtgE250.AllowUserToOrderColumns = True
        Me.dtgE250.AllowUserToResizeColumns = False
        Me.dtgE250.AllowUserToResizeRows = False
        Me.dtgE250.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE250.Location = New System.Drawing.Point(5, 30)
        Me.dtgE250.Name = "dtgE250"
        Me.dtgE250.Size = New System.Drawing.Size(610, 100)
        Me.dtgE250.TabIndex = 93
        '
        'tpE220
        '
        Me.tpE220.Controls.Add(Me.tcE220_Filho)
        Me.tpE220.Controls.Add(Me.gpE220)
        Me.tpE220.Controls.Add(Me.dtgE220)
        Me.tpE220.Controls.Add(Me.tsE220)
        Me.tpE220.Location = New System.Drawing.Point(4, 22)
        Me.tpE220.Name = "tpE220"
        Me.tpE220.Padding = New System.Windows.Forms.Padding(3)
        Me.tpE220.Size = New System.Drawing.Size(622, 609)
        Me.tpE220.TabIndex = 0
        Me.tpE220.Text = "E220 ( ajuste, benefício e incentivo da apuração do ICMS )"
        Me.tpE220.UseVisualStyleBackColor = True
        '
        'tcE220_Filho
        '
        Me.tcE220_Filho.Controls.Add(Me.tpE230)
        Me.tcE220_Filho.Controls.Add(Me.tpE240)
        Me.tcE220_Filho.Location = New System.Drawing.Point(3, 256)
        Me.tcE220_Filho.Name = "tcE220_Filho"
        Me.tcE220_Filho.SelectedIndex = 0
        Me.tcE220_Filho.Size = New System.Drawing.Size(610, 349)
        Me.tcE220_Filho.TabIndex = 0
        '
        'tpE230
        '
        Me.tpE230.Controls.Add(Me.tsE230)
        Me.tpE230.Controls.Add(Me.gpE230)
        Me.tpE230.Controls.Add(Me.dtgE230)
        Me.tpE230.Location = New System.Drawing.Point(4, 22)
        Me.tpE230.Name = "tpE230"
        Me.tpE230.Padding = New System.Windows.Forms.Padding(3)
        Me.tpE230.Size = New System.Drawing.Size(602, 323)
        Me.tpE230.TabIndex = 0
        Me.tpE230.Text = "E230 ( informações adicionais )"
        Me.tpE230.UseVisualStyleBackColor = True
        '
        'tsE230
        '
        Me.tsE230.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE230Novo, Me.btnE230Salvar, Me.btnE230Excluir, Me.ToolStripSeparator5, Me.btnE230Refresh, Me.ToolStripSeparator6})
        Me.tsE230.Location = New System.Drawing.Point(3, 3)
        Me.tsE230.Name = "tsE230"
        Me.tsE230.Size = New System.Drawing.Size(596, 25)
        Me.tsE230.TabIndex = 99
        '
        'btnE230Novo
        '
        Me.btnE230Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE230Novo.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnE230Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE230Novo.Name = "btnE230Novo"
        Me.btnE230Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE230Novo.Text = "ToolStripButton1"
        Me.btnE230Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE230Salvar
        '
        Me.btnE230Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE230Salvar.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnE230Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE230Salvar.Name = "btnE230Salvar"
        Me.btnE230Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE230Salvar.Text = "ToolStripButton2"
        Me.btnE230Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE230Excluir
        '
        Me.btnE230Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE230Excluir.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnE230Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE230Excluir.Name = "btnE230Excluir"
        Me.btnE230Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE230Excluir.Text = "ToolStripButton3"
        Me.btnE230Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnE230Refresh
        '
        Me.btnE230Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE230Refresh.Image = Global.TorreNo.My.Resources.Resources.RefreshDocViewHS
        Me.btnE230Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE230Refresh.Name = "btnE230Refresh"
        Me.btnE230Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE230Refresh.Text = "ToolStripButton1"
        Me.btnE230Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'gpE230
        '
        Me.gpE230.Controls.Add(Me.Label30)
        Me.gpE230.Controls.Add(Me.cmbE230iOrigem)
        Me.gpE230.Controls.Add(Me.txtE230Complemento)
        Me.gpE230.Controls.Add(Me.txtE230Processo)
        Me.gpE230.Controls.Add(Me.txtE230NroDA)
        Me.gpE230.Controls.Add(Me.txtE230NroProcesso)
        Me.gpE230.Controls.Add(Me.Label4)
        Me.gpE230.Controls.Add(Me.Label8)
        Me.gpE230.Controls.Add(Me.Label9)
        Me.gpE230.Controls.Add(Me.Label10)
        Me.gpE230.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE230.Location = New System.Drawing.Point(5, 135)
        Me.gpE230.Name = "gpE230"
        Me.gpE230.Size = New System.Drawing.Size(590, 130)
        Me.gpE230.TabIndex = 98
        Me.gpE230.TabStop = False
        Me.gpE230.Text = "Informações adicionais"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(421, 29)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(93, 13)
        Me.Label30.TabIndex = 99
        Me.Label30.Text = "Indicador Origem :"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbE230iOrigem
        '
        Me.cmbE230iOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE230iOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE230iOrigem.FormattingEnabled = True
        Me.cmbE230iOrigem.Location = New System.Drawing.Point(424, 45)
        Me.cmbE230iOrigem.Name = "cmbE230iOrigem"
        Me.cmbE230iOrigem.Size = New System.Drawing.Size(160, 21)
        Me.cmbE230iOrigem.TabIndex = 3
        '
        'txtE230Complemento
        '
        Me.txtE230Complemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE230Complemento.Location = New System.Drawing.Point(114, 95)
        Me.txtE230Complemento.MaxLength = 120
        Me.txtE230Complemento.Name = "txtE230Complemento"
        Me.txtE230Complemento.Size = New System.Drawing.Size(470, 20)
        Me.txtE230Complemento.TabIndex = 5
        '
        'txtE230Processo
        '
        Me.txtE230Processo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE230Processo.Location = New System.Drawing.Point(114, 70)
        Me.txtE230Processo.MaxLength = 120
        Me.txtE230Processo.Name = "txtE230Processo"
        Me.txtE230Processo.Size = New System.Drawing.Size(470, 20)
        Me.txtE230Processo.TabIndex = 4
        '
        'txtE230NroDA
        '
        Me.txtE230NroDA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE230NroDA.Location = New System.Drawing.Point(114, 20)
        Me.txtE230NroDA.MaxLength = 20
        Me.txtE230NroDA.Name = "txtE230NroDA"
        Me.txtE230NroDA.Size = New System.Drawing.Size(243, 20)
        Me.txtE230NroDA.TabIndex = 1
        '
        'txtE230NroProcesso
        '
        Me.txtE230NroProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE230NroProcesso.Location = New System.Drawing.Point(114, 45)
        Me.txtE230NroProcesso.MaxLength = 60
        Me.txtE230NroProcesso.Name = "txtE230NroProcesso"
        Me.txtE230NroProcesso.Size = New System.Drawing.Size(243, 20)
        Me.txtE230NroProcesso.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 13)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Desc. Complementar :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(64, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "No. DA :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(35, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "No. Processo :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Desc. Processo :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgE230
        '
        Me.dtgE230.AllowUserToAddRows = False
        Me.dtgE230.AllowUserToDeleteRows = False
        Me.dtgE230.AllowUserToOrderColumns = True
        Me.dtgE230.AllowUserToResizeColumns = False
        Me.dtgE230.AllowUserToResizeRows = False
        Me.dtgE230.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE230.Location = New System.Drawing.Point(5, 30)
        Me.dtgE230.Name = "dtgE230"
        Me.dtgE230.Size = New System.Drawing.Size(590, 100)
        Me.dtgE230.TabIndex = 96
        '
        'tpE240
        '
        Me.tpE240.Controls.Add(Me.tsE240)
        Me.tpE240.Controls.Add(Me.gpE240)
        Me.tpE240.Controls.Add(Me.dtgE240)
        Me.tpE240.Location = New System.Drawing.Point(4, 22)
        Me.tpE240.Name = "tpE240"
        Me.tpE240.Padding = New System.Windows.Forms.Padding(3)
        Me.tpE240.Size = New System.Drawing.Size(602, 323)
        Me.tpE240.TabIndex = 1
        Me.tpE240.Text = "E240 ( identificação dos documentos fiscais )"
        Me.tpE240.UseVisualStyleBackColor = True
        '
        'tsE240
        '
        Me.tsE240.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE240Novo, Me.btnE240Salvar, Me.btnE240Excluir, Me.ToolStripSeparator7, Me.btnE240Refresh, Me.ToolStripSeparator8})
        Me.tsE240.Location = New System.Drawing.Point(3, 3)
        Me.tsE240.Name = "tsE240"
        Me.tsE240.Size = New System.Drawing.Size(596, 25)
        Me.tsE240.TabIndex = 100
        '
        'btnE240Novo
        '
        Me.btnE240Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE240Novo.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnE240Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE240Novo.Name = "btnE240Novo"
        Me.btnE240Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE240Novo.Text = "ToolStripButton1"
        Me.btnE240Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE240Salvar
        '
        Me.btnE240Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE240Salvar.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnE240Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE240Salvar.Name = "btnE240Salvar"
        Me.btnE240Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE240Salvar.Text = "ToolStripButton2"
        Me.btnE240Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE240Excluir
        '
        Me.btnE240Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE240Excluir.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnE240Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE240Excluir.Name = "btnE240Excluir"
        Me.btnE240Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE240Excluir.Text = "ToolStripButton3"
        Me.btnE240Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnE240Refresh
        '
        Me.btnE240Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE240Refresh.Image = Global.TorreNo.My.Resources.Resources.RefreshDocViewHS
        Me.btnE240Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE240Refresh.Name = "btnE240Refresh"
        Me.btnE240Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE240Refresh.Text = "ToolStripButton1"
        Me.btnE240Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'gpE240
        '
        Me.gpE240.Controls.Add(Me.lblCHV_DOCe)
        Me.gpE240.Controls.Add(Me.txtE240CHV_DOC)
        Me.gpE240.Controls.Add(Me.lnkCadParticipante)
        Me.gpE240.Controls.Add(Me.cmbE240Modelo)
        Me.gpE240.Controls.Add(Me.txtE240Sub)
        Me.gpE240.Controls.Add(Me.txtE240Serie)
        Me.gpE240.Controls.Add(Me.txtE240Participante)
        Me.gpE240.Controls.Add(Me.txtE240VlrAjuste)
        Me.gpE240.Controls.Add(Me.txtE240Item)
        Me.gpE240.Controls.Add(Me.dtpE240DtDoc)
        Me.gpE240.Controls.Add(Me.txtE240NroDoc)
        Me.gpE240.Controls.Add(Me.Label18)
        Me.gpE240.Controls.Add(Me.Label17)
        Me.gpE240.Controls.Add(Me.Label16)
        Me.gpE240.Controls.Add(Me.Label15)
        Me.gpE240.Controls.Add(Me.Label11)
        Me.gpE240.Controls.Add(Me.Label12)
        Me.gpE240.Controls.Add(Me.Label13)
        Me.gpE240.Controls.Add(Me.Label14)
        Me.gpE240.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE240.Location = New System.Drawing.Point(5, 135)
        Me.gpE240.Name = "gpE240"
        Me.gpE240.Size = New System.Drawing.Size(590, 178)
        Me.gpE240.TabIndex = 99
        Me.gpE240.TabStop = False
        Me.gpE240.Text = "Identificação dos documentos fiscais"
        '
        'lblCHV_DOCe
        '
        Me.lblCHV_DOCe.AutoSize = True
        Me.lblCHV_DOCe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCHV_DOCe.Location = New System.Drawing.Point(31, 149)
        Me.lblCHV_DOCe.Name = "lblCHV_DOCe"
        Me.lblCHV_DOCe.Size = New System.Drawing.Size(70, 13)
        Me.lblCHV_DOCe.TabIndex = 167
        Me.lblCHV_DOCe.Text = "Chave DOC :"
        Me.lblCHV_DOCe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtE240CHV_DOC
        '
        Me.txtE240CHV_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE240CHV_DOC.Location = New System.Drawing.Point(125, 146)
        Me.txtE240CHV_DOC.MaxLength = 44
        Me.txtE240CHV_DOC.Name = "txtE240CHV_DOC"
        Me.txtE240CHV_DOC.Size = New System.Drawing.Size(455, 20)
        Me.txtE240CHV_DOC.TabIndex = 166
        '
        'lnkCadParticipante
        '
        Me.lnkCadParticipante.AutoSize = True
        Me.lnkCadParticipante.BackColor = System.Drawing.Color.Transparent
        Me.lnkCadParticipante.Location = New System.Drawing.Point(281, 23)
        Me.lnkCadParticipante.Name = "lnkCadParticipante"
        Me.lnkCadParticipante.Size = New System.Drawing.Size(47, 13)
        Me.lnkCadParticipante.TabIndex = 165
        Me.lnkCadParticipante.TabStop = True
        Me.lnkCadParticipante.Text = "(Pesq.)"
        Me.lnkCadParticipante.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbE240Modelo
        '
        Me.cmbE240Modelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE240Modelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE240Modelo.FormattingEnabled = True
        Me.cmbE240Modelo.Location = New System.Drawing.Point(125, 45)
        Me.cmbE240Modelo.Name = "cmbE240Modelo"
        Me.cmbE240Modelo.Size = New System.Drawing.Size(455, 21)
        Me.cmbE240Modelo.TabIndex = 2
        '
        'txtE240Sub
        '
        Me.txtE240Sub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE240Sub.Location = New System.Drawing.Point(480, 70)
        Me.txtE240Sub.MaxLength = 3
        Me.txtE240Sub.Name = "txtE240Sub"
        Me.txtE240Sub.Size = New System.Drawing.Size(100, 20)
        Me.txtE240Sub.TabIndex = 4
        '
        'txtE240Serie
        '
        Me.txtE240Serie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE240Serie.Location = New System.Drawing.Point(125, 70)
        Me.txtE240Serie.MaxLength = 4
        Me.txtE240Serie.Name = "txtE240Serie"
        Me.txtE240Serie.Size = New System.Drawing.Size(100, 20)
        Me.txtE240Serie.TabIndex = 3
        '
        'txtE240Participante
        '
        Me.txtE240Participante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE240Participante.Location = New System.Drawing.Point(125, 20)
        Me.txtE240Participante.MaxLength = 60
        Me.txtE240Participante.Name = "txtE240Participante"
        Me.txtE240Participante.Size = New System.Drawing.Size(150, 20)
        Me.txtE240Participante.TabIndex = 1
        '
        'txtE240VlrAjuste
        '
        Me.txtE240VlrAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE240VlrAjuste.Location = New System.Drawing.Point(480, 120)
        Me.txtE240VlrAjuste.MaxLength = 15
        Me.txtE240VlrAjuste.Name = "txtE240VlrAjuste"
        Me.txtE240VlrAjuste.Size = New System.Drawing.Size(100, 20)
        Me.txtE240VlrAjuste.TabIndex = 8
        '
        'txtE240Item
        '
        Me.txtE240Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE240Item.Location = New System.Drawing.Point(125, 120)
        Me.txtE240Item.MaxLength = 60
        Me.txtE240Item.Name = "txtE240Item"
        Me.txtE240Item.Size = New System.Drawing.Size(100, 20)
        Me.txtE240Item.TabIndex = 7
        '
        'dtpE240DtDoc
        '
        Me.dtpE240DtDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpE240DtDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpE240DtDoc.Location = New System.Drawing.Point(480, 95)
        Me.dtpE240DtDoc.Name = "dtpE240DtDoc"
        Me.dtpE240DtDoc.Size = New System.Drawing.Size(100, 20)
        Me.dtpE240DtDoc.TabIndex = 6
        Me.dtpE240DtDoc.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtE240NroDoc
        '
        Me.txtE240NroDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE240NroDoc.Location = New System.Drawing.Point(125, 95)
        Me.txtE240NroDoc.MaxLength = 10
        Me.txtE240NroDoc.Name = "txtE240NroDoc"
        Me.txtE240NroDoc.Size = New System.Drawing.Size(100, 20)
        Me.txtE240NroDoc.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(384, 120)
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
        Me.Label17.Location = New System.Drawing.Point(69, 120)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 13)
        Me.Label17.TabIndex = 99
        Me.Label17.Text = "Item :"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(409, 95)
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
        Me.Label15.Location = New System.Drawing.Point(54, 95)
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
        Me.Label11.Location = New System.Drawing.Point(436, 70)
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
        Me.Label14.Location = New System.Drawing.Point(65, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Série :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgE240
        '
        Me.dtgE240.AllowUserToAddRows = False
        Me.dtgE240.AllowUserToDeleteRows = False
        Me.dtgE240.AllowUserToOrderColumns = True
        Me.dtgE240.AllowUserToResizeColumns = False
        Me.dtgE240.AllowUserToResizeRows = False
        Me.dtgE240.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE240.Location = New System.Drawing.Point(5, 30)
        Me.dtgE240.Name = "dtgE240"
        Me.dtgE240.Size = New System.Drawing.Size(590, 100)
        Me.dtgE240.TabIndex = 96
        '
        'gpE220
        '
        Me.gpE220.Controls.Add(Me.cmbE220UF)
        Me.gpE220.Controls.Add(Me.Label1)
        Me.gpE220.Controls.Add(Me.cmbE220CodigoAjuste)
        Me.gpE220.Controls.Add(Me.txtE220DescricaoComplementar)
        Me.gpE220.Controls.Add(Me.txtE220VlrAjuste)
        Me.gpE220.Controls.Add(Me.Label5)
        Me.gpE220.Controls.Add(Me.Label6)
        Me.gpE220.Controls.Add(Me.Label7)
        Me.gpE220.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE220.Location = New System.Drawing.Point(5, 135)
        Me.gpE220.Name = "gpE220"
        Me.gpE220.Size = New System.Drawing.Size(610, 115)
        Me.gpE220.TabIndex = 96
        Me.gpE220.TabStop = False
        Me.gpE220.Text = "Ajuste, benefício e incentivo"
        '
        'cmbE220UF
        '
        Me.cmbE220UF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE220UF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE220UF.FormattingEnabled = True
        Me.cmbE220UF.Location = New System.Drawing.Point(555, 88)
        Me.cmbE220UF.Name = "cmbE220UF"
        Me.cmbE220UF.Size = New System.Drawing.Size(46, 21)
        Me.cmbE220UF.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(525, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "UF:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbE220CodigoAjuste
        '
        Me.cmbE220CodigoAjuste.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE220CodigoAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE220CodigoAjuste.FormattingEnabled = True
        Me.cmbE220CodigoAjuste.Location = New System.Drawing.Point(13, 32)
        Me.cmbE220CodigoAjuste.Name = "cmbE220CodigoAjuste"
        Me.cmbE220CodigoAjuste.Size = New System.Drawing.Size(588, 21)
        Me.cmbE220CodigoAjuste.TabIndex = 1
        '
        'txtE220DescricaoComplementar
        '
        Me.txtE220DescricaoComplementar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtE220DescricaoComplementar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE220DescricaoComplementar.Location = New System.Drawing.Point(122, 63)
        Me.txtE220DescricaoComplementar.MaxLength = 120
        Me.txtE220DescricaoComplementar.Name = "txtE220DescricaoComplementar"
        Me.txtE220DescricaoComplementar.Size = New System.Drawing.Size(479, 20)
        Me.txtE220DescricaoComplementar.TabIndex = 2
        '
        'txtE220VlrAjuste
        '
        Me.txtE220VlrAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE220VlrAjuste.Location = New System.Drawing.Point(123, 89)
        Me.txtE220VlrAjuste.MaxLength = 15
        Me.txtE220VlrAjuste.Name = "txtE220VlrAjuste"
        Me.txtE220VlrAjuste.Size = New System.Drawing.Size(150, 20)
        Me.txtE220VlrAjuste.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 16)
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
        Me.Label6.Location = New System.Drawing.Point(10, 66)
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
        Me.Label7.Location = New System.Drawing.Point(37, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Valor do Ajuste :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgE220
        '
        Me.dtgE220.AllowUserToAddRows = False
        Me.dtgE220.AllowUserToDeleteRows = False
        Me.dtgE220.AllowUserToOrderColumns = True
        Me.dtgE220.AllowUserToResizeColumns = False
        Me.dtgE220.AllowUserToResizeRows = False
        Me.dtgE220.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE220.Location = New System.Drawing.Point(5, 30)
        Me.dtgE220.Name = "dtgE220"
        Me.dtgE220.Size = New System.Drawing.Size(610, 100)
        Me.dtgE220.TabIndex = 95
        '
        'tsE220
        '
        Me.tsE220.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE220Novo, Me.btnE220Salvar, Me.btnE220Excluir, Me.ToolStripSeparator3, Me.btnE220Refresh, Me.ToolStripSeparator4})
        Me.tsE220.Location = New System.Drawing.Point(3, 3)
        Me.tsE220.Name = "tsE220"
        Me.tsE220.Size = New System.Drawing.Size(616, 25)
        Me.tsE220.TabIndex = 94
        '
        'btnE220Novo
        '
        Me.btnE220Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE220Novo.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnE220Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE220Novo.Name = "btnE220Novo"
        Me.btnE220Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE220Novo.Text = "ToolStripButton1"
        Me.btnE220Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE220Salvar
        '
        Me.btnE220Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE220Salvar.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnE220Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE220Salvar.Name = "btnE220Salvar"
        Me.btnE220Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE220Salvar.Text = "ToolStripButton2"
        Me.btnE220Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE220Excluir
        '
        Me.btnE220Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE220Excluir.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnE220Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE220Excluir.Name = "btnE220Excluir"
        Me.btnE220Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE220Excluir.Text = "ToolStripButton3"
        Me.btnE220Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnE220Refresh
        '
        Me.btnE220Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE220Refresh.Image = Global.TorreNo.My.Resources.Resources.RefreshDocViewHS
        Me.btnE220Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE220Refresh.Name = "btnE220Refresh"
        Me.btnE220Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE220Refresh.Text = "ToolStripButton1"
        Me.btnE220Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tcE220_Papis
        '
        Me.tcE220_Papis.Controls.Add(Me.tpE220)
        Me.tcE220_Papis.Controls.Add(Me.tpE250)
        Me.tcE220_Papis.Location = New System.Drawing.Point(10, 30)
        Me.tcE220_Papis.Name = "tcE220_Papis"
        Me.tcE220_Papis.SelectedIndex = 0
        Me.tcE220_Papis.Size = New System.Drawing.Size(630, 635)
        Me.tcE220_Papis.TabIndex = 46
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(121, 4)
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
        Me.tsE.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE220Sair, Me.ToolStripSeparator13, Me.ToolStripLabel1})
        Me.tsE.Location = New System.Drawing.Point(0, 0)
        Me.tsE.Name = "tsE"
        Me.tsE.Size = New System.Drawing.Size(647, 25)
        Me.tsE.TabIndex = 2
        '
        'btnE220Sair
        '
        Me.btnE220Sair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE220Sair.Image = Global.TorreNo.My.Resources.Resources.sair
        Me.btnE220Sair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE220Sair.Name = "btnE220Sair"
        Me.btnE220Sair.Size = New System.Drawing.Size(23, 22)
        Me.btnE220Sair.Text = "ToolStripButton4"
        Me.btnE220Sair.ToolTipText = "Sair Fechando a Tela"
        '
        'frmE220
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(647, 673)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.tcE220_Papis)
        Me.Controls.Add(Me.tsE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmE220"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ajuste, Benefício e Incentivo da Apuração do ICMS Substituição Tributária"
        Me.tpE250.ResumeLayout(False)
        Me.tpE250.PerformLayout()
        Me.tsE250.ResumeLayout(False)
        Me.tsE250.PerformLayout()
        Me.gpE250.ResumeLayout(False)
        Me.gpE250.PerformLayout()
        CType(Me.dtgE250, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpE220.ResumeLayout(False)
        Me.tpE220.PerformLayout()
        Me.tcE220_Filho.ResumeLayout(False)
        Me.tpE230.ResumeLayout(False)
        Me.tpE230.PerformLayout()
        Me.tsE230.ResumeLayout(False)
        Me.tsE230.PerformLayout()
        Me.gpE230.ResumeLayout(False)
        Me.gpE230.PerformLayout()
        CType(Me.dtgE230, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpE240.ResumeLayout(False)
        Me.tpE240.PerformLayout()
        Me.tsE240.ResumeLayout(False)
        Me.tsE240.PerformLayout()
        Me.gpE240.ResumeLayout(False)
        Me.gpE240.PerformLayout()
        CType(Me.dtgE240, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpE220.ResumeLayout(False)
        Me.gpE220.PerformLayout()
        CType(Me.dtgE220, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsE220.ResumeLayout(False)
        Me.tsE220.PerformLayout()
        Me.tcE220_Papis.ResumeLayout(False)
        Me.tsE.ResumeLayout(False)
        Me.tsE.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
