Partial Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(6, 235)
        Me.Label31.Name = "Label31"
        Me.Label31.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label31.Size = New System.Drawing.Size(33, 20)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "009"
        '
        'lblVL_TOT_AJ_CREDITOS
        '
        Me.lblVL_TOT_AJ_CREDITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_AJ_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_AJ_CREDITOS.CausesValidation = False
        Me.lblVL_TOT_AJ_CREDITOS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_AJ_CREDITOS.Location = New System.Drawing.Point(38, 235)
        Me.lblVL_TOT_AJ_CREDITOS.Name = "lblVL_TOT_AJ_CREDITOS"
        Me.lblVL_TOT_AJ_CREDITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_AJ_CREDITOS.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_TOT_AJ_CREDITOS.TabIndex = 33
        Me.lblVL_TOT_AJ_CREDITOS.Text = "Ajustes dos créditos"
        '
        'grpRecolhimento
        '
        Me.grpRecolhimento.Controls.Add(Me.BtnGAREICMS)
        Me.grpRecolhimento.Controls.Add(Me.btnExcluir)
        Me.grpRecolhimento.Controls.Add(Me.btnLimpar)
        Me.grpRecolhimento.Controls.Add(Me.btnAdicionar)
        Me.grpRecolhimento.Controls.Add(Me.txtValor)
        Me.grpRecolhimento.Controls.Add(Me.Label6)
        Me.grpRecolhimento.Controls.Add(Me.dtgE116)
        Me.grpRecolhimento.Controls.Add(Me.btnSalvar)
        Me.grpRecolhimento.Controls.Add(Me.cmbCOD_OR)
        Me.grpRecolhimento.Controls.Add(Me.txtCOD_REC)
        Me.grpRecolhimento.Controls.Add(Me.Label106)
        Me.grpRecolhimento.Controls.Add(Me.Label105)
        Me.grpRecolhimento.Controls.Add(Me.txtDT_VCTO)
        Me.grpRecolhimento.Location = New System.Drawing.Point(9, 459)
        Me.grpRecolhimento.Name = "grpRecolhimento"
        Me.grpRecolhimento.Size = New System.Drawing.Size(383, 212)
        Me.grpRecolhimento.TabIndex = 68
        Me.grpRecolhimento.TabStop = False
        Me.grpRecolhimento.Text = "Recolhimento Imposto Devido "
        '
        'BtnGAREICMS
        '
        Me.BtnGAREICMS.Image = My.Resources.Resources.PrintHS
        Me.BtnGAREICMS.Location = New System.Drawing.Point(275, 12)
        Me.BtnGAREICMS.Name = "BtnGAREICMS"
        Me.BtnGAREICMS.Size = New System.Drawing.Size(32, 24)
        Me.BtnGAREICMS.TabIndex = 130
        Me.BtnGAREICMS.UseVisualStyleBackColor = True
        '
        'btnExcluir
        '
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.Location = New System.Drawing.Point(348, 59)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(32, 24)
        Me.btnExcluir.TabIndex = 129
        Me.btnExcluir.UseVisualStyleBackColor = True
        '
        'btnLimpar
        '
        Me.btnLimpar.Image = My.Resources.Resources.NewDocumentHS
        Me.btnLimpar.Location = New System.Drawing.Point(313, 12)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(32, 24)
        Me.btnLimpar.TabIndex = 128
        Me.btnLimpar.UseVisualStyleBackColor = True
        '
        'btnAdicionar
        '
        Me.btnAdicionar.Image = My.Resources.Resources.AddTableHS
        Me.btnAdicionar.Location = New System.Drawing.Point(313, 60)
        Me.btnAdicionar.Name = "btnAdicionar"
        Me.btnAdicionar.Size = New System.Drawing.Size(32, 24)
        Me.btnAdicionar.TabIndex = 70
        Me.btnAdicionar.UseVisualStyleBackColor = True
        '
        'txtValor
        '
        Me.txtValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor.Location = New System.Drawing.Point(209, 62)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtValor.Size = New System.Drawing.Size(93, 20)
        Me.txtValor.TabIndex = 69
        Me.txtValor.Text = "0,00"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(169, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Valor:"
        '
        'dtgE116
        '
        Me.dtgE116.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE116.Location = New System.Drawing.Point(6, 88)
        Me.dtgE116.Name = "dtgE116"
        Me.dtgE116.Size = New System.Drawing.Size(377, 121)
        Me.dtgE116.TabIndex = 10
        '
        'btnSalvar
        '
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.Location = New System.Drawing.Point(348, 12)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(32, 24)
        Me.btnSalvar.TabIndex = 10
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'cmbCOD_OR
        '
        Me.cmbCOD_OR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_OR.FormattingEnabled = True
        Me.cmbCOD_OR.Location = New System.Drawing.Point(9, 36)
        Me.cmbCOD_OR.Name = "cmbCOD_OR"
        Me.cmbCOD_OR.Size = New System.Drawing.Size(371, 21)
        Me.cmbCOD_OR.TabIndex = 9
        '
        'txtCOD_REC
        '
        Me.txtCOD_REC.Location = New System.Drawing.Point(94, 63)
        Me.txtCOD_REC.MaxLength = 10
        Me.txtCOD_REC.Name = "txtCOD_REC"
        Me.txtCOD_REC.Size = New System.Drawing.Size(63, 20)
        Me.txtCOD_REC.TabIndex = 8
        Me.txtCOD_REC.Text = "999999999"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(12, 65)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(83, 13)
        Me.Label106.TabIndex = 7
        Me.Label106.Text = "Código Receita:"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(7, 16)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(96, 13)
        Me.Label105.TabIndex = 5
        Me.Label105.Text = "Obrigação e Vcto.:"
        '
        'txtDT_VCTO
        '
        Me.txtDT_VCTO.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDT_VCTO.Location = New System.Drawing.Point(109, 12)
        Me.txtDT_VCTO.Name = "txtDT_VCTO"
        Me.txtDT_VCTO.Size = New System.Drawing.Size(78, 20)
        Me.txtDT_VCTO.TabIndex = 3
        Me.txtDT_VCTO.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.gbDetalhamentoIPI)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1203, 683)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "IPI"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'gbDetalhamentoIPI
        '
        Me.gbDetalhamentoIPI.Controls.Add(Me.lblIPI)
        Me.gbDetalhamentoIPI.Controls.Add(Me.TabDetalhamentoIPI)
        Me.gbDetalhamentoIPI.Controls.Add(Me.btnExcelIPI)
        Me.gbDetalhamentoIPI.Location = New System.Drawing.Point(408, 6)
        Me.gbDetalhamentoIPI.Name = "gbDetalhamentoIPI"
        Me.gbDetalhamentoIPI.Size = New System.Drawing.Size(445, 436)
        Me.gbDetalhamentoIPI.TabIndex = 123
        Me.gbDetalhamentoIPI.TabStop = False
        '
        'lblIPI
        '
        Me.lblIPI.BackColor = System.Drawing.Color.Silver
        Me.lblIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPI.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblIPI.Location = New System.Drawing.Point(5, 8)
        Me.lblIPI.Name = "lblIPI"
        Me.lblIPI.Size = New System.Drawing.Size(425, 19)
        Me.lblIPI.TabIndex = 125
        Me.lblIPI.Text = "IPI - Detalhamento por CFOP"
        Me.lblIPI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabDetalhamentoIPI
        '
        Me.TabDetalhamentoIPI.Controls.Add(Me.TabIPIEntrada)
        Me.TabDetalhamentoIPI.Controls.Add(Me.TabIPISaidas)
        Me.TabDetalhamentoIPI.Location = New System.Drawing.Point(8, 35)
        Me.TabDetalhamentoIPI.Name = "TabDetalhamentoIPI"
        Me.TabDetalhamentoIPI.SelectedIndex = 0
        Me.TabDetalhamentoIPI.Size = New System.Drawing.Size(426, 353)
        Me.TabDetalhamentoIPI.TabIndex = 124
        '
        'TabIPIEntrada
        '
        Me.TabIPIEntrada.Controls.Add(Me.dtgIPIEntrada)
        Me.TabIPIEntrada.Location = New System.Drawing.Point(4, 22)
        Me.TabIPIEntrada.Name = "TabIPIEntrada"
        Me.TabIPIEntrada.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIPIEntrada.Size = New System.Drawing.Size(418, 327)
        Me.TabIPIEntrada.TabIndex = 0
        Me.TabIPIEntrada.Text = "Lançamentos CFOP Entrada"
        Me.TabIPIEntrada.UseVisualStyleBackColor = True
        '
        'dtgIPIEntrada
        '
        Me.dtgIPIEntrada.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgIPIEntrada.Location = New System.Drawing.Point(6, 6)
        Me.dtgIPIEntrada.Name = "dtgIPIEntrada"
        Me.dtgIPIEntrada.Size = New System.Drawing.Size(402, 311)
        Me.dtgIPIEntrada.TabIndex = 123
        '
        'TabIPISaidas
        '
        Me.TabIPISaidas.Controls.Add(Me.dtgIPISaida)
        Me.TabIPISaidas.Location = New System.Drawing.Point(4, 22)
        Me.TabIPISaidas.Name = "TabIPISaidas"
        Me.TabIPISaidas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIPISaidas.Size = New System.Drawing.Size(418, 327)
        Me.TabIPISaidas.TabIndex = 1
        Me.TabIPISaidas.Text = "Lançamentos CFOP Saída"
        Me.TabIPISaidas.UseVisualStyleBackColor = True
        '
        'dtgIPISaida
        '
        Me.dtgIPISaida.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgIPISaida.Location = New System.Drawing.Point(6, 6)
        Me.dtgIPISaida.Name = "dtgIPISaida"
        Me.dtgIPISaida.Size = New System.Drawing.Size(402, 311)
        Me.dtgIPISaida.TabIndex = 125
        '
        'btnExcelIPI
        '
        Me.btnExcelIPI.AccessibleDescription = "Exportar para Excel"
        Me.btnExcelIPI.Image = My.Resources.Resources.excel
        Me.btnExcelIPI.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcelIPI.Location = New System.Drawing.Point(338, 394)
        Me.btnExcelIPI.Name = "btnExcelIPI"
        Me.btnExcelIPI.Size = New System.Drawing.Size(96, 23)
        Me.btnExcelIPI.TabIndex = 123
        Me.btnExcelIPI.Text = "Exp. p/ Excel"
        Me.btnExcelIPI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcelIPI.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmbCFOP)
        Me.GroupBox5.Location = New System.Drawing.Point(404, 559)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(66, 44)
        Me.GroupBox5.TabIndex = 120
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Invisiveis"
        Me.GroupBox5.Visible = False
        '
        'cmbCFOP
        '
        Me.cmbCFOP.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCFOP.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCFOP.FormattingEnabled = True
        Me.cmbCFOP.Location = New System.Drawing.Point(6, 19)
        Me.cmbCFOP.Name = "cmbCFOP"
        Me.cmbCFOP.Size = New System.Drawing.Size(48, 21)
        Me.cmbCFOP.TabIndex = 20
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label167)
        Me.GroupBox7.Controls.Add(Me.TextBox6)
        Me.GroupBox7.Controls.Add(Me.Label168)
        Me.GroupBox7.Controls.Add(Me.Label169)
        Me.GroupBox7.Controls.Add(Me.Label170)
        Me.GroupBox7.Controls.Add(Me.TextBox7)
        Me.GroupBox7.Controls.Add(Me.Label171)
        Me.GroupBox7.Controls.Add(Me.Label172)
        Me.GroupBox7.Controls.Add(Me.Label161)
        Me.GroupBox7.Controls.Add(Me.TextBox5)
        Me.GroupBox7.Controls.Add(Me.Label165)
        Me.GroupBox7.Controls.Add(Me.Label166)
        Me.GroupBox7.Controls.Add(Me.Label156)
        Me.GroupBox7.Controls.Add(Me.TextBox4)
        Me.GroupBox7.Controls.Add(Me.Label157)
        Me.GroupBox7.Controls.Add(Me.Label160)
        Me.GroupBox7.Controls.Add(Me.lnkAjusteE530)
        Me.GroupBox7.Controls.Add(Me.Label134)
        Me.GroupBox7.Controls.Add(Me.Label104)
        Me.GroupBox7.Controls.Add(Me.lblVL_DEB_IPI)
        Me.GroupBox7.Controls.Add(Me.Label120)
        Me.GroupBox7.Controls.Add(Me.Label121)
        Me.GroupBox7.Controls.Add(Me.Label124)
        Me.GroupBox7.Controls.Add(Me.Label125)
        Me.GroupBox7.Controls.Add(Me.Label126)
        Me.GroupBox7.Controls.Add(Me.lblVL_OD_IPI)
        Me.GroupBox7.Controls.Add(Me.Label130)
        Me.GroupBox7.Controls.Add(Me.Label131)
        Me.GroupBox7.Controls.Add(Me.Label133)
        Me.GroupBox7.Controls.Add(Me.txtVL_SC_IPI)
        Me.GroupBox7.Controls.Add(Me.txtVL_DEB_IPI)
        Me.GroupBox7.Controls.Add(Me.Label135)
        Me.GroupBox7.Controls.Add(Me.lblVL_SC_IPI)
        Me.GroupBox7.Controls.Add(Me.Label137)
        Me.GroupBox7.Controls.Add(Me.Label138)
        Me.GroupBox7.Controls.Add(Me.txtVL_OD_IPI)
        Me.GroupBox7.Controls.Add(Me.Label139)
        Me.GroupBox7.Controls.Add(Me.lblTDIPI)
        Me.GroupBox7.Controls.Add(Me.Label142)
        Me.GroupBox7.Controls.Add(Me.txtTDIPI)
        Me.GroupBox7.Controls.Add(Me.txtVL_SD_IPI)
        Me.GroupBox7.Controls.Add(Me.lblVL_SD_IPI)
        Me.GroupBox7.Controls.Add(Me.Label153)
        Me.GroupBox7.Controls.Add(Me.txtTCIPI)
        Me.GroupBox7.Controls.Add(Me.Label154)
        Me.GroupBox7.Controls.Add(Me.lblCR_ENTR)
        Me.GroupBox7.Controls.Add(Me.lblTCIPI)
        Me.GroupBox7.Controls.Add(Me.LABEL220)
        Me.GroupBox7.Controls.Add(Me.Label158)
        Me.GroupBox7.Controls.Add(Me.txtVL_CRED_IPI)
        Me.GroupBox7.Controls.Add(Me.txtVL_SD_ANT_IPI)
        Me.GroupBox7.Controls.Add(Me.Label159)
        Me.GroupBox7.Controls.Add(Me.lblVL_OC_IPI)
        Me.GroupBox7.Controls.Add(Me.lblVL_SD_ANT_IPI)
        Me.GroupBox7.Controls.Add(Me.Label162)
        Me.GroupBox7.Controls.Add(Me.Label163)
        Me.GroupBox7.Controls.Add(Me.txtVL_OC_IPI)
        Me.GroupBox7.Controls.Add(Me.Label164)
        Me.GroupBox7.Controls.Add(Me.lblSTIPI)
        Me.GroupBox7.Controls.Add(Me.label200)
        Me.GroupBox7.Controls.Add(Me.txtSCIPI)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(399, 436)
        Me.GroupBox7.TabIndex = 119
        Me.GroupBox7.TabStop = False
        '
        'Label167
        '
        Me.Label167.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label167.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label167.CausesValidation = False
        Me.Label167.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label167.Location = New System.Drawing.Point(273, 295)
        Me.Label167.Name = "Label167"
        Me.Label167.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label167.Size = New System.Drawing.Size(27, 20)
        Me.Label167.TabIndex = 147
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Location = New System.Drawing.Point(300, 295)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox6.Size = New System.Drawing.Size(93, 20)
        Me.TextBox6.TabIndex = 148
        '
        'Label168
        '
        Me.Label168.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label168.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label168.CausesValidation = False
        Me.Label168.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label168.Location = New System.Drawing.Point(7, 295)
        Me.Label168.Name = "Label168"
        Me.Label168.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label168.Size = New System.Drawing.Size(33, 20)
        Me.Label168.TabIndex = 145
        '
        'Label169
        '
        Me.Label169.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label169.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label169.CausesValidation = False
        Me.Label169.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label169.Location = New System.Drawing.Point(39, 295)
        Me.Label169.Name = "Label169"
        Me.Label169.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label169.Size = New System.Drawing.Size(236, 20)
        Me.Label169.TabIndex = 146
        '
        'Label170
        '
        Me.Label170.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label170.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label170.CausesValidation = False
        Me.Label170.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label170.Location = New System.Drawing.Point(273, 275)
        Me.Label170.Name = "Label170"
        Me.Label170.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label170.Size = New System.Drawing.Size(27, 20)
        Me.Label170.TabIndex = 143
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(300, 275)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox7.Size = New System.Drawing.Size(93, 20)
        Me.TextBox7.TabIndex = 144
        '
        'Label171
        '
        Me.Label171.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label171.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label171.CausesValidation = False
        Me.Label171.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label171.Location = New System.Drawing.Point(7, 275)
        Me.Label171.Name = "Label171"
        Me.Label171.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label171.Size = New System.Drawing.Size(33, 20)
        Me.Label171.TabIndex = 141
        '
        'Label172
        '
        Me.Label172.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label172.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label172.CausesValidation = False
        Me.Label172.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label172.Location = New System.Drawing.Point(39, 275)
        Me.Label172.Name = "Label172"
        Me.Label172.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label172.Size = New System.Drawing.Size(236, 20)
        Me.Label172.TabIndex = 142
        '
        'Label161
        '
        Me.Label161.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label161.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label161.CausesValidation = False
        Me.Label161.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label161.Location = New System.Drawing.Point(273, 135)
        Me.Label161.Name = "Label161"
        Me.Label161.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label161.Size = New System.Drawing.Size(27, 20)
        Me.Label161.TabIndex = 139
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Location = New System.Drawing.Point(300, 135)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox5.Size = New System.Drawing.Size(93, 20)
        Me.TextBox5.TabIndex = 140
        '
        'Label165
        '
        Me.Label165.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label165.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label165.CausesValidation = False
        Me.Label165.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label165.Location = New System.Drawing.Point(7, 135)
        Me.Label165.Name = "Label165"
        Me.Label165.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label165.Size = New System.Drawing.Size(33, 20)
        Me.Label165.TabIndex = 137
        '
        'Label166
        '
        Me.Label166.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label166.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label166.CausesValidation = False
        Me.Label166.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label166.Location = New System.Drawing.Point(39, 135)
        Me.Label166.Name = "Label166"
        Me.Label166.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label166.Size = New System.Drawing.Size(236, 20)
        Me.Label166.TabIndex = 138
        '
        'Label156
        '
        Me.Label156.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label156.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label156.CausesValidation = False
        Me.Label156.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label156.Location = New System.Drawing.Point(273, 115)
        Me.Label156.Name = "Label156"
        Me.Label156.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label156.Size = New System.Drawing.Size(27, 20)
        Me.Label156.TabIndex = 135
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(300, 115)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox4.Size = New System.Drawing.Size(93, 20)
        Me.TextBox4.TabIndex = 136
        '
        'Label157
        '
        Me.Label157.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label157.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label157.CausesValidation = False
        Me.Label157.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label157.Location = New System.Drawing.Point(7, 115)
        Me.Label157.Name = "Label157"
        Me.Label157.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label157.Size = New System.Drawing.Size(33, 20)
        Me.Label157.TabIndex = 133
        '
        'Label160
        '
        Me.Label160.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label160.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label160.CausesValidation = False
        Me.Label160.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label160.Location = New System.Drawing.Point(39, 115)
        Me.Label160.Name = "Label160"
        Me.Label160.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label160.Size = New System.Drawing.Size(236, 20)
        Me.Label160.TabIndex = 134
        '
        'lnkAjusteE530
        '
        Me.lnkAjusteE530.AutoSize = True
        Me.lnkAjusteE530.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkAjusteE530.Location = New System.Drawing.Point(102, 388)
        Me.lnkAjusteE530.Name = "lnkAjusteE530"
        Me.lnkAjusteE530.Size = New System.Drawing.Size(186, 13)
        Me.lnkAjusteE530.TabIndex = 121
        Me.lnkAjusteE530.TabStop = True
        Me.lnkAjusteE530.Text = "Lançamento de Ajustes do IPI ( E530)"
        Me.lnkAjusteE530.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label134.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label134.CausesValidation = False
        Me.Label134.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label134.Location = New System.Drawing.Point(274, 55)
        Me.Label134.Name = "Label134"
        Me.Label134.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label134.Size = New System.Drawing.Size(27, 20)
        Me.Label134.TabIndex = 2
        Me.Label134.Text = "03"
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Silver
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label104.Location = New System.Drawing.Point(6, 8)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(387, 19)
        Me.Label104.TabIndex = 112
        Me.Label104.Text = "IPI - Imposto s/ Produtos Industrializados"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVL_DEB_IPI
        '
        Me.lblVL_DEB_IPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_DEB_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_DEB_IPI.CausesValidation = False
        Me.lblVL_DEB_IPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_DEB_IPI.Location = New System.Drawing.Point(39, 55)
        Me.lblVL_DEB_IPI.Name = "lblVL_DEB_IPI"
        Me.lblVL_DEB_IPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_DEB_IPI.Size = New System.Drawing.Size(236, 20)
        Me.lblVL_DEB_IPI.TabIndex = 1
        Me.lblVL_DEB_IPI.Text = "Por saídas com débito do imposto"
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.Color.Yellow
        Me.Label120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label120.CausesValidation = False
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label120.Location = New System.Drawing.Point(6, 315)
        Me.Label120.Name = "Label120"
        Me.Label120.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label120.Size = New System.Drawing.Size(387, 20)
        Me.Label120.TabIndex = 66
        Me.Label120.Text = "Apuração dos Saldos do IPI"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label121.CausesValidation = False
        Me.Label121.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label121.Location = New System.Drawing.Point(274, 354)
        Me.Label121.Name = "Label121"
        Me.Label121.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label121.Size = New System.Drawing.Size(27, 20)
        Me.Label121.TabIndex = 62
        Me.Label121.Text = "07"
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label124.CausesValidation = False
        Me.Label124.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label124.Location = New System.Drawing.Point(274, 335)
        Me.Label124.Name = "Label124"
        Me.Label124.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label124.Size = New System.Drawing.Size(27, 20)
        Me.Label124.TabIndex = 50
        Me.Label124.Text = "08"
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label125.CausesValidation = False
        Me.Label125.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label125.Location = New System.Drawing.Point(274, 255)
        Me.Label125.Name = "Label125"
        Me.Label125.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label125.Size = New System.Drawing.Size(27, 20)
        Me.Label125.TabIndex = 46
        Me.Label125.Text = "TC"
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label126.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label126.CausesValidation = False
        Me.Label126.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label126.Location = New System.Drawing.Point(274, 235)
        Me.Label126.Name = "Label126"
        Me.Label126.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label126.Size = New System.Drawing.Size(27, 20)
        Me.Label126.TabIndex = 42
        Me.Label126.Text = "02"
        '
        'lblVL_OD_IPI
        '
        Me.lblVL_OD_IPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_OD_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_OD_IPI.CausesValidation = False
        Me.lblVL_OD_IPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_OD_IPI.Location = New System.Drawing.Point(39, 75)
        Me.lblVL_OD_IPI.Name = "lblVL_OD_IPI"
        Me.lblVL_OD_IPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_OD_IPI.Size = New System.Drawing.Size(236, 20)
        Me.lblVL_OD_IPI.TabIndex = 5
        Me.lblVL_OD_IPI.Text = "Outros Débitos (inclusive estornos de créditos)"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label130.CausesValidation = False
        Me.Label130.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label130.Location = New System.Drawing.Point(7, 55)
        Me.Label130.Name = "Label130"
        Me.Label130.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label130.Size = New System.Drawing.Size(33, 20)
        Me.Label130.TabIndex = 0
        Me.Label130.Text = "001"
        '
        'Label131
        '
        Me.Label131.BackColor = System.Drawing.Color.Yellow
        Me.Label131.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label131.CausesValidation = False
        Me.Label131.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label131.Location = New System.Drawing.Point(6, 155)
        Me.Label131.Name = "Label131"
        Me.Label131.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label131.Size = New System.Drawing.Size(386, 20)
        Me.Label131.TabIndex = 65
        Me.Label131.Text = "Crédito do imposto"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.Color.Yellow
        Me.Label133.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label133.CausesValidation = False
        Me.Label133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label133.Location = New System.Drawing.Point(6, 35)
        Me.Label133.Name = "Label133"
        Me.Label133.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label133.Size = New System.Drawing.Size(386, 20)
        Me.Label133.TabIndex = 64
        Me.Label133.Text = "Débito do imposto"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVL_SC_IPI
        '
        Me.txtVL_SC_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SC_IPI.Location = New System.Drawing.Point(300, 354)
        Me.txtVL_SC_IPI.Name = "txtVL_SC_IPI"
        Me.txtVL_SC_IPI.ReadOnly = True
        Me.txtVL_SC_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SC_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SC_IPI.TabIndex = 63
        Me.txtVL_SC_IPI.Text = "0,00"
        '
        'txtVL_DEB_IPI
        '
        Me.txtVL_DEB_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_DEB_IPI.Location = New System.Drawing.Point(300, 55)
        Me.txtVL_DEB_IPI.Name = "txtVL_DEB_IPI"
        Me.txtVL_DEB_IPI.ReadOnly = True
        Me.txtVL_DEB_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_DEB_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_DEB_IPI.TabIndex = 3
        Me.txtVL_DEB_IPI.Text = "0,00"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label135.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label135.CausesValidation = False
        Me.Label135.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label135.Location = New System.Drawing.Point(7, 75)
        Me.Label135.Name = "Label135"
        Me.Label135.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label135.Size = New System.Drawing.Size(33, 20)
        Me.Label135.TabIndex = 4
        Me.Label135.Text = "002"
        '
        'lblVL_SC_IPI
        '
        Me.lblVL_SC_IPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SC_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SC_IPI.CausesValidation = False
        Me.lblVL_SC_IPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SC_IPI.Location = New System.Drawing.Point(39, 354)
        Me.lblVL_SC_IPI.Name = "lblVL_SC_IPI"
        Me.lblVL_SC_IPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SC_IPI.Size = New System.Drawing.Size(236, 20)
        Me.lblVL_SC_IPI.TabIndex = 61
        Me.lblVL_SC_IPI.Text = "Saldo credor a transportar ( TC - TD )"
        '
        'Label137
        '
        Me.Label137.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label137.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label137.CausesValidation = False
        Me.Label137.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label137.Location = New System.Drawing.Point(274, 75)
        Me.Label137.Name = "Label137"
        Me.Label137.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label137.Size = New System.Drawing.Size(27, 20)
        Me.Label137.TabIndex = 6
        Me.Label137.Text = "05"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label138.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label138.CausesValidation = False
        Me.Label138.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label138.Location = New System.Drawing.Point(7, 354)
        Me.Label138.Name = "Label138"
        Me.Label138.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label138.Size = New System.Drawing.Size(33, 20)
        Me.Label138.TabIndex = 60
        Me.Label138.Text = "016"
        '
        'txtVL_OD_IPI
        '
        Me.txtVL_OD_IPI.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_OD_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OD_IPI.Location = New System.Drawing.Point(300, 75)
        Me.txtVL_OD_IPI.Name = "txtVL_OD_IPI"
        Me.txtVL_OD_IPI.ReadOnly = True
        Me.txtVL_OD_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OD_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_OD_IPI.TabIndex = 7
        Me.txtVL_OD_IPI.Text = "0,00"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label139.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label139.CausesValidation = False
        Me.Label139.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label139.Location = New System.Drawing.Point(7, 95)
        Me.Label139.Name = "Label139"
        Me.Label139.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label139.Size = New System.Drawing.Size(33, 20)
        Me.Label139.TabIndex = 8
        Me.Label139.Text = "003"
        '
        'lblTDIPI
        '
        Me.lblTDIPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTDIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTDIPI.CausesValidation = False
        Me.lblTDIPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTDIPI.Location = New System.Drawing.Point(39, 95)
        Me.lblTDIPI.Name = "lblTDIPI"
        Me.lblTDIPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTDIPI.Size = New System.Drawing.Size(236, 20)
        Me.lblTDIPI.TabIndex = 9
        Me.lblTDIPI.Text = "TOTAL ( 03 + 05 )"
        '
        'Label142
        '
        Me.Label142.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label142.CausesValidation = False
        Me.Label142.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label142.Location = New System.Drawing.Point(274, 95)
        Me.Label142.Name = "Label142"
        Me.Label142.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label142.Size = New System.Drawing.Size(27, 20)
        Me.Label142.TabIndex = 10
        Me.Label142.Text = "TD"
        '
        'txtTDIPI
        '
        Me.txtTDIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDIPI.Location = New System.Drawing.Point(300, 95)
        Me.txtTDIPI.Name = "txtTDIPI"
        Me.txtTDIPI.ReadOnly = True
        Me.txtTDIPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTDIPI.Size = New System.Drawing.Size(93, 20)
        Me.txtTDIPI.TabIndex = 11
        Me.txtTDIPI.Text = "0,00"
        '
        'txtVL_SD_IPI
        '
        Me.txtVL_SD_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SD_IPI.Location = New System.Drawing.Point(300, 335)
        Me.txtVL_SD_IPI.Name = "txtVL_SD_IPI"
        Me.txtVL_SD_IPI.ReadOnly = True
        Me.txtVL_SD_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SD_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SD_IPI.TabIndex = 51
        Me.txtVL_SD_IPI.Text = "0,00"
        '
        'lblVL_SD_IPI
        '
        Me.lblVL_SD_IPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SD_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SD_IPI.CausesValidation = False
        Me.lblVL_SD_IPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SD_IPI.Location = New System.Drawing.Point(39, 335)
        Me.lblVL_SD_IPI.Name = "lblVL_SD_IPI"
        Me.lblVL_SD_IPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SD_IPI.Size = New System.Drawing.Size(236, 20)
        Me.lblVL_SD_IPI.TabIndex = 49
        Me.lblVL_SD_IPI.Text = "Saldo Devedor/Imposto a Recolher ( TD - TC )"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label153.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label153.CausesValidation = False
        Me.Label153.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label153.Location = New System.Drawing.Point(7, 335)
        Me.Label153.Name = "Label153"
        Me.Label153.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label153.Size = New System.Drawing.Size(33, 20)
        Me.Label153.TabIndex = 48
        Me.Label153.Text = "013"
        '
        'txtTCIPI
        '
        Me.txtTCIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTCIPI.Location = New System.Drawing.Point(300, 255)
        Me.txtTCIPI.Name = "txtTCIPI"
        Me.txtTCIPI.ReadOnly = True
        Me.txtTCIPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTCIPI.Size = New System.Drawing.Size(93, 20)
        Me.txtTCIPI.TabIndex = 47
        Me.txtTCIPI.Text = "0,00"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label154.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label154.CausesValidation = False
        Me.Label154.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label154.Location = New System.Drawing.Point(7, 175)
        Me.Label154.Name = "Label154"
        Me.Label154.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label154.Size = New System.Drawing.Size(33, 20)
        Me.Label154.TabIndex = 20
        Me.Label154.Text = "006"
        '
        'lblCR_ENTR
        '
        Me.lblCR_ENTR.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCR_ENTR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCR_ENTR.CausesValidation = False
        Me.lblCR_ENTR.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblCR_ENTR.Location = New System.Drawing.Point(39, 175)
        Me.lblCR_ENTR.Name = "lblCR_ENTR"
        Me.lblCR_ENTR.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblCR_ENTR.Size = New System.Drawing.Size(236, 20)
        Me.lblCR_ENTR.TabIndex = 21
        Me.lblCR_ENTR.Text = "Por entradas com crédito do imposto"
        '
        'lblTCIPI
        '
        Me.lblTCIPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTCIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTCIPI.CausesValidation = False
        Me.lblTCIPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTCIPI.Location = New System.Drawing.Point(39, 255)
        Me.lblTCIPI.Name = "lblTCIPI"
        Me.lblTCIPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTCIPI.Size = New System.Drawing.Size(236, 20)
        Me.lblTCIPI.TabIndex = 45
        Me.lblTCIPI.Text = "TOTAL ( SC + 02 )"
        '
        'LABEL220
        '
        Me.LABEL220.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LABEL220.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LABEL220.CausesValidation = False
        Me.LABEL220.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.LABEL220.Location = New System.Drawing.Point(274, 175)
        Me.LABEL220.Name = "LABEL220"
        Me.LABEL220.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.LABEL220.Size = New System.Drawing.Size(27, 20)
        Me.LABEL220.TabIndex = 22
        Me.LABEL220.Text = "04"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label158.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label158.CausesValidation = False
        Me.Label158.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label158.Location = New System.Drawing.Point(7, 255)
        Me.Label158.Name = "Label158"
        Me.Label158.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label158.Size = New System.Drawing.Size(33, 20)
        Me.Label158.TabIndex = 44
        Me.Label158.Text = "012"
        '
        'txtVL_CRED_IPI
        '
        Me.txtVL_CRED_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_CRED_IPI.Location = New System.Drawing.Point(300, 175)
        Me.txtVL_CRED_IPI.Name = "txtVL_CRED_IPI"
        Me.txtVL_CRED_IPI.ReadOnly = True
        Me.txtVL_CRED_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_CRED_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_CRED_IPI.TabIndex = 23
        Me.txtVL_CRED_IPI.Text = "0,00"
        '
        'txtVL_SD_ANT_IPI
        '
        Me.txtVL_SD_ANT_IPI.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_SD_ANT_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SD_ANT_IPI.Location = New System.Drawing.Point(300, 235)
        Me.txtVL_SD_ANT_IPI.Name = "txtVL_SD_ANT_IPI"
        Me.txtVL_SD_ANT_IPI.ReadOnly = True
        Me.txtVL_SD_ANT_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SD_ANT_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SD_ANT_IPI.TabIndex = 43
        Me.txtVL_SD_ANT_IPI.Text = "0,00"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label159.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label159.CausesValidation = False
        Me.Label159.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label159.Location = New System.Drawing.Point(7, 195)
        Me.Label159.Name = "Label159"
        Me.Label159.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label159.Size = New System.Drawing.Size(33, 20)
    End Sub

End Class
