<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmR1000
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txttpInsc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtnrInsc = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtpAteNovaValidade = New System.Windows.Forms.DateTimePicker()
        Me.dtpDeNovaValidade = New System.Windows.Forms.DateTimePicker()
        Me.rdbExclusao = New System.Windows.Forms.RadioButton()
        Me.rdbAlteracao = New System.Windows.Forms.RadioButton()
        Me.rdbInclusao = New System.Windows.Forms.RadioButton()
        Me.grpInfoBloco = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbSitPessoaJur = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbIsencaoMulta = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbDesonFolha = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbEscritContabil = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbClassTributaria = New System.Windows.Forms.ComboBox()
        Me.dtpAte = New System.Windows.Forms.DateTimePicker()
        Me.dtpDe = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.grpInfoContrib = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtEmailContato = New System.Windows.Forms.TextBox()
        Me.txtCelularContato = New System.Windows.Forms.Label()
        Me.txtCelContato = New System.Windows.Forms.MaskedTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTelefoneContato = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCPFContato = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNomeContato = New System.Windows.Forms.TextBox()
        Me.grpSoftHouse = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtContatoSoft = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtEmailSoft = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtTelefoneSoft = New System.Windows.Forms.MaskedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtRazaoSocialSoft = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.grpEFR = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbEFR = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtCNPJEFR = New System.Windows.Forms.TextBox()
        Me.txtCNPJSoft = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.grpInfoBloco.SuspendLayout()
        Me.grpInfoContrib.SuspendLayout()
        Me.grpSoftHouse.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grpEFR.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(9, 37)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(379, 20)
        Me.txtID.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ID"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Tipo de inscrição"
        '
        'txttpInsc
        '
        Me.txttpInsc.Location = New System.Drawing.Point(9, 37)
        Me.txttpInsc.Name = "txttpInsc"
        Me.txttpInsc.ReadOnly = True
        Me.txttpInsc.Size = New System.Drawing.Size(124, 20)
        Me.txttpInsc.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(155, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "CNPJ/CPF"
        '
        'txtnrInsc
        '
        Me.txtnrInsc.Location = New System.Drawing.Point(158, 37)
        Me.txtnrInsc.Name = "txtnrInsc"
        Me.txtnrInsc.ReadOnly = True
        Me.txtnrInsc.Size = New System.Drawing.Size(230, 20)
        Me.txtnrInsc.TabIndex = 11
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dtpAteNovaValidade)
        Me.GroupBox1.Controls.Add(Me.dtpDeNovaValidade)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.rdbExclusao)
        Me.GroupBox1.Controls.Add(Me.rdbAlteracao)
        Me.GroupBox1.Controls.Add(Me.rdbInclusao)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(443, 142)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações do ambiente"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 102)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(159, 13)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "Nova validade das informações:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(239, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "até"
        '
        'dtpAteNovaValidade
        '
        Me.dtpAteNovaValidade.CustomFormat = "MM/yyyy"
        Me.dtpAteNovaValidade.Enabled = False
        Me.dtpAteNovaValidade.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAteNovaValidade.Location = New System.Drawing.Point(266, 99)
        Me.dtpAteNovaValidade.Name = "dtpAteNovaValidade"
        Me.dtpAteNovaValidade.ShowUpDown = True
        Me.dtpAteNovaValidade.Size = New System.Drawing.Size(65, 20)
        Me.dtpAteNovaValidade.TabIndex = 27
        Me.dtpAteNovaValidade.Value = New Date(2018, 4, 5, 0, 0, 0, 0)
        '
        'dtpDeNovaValidade
        '
        Me.dtpDeNovaValidade.CustomFormat = "MM/yyyy"
        Me.dtpDeNovaValidade.Enabled = False
        Me.dtpDeNovaValidade.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDeNovaValidade.Location = New System.Drawing.Point(171, 99)
        Me.dtpDeNovaValidade.Name = "dtpDeNovaValidade"
        Me.dtpDeNovaValidade.ShowUpDown = True
        Me.dtpDeNovaValidade.Size = New System.Drawing.Size(65, 20)
        Me.dtpDeNovaValidade.TabIndex = 26
        Me.dtpDeNovaValidade.Value = New Date(2018, 4, 5, 0, 0, 0, 0)
        '
        'rdbExclusao
        '
        Me.rdbExclusao.AutoSize = True
        Me.rdbExclusao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbExclusao.Location = New System.Drawing.Point(211, 71)
        Me.rdbExclusao.Name = "rdbExclusao"
        Me.rdbExclusao.Size = New System.Drawing.Size(76, 17)
        Me.rdbExclusao.TabIndex = 15
        Me.rdbExclusao.Text = "Exclusão"
        Me.rdbExclusao.UseVisualStyleBackColor = True
        '
        'rdbAlteracao
        '
        Me.rdbAlteracao.AutoSize = True
        Me.rdbAlteracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbAlteracao.Location = New System.Drawing.Point(104, 71)
        Me.rdbAlteracao.Name = "rdbAlteracao"
        Me.rdbAlteracao.Size = New System.Drawing.Size(79, 17)
        Me.rdbAlteracao.TabIndex = 14
        Me.rdbAlteracao.Text = "Alteração"
        Me.rdbAlteracao.UseVisualStyleBackColor = True
        '
        'rdbInclusao
        '
        Me.rdbInclusao.AutoSize = True
        Me.rdbInclusao.Checked = True
        Me.rdbInclusao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbInclusao.Location = New System.Drawing.Point(9, 71)
        Me.rdbInclusao.Name = "rdbInclusao"
        Me.rdbInclusao.Size = New System.Drawing.Size(73, 17)
        Me.rdbInclusao.TabIndex = 13
        Me.rdbInclusao.TabStop = True
        Me.rdbInclusao.Text = "Inclusão"
        Me.rdbInclusao.UseVisualStyleBackColor = True
        '
        'grpInfoBloco
        '
        Me.grpInfoBloco.Controls.Add(Me.Label8)
        Me.grpInfoBloco.Controls.Add(Me.cmbSitPessoaJur)
        Me.grpInfoBloco.Controls.Add(Me.Label13)
        Me.grpInfoBloco.Controls.Add(Me.cmbIsencaoMulta)
        Me.grpInfoBloco.Controls.Add(Me.Label12)
        Me.grpInfoBloco.Controls.Add(Me.cmbDesonFolha)
        Me.grpInfoBloco.Controls.Add(Me.Label11)
        Me.grpInfoBloco.Controls.Add(Me.cmbEscritContabil)
        Me.grpInfoBloco.Controls.Add(Me.Label10)
        Me.grpInfoBloco.Controls.Add(Me.cmbClassTributaria)
        Me.grpInfoBloco.Location = New System.Drawing.Point(14, 182)
        Me.grpInfoBloco.Name = "grpInfoBloco"
        Me.grpInfoBloco.Size = New System.Drawing.Size(443, 207)
        Me.grpInfoBloco.TabIndex = 14
        Me.grpInfoBloco.TabStop = False
        Me.grpInfoBloco.Text = "Informações do bloco"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 13)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Situação da Pessoa Jurídica"
        '
        'cmbSitPessoaJur
        '
        Me.cmbSitPessoaJur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSitPessoaJur.DropDownWidth = 104
        Me.cmbSitPessoaJur.FormattingEnabled = True
        Me.cmbSitPessoaJur.Location = New System.Drawing.Point(9, 32)
        Me.cmbSitPessoaJur.Name = "cmbSitPessoaJur"
        Me.cmbSitPessoaJur.Size = New System.Drawing.Size(141, 21)
        Me.cmbSitPessoaJur.TabIndex = 31
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(131, 26)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Acordo internacional para " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "isenção de multa"
        '
        'cmbIsencaoMulta
        '
        Me.cmbIsencaoMulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIsencaoMulta.DropDownWidth = 104
        Me.cmbIsencaoMulta.FormattingEnabled = True
        Me.cmbIsencaoMulta.Location = New System.Drawing.Point(10, 137)
        Me.cmbIsencaoMulta.Name = "cmbIsencaoMulta"
        Me.cmbIsencaoMulta.Size = New System.Drawing.Size(104, 21)
        Me.cmbIsencaoMulta.TabIndex = 29
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(174, 121)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(167, 13)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "Desoneração da folha pela CPRB"
        '
        'cmbDesonFolha
        '
        Me.cmbDesonFolha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDesonFolha.DropDownWidth = 335
        Me.cmbDesonFolha.FormattingEnabled = True
        Me.cmbDesonFolha.Location = New System.Drawing.Point(177, 137)
        Me.cmbDesonFolha.Name = "cmbDesonFolha"
        Me.cmbDesonFolha.Size = New System.Drawing.Size(191, 21)
        Me.cmbDesonFolha.TabIndex = 27
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(174, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Escrituração contábil"
        '
        'cmbEscritContabil
        '
        Me.cmbEscritContabil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEscritContabil.DropDownWidth = 135
        Me.cmbEscritContabil.FormattingEnabled = True
        Me.cmbEscritContabil.Location = New System.Drawing.Point(177, 32)
        Me.cmbEscritContabil.Name = "cmbEscritContabil"
        Me.cmbEscritContabil.Size = New System.Drawing.Size(176, 21)
        Me.cmbEscritContabil.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Classificação tributária"
        '
        'cmbClassTributaria
        '
        Me.cmbClassTributaria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClassTributaria.DropDownWidth = 755
        Me.cmbClassTributaria.FormattingEnabled = True
        Me.cmbClassTributaria.Location = New System.Drawing.Point(10, 78)
        Me.cmbClassTributaria.Name = "cmbClassTributaria"
        Me.cmbClassTributaria.Size = New System.Drawing.Size(420, 21)
        Me.cmbClassTributaria.TabIndex = 21
        '
        'dtpAte
        '
        Me.dtpAte.CustomFormat = "MM/yyyy"
        Me.dtpAte.Enabled = False
        Me.dtpAte.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAte.Location = New System.Drawing.Point(338, 8)
        Me.dtpAte.Name = "dtpAte"
        Me.dtpAte.ShowUpDown = True
        Me.dtpAte.Size = New System.Drawing.Size(65, 20)
        Me.dtpAte.TabIndex = 24
        Me.dtpAte.Value = New Date(2018, 4, 5, 0, 0, 0, 0)
        '
        'dtpDe
        '
        Me.dtpDe.CustomFormat = "MM/yyyy"
        Me.dtpDe.Enabled = False
        Me.dtpDe.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDe.Location = New System.Drawing.Point(239, 8)
        Me.dtpDe.Name = "dtpDe"
        Me.dtpDe.ShowUpDown = True
        Me.dtpDe.Size = New System.Drawing.Size(65, 20)
        Me.dtpDe.TabIndex = 23
        Me.dtpDe.Value = New Date(2018, 4, 5, 0, 0, 0, 0)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(310, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(22, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "até"
        '
        'grpInfoContrib
        '
        Me.grpInfoContrib.Controls.Add(Me.Label17)
        Me.grpInfoContrib.Controls.Add(Me.txtEmailContato)
        Me.grpInfoContrib.Controls.Add(Me.txtCelularContato)
        Me.grpInfoContrib.Controls.Add(Me.txtCelContato)
        Me.grpInfoContrib.Controls.Add(Me.Label16)
        Me.grpInfoContrib.Controls.Add(Me.txtTelefoneContato)
        Me.grpInfoContrib.Controls.Add(Me.Label15)
        Me.grpInfoContrib.Controls.Add(Me.txtCPFContato)
        Me.grpInfoContrib.Controls.Add(Me.Label14)
        Me.grpInfoContrib.Controls.Add(Me.txtNomeContato)
        Me.grpInfoContrib.Controls.Add(Me.Label6)
        Me.grpInfoContrib.Controls.Add(Me.Label5)
        Me.grpInfoContrib.Controls.Add(Me.txttpInsc)
        Me.grpInfoContrib.Controls.Add(Me.txtnrInsc)
        Me.grpInfoContrib.Location = New System.Drawing.Point(466, 34)
        Me.grpInfoContrib.Name = "grpInfoContrib"
        Me.grpInfoContrib.Size = New System.Drawing.Size(443, 165)
        Me.grpInfoContrib.TabIndex = 15
        Me.grpInfoContrib.TabStop = False
        Me.grpInfoContrib.Text = "Informações do Contribuinte"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(307, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "E-mail"
        '
        'txtEmailContato
        '
        Me.txtEmailContato.Location = New System.Drawing.Point(310, 78)
        Me.txtEmailContato.MaxLength = 60
        Me.txtEmailContato.Name = "txtEmailContato"
        Me.txtEmailContato.Size = New System.Drawing.Size(124, 20)
        Me.txtEmailContato.TabIndex = 23
        '
        'txtCelularContato
        '
        Me.txtCelularContato.AutoSize = True
        Me.txtCelularContato.Location = New System.Drawing.Point(155, 106)
        Me.txtCelularContato.Name = "txtCelularContato"
        Me.txtCelularContato.Size = New System.Drawing.Size(39, 13)
        Me.txtCelularContato.TabIndex = 22
        Me.txtCelularContato.Text = "Celular"
        '
        'txtCelContato
        '
        Me.txtCelContato.Location = New System.Drawing.Point(158, 122)
        Me.txtCelContato.Mask = "(99) 00000-0000"
        Me.txtCelContato.Name = "txtCelContato"
        Me.txtCelContato.Size = New System.Drawing.Size(124, 20)
        Me.txtCelContato.TabIndex = 21
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 106)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 13)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Telefone"
        '
        'txtTelefoneContato
        '
        Me.txtTelefoneContato.Location = New System.Drawing.Point(9, 122)
        Me.txtTelefoneContato.Mask = "(99) 0000-0000"
        Me.txtTelefoneContato.Name = "txtTelefoneContato"
        Me.txtTelefoneContato.Size = New System.Drawing.Size(124, 20)
        Me.txtTelefoneContato.TabIndex = 19
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(155, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 13)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "CPF do Contato"
        '
        'txtCPFContato
        '
        Me.txtCPFContato.Location = New System.Drawing.Point(158, 78)
        Me.txtCPFContato.Mask = "000.000.000-00"
        Me.txtCPFContato.Name = "txtCPFContato"
        Me.txtCPFContato.Size = New System.Drawing.Size(131, 20)
        Me.txtCPFContato.TabIndex = 17
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Nome do Contato"
        '
        'txtNomeContato
        '
        Me.txtNomeContato.Location = New System.Drawing.Point(9, 80)
        Me.txtNomeContato.MaxLength = 70
        Me.txtNomeContato.Name = "txtNomeContato"
        Me.txtNomeContato.Size = New System.Drawing.Size(124, 20)
        Me.txtNomeContato.TabIndex = 13
        '
        'grpSoftHouse
        '
        Me.grpSoftHouse.Controls.Add(Me.txtCNPJSoft)
        Me.grpSoftHouse.Controls.Add(Me.Label24)
        Me.grpSoftHouse.Controls.Add(Me.txtContatoSoft)
        Me.grpSoftHouse.Controls.Add(Me.Label18)
        Me.grpSoftHouse.Controls.Add(Me.txtEmailSoft)
        Me.grpSoftHouse.Controls.Add(Me.Label20)
        Me.grpSoftHouse.Controls.Add(Me.txtTelefoneSoft)
        Me.grpSoftHouse.Controls.Add(Me.Label21)
        Me.grpSoftHouse.Controls.Add(Me.Label22)
        Me.grpSoftHouse.Controls.Add(Me.txtRazaoSocialSoft)
        Me.grpSoftHouse.Location = New System.Drawing.Point(466, 279)
        Me.grpSoftHouse.Name = "grpSoftHouse"
        Me.grpSoftHouse.Size = New System.Drawing.Size(443, 110)
        Me.grpSoftHouse.TabIndex = 16
        Me.grpSoftHouse.TabStop = False
        Me.grpSoftHouse.Text = "Software House"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 62)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(44, 13)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = "Contato"
        '
        'txtContatoSoft
        '
        Me.txtContatoSoft.Enabled = False
        Me.txtContatoSoft.Location = New System.Drawing.Point(9, 78)
        Me.txtContatoSoft.MaxLength = 70
        Me.txtContatoSoft.Name = "txtContatoSoft"
        Me.txtContatoSoft.ReadOnly = True
        Me.txtContatoSoft.Size = New System.Drawing.Size(131, 20)
        Me.txtContatoSoft.TabIndex = 25
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(307, 62)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 13)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "E-mail"
        '
        'txtEmailSoft
        '
        Me.txtEmailSoft.Enabled = False
        Me.txtEmailSoft.Location = New System.Drawing.Point(310, 78)
        Me.txtEmailSoft.MaxLength = 60
        Me.txtEmailSoft.Name = "txtEmailSoft"
        Me.txtEmailSoft.ReadOnly = True
        Me.txtEmailSoft.Size = New System.Drawing.Size(122, 20)
        Me.txtEmailSoft.TabIndex = 23
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(155, 62)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 13)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Telefone"
        '
        'txtTelefoneSoft
        '
        Me.txtTelefoneSoft.Enabled = False
        Me.txtTelefoneSoft.Location = New System.Drawing.Point(158, 78)
        Me.txtTelefoneSoft.Mask = "(99) 0000-0000"
        Me.txtTelefoneSoft.Name = "txtTelefoneSoft"
        Me.txtTelefoneSoft.ReadOnly = True
        Me.txtTelefoneSoft.Size = New System.Drawing.Size(131, 20)
        Me.txtTelefoneSoft.TabIndex = 19
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 13)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "CNPJ"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(155, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(70, 13)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Razão Social"
        '
        'txtRazaoSocialSoft
        '
        Me.txtRazaoSocialSoft.Enabled = False
        Me.txtRazaoSocialSoft.Location = New System.Drawing.Point(158, 34)
        Me.txtRazaoSocialSoft.MaxLength = 115
        Me.txtRazaoSocialSoft.Name = "txtRazaoSocialSoft"
        Me.txtRazaoSocialSoft.ReadOnly = True
        Me.txtRazaoSocialSoft.Size = New System.Drawing.Size(273, 20)
        Me.txtRazaoSocialSoft.TabIndex = 13
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnSalvar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(921, 25)
        Me.ToolStrip1.TabIndex = 17
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "Sair"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "Gerar"
        '
        'grpEFR
        '
        Me.grpEFR.Controls.Add(Me.txtCNPJEFR)
        Me.grpEFR.Controls.Add(Me.Label23)
        Me.grpEFR.Controls.Add(Me.Label19)
        Me.grpEFR.Controls.Add(Me.cmbEFR)
        Me.grpEFR.Location = New System.Drawing.Point(466, 205)
        Me.grpEFR.Name = "grpEFR"
        Me.grpEFR.Size = New System.Drawing.Size(443, 68)
        Me.grpEFR.TabIndex = 18
        Me.grpEFR.TabStop = False
        Me.grpEFR.Text = "Ente Federativo Responsável - EFR"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(155, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(34, 13)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "CNPJ"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 13)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "Órgão Público"
        '
        'cmbEFR
        '
        Me.cmbEFR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEFR.DropDownWidth = 104
        Me.cmbEFR.FormattingEnabled = True
        Me.cmbEFR.Location = New System.Drawing.Point(9, 36)
        Me.cmbEFR.Name = "cmbEFR"
        Me.cmbEFR.Size = New System.Drawing.Size(105, 21)
        Me.cmbEFR.TabIndex = 33
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(11, 11)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(222, 13)
        Me.Label26.TabIndex = 26
        Me.Label26.Text = "Período de validade das informações:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.dtpDe)
        Me.Panel1.Controls.Add(Me.grpEFR)
        Me.Panel1.Controls.Add(Me.dtpAte)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.grpSoftHouse)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.grpInfoContrib)
        Me.Panel1.Controls.Add(Me.grpInfoBloco)
        Me.Panel1.Location = New System.Drawing.Point(0, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(921, 397)
        Me.Panel1.TabIndex = 27
        '
        'txtCNPJEFR
        '
        Me.txtCNPJEFR.Enabled = False
        Me.txtCNPJEFR.Location = New System.Drawing.Point(158, 36)
        Me.txtCNPJEFR.MaxLength = 70
        Me.txtCNPJEFR.Name = "txtCNPJEFR"
        Me.txtCNPJEFR.Size = New System.Drawing.Size(156, 20)
        Me.txtCNPJEFR.TabIndex = 35
        '
        'txtCNPJSoft
        '
        Me.txtCNPJSoft.Enabled = False
        Me.txtCNPJSoft.Location = New System.Drawing.Point(9, 34)
        Me.txtCNPJSoft.MaxLength = 70
        Me.txtCNPJSoft.Name = "txtCNPJSoft"
        Me.txtCNPJSoft.ReadOnly = True
        Me.txtCNPJSoft.Size = New System.Drawing.Size(131, 20)
        Me.txtCNPJSoft.TabIndex = 36
        '
        'frmR1000
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(921, 428)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmR1000"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "R-1000 - Informações do Contribuinte  "
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpInfoBloco.ResumeLayout(False)
        Me.grpInfoBloco.PerformLayout()
        Me.grpInfoContrib.ResumeLayout(False)
        Me.grpInfoContrib.PerformLayout()
        Me.grpSoftHouse.ResumeLayout(False)
        Me.grpSoftHouse.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grpEFR.ResumeLayout(False)
        Me.grpEFR.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txttpInsc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtnrInsc As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpInfoBloco As System.Windows.Forms.GroupBox
    Friend WithEvents rdbExclusao As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAlteracao As System.Windows.Forms.RadioButton
    Friend WithEvents rdbInclusao As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbClassTributaria As System.Windows.Forms.ComboBox
    Friend WithEvents dtpDe As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAte As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbEscritContabil As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbDesonFolha As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbIsencaoMulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbSitPessoaJur As System.Windows.Forms.ComboBox
    Friend WithEvents grpInfoContrib As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNomeContato As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCPFContato As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTelefoneContato As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtCelularContato As System.Windows.Forms.Label
    Friend WithEvents txtCelContato As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtEmailContato As System.Windows.Forms.TextBox
    Friend WithEvents grpSoftHouse As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtEmailSoft As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTelefoneSoft As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtRazaoSocialSoft As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpEFR As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbEFR As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtContatoSoft As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpAteNovaValidade As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDeNovaValidade As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtCNPJEFR As System.Windows.Forms.TextBox
    Friend WithEvents txtCNPJSoft As System.Windows.Forms.TextBox
End Class
