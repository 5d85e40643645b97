<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R1050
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovoEvento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarEvento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.btnRefreshEventos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviarEvento = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpInfoContrib = New System.Windows.Forms.GroupBox()
        Me.dtpfimValid = New System.Windows.Forms.DateTimePicker()
        Me.dtpiniValid = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dtpfimValidNova = New System.Windows.Forms.DateTimePicker()
        Me.dtpiniValidNova = New System.Windows.Forms.DateTimePicker()
        Me.rdbExclusao = New System.Windows.Forms.RadioButton()
        Me.rdbAlteracao = New System.Windows.Forms.RadioButton()
        Me.rdbInclusao = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txttpInsc = New System.Windows.Forms.TextBox()
        Me.txtnrInsc = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblRazaoSocialLig = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtcnpjLig = New System.Windows.Forms.TextBox()
        Me.cmbtpEntLig = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DataGridEntidadesLigadas = New System.Windows.Forms.DataGridView()
        Me.dtpGeracao = New System.Windows.Forms.DateTimePicker()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpInfoContrib.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridEntidadesLigadas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnNovoEvento, Me.ToolStripSeparator3, Me.btnSalvarEvento, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripTextBox1, Me.btnRefreshEventos, Me.ToolStripSeparator4, Me.btnEnviarEvento})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(917, 25)
        Me.ToolStrip1.TabIndex = 18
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
        'btnNovoEvento
        '
        Me.btnNovoEvento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoEvento.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoEvento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoEvento.Name = "btnNovoEvento"
        Me.btnNovoEvento.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoEvento.Text = "Novo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvarEvento
        '
        Me.btnSalvarEvento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarEvento.Image = My.Resources.Resources.saveHS
        Me.btnSalvarEvento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarEvento.Name = "btnSalvarEvento"
        Me.btnSalvarEvento.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarEvento.Text = "Gerar"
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
        'btnRefreshEventos
        '
        Me.btnRefreshEventos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshEventos.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefreshEventos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshEventos.Name = "btnRefreshEventos"
        Me.btnRefreshEventos.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshEventos.Text = "Atualizar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnEnviarEvento
        '
        Me.btnEnviarEvento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEnviarEvento.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnEnviarEvento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEnviarEvento.Name = "btnEnviarEvento"
        Me.btnEnviarEvento.Size = New System.Drawing.Size(23, 22)
        Me.btnEnviarEvento.Text = "Enviar registros selecionados"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 201)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(399, 74)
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
        Me.grpInfoContrib.Controls.Add(Me.dtpfimValid)
        Me.grpInfoContrib.Controls.Add(Me.dtpiniValid)
        Me.grpInfoContrib.Controls.Add(Me.Label19)
        Me.grpInfoContrib.Controls.Add(Me.Label20)
        Me.grpInfoContrib.Controls.Add(Me.Label25)
        Me.grpInfoContrib.Controls.Add(Me.Label18)
        Me.grpInfoContrib.Controls.Add(Me.dtpfimValidNova)
        Me.grpInfoContrib.Controls.Add(Me.dtpiniValidNova)
        Me.grpInfoContrib.Controls.Add(Me.rdbExclusao)
        Me.grpInfoContrib.Controls.Add(Me.rdbAlteracao)
        Me.grpInfoContrib.Controls.Add(Me.rdbInclusao)
        Me.grpInfoContrib.Controls.Add(Me.Label6)
        Me.grpInfoContrib.Controls.Add(Me.Label5)
        Me.grpInfoContrib.Controls.Add(Me.txttpInsc)
        Me.grpInfoContrib.Controls.Add(Me.txtnrInsc)
        Me.grpInfoContrib.Location = New System.Drawing.Point(12, 281)
        Me.grpInfoContrib.Name = "grpInfoContrib"
        Me.grpInfoContrib.Size = New System.Drawing.Size(399, 181)
        Me.grpInfoContrib.TabIndex = 29
        Me.grpInfoContrib.TabStop = False
        Me.grpInfoContrib.Text = "Informações do Contribuinte"
        '
        'dtpfimValid
        '
        Me.dtpfimValid.CustomFormat = "MM/yyyy"
        Me.dtpfimValid.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpfimValid.Location = New System.Drawing.Point(296, 90)
        Me.dtpfimValid.Name = "dtpfimValid"
        Me.dtpfimValid.ShowUpDown = True
        Me.dtpfimValid.Size = New System.Drawing.Size(65, 20)
        Me.dtpfimValid.TabIndex = 36
        Me.dtpfimValid.Value = New Date(2018, 4, 5, 15, 56, 57, 0)
        '
        'dtpiniValid
        '
        Me.dtpiniValid.CustomFormat = "MM/yyyy"
        Me.dtpiniValid.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpiniValid.Location = New System.Drawing.Point(197, 90)
        Me.dtpiniValid.Name = "dtpiniValid"
        Me.dtpiniValid.ShowUpDown = True
        Me.dtpiniValid.Size = New System.Drawing.Size(65, 20)
        Me.dtpiniValid.TabIndex = 35
        Me.dtpiniValid.Value = New Date(2018, 4, 5, 15, 56, 57, 0)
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
        'dtpfimValidNova
        '
        Me.dtpfimValidNova.CustomFormat = "MM/yyyy"
        Me.dtpfimValidNova.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpfimValidNova.Location = New System.Drawing.Point(269, 121)
        Me.dtpfimValidNova.Name = "dtpfimValidNova"
        Me.dtpfimValidNova.ShowUpDown = True
        Me.dtpfimValidNova.Size = New System.Drawing.Size(65, 20)
        Me.dtpfimValidNova.TabIndex = 31
        Me.dtpfimValidNova.Value = New Date(2018, 4, 5, 15, 56, 57, 0)
        '
        'dtpiniValidNova
        '
        Me.dtpiniValidNova.CustomFormat = "MM/yyyy"
        Me.dtpiniValidNova.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpiniValidNova.Location = New System.Drawing.Point(170, 121)
        Me.dtpiniValidNova.Name = "dtpiniValidNova"
        Me.dtpiniValidNova.ShowUpDown = True
        Me.dtpiniValidNova.Size = New System.Drawing.Size(65, 20)
        Me.dtpiniValidNova.TabIndex = 30
        Me.dtpiniValidNova.Value = New Date(2018, 4, 5, 15, 56, 57, 0)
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
        Me.txttpInsc.Text = "1 - CNPJ"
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
        Me.GroupBox2.Controls.Add(Me.lblRazaoSocialLig)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtcnpjLig)
        Me.GroupBox2.Controls.Add(Me.cmbtpEntLig)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(417, 201)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(487, 123)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informações relacionadas a entidades ligadas"
        '
        'lblRazaoSocialLig
        '
        Me.lblRazaoSocialLig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRazaoSocialLig.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblRazaoSocialLig.Location = New System.Drawing.Point(136, 80)
        Me.lblRazaoSocialLig.Name = "lblRazaoSocialLig"
        Me.lblRazaoSocialLig.Size = New System.Drawing.Size(345, 17)
        Me.lblRazaoSocialLig.TabIndex = 26
        Me.lblRazaoSocialLig.Text = "Razão Social entidade ligada"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(124, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "CNPJ da entidade ligada"
        '
        'txtcnpjLig
        '
        Me.txtcnpjLig.Location = New System.Drawing.Point(9, 77)
        Me.txtcnpjLig.MaxLength = 14
        Me.txtcnpjLig.Name = "txtcnpjLig"
        Me.txtcnpjLig.Size = New System.Drawing.Size(121, 20)
        Me.txtcnpjLig.TabIndex = 14
        Me.txtcnpjLig.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbtpEntLig
        '
        Me.cmbtpEntLig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpEntLig.FormattingEnabled = True
        Me.cmbtpEntLig.Location = New System.Drawing.Point(9, 33)
        Me.cmbtpEntLig.Name = "cmbtpEntLig"
        Me.cmbtpEntLig.Size = New System.Drawing.Size(428, 21)
        Me.cmbtpEntLig.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(159, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Classificação da entidade ligada"
        '
        'DataGridEntidadesLigadas
        '
        Me.DataGridEntidadesLigadas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridEntidadesLigadas.Location = New System.Drawing.Point(0, 28)
        Me.DataGridEntidadesLigadas.Name = "DataGridEntidadesLigadas"
        Me.DataGridEntidadesLigadas.Size = New System.Drawing.Size(917, 167)
        Me.DataGridEntidadesLigadas.TabIndex = 44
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
        'R1050
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(917, 475)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpGeracao)
        Me.Controls.Add(Me.DataGridEntidadesLigadas)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpInfoContrib)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "R1050"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "R-1050 - Tabela de entidades ligadas"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpInfoContrib.ResumeLayout(False)
        Me.grpInfoContrib.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGridEntidadesLigadas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSalvarEvento As System.Windows.Forms.ToolStripButton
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
    Friend WithEvents cmbtpEntLig As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtcnpjLig As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtpfimValidNova As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpiniValidNova As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnNovoEvento As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridEntidadesLigadas As System.Windows.Forms.DataGridView
    Friend WithEvents dtpfimValid As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpiniValid As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnRefreshEventos As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEnviarEvento As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dtpGeracao As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblRazaoSocialLig As System.Windows.Forms.Label
End Class
