<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R1070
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnGerar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnEnviar = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpInfoContrib = New System.Windows.Forms.GroupBox
        Me.dtpAte = New System.Windows.Forms.DateTimePicker
        Me.dtpDe = New System.Windows.Forms.DateTimePicker
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.dtpAteNovaValidade = New System.Windows.Forms.DateTimePicker
        Me.dtpDeNovaValidade = New System.Windows.Forms.DateTimePicker
        Me.rdbExclusao = New System.Windows.Forms.RadioButton
        Me.rdbAlteracao = New System.Windows.Forms.RadioButton
        Me.rdbInclusao = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txttpInsc = New System.Windows.Forms.TextBox
        Me.txtnrInsc = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtnrProc = New System.Windows.Forms.TextBox
        Me.cmbTipoProcesso = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtcodSusp = New System.Windows.Forms.TextBox
        Me.cmbIndExigibilidade = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.dtpdtDecisao = New System.Windows.Forms.DateTimePicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbindDeposito = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtufVara = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtcodMunic = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtidVara = New System.Windows.Forms.TextBox
        Me.cmbindAutoria = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.grpSuspensaoExig = New System.Windows.Forms.GroupBox
        Me.grpInformacoesCompl = New System.Windows.Forms.GroupBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.dtpGeracao = New System.Windows.Forms.DateTimePicker
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpInfoContrib.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpSuspensaoExig.SuspendLayout()
        Me.grpInformacoesCompl.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnNovo, Me.ToolStripSeparator3, Me.btnGerar, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripTextBox1, Me.btnRefresh, Me.ToolStripSeparator4, Me.btnEnviar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(917, 25)
        Me.ToolStrip1.TabIndex = 18
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = Global.TorreNo.My.Resources.Resources.sair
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
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "Novo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnGerar
        '
        Me.btnGerar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnGerar.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnGerar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGerar.Name = "btnGerar"
        Me.btnGerar.Size = New System.Drawing.Size(23, 22)
        Me.btnGerar.Text = "Gerar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(66, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = Global.TorreNo.My.Resources.Resources.RefreshDocViewHS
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
        'btnEnviar
        '
        Me.btnEnviar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEnviar.Image = Global.TorreNo.My.Resources.Resources.DoubleRightArrowHS
        Me.btnEnviar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(23, 22)
        Me.btnEnviar.Text = "Enviar registros selecionados"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 201)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(443, 74)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações do ambiente"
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
        'grpInfoContrib
        '
        Me.grpInfoContrib.Controls.Add(Me.dtpAte)
        Me.grpInfoContrib.Controls.Add(Me.dtpDe)
        Me.grpInfoContrib.Controls.Add(Me.Label19)
        Me.grpInfoContrib.Controls.Add(Me.Label20)
        Me.grpInfoContrib.Controls.Add(Me.Label25)
        Me.grpInfoContrib.Controls.Add(Me.Label18)
        Me.grpInfoContrib.Controls.Add(Me.dtpAteNovaValidade)
        Me.grpInfoContrib.Controls.Add(Me.dtpDeNovaValidade)
        Me.grpInfoContrib.Controls.Add(Me.rdbExclusao)
        Me.grpInfoContrib.Controls.Add(Me.rdbAlteracao)
        Me.grpInfoContrib.Controls.Add(Me.rdbInclusao)
        Me.grpInfoContrib.Controls.Add(Me.Label6)
        Me.grpInfoContrib.Controls.Add(Me.Label5)
        Me.grpInfoContrib.Controls.Add(Me.txttpInsc)
        Me.grpInfoContrib.Controls.Add(Me.txtnrInsc)
        Me.grpInfoContrib.Location = New System.Drawing.Point(12, 281)
        Me.grpInfoContrib.Name = "grpInfoContrib"
        Me.grpInfoContrib.Size = New System.Drawing.Size(443, 181)
        Me.grpInfoContrib.TabIndex = 29
        Me.grpInfoContrib.TabStop = False
        Me.grpInfoContrib.Text = "Informações do Contribuinte"
        '
        'dtpAte
        '
        Me.dtpAte.CustomFormat = "MM/yyyy"
        Me.dtpAte.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAte.Location = New System.Drawing.Point(296, 90)
        Me.dtpAte.Name = "dtpAte"
        Me.dtpAte.ShowUpDown = True
        Me.dtpAte.Size = New System.Drawing.Size(65, 20)
        Me.dtpAte.TabIndex = 36
        Me.dtpAte.Value = New Date(2018, 4, 5, 15, 56, 57, 0)
        '
        'dtpDe
        '
        Me.dtpDe.CustomFormat = "MM/yyyy"
        Me.dtpDe.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDe.Location = New System.Drawing.Point(197, 90)
        Me.dtpDe.Name = "dtpDe"
        Me.dtpDe.ShowUpDown = True
        Me.dtpDe.Size = New System.Drawing.Size(65, 20)
        Me.dtpDe.TabIndex = 35
        Me.dtpDe.Value = New Date(2018, 4, 5, 15, 56, 57, 0)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 92)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(186, 13)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "Período de validade das informações:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(268, 91)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(22, 13)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "até"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(7, 124)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(159, 13)
        Me.Label25.TabIndex = 32
        Me.Label25.Text = "Nova validade das informações:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(241, 124)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(22, 13)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "até"
        '
        'dtpAteNovaValidade
        '
        Me.dtpAteNovaValidade.CustomFormat = "MM/yyyy"
        Me.dtpAteNovaValidade.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAteNovaValidade.Location = New System.Drawing.Point(269, 121)
        Me.dtpAteNovaValidade.Name = "dtpAteNovaValidade"
        Me.dtpAteNovaValidade.ShowUpDown = True
        Me.dtpAteNovaValidade.Size = New System.Drawing.Size(65, 20)
        Me.dtpAteNovaValidade.TabIndex = 31
        Me.dtpAteNovaValidade.Value = New Date(2018, 4, 5, 15, 56, 57, 0)
        '
        'dtpDeNovaValidade
        '
        Me.dtpDeNovaValidade.CustomFormat = "MM/yyyy"
        Me.dtpDeNovaValidade.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDeNovaValidade.Location = New System.Drawing.Point(170, 121)
        Me.dtpDeNovaValidade.Name = "dtpDeNovaValidade"
        Me.dtpDeNovaValidade.ShowUpDown = True
        Me.dtpDeNovaValidade.Size = New System.Drawing.Size(65, 20)
        Me.dtpDeNovaValidade.TabIndex = 30
        Me.dtpDeNovaValidade.Value = New Date(2018, 4, 5, 15, 56, 57, 0)
        '
        'rdbExclusao
        '
        Me.rdbExclusao.AutoSize = True
        Me.rdbExclusao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbExclusao.Location = New System.Drawing.Point(232, 62)
        Me.rdbExclusao.Name = "rdbExclusao"
        Me.rdbExclusao.Size = New System.Drawing.Size(76, 17)
        Me.rdbExclusao.TabIndex = 18
        Me.rdbExclusao.Text = "Exclusão"
        Me.rdbExclusao.UseVisualStyleBackColor = True
        '
        'rdbAlteracao
        '
        Me.rdbAlteracao.AutoSize = True
        Me.rdbAlteracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbAlteracao.Location = New System.Drawing.Point(120, 62)
        Me.rdbAlteracao.Name = "rdbAlteracao"
        Me.rdbAlteracao.Size = New System.Drawing.Size(79, 17)
        Me.rdbAlteracao.TabIndex = 17
        Me.rdbAlteracao.Text = "Alteração"
        Me.rdbAlteracao.UseVisualStyleBackColor = True
        '
        'rdbInclusao
        '
        Me.rdbInclusao.AutoSize = True
        Me.rdbInclusao.Checked = True
        Me.rdbInclusao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbInclusao.Location = New System.Drawing.Point(9, 62)
        Me.rdbInclusao.Name = "rdbInclusao"
        Me.rdbInclusao.Size = New System.Drawing.Size(73, 17)
        Me.rdbInclusao.TabIndex = 16
        Me.rdbInclusao.TabStop = True
        Me.rdbInclusao.Text = "Inclusão"
        Me.rdbInclusao.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(155, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "CNPJ/CPF"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Tipo de inscrição"
        '
        'txttpInsc
        '
        Me.txttpInsc.Location = New System.Drawing.Point(9, 34)
        Me.txttpInsc.Name = "txttpInsc"
        Me.txttpInsc.ReadOnly = True
        Me.txttpInsc.Size = New System.Drawing.Size(124, 20)
        Me.txttpInsc.TabIndex = 9
        '
        'txtnrInsc
        '
        Me.txtnrInsc.Location = New System.Drawing.Point(158, 34)
        Me.txtnrInsc.Name = "txtnrInsc"
        Me.txtnrInsc.ReadOnly = True
        Me.txtnrInsc.Size = New System.Drawing.Size(230, 20)
        Me.txtnrInsc.TabIndex = 11
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtnrProc)
        Me.GroupBox2.Controls.Add(Me.cmbTipoProcesso)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(461, 201)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(443, 74)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Processo"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(177, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Número do processo"
        '
        'txtnrProc
        '
        Me.txtnrProc.Location = New System.Drawing.Point(180, 33)
        Me.txtnrProc.MaxLength = 21
        Me.txtnrProc.Name = "txtnrProc"
        Me.txtnrProc.Size = New System.Drawing.Size(230, 20)
        Me.txtnrProc.TabIndex = 14
        '
        'cmbTipoProcesso
        '
        Me.cmbTipoProcesso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoProcesso.FormattingEnabled = True
        Me.cmbTipoProcesso.Location = New System.Drawing.Point(9, 33)
        Me.cmbTipoProcesso.Name = "cmbTipoProcesso"
        Me.cmbTipoProcesso.Size = New System.Drawing.Size(124, 21)
        Me.cmbTipoProcesso.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Tipo de processo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(175, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Código do indicativo da suspensão "
        '
        'txtcodSusp
        '
        Me.txtcodSusp.Location = New System.Drawing.Point(9, 35)
        Me.txtcodSusp.MaxLength = 14
        Me.txtcodSusp.Name = "txtcodSusp"
        Me.txtcodSusp.Size = New System.Drawing.Size(124, 20)
        Me.txtcodSusp.TabIndex = 16
        '
        'cmbIndExigibilidade
        '
        Me.cmbIndExigibilidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndExigibilidade.DropDownWidth = 400
        Me.cmbIndExigibilidade.FormattingEnabled = True
        Me.cmbIndExigibilidade.Location = New System.Drawing.Point(206, 35)
        Me.cmbIndExigibilidade.Name = "cmbIndExigibilidade"
        Me.cmbIndExigibilidade.Size = New System.Drawing.Size(197, 21)
        Me.cmbIndExigibilidade.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(203, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(197, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Indicativo de suspensão da exigibilidade"
        '
        'dtpdtDecisao
        '
        Me.dtpdtDecisao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdtDecisao.Location = New System.Drawing.Point(9, 79)
        Me.dtpdtDecisao.Name = "dtpdtDecisao"
        Me.dtpdtDecisao.ShowUpDown = True
        Me.dtpdtDecisao.Size = New System.Drawing.Size(85, 20)
        Me.dtpdtDecisao.TabIndex = 31
        Me.dtpdtDecisao.Value = New Date(2018, 4, 5, 15, 56, 57, 0)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 63)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 13)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Data da decisão"
        '
        'cmbindDeposito
        '
        Me.cmbindDeposito.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindDeposito.FormattingEnabled = True
        Me.cmbindDeposito.Location = New System.Drawing.Point(206, 78)
        Me.cmbindDeposito.Name = "cmbindDeposito"
        Me.cmbindDeposito.Size = New System.Drawing.Size(124, 21)
        Me.cmbindDeposito.TabIndex = 34
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(203, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(210, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Indicativo de depósito do montante integral"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "UF da Vara"
        '
        'txtufVara
        '
        Me.txtufVara.Location = New System.Drawing.Point(10, 32)
        Me.txtufVara.MaxLength = 2
        Me.txtufVara.Name = "txtufVara"
        Me.txtufVara.Size = New System.Drawing.Size(58, 20)
        Me.txtufVara.TabIndex = 35
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(77, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 13)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "Código do município"
        '
        'txtcodMunic
        '
        Me.txtcodMunic.Location = New System.Drawing.Point(80, 32)
        Me.txtcodMunic.MaxLength = 7
        Me.txtcodMunic.Name = "txtcodMunic"
        Me.txtcodMunic.Size = New System.Drawing.Size(95, 20)
        Me.txtcodMunic.TabIndex = 37
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(203, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(157, 13)
        Me.Label16.TabIndex = 40
        Me.Label16.Tag = "Código de "
        Me.Label16.Text = "Código de identificação da vara"
        '
        'txtidVara
        '
        Me.txtidVara.Location = New System.Drawing.Point(206, 32)
        Me.txtidVara.MaxLength = 2
        Me.txtidVara.Name = "txtidVara"
        Me.txtidVara.Size = New System.Drawing.Size(58, 20)
        Me.txtidVara.TabIndex = 39
        '
        'cmbindAutoria
        '
        Me.cmbindAutoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindAutoria.DropDownWidth = 210
        Me.cmbindAutoria.FormattingEnabled = True
        Me.cmbindAutoria.Location = New System.Drawing.Point(10, 81)
        Me.cmbindAutoria.Name = "cmbindAutoria"
        Me.cmbindAutoria.Size = New System.Drawing.Size(124, 21)
        Me.cmbindAutoria.TabIndex = 42
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(180, 13)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "Indicativo da autoria da ação judicial"
        '
        'grpSuspensaoExig
        '
        Me.grpSuspensaoExig.Controls.Add(Me.cmbIndExigibilidade)
        Me.grpSuspensaoExig.Controls.Add(Me.txtcodSusp)
        Me.grpSuspensaoExig.Controls.Add(Me.Label10)
        Me.grpSuspensaoExig.Controls.Add(Me.Label11)
        Me.grpSuspensaoExig.Controls.Add(Me.dtpdtDecisao)
        Me.grpSuspensaoExig.Controls.Add(Me.Label12)
        Me.grpSuspensaoExig.Controls.Add(Me.Label13)
        Me.grpSuspensaoExig.Controls.Add(Me.cmbindDeposito)
        Me.grpSuspensaoExig.Location = New System.Drawing.Point(461, 281)
        Me.grpSuspensaoExig.Name = "grpSuspensaoExig"
        Me.grpSuspensaoExig.Size = New System.Drawing.Size(443, 113)
        Me.grpSuspensaoExig.TabIndex = 31
        Me.grpSuspensaoExig.TabStop = False
        Me.grpSuspensaoExig.Text = "Supensão de exigibilidade de tributos"
        '
        'grpInformacoesCompl
        '
        Me.grpInformacoesCompl.Controls.Add(Me.Label16)
        Me.grpInformacoesCompl.Controls.Add(Me.cmbindAutoria)
        Me.grpInformacoesCompl.Controls.Add(Me.txtufVara)
        Me.grpInformacoesCompl.Controls.Add(Me.Label14)
        Me.grpInformacoesCompl.Controls.Add(Me.Label17)
        Me.grpInformacoesCompl.Controls.Add(Me.txtcodMunic)
        Me.grpInformacoesCompl.Controls.Add(Me.Label15)
        Me.grpInformacoesCompl.Controls.Add(Me.txtidVara)
        Me.grpInformacoesCompl.Location = New System.Drawing.Point(461, 400)
        Me.grpInformacoesCompl.Name = "grpInformacoesCompl"
        Me.grpInformacoesCompl.Size = New System.Drawing.Size(443, 120)
        Me.grpInformacoesCompl.TabIndex = 43
        Me.grpInformacoesCompl.TabStop = False
        Me.grpInformacoesCompl.Text = "Informações complementares do processo judicial"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(917, 167)
        Me.DataGridView1.TabIndex = 44
        '
        'dtpGeracao
        '
        Me.dtpGeracao.CustomFormat = "MM/yyyy"
        Me.dtpGeracao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeracao.Location = New System.Drawing.Point(177, 3)
        Me.dtpGeracao.Name = "dtpGeracao"
        Me.dtpGeracao.ShowUpDown = True
        Me.dtpGeracao.Size = New System.Drawing.Size(66, 20)
        Me.dtpGeracao.TabIndex = 45
        '
        'R1070
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(917, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpGeracao)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.grpInformacoesCompl)
        Me.Controls.Add(Me.grpSuspensaoExig)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpInfoContrib)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "R1070"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "R-1070 - Tabela de Processos Administrativos/Judiciais"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpInfoContrib.ResumeLayout(False)
        Me.grpInfoContrib.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpSuspensaoExig.ResumeLayout(False)
        Me.grpSuspensaoExig.PerformLayout()
        Me.grpInformacoesCompl.ResumeLayout(False)
        Me.grpInformacoesCompl.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnGerar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpInfoContrib As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txttpInsc As System.Windows.Forms.TextBox
    Friend WithEvents txtnrInsc As System.Windows.Forms.TextBox
    Friend WithEvents rdbExclusao As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAlteracao As System.Windows.Forms.RadioButton
    Friend WithEvents rdbInclusao As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTipoProcesso As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtnrProc As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbIndExigibilidade As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtcodSusp As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpdtDecisao As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbindDeposito As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtcodMunic As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtufVara As System.Windows.Forms.TextBox
    Friend WithEvents cmbindAutoria As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtidVara As System.Windows.Forms.TextBox
    Friend WithEvents grpSuspensaoExig As System.Windows.Forms.GroupBox
    Friend WithEvents grpInformacoesCompl As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtpAteNovaValidade As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDeNovaValidade As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents dtpAte As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDe As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEnviar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dtpGeracao As System.Windows.Forms.DateTimePicker
End Class
