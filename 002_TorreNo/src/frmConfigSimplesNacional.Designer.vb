<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigSimplesNacional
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigSimplesNacional))
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbCaixaEntrada = New System.Windows.Forms.ToolStripComboBox()
        Me.tstExcluir = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovoParametro = New System.Windows.Forms.ToolStripButton()
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton()
        Me.tbpConfig = New System.Windows.Forms.TabControl()
        Me.tpGeral = New System.Windows.Forms.TabPage()
        Me.txtCodigoAcessoSimplesNacional = New System.Windows.Forms.TextBox()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.txtCPFResponsavelSimplesNacional = New System.Windows.Forms.TextBox()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.txtCNPJSimplesNacional = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.ckbFatorR = New System.Windows.Forms.CheckBox()
        Me.ckbSeparaDAS = New System.Windows.Forms.CheckBox()
        Me.cmbAnexo = New System.Windows.Forms.ComboBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.tbpParamCodServico = New System.Windows.Forms.TabPage()
        Me.dtgParamCodServico = New System.Windows.Forms.DataGridView()
        Me.cklbSubAnexos = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigoServico = New System.Windows.Forms.TextBox()
        Me.rdbOutrosAnexosN = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosM = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosL = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosK = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosJ = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosI = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosH = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosG = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosF = New System.Windows.Forms.RadioButton()
        Me.rdbOutrosAnexosE = New System.Windows.Forms.RadioButton()
        Me.ToolBar1.SuspendLayout()
        Me.tbpConfig.SuspendLayout()
        Me.tpGeral.SuspendLayout()
        Me.tbpParamCodServico.SuspendLayout()
        CType(Me.dtgParamCodServico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnSalvar, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.cmbCaixaEntrada, Me.tstExcluir, Me.btnNovoParametro, Me.btnExcluir})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(1234, 25)
        Me.ToolBar1.TabIndex = 130
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "Sair"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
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
        Me.btnSalvar.Text = "Salvar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(101, 22)
        Me.ToolStripLabel1.Text = "Caixa de Entrada:"
        '
        'cmbCaixaEntrada
        '
        Me.cmbCaixaEntrada.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCaixaEntrada.Name = "cmbCaixaEntrada"
        Me.cmbCaixaEntrada.Size = New System.Drawing.Size(480, 25)
        '
        'tstExcluir
        '
        Me.tstExcluir.Name = "tstExcluir"
        Me.tstExcluir.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoParametro
        '
        Me.btnNovoParametro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoParametro.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoParametro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoParametro.Name = "btnNovoParametro"
        Me.btnNovoParametro.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoParametro.Text = "Novo Parâmetro"
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "Excluir"
        '
        'tbpConfig
        '
        Me.tbpConfig.Controls.Add(Me.tpGeral)
        Me.tbpConfig.Controls.Add(Me.tbpParamCodServico)
        Me.tbpConfig.Location = New System.Drawing.Point(0, 29)
        Me.tbpConfig.Name = "tbpConfig"
        Me.tbpConfig.SelectedIndex = 0
        Me.tbpConfig.Size = New System.Drawing.Size(1234, 620)
        Me.tbpConfig.TabIndex = 131
        '
        'tpGeral
        '
        Me.tpGeral.Controls.Add(Me.txtCodigoAcessoSimplesNacional)
        Me.tpGeral.Controls.Add(Me.Label145)
        Me.tpGeral.Controls.Add(Me.txtCPFResponsavelSimplesNacional)
        Me.tpGeral.Controls.Add(Me.Label144)
        Me.tpGeral.Controls.Add(Me.txtCNPJSimplesNacional)
        Me.tpGeral.Controls.Add(Me.Label93)
        Me.tpGeral.Controls.Add(Me.ckbFatorR)
        Me.tpGeral.Controls.Add(Me.ckbSeparaDAS)
        Me.tpGeral.Controls.Add(Me.cmbAnexo)
        Me.tpGeral.Controls.Add(Me.Label101)
        Me.tpGeral.Location = New System.Drawing.Point(4, 22)
        Me.tpGeral.Name = "tpGeral"
        Me.tpGeral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeral.Size = New System.Drawing.Size(1226, 594)
        Me.tpGeral.TabIndex = 0
        Me.tpGeral.Text = "Geral"
        Me.tpGeral.UseVisualStyleBackColor = True
        '
        'txtCodigoAcessoSimplesNacional
        '
        Me.txtCodigoAcessoSimplesNacional.Location = New System.Drawing.Point(9, 197)
        Me.txtCodigoAcessoSimplesNacional.Name = "txtCodigoAcessoSimplesNacional"
        Me.txtCodigoAcessoSimplesNacional.Size = New System.Drawing.Size(164, 20)
        Me.txtCodigoAcessoSimplesNacional.TabIndex = 170
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(8, 181)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(96, 13)
        Me.Label145.TabIndex = 169
        Me.Label145.Text = "Código de Acesso:"
        '
        'txtCPFResponsavelSimplesNacional
        '
        Me.txtCPFResponsavelSimplesNacional.Location = New System.Drawing.Point(9, 154)
        Me.txtCPFResponsavelSimplesNacional.MaxLength = 11
        Me.txtCPFResponsavelSimplesNacional.Name = "txtCPFResponsavelSimplesNacional"
        Me.txtCPFResponsavelSimplesNacional.Size = New System.Drawing.Size(164, 20)
        Me.txtCPFResponsavelSimplesNacional.TabIndex = 168
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(8, 138)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(165, 13)
        Me.Label144.TabIndex = 167
        Me.Label144.Text = "Número do CPF do Responsável:"
        '
        'txtCNPJSimplesNacional
        '
        Me.txtCNPJSimplesNacional.Enabled = False
        Me.txtCNPJSimplesNacional.Location = New System.Drawing.Point(9, 111)
        Me.txtCNPJSimplesNacional.MaxLength = 14
        Me.txtCNPJSimplesNacional.Name = "txtCNPJSimplesNacional"
        Me.txtCNPJSimplesNacional.Size = New System.Drawing.Size(164, 20)
        Me.txtCNPJSimplesNacional.TabIndex = 166
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(8, 95)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(92, 13)
        Me.Label93.TabIndex = 165
        Me.Label93.Text = "Número do CNPJ:"
        '
        'ckbFatorR
        '
        Me.ckbFatorR.AutoSize = True
        Me.ckbFatorR.Location = New System.Drawing.Point(9, 66)
        Me.ckbFatorR.Name = "ckbFatorR"
        Me.ckbFatorR.Size = New System.Drawing.Size(75, 17)
        Me.ckbFatorR.TabIndex = 160
        Me.ckbFatorR.Text = "Fator R (x)"
        Me.ckbFatorR.UseVisualStyleBackColor = True
        '
        'ckbSeparaDAS
        '
        Me.ckbSeparaDAS.AutoSize = True
        Me.ckbSeparaDAS.Location = New System.Drawing.Point(9, 43)
        Me.ckbSeparaDAS.Name = "ckbSeparaDAS"
        Me.ckbSeparaDAS.Size = New System.Drawing.Size(238, 17)
        Me.ckbSeparaDAS.TabIndex = 159
        Me.ckbSeparaDAS.Text = "Contribuinte recolhe o ISS Separado da DAS"
        Me.ckbSeparaDAS.UseVisualStyleBackColor = True
        '
        'cmbAnexo
        '
        Me.cmbAnexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnexo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAnexo.FormattingEnabled = True
        Me.cmbAnexo.Items.AddRange(New Object() {"", "III", "IV", "V", "VI"})
        Me.cmbAnexo.Location = New System.Drawing.Point(52, 6)
        Me.cmbAnexo.Name = "cmbAnexo"
        Me.cmbAnexo.Size = New System.Drawing.Size(121, 21)
        Me.cmbAnexo.TabIndex = 133
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(6, 9)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(40, 13)
        Me.Label101.TabIndex = 134
        Me.Label101.Text = "Anexo:"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbpParamCodServico
        '
        Me.tbpParamCodServico.Controls.Add(Me.dtgParamCodServico)
        Me.tbpParamCodServico.Controls.Add(Me.cklbSubAnexos)
        Me.tbpParamCodServico.Controls.Add(Me.Label1)
        Me.tbpParamCodServico.Controls.Add(Me.txtCodigoServico)
        Me.tbpParamCodServico.Controls.Add(Me.rdbOutrosAnexosN)
        Me.tbpParamCodServico.Controls.Add(Me.rdbOutrosAnexosM)
        Me.tbpParamCodServico.Controls.Add(Me.rdbOutrosAnexosL)
        Me.tbpParamCodServico.Controls.Add(Me.rdbOutrosAnexosK)
        Me.tbpParamCodServico.Controls.Add(Me.rdbOutrosAnexosJ)
        Me.tbpParamCodServico.Controls.Add(Me.rdbOutrosAnexosI)
        Me.tbpParamCodServico.Controls.Add(Me.rdbOutrosAnexosH)
        Me.tbpParamCodServico.Controls.Add(Me.rdbOutrosAnexosG)
        Me.tbpParamCodServico.Controls.Add(Me.rdbOutrosAnexosF)
        Me.tbpParamCodServico.Controls.Add(Me.rdbOutrosAnexosE)
        Me.tbpParamCodServico.Location = New System.Drawing.Point(4, 22)
        Me.tbpParamCodServico.Name = "tbpParamCodServico"
        Me.tbpParamCodServico.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpParamCodServico.Size = New System.Drawing.Size(1226, 594)
        Me.tbpParamCodServico.TabIndex = 1
        Me.tbpParamCodServico.Text = "Parametrização de Código de Serviço"
        Me.tbpParamCodServico.UseVisualStyleBackColor = True
        '
        'dtgParamCodServico
        '
        Me.dtgParamCodServico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgParamCodServico.Location = New System.Drawing.Point(3, 2)
        Me.dtgParamCodServico.Name = "dtgParamCodServico"
        Me.dtgParamCodServico.Size = New System.Drawing.Size(1220, 154)
        Me.dtgParamCodServico.TabIndex = 32
        '
        'cklbSubAnexos
        '
        Me.cklbSubAnexos.FormattingEnabled = True
        Me.cklbSubAnexos.Location = New System.Drawing.Point(3, 434)
        Me.cklbSubAnexos.Name = "cklbSubAnexos"
        Me.cklbSubAnexos.Size = New System.Drawing.Size(1220, 154)
        Me.cklbSubAnexos.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(291, 26)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Digite os códigos de serviço, separados por ponto e vírgula " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Exemplo: 7.02;7.05;14.0" & _
    "2)"
        '
        'txtCodigoServico
        '
        Me.txtCodigoServico.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodigoServico.Location = New System.Drawing.Point(11, 190)
        Me.txtCodigoServico.Name = "txtCodigoServico"
        Me.txtCodigoServico.Size = New System.Drawing.Size(765, 20)
        Me.txtCodigoServico.TabIndex = 29
        '
        'rdbOutrosAnexosN
        '
        Me.rdbOutrosAnexosN.AutoSize = True
        Me.rdbOutrosAnexosN.Location = New System.Drawing.Point(8, 411)
        Me.rdbOutrosAnexosN.Name = "rdbOutrosAnexosN"
        Me.rdbOutrosAnexosN.Size = New System.Drawing.Size(346, 17)
        Me.rdbOutrosAnexosN.TabIndex = 27
        Me.rdbOutrosAnexosN.Text = "Atividades com incidência simultânea de IPI e de ISS para o exterior"
        Me.rdbOutrosAnexosN.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosM
        '
        Me.rdbOutrosAnexosM.AutoSize = True
        Me.rdbOutrosAnexosM.Location = New System.Drawing.Point(8, 392)
        Me.rdbOutrosAnexosM.Name = "rdbOutrosAnexosM"
        Me.rdbOutrosAnexosM.Size = New System.Drawing.Size(384, 17)
        Me.rdbOutrosAnexosM.TabIndex = 26
        Me.rdbOutrosAnexosM.Text = "Atividades com incidência simultânea de IPI e de ISS, exceto para o exterior"
        Me.rdbOutrosAnexosM.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosL
        '
        Me.rdbOutrosAnexosL.AutoSize = True
        Me.rdbOutrosAnexosL.Location = New System.Drawing.Point(8, 360)
        Me.rdbOutrosAnexosL.Name = "rdbOutrosAnexosL"
        Me.rdbOutrosAnexosL.Size = New System.Drawing.Size(765, 30)
        Me.rdbOutrosAnexosL.TabIndex = 25
        Me.rdbOutrosAnexosL.Text = resources.GetString("rdbOutrosAnexosL.Text")
        Me.rdbOutrosAnexosL.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosK
        '
        Me.rdbOutrosAnexosK.AutoSize = True
        Me.rdbOutrosAnexosK.Location = New System.Drawing.Point(8, 328)
        Me.rdbOutrosAnexosK.Name = "rdbOutrosAnexosK"
        Me.rdbOutrosAnexosK.Size = New System.Drawing.Size(765, 30)
        Me.rdbOutrosAnexosK.TabIndex = 24
        Me.rdbOutrosAnexosK.Text = resources.GetString("rdbOutrosAnexosK.Text")
        Me.rdbOutrosAnexosK.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosJ
        '
        Me.rdbOutrosAnexosJ.AutoSize = True
        Me.rdbOutrosAnexosJ.Location = New System.Drawing.Point(8, 309)
        Me.rdbOutrosAnexosJ.Name = "rdbOutrosAnexosJ"
        Me.rdbOutrosAnexosJ.Size = New System.Drawing.Size(530, 17)
        Me.rdbOutrosAnexosJ.TabIndex = 23
        Me.rdbOutrosAnexosJ.Text = "Prestação de Serviços relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 11" & _
    "6/2003, para o exterior"
        Me.rdbOutrosAnexosJ.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosI
        '
        Me.rdbOutrosAnexosI.AutoSize = True
        Me.rdbOutrosAnexosI.Location = New System.Drawing.Point(8, 290)
        Me.rdbOutrosAnexosI.Name = "rdbOutrosAnexosI"
        Me.rdbOutrosAnexosI.Size = New System.Drawing.Size(202, 17)
        Me.rdbOutrosAnexosI.TabIndex = 22
        Me.rdbOutrosAnexosI.Text = "Prestação de Serviços para o exterior"
        Me.rdbOutrosAnexosI.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosH
        '
        Me.rdbOutrosAnexosH.AutoSize = True
        Me.rdbOutrosAnexosH.Location = New System.Drawing.Point(8, 271)
        Me.rdbOutrosAnexosH.Name = "rdbOutrosAnexosH"
        Me.rdbOutrosAnexosH.Size = New System.Drawing.Size(592, 17)
        Me.rdbOutrosAnexosH.TabIndex = 21
        Me.rdbOutrosAnexosH.Text = "Prestação de Serviços relacionados nos subitens 7.02, 7.05 e 16.1 da lista anexa " & _
    "à LC 116/2003, exceto para o exterior"
        Me.rdbOutrosAnexosH.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosG
        '
        Me.rdbOutrosAnexosG.AutoSize = True
        Me.rdbOutrosAnexosG.Location = New System.Drawing.Point(8, 252)
        Me.rdbOutrosAnexosG.Name = "rdbOutrosAnexosG"
        Me.rdbOutrosAnexosG.Size = New System.Drawing.Size(240, 17)
        Me.rdbOutrosAnexosG.TabIndex = 20
        Me.rdbOutrosAnexosG.Text = "Prestação de Serviços, exceto para o exterior"
        Me.rdbOutrosAnexosG.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosF
        '
        Me.rdbOutrosAnexosF.AutoSize = True
        Me.rdbOutrosAnexosF.Location = New System.Drawing.Point(8, 233)
        Me.rdbOutrosAnexosF.Name = "rdbOutrosAnexosF"
        Me.rdbOutrosAnexosF.Size = New System.Drawing.Size(217, 17)
        Me.rdbOutrosAnexosF.TabIndex = 19
        Me.rdbOutrosAnexosF.Text = "Locação de bens móveis para o exterior "
        Me.rdbOutrosAnexosF.UseVisualStyleBackColor = True
        '
        'rdbOutrosAnexosE
        '
        Me.rdbOutrosAnexosE.AutoSize = True
        Me.rdbOutrosAnexosE.Checked = True
        Me.rdbOutrosAnexosE.Location = New System.Drawing.Point(8, 214)
        Me.rdbOutrosAnexosE.Name = "rdbOutrosAnexosE"
        Me.rdbOutrosAnexosE.Size = New System.Drawing.Size(255, 17)
        Me.rdbOutrosAnexosE.TabIndex = 18
        Me.rdbOutrosAnexosE.TabStop = True
        Me.rdbOutrosAnexosE.Text = "Locação de bens móveis, exceto para o exterior "
        Me.rdbOutrosAnexosE.UseVisualStyleBackColor = True
        '
        'frmConfigSimplesNacional
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1234, 652)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbpConfig)
        Me.Controls.Add(Me.ToolBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmConfigSimplesNacional"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurações do Simples Nacional"
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.tbpConfig.ResumeLayout(False)
        Me.tpGeral.ResumeLayout(False)
        Me.tpGeral.PerformLayout()
        Me.tbpParamCodServico.ResumeLayout(False)
        Me.tbpParamCodServico.PerformLayout()
        CType(Me.dtgParamCodServico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbpConfig As System.Windows.Forms.TabControl
    Friend WithEvents tpGeral As System.Windows.Forms.TabPage
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbCaixaEntrada As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmbAnexo As System.Windows.Forms.ComboBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents ckbFatorR As System.Windows.Forms.CheckBox
    Friend WithEvents ckbSeparaDAS As System.Windows.Forms.CheckBox
    Friend WithEvents txtCodigoAcessoSimplesNacional As System.Windows.Forms.TextBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents txtCPFResponsavelSimplesNacional As System.Windows.Forms.TextBox
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents txtCNPJSimplesNacional As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents tbpParamCodServico As System.Windows.Forms.TabPage
    Friend WithEvents rdbOutrosAnexosN As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosM As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosL As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosK As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosJ As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosI As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosH As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosG As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosF As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutrosAnexosE As System.Windows.Forms.RadioButton
    Friend WithEvents txtCodigoServico As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cklbSubAnexos As System.Windows.Forms.CheckedListBox
    Friend WithEvents dtgParamCodServico As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstExcluir As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNovoParametro As System.Windows.Forms.ToolStripButton
End Class
