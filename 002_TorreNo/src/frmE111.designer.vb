Partial Class frmE111
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tpE116 = New System.Windows.Forms.TabPage()
        Me.tsE116 = New System.Windows.Forms.ToolStrip()
        Me.btnE116Novo = New System.Windows.Forms.ToolStripButton()
        Me.btnE116Salvar = New System.Windows.Forms.ToolStripButton()
        Me.btnE116Excluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnE116Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnObservacoesAjustesE116Automaticos = New System.Windows.Forms.ToolStripButton()
        Me.gpE116 = New System.Windows.Forms.GroupBox()
        Me.lblSequencial = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbE116Obrigacao = New System.Windows.Forms.ComboBox()
        Me.txtE116CodigoReceita = New System.Windows.Forms.TextBox()
        Me.cmbE116iOrigem = New System.Windows.Forms.ComboBox()
        Me.txtE116Complemento = New System.Windows.Forms.TextBox()
        Me.txtE116Processo = New System.Windows.Forms.TextBox()
        Me.dtpE116DtVencimento = New System.Windows.Forms.DateTimePicker()
        Me.txtE116NroProcesso = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtE116VlrObrigacao = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.dtgE116 = New System.Windows.Forms.DataGridView()
        Me.tpE115 = New System.Windows.Forms.TabPage()
        Me.tsE115 = New System.Windows.Forms.ToolStrip()
        Me.btnE115Novo = New System.Windows.Forms.ToolStripButton()
        Me.btnE115Salvar = New System.Windows.Forms.ToolStripButton()
        Me.btnE115Excluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnE115Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.gpE115 = New System.Windows.Forms.GroupBox()
        Me.cmbE115COD_INF_ADIC = New System.Windows.Forms.ComboBox()
        Me.txtE115VlrReferencia = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.dtgE115 = New System.Windows.Forms.DataGridView()
        Me.tpE111 = New System.Windows.Forms.TabPage()
        Me.tcE111_Filho = New System.Windows.Forms.TabControl()
        Me.tpE112 = New System.Windows.Forms.TabPage()
        Me.tsE112 = New System.Windows.Forms.ToolStrip()
        Me.btnE112Novo = New System.Windows.Forms.ToolStripButton()
        Me.btnE112Salvar = New System.Windows.Forms.ToolStripButton()
        Me.btnE112Excluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnE112Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.gpE112 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbE112iOrigem = New System.Windows.Forms.ComboBox()
        Me.txtE112Complemento = New System.Windows.Forms.TextBox()
        Me.txtE112Processo = New System.Windows.Forms.TextBox()
        Me.txtE112NroDA = New System.Windows.Forms.TextBox()
        Me.txtE112NroProcesso = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtgE112 = New System.Windows.Forms.DataGridView()
        Me.tpE113 = New System.Windows.Forms.TabPage()
        Me.tsE113 = New System.Windows.Forms.ToolStrip()
        Me.btnE113Novo = New System.Windows.Forms.ToolStripButton()
        Me.btnE113Salvar = New System.Windows.Forms.ToolStripButton()
        Me.btnE113Excluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnE113Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRelE113 = New System.Windows.Forms.ToolStripButton()
        Me.gpE113 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtCOD_SIT = New System.Windows.Forms.TextBox()
        Me.cmbObservacoes = New System.Windows.Forms.ComboBox()
        Me.txtIND_EMIT = New System.Windows.Forms.TextBox()
        Me.lblCHV_DOCe = New System.Windows.Forms.Label()
        Me.txtE113CHV_DOC = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbIND_OPER = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtE113NUM_ITEM = New System.Windows.Forms.TextBox()
        Me.cmbE113Modelo = New System.Windows.Forms.ComboBox()
        Me.txtE113Sub = New System.Windows.Forms.TextBox()
        Me.txtE113Serie = New System.Windows.Forms.TextBox()
        Me.txtE113Participante = New System.Windows.Forms.TextBox()
        Me.txtE113VlrAjuste = New System.Windows.Forms.TextBox()
        Me.txtE113Item = New System.Windows.Forms.TextBox()
        Me.dtpE113DtDoc = New System.Windows.Forms.DateTimePicker()
        Me.txtE113NroDoc = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dtgE113 = New System.Windows.Forms.DataGridView()
        Me.gpE111 = New System.Windows.Forms.GroupBox()
        Me.txtVistoEletronico = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtFundamentacaoLegalParaGIA = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnHelpLegenda = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOrigemTela = New System.Windows.Forms.TextBox()
        Me.cmbE111CodigoAjuste = New System.Windows.Forms.ComboBox()
        Me.txtE111DescricaoComplementar = New System.Windows.Forms.TextBox()
        Me.txtE111VlrAjuste = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtgE111 = New System.Windows.Forms.DataGridView()
        Me.tsE111 = New System.Windows.Forms.ToolStrip()
        Me.btnE111Novo = New System.Windows.Forms.ToolStripButton()
        Me.btnE111Salvar = New System.Windows.Forms.ToolStripButton()
        Me.btnE111Excluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnE111Refresh = New System.Windows.Forms.ToolStripButton()
        Me.tcE111_Papis = New System.Windows.Forms.TabControl()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.tsE = New System.Windows.Forms.ToolStrip()
        Me.btnE111Sair = New System.Windows.Forms.ToolStripButton()
        Me.tpE116.SuspendLayout()
        Me.tsE116.SuspendLayout()
        Me.gpE116.SuspendLayout()
        CType(Me.dtgE116, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpE115.SuspendLayout()
        Me.tsE115.SuspendLayout()
        Me.gpE115.SuspendLayout()
        CType(Me.dtgE115, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpE111.SuspendLayout()
        Me.tcE111_Filho.SuspendLayout()
        Me.tpE112.SuspendLayout()
        Me.tsE112.SuspendLayout()
        Me.gpE112.SuspendLayout()
        CType(Me.dtgE112, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpE113.SuspendLayout()
        Me.tsE113.SuspendLayout()
        Me.gpE113.SuspendLayout()
        CType(Me.dtgE113, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpE111.SuspendLayout()
        CType(Me.dtgE111, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsE111.SuspendLayout()
        Me.tcE111_Papis.SuspendLayout()
        Me.tsE.SuspendLayout()
        Me.SuspendLayout()
        '
        'tpE116
        '
        Me.tpE116.Controls.Add(Me.tsE116)
        Me.tpE116.Controls.Add(Me.gpE116)
        Me.tpE116.Controls.Add(Me.dtgE116)
        Me.tpE116.Location = New System.Drawing.Point(4, 22)
        Me.tpE116.Name = "tpE116"
        Me.tpE116.Size = New System.Drawing.Size(622, 662)
        Me.tpE116.TabIndex = 2
        Me.tpE116.Text = "E116 ( obrigações a recolher )"
        Me.tpE116.UseVisualStyleBackColor = True
        '
        'tsE116
        '
        Me.tsE116.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE116Novo, Me.btnE116Salvar, Me.btnE116Excluir, Me.ToolStripSeparator11, Me.btnE116Refresh, Me.ToolStripSeparator12, Me.btnObservacoesAjustesE116Automaticos})
        Me.tsE116.Location = New System.Drawing.Point(0, 0)
        Me.tsE116.Name = "tsE116"
        Me.tsE116.Size = New System.Drawing.Size(622, 25)
        Me.tsE116.TabIndex = 101
        '
        'btnE116Novo
        '
        Me.btnE116Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE116Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnE116Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE116Novo.Name = "btnE116Novo"
        Me.btnE116Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE116Novo.Text = "ToolStripButton1"
        Me.btnE116Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE116Salvar
        '
        Me.btnE116Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE116Salvar.Image = My.Resources.Resources.saveHS
        Me.btnE116Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE116Salvar.Name = "btnE116Salvar"
        Me.btnE116Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE116Salvar.Text = "ToolStripButton2"
        Me.btnE116Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE116Excluir
        '
        Me.btnE116Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE116Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btnE116Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE116Excluir.Name = "btnE116Excluir"
        Me.btnE116Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE116Excluir.Text = "ToolStripButton3"
        Me.btnE116Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'btnE116Refresh
        '
        Me.btnE116Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE116Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnE116Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE116Refresh.Name = "btnE116Refresh"
        Me.btnE116Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE116Refresh.Text = "ToolStripButton1"
        Me.btnE116Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'btnObservacoesAjustesE116Automaticos
        '
        Me.btnObservacoesAjustesE116Automaticos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnObservacoesAjustesE116Automaticos.Image = My.Resources.Resources.EditInformationHS
        Me.btnObservacoesAjustesE116Automaticos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnObservacoesAjustesE116Automaticos.Name = "btnObservacoesAjustesE116Automaticos"
        Me.btnObservacoesAjustesE116Automaticos.Size = New System.Drawing.Size(23, 22)
        Me.btnObservacoesAjustesE116Automaticos.Text = "Observações para os Ajustes Automáticos E116 (Guia de Recolhimento)"
        '
        'gpE116
        '
        Me.gpE116.Controls.Add(Me.lblSequencial)
        Me.gpE116.Controls.Add(Me.Label3)
        Me.gpE116.Controls.Add(Me.cmbE116Obrigacao)
        Me.gpE116.Controls.Add(Me.txtE116CodigoReceita)
        Me.gpE116.Controls.Add(Me.cmbE116iOrigem)
        Me.gpE116.Controls.Add(Me.txtE116Complemento)
        Me.gpE116.Controls.Add(Me.txtE116Processo)
        Me.gpE116.Controls.Add(Me.dtpE116DtVencimento)
        Me.gpE116.Controls.Add(Me.txtE116NroProcesso)
        Me.gpE116.Controls.Add(Me.Label19)
        Me.gpE116.Controls.Add(Me.Label20)
        Me.gpE116.Controls.Add(Me.Label21)
        Me.gpE116.Controls.Add(Me.Label22)
        Me.gpE116.Controls.Add(Me.txtE116VlrObrigacao)
        Me.gpE116.Controls.Add(Me.Label23)
        Me.gpE116.Controls.Add(Me.Label27)
        Me.gpE116.Controls.Add(Me.Label28)
        Me.gpE116.Controls.Add(Me.Label29)
        Me.gpE116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE116.Location = New System.Drawing.Point(5, 300)
        Me.gpE116.Name = "gpE116"
        Me.gpE116.Size = New System.Drawing.Size(610, 207)
        Me.gpE116.TabIndex = 100
        Me.gpE116.TabStop = False
        Me.gpE116.Text = "Obrigações a recolher"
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
        'cmbE116Obrigacao
        '
        Me.cmbE116Obrigacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE116Obrigacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE116Obrigacao.FormattingEnabled = True
        Me.cmbE116Obrigacao.Location = New System.Drawing.Point(140, 20)
        Me.cmbE116Obrigacao.Name = "cmbE116Obrigacao"
        Me.cmbE116Obrigacao.Size = New System.Drawing.Size(464, 21)
        Me.cmbE116Obrigacao.TabIndex = 1
        '
        'txtE116CodigoReceita
        '
        Me.txtE116CodigoReceita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE116CodigoReceita.Location = New System.Drawing.Point(140, 70)
        Me.txtE116CodigoReceita.MaxLength = 10
        Me.txtE116CodigoReceita.Name = "txtE116CodigoReceita"
        Me.txtE116CodigoReceita.Size = New System.Drawing.Size(160, 20)
        Me.txtE116CodigoReceita.TabIndex = 4
        '
        'cmbE116iOrigem
        '
        Me.cmbE116iOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE116iOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE116iOrigem.FormattingEnabled = True
        Me.cmbE116iOrigem.Location = New System.Drawing.Point(444, 70)
        Me.cmbE116iOrigem.Name = "cmbE116iOrigem"
        Me.cmbE116iOrigem.Size = New System.Drawing.Size(160, 21)
        Me.cmbE116iOrigem.TabIndex = 5
        '
        'txtE116Complemento
        '
        Me.txtE116Complemento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtE116Complemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE116Complemento.Location = New System.Drawing.Point(140, 145)
        Me.txtE116Complemento.MaxLength = 120
        Me.txtE116Complemento.Name = "txtE116Complemento"
        Me.txtE116Complemento.Size = New System.Drawing.Size(464, 20)
        Me.txtE116Complemento.TabIndex = 8
        '
        'txtE116Processo
        '
        Me.txtE116Processo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtE116Processo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE116Processo.Location = New System.Drawing.Point(140, 120)
        Me.txtE116Processo.MaxLength = 120
        Me.txtE116Processo.Name = "txtE116Processo"
        Me.txtE116Processo.Size = New System.Drawing.Size(464, 20)
        Me.txtE116Processo.TabIndex = 7
        '
        'dtpE116DtVencimento
        '
        Me.dtpE116DtVencimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpE116DtVencimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpE116DtVencimento.Location = New System.Drawing.Point(444, 45)
        Me.dtpE116DtVencimento.Name = "dtpE116DtVencimento"
        Me.dtpE116DtVencimento.Size = New System.Drawing.Size(96, 20)
        Me.dtpE116DtVencimento.TabIndex = 3
        Me.dtpE116DtVencimento.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtE116NroProcesso
        '
        Me.txtE116NroProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE116NroProcesso.Location = New System.Drawing.Point(140, 95)
        Me.txtE116NroProcesso.MaxLength = 60
        Me.txtE116NroProcesso.Name = "txtE116NroProcesso"
        Me.txtE116NroProcesso.Size = New System.Drawing.Size(160, 20)
        Me.txtE116NroProcesso.TabIndex = 6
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
        'txtE116VlrObrigacao
        '
        Me.txtE116VlrObrigacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE116VlrObrigacao.Location = New System.Drawing.Point(140, 45)
        Me.txtE116VlrObrigacao.MaxLength = 15
        Me.txtE116VlrObrigacao.Name = "txtE116VlrObrigacao"
        Me.txtE116VlrObrigacao.Size = New System.Drawing.Size(160, 20)
        Me.txtE116VlrObrigacao.TabIndex = 2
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
        'dtgE116
        '
        Me.dtgE116.AllowUserToAddRows = False
        Me.dtgE116.AllowUserToDeleteRows = False
        Me.dtgE116.AllowUserToOrderColumns = True
        Me.dtgE116.AllowUserToResizeColumns = False
        Me.dtgE116.AllowUserToResizeRows = False
        Me.dtgE116.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE116.Location = New System.Drawing.Point(5, 30)
        Me.dtgE116.Name = "dtgE116"
        Me.dtgE116.Size = New System.Drawing.Size(610, 264)
        Me.dtgE116.TabIndex = 93
        '
        'tpE115
        '
        Me.tpE115.Controls.Add(Me.tsE115)
        Me.tpE115.Controls.Add(Me.gpE115)
        Me.tpE115.Controls.Add(Me.dtgE115)
        Me.tpE115.Location = New System.Drawing.Point(4, 22)
        Me.tpE115.Name = "tpE115"
        Me.tpE115.Padding = New System.Windows.Forms.Padding(3)
        Me.tpE115.Size = New System.Drawing.Size(622, 662)
        Me.tpE115.TabIndex = 1
        Me.tpE115.Text = "E115 ( informações adicionais )"
        Me.tpE115.UseVisualStyleBackColor = True
        '
        'tsE115
        '
        Me.tsE115.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE115Novo, Me.btnE115Salvar, Me.btnE115Excluir, Me.ToolStripSeparator9, Me.btnE115Refresh, Me.ToolStripSeparator10})
        Me.tsE115.Location = New System.Drawing.Point(3, 3)
        Me.tsE115.Name = "tsE115"
        Me.tsE115.Size = New System.Drawing.Size(616, 25)
        Me.tsE115.TabIndex = 101
        '
        'btnE115Novo
        '
        Me.btnE115Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE115Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnE115Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE115Novo.Name = "btnE115Novo"
        Me.btnE115Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE115Novo.Text = "ToolStripButton1"
        Me.btnE115Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE115Salvar
        '
        Me.btnE115Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE115Salvar.Image = My.Resources.Resources.saveHS
        Me.btnE115Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE115Salvar.Name = "btnE115Salvar"
        Me.btnE115Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE115Salvar.Text = "ToolStripButton2"
        Me.btnE115Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE115Excluir
        '
        Me.btnE115Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE115Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btnE115Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE115Excluir.Name = "btnE115Excluir"
        Me.btnE115Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE115Excluir.Text = "ToolStripButton3"
        Me.btnE115Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'btnE115Refresh
        '
        Me.btnE115Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE115Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnE115Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE115Refresh.Name = "btnE115Refresh"
        Me.btnE115Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE115Refresh.Text = "ToolStripButton1"
        Me.btnE115Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'gpE115
        '
        Me.gpE115.Controls.Add(Me.cmbE115COD_INF_ADIC)
        Me.gpE115.Controls.Add(Me.txtE115VlrReferencia)
        Me.gpE115.Controls.Add(Me.Label24)
        Me.gpE115.Controls.Add(Me.Label25)
        Me.gpE115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE115.Location = New System.Drawing.Point(5, 135)
        Me.gpE115.Name = "gpE115"
        Me.gpE115.Size = New System.Drawing.Size(610, 82)
        Me.gpE115.TabIndex = 100
        Me.gpE115.TabStop = False
        Me.gpE115.Text = "Informações adicionais"
        '
        'cmbE115COD_INF_ADIC
        '
        Me.cmbE115COD_INF_ADIC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE115COD_INF_ADIC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE115COD_INF_ADIC.FormattingEnabled = True
        Me.cmbE115COD_INF_ADIC.Location = New System.Drawing.Point(145, 18)
        Me.cmbE115COD_INF_ADIC.Name = "cmbE115COD_INF_ADIC"
        Me.cmbE115COD_INF_ADIC.Size = New System.Drawing.Size(459, 21)
        Me.cmbE115COD_INF_ADIC.TabIndex = 11
        '
        'txtE115VlrReferencia
        '
        Me.txtE115VlrReferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE115VlrReferencia.Location = New System.Drawing.Point(145, 45)
        Me.txtE115VlrReferencia.MaxLength = 15
        Me.txtE115VlrReferencia.Name = "txtE115VlrReferencia"
        Me.txtE115VlrReferencia.Size = New System.Drawing.Size(100, 20)
        Me.txtE115VlrReferencia.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(24, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(112, 13)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "Informação Adicional :"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(49, 45)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(87, 13)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Valor Referente :"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgE115
        '
        Me.dtgE115.AllowUserToAddRows = False
        Me.dtgE115.AllowUserToDeleteRows = False
        Me.dtgE115.AllowUserToOrderColumns = True
        Me.dtgE115.AllowUserToResizeColumns = False
        Me.dtgE115.AllowUserToResizeRows = False
        Me.dtgE115.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE115.Location = New System.Drawing.Point(5, 30)
        Me.dtgE115.Name = "dtgE115"
        Me.dtgE115.Size = New System.Drawing.Size(610, 100)
        Me.dtgE115.TabIndex = 96
        '
        'tpE111
        '
        Me.tpE111.Controls.Add(Me.tcE111_Filho)
        Me.tpE111.Controls.Add(Me.gpE111)
        Me.tpE111.Controls.Add(Me.dtgE111)
        Me.tpE111.Controls.Add(Me.tsE111)
        Me.tpE111.Location = New System.Drawing.Point(4, 22)
        Me.tpE111.Name = "tpE111"
        Me.tpE111.Padding = New System.Windows.Forms.Padding(3)
        Me.tpE111.Size = New System.Drawing.Size(622, 662)
        Me.tpE111.TabIndex = 0
        Me.tpE111.Text = "E111 ( ajuste, benefício e incentivo da apuração do ICMS )"
        Me.tpE111.UseVisualStyleBackColor = True
        '
        'tcE111_Filho
        '
        Me.tcE111_Filho.Controls.Add(Me.tpE112)
        Me.tcE111_Filho.Controls.Add(Me.tpE113)
        Me.tcE111_Filho.Location = New System.Drawing.Point(5, 295)
        Me.tcE111_Filho.Name = "tcE111_Filho"
        Me.tcE111_Filho.SelectedIndex = 0
        Me.tcE111_Filho.Size = New System.Drawing.Size(610, 370)
        Me.tcE111_Filho.TabIndex = 0
        '
        'tpE112
        '
        Me.tpE112.Controls.Add(Me.tsE112)
        Me.tpE112.Controls.Add(Me.gpE112)
        Me.tpE112.Controls.Add(Me.dtgE112)
        Me.tpE112.Location = New System.Drawing.Point(4, 22)
        Me.tpE112.Name = "tpE112"
        Me.tpE112.Padding = New System.Windows.Forms.Padding(3)
        Me.tpE112.Size = New System.Drawing.Size(602, 344)
        Me.tpE112.TabIndex = 0
        Me.tpE112.Text = "E112 ( informações adicionais )"
        Me.tpE112.UseVisualStyleBackColor = True
        '
        'tsE112
        '
        Me.tsE112.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE112Novo, Me.btnE112Salvar, Me.btnE112Excluir, Me.ToolStripSeparator5, Me.btnE112Refresh, Me.ToolStripSeparator6})
        Me.tsE112.Location = New System.Drawing.Point(3, 3)
        Me.tsE112.Name = "tsE112"
        Me.tsE112.Size = New System.Drawing.Size(596, 25)
        Me.tsE112.TabIndex = 99
        '
        'btnE112Novo
        '
        Me.btnE112Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE112Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnE112Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE112Novo.Name = "btnE112Novo"
        Me.btnE112Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE112Novo.Text = "ToolStripButton1"
        Me.btnE112Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE112Salvar
        '
        Me.btnE112Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE112Salvar.Image = My.Resources.Resources.saveHS
        Me.btnE112Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE112Salvar.Name = "btnE112Salvar"
        Me.btnE112Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE112Salvar.Text = "ToolStripButton2"
        Me.btnE112Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE112Excluir
        '
        Me.btnE112Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE112Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btnE112Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE112Excluir.Name = "btnE112Excluir"
        Me.btnE112Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE112Excluir.Text = "ToolStripButton3"
        Me.btnE112Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnE112Refresh
        '
        Me.btnE112Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE112Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnE112Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE112Refresh.Name = "btnE112Refresh"
        Me.btnE112Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE112Refresh.Text = "ToolStripButton1"
        Me.btnE112Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'gpE112
        '
        Me.gpE112.Controls.Add(Me.Label30)
        Me.gpE112.Controls.Add(Me.cmbE112iOrigem)
        Me.gpE112.Controls.Add(Me.txtE112Complemento)
        Me.gpE112.Controls.Add(Me.txtE112Processo)
        Me.gpE112.Controls.Add(Me.txtE112NroDA)
        Me.gpE112.Controls.Add(Me.txtE112NroProcesso)
        Me.gpE112.Controls.Add(Me.Label4)
        Me.gpE112.Controls.Add(Me.Label8)
        Me.gpE112.Controls.Add(Me.Label9)
        Me.gpE112.Controls.Add(Me.Label10)
        Me.gpE112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE112.Location = New System.Drawing.Point(5, 135)
        Me.gpE112.Name = "gpE112"
        Me.gpE112.Size = New System.Drawing.Size(590, 130)
        Me.gpE112.TabIndex = 98
        Me.gpE112.TabStop = False
        Me.gpE112.Text = "Informações adicionais"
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
        'cmbE112iOrigem
        '
        Me.cmbE112iOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE112iOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE112iOrigem.FormattingEnabled = True
        Me.cmbE112iOrigem.Location = New System.Drawing.Point(424, 45)
        Me.cmbE112iOrigem.Name = "cmbE112iOrigem"
        Me.cmbE112iOrigem.Size = New System.Drawing.Size(160, 21)
        Me.cmbE112iOrigem.TabIndex = 3
        '
        'txtE112Complemento
        '
        Me.txtE112Complemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE112Complemento.Location = New System.Drawing.Point(114, 95)
        Me.txtE112Complemento.MaxLength = 120
        Me.txtE112Complemento.Name = "txtE112Complemento"
        Me.txtE112Complemento.Size = New System.Drawing.Size(470, 20)
        Me.txtE112Complemento.TabIndex = 5
        '
        'txtE112Processo
        '
        Me.txtE112Processo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE112Processo.Location = New System.Drawing.Point(114, 70)
        Me.txtE112Processo.MaxLength = 100
        Me.txtE112Processo.Name = "txtE112Processo"
        Me.txtE112Processo.Size = New System.Drawing.Size(470, 20)
        Me.txtE112Processo.TabIndex = 4
        '
        'txtE112NroDA
        '
        Me.txtE112NroDA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE112NroDA.Location = New System.Drawing.Point(114, 20)
        Me.txtE112NroDA.MaxLength = 20
        Me.txtE112NroDA.Name = "txtE112NroDA"
        Me.txtE112NroDA.Size = New System.Drawing.Size(243, 20)
        Me.txtE112NroDA.TabIndex = 1
        '
        'txtE112NroProcesso
        '
        Me.txtE112NroProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE112NroProcesso.Location = New System.Drawing.Point(114, 45)
        Me.txtE112NroProcesso.MaxLength = 60
        Me.txtE112NroProcesso.Name = "txtE112NroProcesso"
        Me.txtE112NroProcesso.Size = New System.Drawing.Size(243, 20)
        Me.txtE112NroProcesso.TabIndex = 2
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
        'dtgE112
        '
        Me.dtgE112.AllowUserToAddRows = False
        Me.dtgE112.AllowUserToDeleteRows = False
        Me.dtgE112.AllowUserToOrderColumns = True
        Me.dtgE112.AllowUserToResizeColumns = False
        Me.dtgE112.AllowUserToResizeRows = False
        Me.dtgE112.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE112.Location = New System.Drawing.Point(5, 30)
        Me.dtgE112.Name = "dtgE112"
        Me.dtgE112.Size = New System.Drawing.Size(590, 100)
        Me.dtgE112.TabIndex = 96
        '
        'tpE113
        '
        Me.tpE113.Controls.Add(Me.tsE113)
        Me.tpE113.Controls.Add(Me.gpE113)
        Me.tpE113.Controls.Add(Me.dtgE113)
        Me.tpE113.Location = New System.Drawing.Point(4, 22)
        Me.tpE113.Name = "tpE113"
        Me.tpE113.Padding = New System.Windows.Forms.Padding(3)
        Me.tpE113.Size = New System.Drawing.Size(602, 344)
        Me.tpE113.TabIndex = 1
        Me.tpE113.Text = "E113 ( identificação dos documentos fiscais )"
        Me.tpE113.UseVisualStyleBackColor = True
        '
        'tsE113
        '
        Me.tsE113.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE113Novo, Me.btnE113Salvar, Me.btnE113Excluir, Me.ToolStripSeparator7, Me.btnE113Refresh, Me.ToolStripSeparator8, Me.btnRelE113})
        Me.tsE113.Location = New System.Drawing.Point(3, 3)
        Me.tsE113.Name = "tsE113"
        Me.tsE113.Size = New System.Drawing.Size(596, 25)
        Me.tsE113.TabIndex = 100
        '
        'btnE113Novo
        '
        Me.btnE113Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE113Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnE113Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE113Novo.Name = "btnE113Novo"
        Me.btnE113Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE113Novo.Text = "ToolStripButton1"
        Me.btnE113Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE113Salvar
        '
        Me.btnE113Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE113Salvar.Image = My.Resources.Resources.saveHS
        Me.btnE113Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE113Salvar.Name = "btnE113Salvar"
        Me.btnE113Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE113Salvar.Text = "ToolStripButton2"
        Me.btnE113Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE113Excluir
        '
        Me.btnE113Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE113Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btnE113Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE113Excluir.Name = "btnE113Excluir"
        Me.btnE113Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE113Excluir.Text = "ToolStripButton3"
        Me.btnE113Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnE113Refresh
        '
        Me.btnE113Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE113Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnE113Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE113Refresh.Name = "btnE113Refresh"
        Me.btnE113Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE113Refresh.Text = "ToolStripButton1"
        Me.btnE113Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'btnRelE113
        '
        Me.btnRelE113.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRelE113.Image = My.Resources.Resources.PrintHS
        Me.btnRelE113.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRelE113.Name = "btnRelE113"
        Me.btnRelE113.Size = New System.Drawing.Size(23, 22)
        Me.btnRelE113.Text = "ToolStripButton1"
        '
        'gpE113
        '
        Me.gpE113.Controls.Add(Me.Label26)
        Me.gpE113.Controls.Add(Me.txtCOD_SIT)
        Me.gpE113.Controls.Add(Me.cmbObservacoes)
        Me.gpE113.Controls.Add(Me.txtIND_EMIT)
        Me.gpE113.Controls.Add(Me.lblCHV_DOCe)
        Me.gpE113.Controls.Add(Me.txtE113CHV_DOC)
        Me.gpE113.Controls.Add(Me.Label32)
        Me.gpE113.Controls.Add(Me.cmbIND_OPER)
        Me.gpE113.Controls.Add(Me.Label1)
        Me.gpE113.Controls.Add(Me.txtE113NUM_ITEM)
        Me.gpE113.Controls.Add(Me.cmbE113Modelo)
        Me.gpE113.Controls.Add(Me.txtE113Sub)
        Me.gpE113.Controls.Add(Me.txtE113Serie)
        Me.gpE113.Controls.Add(Me.txtE113Participante)
        Me.gpE113.Controls.Add(Me.txtE113VlrAjuste)
        Me.gpE113.Controls.Add(Me.txtE113Item)
        Me.gpE113.Controls.Add(Me.dtpE113DtDoc)
        Me.gpE113.Controls.Add(Me.txtE113NroDoc)
        Me.gpE113.Controls.Add(Me.Label18)
        Me.gpE113.Controls.Add(Me.Label17)
        Me.gpE113.Controls.Add(Me.Label16)
        Me.gpE113.Controls.Add(Me.Label15)
        Me.gpE113.Controls.Add(Me.Label11)
        Me.gpE113.Controls.Add(Me.Label12)
        Me.gpE113.Controls.Add(Me.Label13)
        Me.gpE113.Controls.Add(Me.Label14)
        Me.gpE113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE113.Location = New System.Drawing.Point(6, 133)
        Me.gpE113.Name = "gpE113"
        Me.gpE113.Size = New System.Drawing.Size(590, 205)
        Me.gpE113.TabIndex = 99
        Me.gpE113.TabStop = False
        Me.gpE113.Text = "Identificação dos documentos fiscais"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(43, 182)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(76, 13)
        Me.Label26.TabIndex = 138
        Me.Label26.Text = "Observações: "
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCOD_SIT
        '
        Me.txtCOD_SIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOD_SIT.Location = New System.Drawing.Point(256, 85)
        Me.txtCOD_SIT.MaxLength = 4
        Me.txtCOD_SIT.Name = "txtCOD_SIT"
        Me.txtCOD_SIT.Size = New System.Drawing.Size(100, 20)
        Me.txtCOD_SIT.TabIndex = 112
        Me.txtCOD_SIT.Visible = False
        '
        'cmbObservacoes
        '
        Me.cmbObservacoes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbObservacoes.FormattingEnabled = True
        Me.cmbObservacoes.Location = New System.Drawing.Point(125, 179)
        Me.cmbObservacoes.Name = "cmbObservacoes"
        Me.cmbObservacoes.Size = New System.Drawing.Size(455, 21)
        Me.cmbObservacoes.TabIndex = 137
        '
        'txtIND_EMIT
        '
        Me.txtIND_EMIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIND_EMIT.Location = New System.Drawing.Point(256, 62)
        Me.txtIND_EMIT.MaxLength = 4
        Me.txtIND_EMIT.Name = "txtIND_EMIT"
        Me.txtIND_EMIT.Size = New System.Drawing.Size(100, 20)
        Me.txtIND_EMIT.TabIndex = 111
        Me.txtIND_EMIT.Visible = False
        '
        'lblCHV_DOCe
        '
        Me.lblCHV_DOCe.AutoSize = True
        Me.lblCHV_DOCe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCHV_DOCe.Location = New System.Drawing.Point(49, 160)
        Me.lblCHV_DOCe.Name = "lblCHV_DOCe"
        Me.lblCHV_DOCe.Size = New System.Drawing.Size(70, 13)
        Me.lblCHV_DOCe.TabIndex = 108
        Me.lblCHV_DOCe.Text = "Chave DOC :"
        Me.lblCHV_DOCe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtE113CHV_DOC
        '
        Me.txtE113CHV_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE113CHV_DOC.Location = New System.Drawing.Point(125, 156)
        Me.txtE113CHV_DOC.MaxLength = 44
        Me.txtE113CHV_DOC.Name = "txtE113CHV_DOC"
        Me.txtE113CHV_DOC.Size = New System.Drawing.Size(455, 20)
        Me.txtE113CHV_DOC.TabIndex = 107
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(440, 65)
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
        Me.cmbIND_OPER.Location = New System.Drawing.Point(480, 62)
        Me.cmbIND_OPER.Name = "cmbIND_OPER"
        Me.cmbIND_OPER.Size = New System.Drawing.Size(100, 21)
        Me.cmbIND_OPER.TabIndex = 103
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(31, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "Número do Item :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtE113NUM_ITEM
        '
        Me.txtE113NUM_ITEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE113NUM_ITEM.Location = New System.Drawing.Point(125, 133)
        Me.txtE113NUM_ITEM.MaxLength = 2
        Me.txtE113NUM_ITEM.Name = "txtE113NUM_ITEM"
        Me.txtE113NUM_ITEM.Size = New System.Drawing.Size(40, 20)
        Me.txtE113NUM_ITEM.TabIndex = 109
        '
        'cmbE113Modelo
        '
        Me.cmbE113Modelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE113Modelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE113Modelo.FormattingEnabled = True
        Me.cmbE113Modelo.Location = New System.Drawing.Point(125, 38)
        Me.cmbE113Modelo.Name = "cmbE113Modelo"
        Me.cmbE113Modelo.Size = New System.Drawing.Size(455, 21)
        Me.cmbE113Modelo.TabIndex = 2
        '
        'txtE113Sub
        '
        Me.txtE113Sub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE113Sub.Location = New System.Drawing.Point(480, 87)
        Me.txtE113Sub.MaxLength = 3
        Me.txtE113Sub.Name = "txtE113Sub"
        Me.txtE113Sub.Size = New System.Drawing.Size(100, 20)
        Me.txtE113Sub.TabIndex = 4
        '
        'txtE113Serie
        '
        Me.txtE113Serie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE113Serie.Location = New System.Drawing.Point(125, 63)
        Me.txtE113Serie.MaxLength = 4
        Me.txtE113Serie.Name = "txtE113Serie"
        Me.txtE113Serie.Size = New System.Drawing.Size(100, 20)
        Me.txtE113Serie.TabIndex = 3
        '
        'txtE113Participante
        '
        Me.txtE113Participante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE113Participante.Location = New System.Drawing.Point(125, 15)
        Me.txtE113Participante.MaxLength = 60
        Me.txtE113Participante.Name = "txtE113Participante"
        Me.txtE113Participante.Size = New System.Drawing.Size(455, 20)
        Me.txtE113Participante.TabIndex = 1
        '
        'txtE113VlrAjuste
        '
        Me.txtE113VlrAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE113VlrAjuste.Location = New System.Drawing.Point(480, 133)
        Me.txtE113VlrAjuste.MaxLength = 15
        Me.txtE113VlrAjuste.Name = "txtE113VlrAjuste"
        Me.txtE113VlrAjuste.Size = New System.Drawing.Size(100, 20)
        Me.txtE113VlrAjuste.TabIndex = 110
        '
        'txtE113Item
        '
        Me.txtE113Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE113Item.Location = New System.Drawing.Point(125, 109)
        Me.txtE113Item.MaxLength = 60
        Me.txtE113Item.Name = "txtE113Item"
        Me.txtE113Item.Size = New System.Drawing.Size(100, 20)
        Me.txtE113Item.TabIndex = 108
        '
        'dtpE113DtDoc
        '
        Me.dtpE113DtDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpE113DtDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpE113DtDoc.Location = New System.Drawing.Point(480, 110)
        Me.dtpE113DtDoc.Name = "dtpE113DtDoc"
        Me.dtpE113DtDoc.Size = New System.Drawing.Size(100, 20)
        Me.dtpE113DtDoc.TabIndex = 6
        Me.dtpE113DtDoc.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtE113NroDoc
        '
        Me.txtE113NroDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE113NroDoc.Location = New System.Drawing.Point(125, 87)
        Me.txtE113NroDoc.MaxLength = 10
        Me.txtE113NroDoc.Name = "txtE113NroDoc"
        Me.txtE113NroDoc.Size = New System.Drawing.Size(100, 20)
        Me.txtE113NroDoc.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(390, 138)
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
        Me.Label17.Location = New System.Drawing.Point(35, 114)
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
        Me.Label16.Location = New System.Drawing.Point(415, 113)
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
        Me.Label15.Location = New System.Drawing.Point(71, 88)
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
        Me.Label11.Location = New System.Drawing.Point(442, 92)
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
        Me.Label12.Location = New System.Drawing.Point(25, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Cod. Participante :"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(71, 44)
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
        Me.Label14.Location = New System.Drawing.Point(82, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Série :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgE113
        '
        Me.dtgE113.AllowUserToAddRows = False
        Me.dtgE113.AllowUserToDeleteRows = False
        Me.dtgE113.AllowUserToOrderColumns = True
        Me.dtgE113.AllowUserToResizeColumns = False
        Me.dtgE113.AllowUserToResizeRows = False
        Me.dtgE113.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE113.Location = New System.Drawing.Point(5, 30)
        Me.dtgE113.Name = "dtgE113"
        Me.dtgE113.Size = New System.Drawing.Size(590, 100)
        Me.dtgE113.TabIndex = 96
        '
        'gpE111
        '
        Me.gpE111.Controls.Add(Me.txtVistoEletronico)
        Me.gpE111.Controls.Add(Me.Label34)
        Me.gpE111.Controls.Add(Me.txtFundamentacaoLegalParaGIA)
        Me.gpE111.Controls.Add(Me.Label33)
        Me.gpE111.Controls.Add(Me.btnHelpLegenda)
        Me.gpE111.Controls.Add(Me.Label31)
        Me.gpE111.Controls.Add(Me.Label2)
        Me.gpE111.Controls.Add(Me.txtOrigemTela)
        Me.gpE111.Controls.Add(Me.cmbE111CodigoAjuste)
        Me.gpE111.Controls.Add(Me.txtE111DescricaoComplementar)
        Me.gpE111.Controls.Add(Me.txtE111VlrAjuste)
        Me.gpE111.Controls.Add(Me.Label5)
        Me.gpE111.Controls.Add(Me.Label6)
        Me.gpE111.Controls.Add(Me.Label7)
        Me.gpE111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE111.Location = New System.Drawing.Point(5, 136)
        Me.gpE111.Name = "gpE111"
        Me.gpE111.Size = New System.Drawing.Size(610, 153)
        Me.gpE111.TabIndex = 96
        Me.gpE111.TabStop = False
        Me.gpE111.Text = "Ajuste, benefício e incentivo"
        '
        'txtVistoEletronico
        '
        Me.txtVistoEletronico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVistoEletronico.Location = New System.Drawing.Point(123, 130)
        Me.txtVistoEletronico.MaxLength = 12
        Me.txtVistoEletronico.Name = "txtVistoEletronico"
        Me.txtVistoEletronico.Size = New System.Drawing.Size(123, 20)
        Me.txtVistoEletronico.TabIndex = 19
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(7, 134)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(110, 13)
        Me.Label34.TabIndex = 20
        Me.Label34.Text = "Visto Eletrônico (GIA):"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFundamentacaoLegalParaGIA
        '
        Me.txtFundamentacaoLegalParaGIA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFundamentacaoLegalParaGIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFundamentacaoLegalParaGIA.Location = New System.Drawing.Point(5, 82)
        Me.txtFundamentacaoLegalParaGIA.MaxLength = 100
        Me.txtFundamentacaoLegalParaGIA.Name = "txtFundamentacaoLegalParaGIA"
        Me.txtFundamentacaoLegalParaGIA.Size = New System.Drawing.Size(600, 20)
        Me.txtFundamentacaoLegalParaGIA.TabIndex = 17
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(5, 66)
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
        Me.btnHelpLegenda.Location = New System.Drawing.Point(281, 106)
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
        Me.Label31.Location = New System.Drawing.Point(166, 111)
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
        Me.Label2.Location = New System.Drawing.Point(6, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Código da Descrição:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOrigemTela
        '
        Me.txtOrigemTela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrigemTela.Location = New System.Drawing.Point(124, 107)
        Me.txtOrigemTela.MaxLength = 3
        Me.txtOrigemTela.Name = "txtOrigemTela"
        Me.txtOrigemTela.Size = New System.Drawing.Size(35, 20)
        Me.txtOrigemTela.TabIndex = 13
        '
        'cmbE111CodigoAjuste
        '
        Me.cmbE111CodigoAjuste.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE111CodigoAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE111CodigoAjuste.FormattingEnabled = True
        Me.cmbE111CodigoAjuste.Location = New System.Drawing.Point(125, 18)
        Me.cmbE111CodigoAjuste.Name = "cmbE111CodigoAjuste"
        Me.cmbE111CodigoAjuste.Size = New System.Drawing.Size(479, 21)
        Me.cmbE111CodigoAjuste.TabIndex = 1
        '
        'txtE111DescricaoComplementar
        '
        Me.txtE111DescricaoComplementar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtE111DescricaoComplementar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE111DescricaoComplementar.Location = New System.Drawing.Point(125, 42)
        Me.txtE111DescricaoComplementar.MaxLength = 100
        Me.txtE111DescricaoComplementar.Name = "txtE111DescricaoComplementar"
        Me.txtE111DescricaoComplementar.Size = New System.Drawing.Size(479, 20)
        Me.txtE111DescricaoComplementar.TabIndex = 2
        '
        'txtE111VlrAjuste
        '
        Me.txtE111VlrAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE111VlrAjuste.Location = New System.Drawing.Point(481, 108)
        Me.txtE111VlrAjuste.MaxLength = 15
        Me.txtE111VlrAjuste.Name = "txtE111VlrAjuste"
        Me.txtE111VlrAjuste.Size = New System.Drawing.Size(123, 20)
        Me.txtE111VlrAjuste.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 19)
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
        Me.Label6.Location = New System.Drawing.Point(5, 42)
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
        Me.Label7.Location = New System.Drawing.Point(390, 111)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Valor do Ajuste :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgE111
        '
        Me.dtgE111.AllowUserToAddRows = False
        Me.dtgE111.AllowUserToDeleteRows = False
        Me.dtgE111.AllowUserToOrderColumns = True
        Me.dtgE111.AllowUserToResizeColumns = False
        Me.dtgE111.AllowUserToResizeRows = False
        Me.dtgE111.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE111.Location = New System.Drawing.Point(5, 30)
        Me.dtgE111.MultiSelect = False
        Me.dtgE111.Name = "dtgE111"
        Me.dtgE111.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgE111.Size = New System.Drawing.Size(610, 100)
        Me.dtgE111.TabIndex = 95
        '
        'tsE111
        '
        Me.tsE111.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE111Novo, Me.btnE111Salvar, Me.btnE111Excluir, Me.ToolStripSeparator3, Me.btnE111Refresh})
        Me.tsE111.Location = New System.Drawing.Point(3, 3)
        Me.tsE111.Name = "tsE111"
        Me.tsE111.Size = New System.Drawing.Size(616, 25)
        Me.tsE111.TabIndex = 94
        '
        'btnE111Novo
        '
        Me.btnE111Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE111Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnE111Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE111Novo.Name = "btnE111Novo"
        Me.btnE111Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE111Novo.Text = "ToolStripButton1"
        Me.btnE111Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE111Salvar
        '
        Me.btnE111Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE111Salvar.Image = My.Resources.Resources.saveHS
        Me.btnE111Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE111Salvar.Name = "btnE111Salvar"
        Me.btnE111Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE111Salvar.Text = "ToolStripButton2"
        Me.btnE111Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE111Excluir
        '
        Me.btnE111Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE111Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btnE111Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE111Excluir.Name = "btnE111Excluir"
        Me.btnE111Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE111Excluir.Text = "ToolStripButton3"
        Me.btnE111Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnE111Refresh
        '
        Me.btnE111Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE111Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnE111Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE111Refresh.Name = "btnE111Refresh"
        Me.btnE111Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE111Refresh.Text = "ToolStripButton1"
        Me.btnE111Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'tcE111_Papis
        '
        Me.tcE111_Papis.Controls.Add(Me.tpE111)
        Me.tcE111_Papis.Controls.Add(Me.tpE115)
        Me.tcE111_Papis.Controls.Add(Me.tpE116)
        Me.tcE111_Papis.Location = New System.Drawing.Point(10, 30)
        Me.tcE111_Papis.Name = "tcE111_Papis"
        Me.tcE111_Papis.SelectedIndex = 0
        Me.tcE111_Papis.Size = New System.Drawing.Size(630, 688)
        Me.tcE111_Papis.TabIndex = 46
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
        Me.tsE.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE111Sair, Me.ToolStripSeparator13, Me.ToolStripLabel1})
        Me.tsE.Location = New System.Drawing.Point(0, 0)
        Me.tsE.Name = "tsE"
        Me.tsE.Size = New System.Drawing.Size(647, 25)
        Me.tsE.TabIndex = 2
        '
        'btnE111Sair
        '
        Me.btnE111Sair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE111Sair.Image = My.Resources.Resources.sair
        Me.btnE111Sair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE111Sair.Name = "btnE111Sair"
        Me.btnE111Sair.Size = New System.Drawing.Size(23, 22)
        Me.btnE111Sair.Text = "ToolStripButton4"
        Me.btnE111Sair.ToolTipText = "Sair Fechando a Tela"
        '
        'frmE111
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(647, 722)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.tcE111_Papis)
        Me.Controls.Add(Me.tsE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmE111"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ajuste, Benefício e Incentivo da Apuração do ICMS"
        Me.tpE116.ResumeLayout(False)
        Me.tpE116.PerformLayout()
        Me.tsE116.ResumeLayout(False)
        Me.tsE116.PerformLayout()
        Me.gpE116.ResumeLayout(False)
        Me.gpE116.PerformLayout()
        CType(Me.dtgE116, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpE115.ResumeLayout(False)
        Me.tpE115.PerformLayout()
        Me.tsE115.ResumeLayout(False)
        Me.tsE115.PerformLayout()
        Me.gpE115.ResumeLayout(False)
        Me.gpE115.PerformLayout()
        CType(Me.dtgE115, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpE111.ResumeLayout(False)
        Me.tpE111.PerformLayout()
        Me.tcE111_Filho.ResumeLayout(False)
        Me.tpE112.ResumeLayout(False)
        Me.tpE112.PerformLayout()
        Me.tsE112.ResumeLayout(False)
        Me.tsE112.PerformLayout()
        Me.gpE112.ResumeLayout(False)
        Me.gpE112.PerformLayout()
        CType(Me.dtgE112, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpE113.ResumeLayout(False)
        Me.tpE113.PerformLayout()
        Me.tsE113.ResumeLayout(False)
        Me.tsE113.PerformLayout()
        Me.gpE113.ResumeLayout(False)
        Me.gpE113.PerformLayout()
        CType(Me.dtgE113, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpE111.ResumeLayout(False)
        Me.gpE111.PerformLayout()
        CType(Me.dtgE111, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsE111.ResumeLayout(False)
        Me.tsE111.PerformLayout()
        Me.tcE111_Papis.ResumeLayout(False)
        Me.tsE.ResumeLayout(False)
        Me.tsE.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
