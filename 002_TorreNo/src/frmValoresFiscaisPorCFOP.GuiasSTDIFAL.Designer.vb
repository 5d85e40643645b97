Partial Class frmValoresFiscaisPorCFOP
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'lnkVL_AJ_CREDITOS_ST
        '
        Me.lnkVL_AJ_CREDITOS_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_AJ_CREDITOS_ST.Location = New System.Drawing.Point(227, 202)
        Me.lnkVL_AJ_CREDITOS_ST.Name = "lnkVL_AJ_CREDITOS_ST"
        Me.lnkVL_AJ_CREDITOS_ST.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_AJ_CREDITOS_ST.TabIndex = 121
        Me.lnkVL_AJ_CREDITOS_ST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_AJ_DEBITOS_ST
        '
        Me.lnkVL_AJ_DEBITOS_ST.AutoSize = True
        Me.lnkVL_AJ_DEBITOS_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_AJ_DEBITOS_ST.Location = New System.Drawing.Point(227, 87)
        Me.lnkVL_AJ_DEBITOS_ST.Name = "lnkVL_AJ_DEBITOS_ST"
        Me.lnkVL_AJ_DEBITOS_ST.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_AJ_DEBITOS_ST.TabIndex = 122
        Me.lnkVL_AJ_DEBITOS_ST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbUF
        '
        Me.cmbUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUF.FormattingEnabled = True
        Me.cmbUF.Location = New System.Drawing.Point(288, 6)
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(46, 21)
        Me.cmbUF.TabIndex = 124
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(405, 407)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(395, 210)
        Me.GroupBox4.TabIndex = 117
        Me.GroupBox4.TabStop = False
        '
        'txtDT_VCTO_ST
        '
        Me.txtDT_VCTO_ST.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDT_VCTO_ST.Location = New System.Drawing.Point(109, 12)
        Me.txtDT_VCTO_ST.Name = "txtDT_VCTO_ST"
        Me.txtDT_VCTO_ST.Size = New System.Drawing.Size(78, 20)
        Me.txtDT_VCTO_ST.TabIndex = 3
        Me.txtDT_VCTO_ST.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 13)
        Me.Label15.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 13)
        Me.Label12.TabIndex = 7
        '
        'txtCOD_REC_ST
        '
        Me.txtCOD_REC_ST.Location = New System.Drawing.Point(94, 63)
        Me.txtCOD_REC_ST.MaxLength = 10
        Me.txtCOD_REC_ST.Name = "txtCOD_REC_ST"
        Me.txtCOD_REC_ST.Size = New System.Drawing.Size(63, 20)
        Me.txtCOD_REC_ST.TabIndex = 8
        '
        'cmbCOD_OR_ST
        '
        Me.cmbCOD_OR_ST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_OR_ST.FormattingEnabled = True
        Me.cmbCOD_OR_ST.Location = New System.Drawing.Point(9, 36)
        Me.cmbCOD_OR_ST.Name = "cmbCOD_OR_ST"
        Me.cmbCOD_OR_ST.Size = New System.Drawing.Size(371, 21)
        Me.cmbCOD_OR_ST.TabIndex = 9
        '
        'btnSalvarST
        '
        Me.btnSalvarST.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnSalvarST.Location = New System.Drawing.Point(348, 12)
        Me.btnSalvarST.Name = "btnSalvarST"
        Me.btnSalvarST.Size = New System.Drawing.Size(32, 24)
        Me.btnSalvarST.TabIndex = 10
        Me.btnSalvarST.UseVisualStyleBackColor = True
        '
        'dtgE250
        '
        Me.dtgE250.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE250.Location = New System.Drawing.Point(6, 88)
        Me.dtgE250.Name = "dtgE250"
        Me.dtgE250.Size = New System.Drawing.Size(377, 119)
        Me.dtgE250.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(175, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 11
        '
        'txtValorST
        '
        Me.txtValorST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValorST.Location = New System.Drawing.Point(215, 63)
        Me.txtValorST.Name = "txtValorST"
        Me.txtValorST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtValorST.Size = New System.Drawing.Size(93, 20)
        Me.txtValorST.TabIndex = 69
        '
        'btnAdicionarST
        '
        Me.btnAdicionarST.Image = Global.TorreNo.My.Resources.Resources.AddTableHS
        Me.btnAdicionarST.Location = New System.Drawing.Point(314, 59)
        Me.btnAdicionarST.Name = "btnAdicionarST"
        Me.btnAdicionarST.Size = New System.Drawing.Size(32, 24)
        Me.btnAdicionarST.TabIndex = 70
        Me.btnAdicionarST.UseVisualStyleBackColor = True
        '
        'btnLimparST
        '
        Me.btnLimparST.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnLimparST.Location = New System.Drawing.Point(313, 12)
        Me.btnLimparST.Name = "btnLimparST"
        Me.btnLimparST.Size = New System.Drawing.Size(32, 24)
        Me.btnLimparST.TabIndex = 128
        Me.btnLimparST.UseVisualStyleBackColor = True
        '
        'btnExcluirST
        '
        Me.btnExcluirST.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnExcluirST.Location = New System.Drawing.Point(348, 59)
        Me.btnExcluirST.Name = "btnExcluirST"
        Me.btnExcluirST.Size = New System.Drawing.Size(32, 24)
        Me.btnExcluirST.TabIndex = 130
        Me.btnExcluirST.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(815, 407)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(383, 212)
        Me.GroupBox8.TabIndex = 118
        Me.GroupBox8.TabStop = False
        '
        'txtDT_VCTO_DIFAL
        '
        Me.txtDT_VCTO_DIFAL.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDT_VCTO_DIFAL.Location = New System.Drawing.Point(109, 12)
        Me.txtDT_VCTO_DIFAL.Name = "txtDT_VCTO_DIFAL"
        Me.txtDT_VCTO_DIFAL.Size = New System.Drawing.Size(78, 20)
        Me.txtDT_VCTO_DIFAL.TabIndex = 3
        Me.txtDT_VCTO_DIFAL.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(7, 16)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(96, 13)
        Me.Label150.TabIndex = 5
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(12, 65)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(83, 13)
        Me.Label149.TabIndex = 7
        '
        'txtCOD_REC_DIFAL
        '
        Me.txtCOD_REC_DIFAL.Location = New System.Drawing.Point(94, 63)
        Me.txtCOD_REC_DIFAL.MaxLength = 10
        Me.txtCOD_REC_DIFAL.Name = "txtCOD_REC_DIFAL"
        Me.txtCOD_REC_DIFAL.Size = New System.Drawing.Size(63, 20)
        Me.txtCOD_REC_DIFAL.TabIndex = 8
        '
        'cmbCOD_OR_DIFAL
        '
        Me.cmbCOD_OR_DIFAL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_OR_DIFAL.FormattingEnabled = True
        Me.cmbCOD_OR_DIFAL.Location = New System.Drawing.Point(9, 36)
        Me.cmbCOD_OR_DIFAL.Name = "cmbCOD_OR_DIFAL"
        Me.cmbCOD_OR_DIFAL.Size = New System.Drawing.Size(371, 21)
        Me.cmbCOD_OR_DIFAL.TabIndex = 9
        '
        'btnSalvar_DIFAL
        '
        Me.btnSalvar_DIFAL.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnSalvar_DIFAL.Location = New System.Drawing.Point(348, 12)
        Me.btnSalvar_DIFAL.Name = "btnSalvar_DIFAL"
        Me.btnSalvar_DIFAL.Size = New System.Drawing.Size(32, 24)
        Me.btnSalvar_DIFAL.TabIndex = 10
        Me.btnSalvar_DIFAL.UseVisualStyleBackColor = True
        '
        'dtgE316
        '
        Me.dtgE316.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE316.Location = New System.Drawing.Point(6, 88)
        Me.dtgE316.Name = "dtgE316"
        Me.dtgE316.Size = New System.Drawing.Size(377, 121)
        Me.dtgE316.TabIndex = 10
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(169, 66)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(34, 13)
        Me.Label148.TabIndex = 11
        '
        'txtValor_DIFAL
        '
        Me.txtValor_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor_DIFAL.Location = New System.Drawing.Point(209, 62)
        Me.txtValor_DIFAL.Name = "txtValor_DIFAL"
        Me.txtValor_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtValor_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtValor_DIFAL.TabIndex = 69
        '
        'btnAdicionar_DIFAL
        '
        Me.btnAdicionar_DIFAL.Image = Global.TorreNo.My.Resources.Resources.AddTableHS
        Me.btnAdicionar_DIFAL.Location = New System.Drawing.Point(313, 60)
        Me.btnAdicionar_DIFAL.Name = "btnAdicionar_DIFAL"
        Me.btnAdicionar_DIFAL.Size = New System.Drawing.Size(32, 24)
        Me.btnAdicionar_DIFAL.TabIndex = 70
        Me.btnAdicionar_DIFAL.UseVisualStyleBackColor = True
        '
        'btnLimparDIFAL
        '
        Me.btnLimparDIFAL.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnLimparDIFAL.Location = New System.Drawing.Point(313, 12)
        Me.btnLimparDIFAL.Name = "btnLimparDIFAL"
        Me.btnLimparDIFAL.Size = New System.Drawing.Size(32, 24)
        Me.btnLimparDIFAL.TabIndex = 128
        Me.btnLimparDIFAL.UseVisualStyleBackColor = True
        '
        'btnExcluir_DIFAL
        '
        Me.btnExcluir_DIFAL.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnExcluir_DIFAL.Location = New System.Drawing.Point(348, 59)
        Me.btnExcluir_DIFAL.Name = "btnExcluir_DIFAL"
        Me.btnExcluir_DIFAL.Size = New System.Drawing.Size(32, 24)
        Me.btnExcluir_DIFAL.TabIndex = 129
        Me.btnExcluir_DIFAL.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(814, -6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(386, 414)
        Me.GroupBox6.TabIndex = 119
        Me.GroupBox6.TabStop = False
        '
        'txtVL_TOT_CRED_FCP
        '
        Me.txtVL_TOT_CRED_FCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_CRED_FCP.Location = New System.Drawing.Point(287, 178)
        Me.txtVL_TOT_CRED_FCP.Name = "txtVL_TOT_CRED_FCP"
        Me.txtVL_TOT_CRED_FCP.ReadOnly = True
        Me.txtVL_TOT_CRED_FCP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_CRED_FCP.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_TOT_CRED_FCP.TabIndex = 31
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label145.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label145.CausesValidation = False
        Me.Label145.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label145.Location = New System.Drawing.Point(6, 197)
        Me.Label145.Name = "Label145"
        Me.Label145.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label145.Size = New System.Drawing.Size(33, 20)
        Me.Label145.TabIndex = 36
        '
        'Label144
        '
        Me.Label144.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label144.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label144.CausesValidation = False
        Me.Label144.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label144.Location = New System.Drawing.Point(263, 178)
        Me.Label144.Name = "Label144"
        Me.Label144.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label144.Size = New System.Drawing.Size(28, 20)
        Me.Label144.TabIndex = 30
        '
        'Label143
        '
        Me.Label143.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label143.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label143.CausesValidation = False
        Me.Label143.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label143.Location = New System.Drawing.Point(38, 197)
        Me.Label143.Name = "Label143"
        Me.Label143.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label143.Size = New System.Drawing.Size(226, 20)
        Me.Label143.TabIndex = 37
        '
        'Label141
        '
        Me.Label141.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label141.CausesValidation = False
        Me.Label141.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label141.Location = New System.Drawing.Point(38, 178)
        Me.Label141.Name = "Label141"
        Me.Label141.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label141.Size = New System.Drawing.Size(226, 20)
        Me.Label141.TabIndex = 29
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label140.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label140.CausesValidation = False
        Me.Label140.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label140.Location = New System.Drawing.Point(6, 178)
        Me.Label140.Name = "Label140"
        Me.Label140.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label140.Size = New System.Drawing.Size(33, 20)
        Me.Label140.TabIndex = 28
        '
        'txtSC_DIFAL
        '
        Me.txtSC_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSC_DIFAL.Location = New System.Drawing.Point(287, 197)
        Me.txtSC_DIFAL.Name = "txtSC_DIFAL"
        Me.txtSC_DIFAL.ReadOnly = True
        Me.txtSC_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSC_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtSC_DIFAL.TabIndex = 39
        '
        'txtVL_OUT_CRED_DIFAL
        '
        Me.txtVL_OUT_CRED_DIFAL.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_OUT_CRED_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OUT_CRED_DIFAL.Location = New System.Drawing.Point(287, 159)
        Me.txtVL_OUT_CRED_DIFAL.Name = "txtVL_OUT_CRED_DIFAL"
        Me.txtVL_OUT_CRED_DIFAL.ReadOnly = True
        Me.txtVL_OUT_CRED_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OUT_CRED_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_OUT_CRED_DIFAL.TabIndex = 27
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label136.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label136.CausesValidation = False
        Me.Label136.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label136.Location = New System.Drawing.Point(6, 216)
        Me.Label136.Name = "Label136"
        Me.Label136.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label136.Size = New System.Drawing.Size(33, 20)
        Me.Label136.TabIndex = 40
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label132.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label132.CausesValidation = False
        Me.Label132.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label132.Location = New System.Drawing.Point(263, 159)
        Me.Label132.Name = "Label132"
        Me.Label132.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label132.Size = New System.Drawing.Size(28, 20)
        Me.Label132.TabIndex = 26
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label129.CausesValidation = False
        Me.Label129.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label129.Location = New System.Drawing.Point(38, 216)
        Me.Label129.Name = "Label129"
        Me.Label129.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label129.Size = New System.Drawing.Size(226, 20)
        Me.Label129.TabIndex = 41
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label128.CausesValidation = False
        Me.Label128.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label128.Location = New System.Drawing.Point(38, 159)
        Me.Label128.Name = "Label128"
        Me.Label128.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label128.Size = New System.Drawing.Size(226, 20)
        Me.Label128.TabIndex = 25
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label127.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label127.CausesValidation = False
        Me.Label127.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label127.Location = New System.Drawing.Point(6, 159)
        Me.Label127.Name = "Label127"
        Me.Label127.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label127.Size = New System.Drawing.Size(33, 20)
        Me.Label127.TabIndex = 24
        '
        'txtVL_SLD_CRED_ANT_DIFAL
        '
        Me.txtVL_SLD_CRED_ANT_DIFAL.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_SLD_CRED_ANT_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_CRED_ANT_DIFAL.Location = New System.Drawing.Point(287, 216)
        Me.txtVL_SLD_CRED_ANT_DIFAL.Name = "txtVL_SLD_CRED_ANT_DIFAL"
        Me.txtVL_SLD_CRED_ANT_DIFAL.ReadOnly = True
        Me.txtVL_SLD_CRED_ANT_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_CRED_ANT_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SLD_CRED_ANT_DIFAL.TabIndex = 43
        '
        'txtVL_TOT_CREDITOS_DIFAL
        '
        Me.txtVL_TOT_CREDITOS_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_CREDITOS_DIFAL.Location = New System.Drawing.Point(287, 140)
        Me.txtVL_TOT_CREDITOS_DIFAL.Name = "txtVL_TOT_CREDITOS_DIFAL"
        Me.txtVL_TOT_CREDITOS_DIFAL.ReadOnly = True
        Me.txtVL_TOT_CREDITOS_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_CREDITOS_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_TOT_CREDITOS_DIFAL.TabIndex = 23
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label123.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label123.CausesValidation = False
        Me.Label123.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label123.Location = New System.Drawing.Point(6, 235)
        Me.Label123.Name = "Label123"
        Me.Label123.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label123.Size = New System.Drawing.Size(33, 20)
        Me.Label123.TabIndex = 44
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label122.CausesValidation = False
        Me.Label122.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label122.Location = New System.Drawing.Point(263, 140)
        Me.Label122.Name = "Label122"
        Me.Label122.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label122.Size = New System.Drawing.Size(28, 20)
        Me.Label122.TabIndex = 22
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label119.CausesValidation = False
        Me.Label119.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label119.Location = New System.Drawing.Point(38, 235)
        Me.Label119.Name = "Label119"
        Me.Label119.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label119.Size = New System.Drawing.Size(226, 20)
        Me.Label119.TabIndex = 45
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label118.CausesValidation = False
        Me.Label118.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label118.Location = New System.Drawing.Point(38, 140)
        Me.Label118.Name = "Label118"
        Me.Label118.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label118.Size = New System.Drawing.Size(226, 20)
        Me.Label118.TabIndex = 21
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label117.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label117.CausesValidation = False
        Me.Label117.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label117.Location = New System.Drawing.Point(6, 140)
        Me.Label117.Name = "Label117"
        Me.Label117.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label117.Size = New System.Drawing.Size(33, 20)
        Me.Label117.TabIndex = 20
        '
        'txtTC_DIFAL
        '
        Me.txtTC_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTC_DIFAL.Location = New System.Drawing.Point(287, 235)
        Me.txtTC_DIFAL.Name = "txtTC_DIFAL"
        Me.txtTC_DIFAL.ReadOnly = True
        Me.txtTC_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTC_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtTC_DIFAL.TabIndex = 47
        '
        'txtTD_DIFAL
        '
        Me.txtTD_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTD_DIFAL.Location = New System.Drawing.Point(287, 102)
        Me.txtTD_DIFAL.Name = "txtTD_DIFAL"
        Me.txtTD_DIFAL.ReadOnly = True
        Me.txtTD_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTD_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtTD_DIFAL.TabIndex = 19
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label116.CausesValidation = False
        Me.Label116.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label116.Location = New System.Drawing.Point(6, 274)
        Me.Label116.Name = "Label116"
        Me.Label116.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label116.Size = New System.Drawing.Size(33, 20)
        Me.Label116.TabIndex = 48
        '
        'Label115
        '
        Me.Label115.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label115.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label115.CausesValidation = False
        Me.Label115.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label115.Location = New System.Drawing.Point(263, 102)
        Me.Label115.Name = "Label115"
        Me.Label115.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label115.Size = New System.Drawing.Size(28, 20)
        Me.Label115.TabIndex = 18
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label114
        '
        Me.Label114.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label114.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label114.CausesValidation = False
        Me.Label114.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label114.Location = New System.Drawing.Point(38, 274)
        Me.Label114.Name = "Label114"
        Me.Label114.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label114.Size = New System.Drawing.Size(226, 20)
        Me.Label114.TabIndex = 49
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label113.CausesValidation = False
        Me.Label113.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label113.Location = New System.Drawing.Point(38, 102)
        Me.Label113.Name = "Label113"
        Me.Label113.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label113.Size = New System.Drawing.Size(226, 20)
        Me.Label113.TabIndex = 17
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label112.CausesValidation = False
        Me.Label112.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label112.Location = New System.Drawing.Point(6, 102)
        Me.Label112.Name = "Label112"
        Me.Label112.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label112.Size = New System.Drawing.Size(33, 20)
        Me.Label112.TabIndex = 16
        '
        'txtVL_SLD_DEV_ANT_DIFAL
        '
        Me.txtVL_SLD_DEV_ANT_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_DEV_ANT_DIFAL.Location = New System.Drawing.Point(287, 274)
        Me.txtVL_SLD_DEV_ANT_DIFAL.Name = "txtVL_SLD_DEV_ANT_DIFAL"
        Me.txtVL_SLD_DEV_ANT_DIFAL.ReadOnly = True
        Me.txtVL_SLD_DEV_ANT_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_DEV_ANT_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SLD_DEV_ANT_DIFAL.TabIndex = 51
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label111.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label111.CausesValidation = False
        Me.Label111.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label111.Location = New System.Drawing.Point(6, 293)
        Me.Label111.Name = "Label111"
        Me.Label111.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label111.Size = New System.Drawing.Size(33, 20)
        Me.Label111.TabIndex = 52
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label109.CausesValidation = False
        Me.Label109.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label109.Location = New System.Drawing.Point(38, 293)
        Me.Label109.Name = "Label109"
        Me.Label109.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label109.Size = New System.Drawing.Size(226, 20)
        Me.Label109.TabIndex = 53
        '
        'txtVL_TOT_DED_DIFAL
        '
        Me.txtVL_TOT_DED_DIFAL.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_TOT_DED_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_DED_DIFAL.Location = New System.Drawing.Point(287, 293)
        Me.txtVL_TOT_DED_DIFAL.Name = "txtVL_TOT_DED_DIFAL"
        Me.txtVL_TOT_DED_DIFAL.ReadOnly = True
        Me.txtVL_TOT_DED_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_DED_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_TOT_DED_DIFAL.TabIndex = 55
        '
        'txtVL_TOT_DEB_FCP
        '
        Me.txtVL_TOT_DEB_FCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_DEB_FCP.Location = New System.Drawing.Point(287, 83)
        Me.txtVL_TOT_DEB_FCP.Name = "txtVL_TOT_DEB_FCP"
        Me.txtVL_TOT_DEB_FCP.ReadOnly = True
        Me.txtVL_TOT_DEB_FCP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_DEB_FCP.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_TOT_DEB_FCP.TabIndex = 11
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label97.CausesValidation = False
        Me.Label97.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label97.Location = New System.Drawing.Point(6, 312)
        Me.Label97.Name = "Label97"
        Me.Label97.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label97.Size = New System.Drawing.Size(33, 20)
        Me.Label97.TabIndex = 56
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label93.CausesValidation = False
        Me.Label93.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label93.Location = New System.Drawing.Point(263, 83)
        Me.Label93.Name = "Label93"
        Me.Label93.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label93.Size = New System.Drawing.Size(28, 20)
        Me.Label93.TabIndex = 10
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.CausesValidation = False
        Me.Label92.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label92.Location = New System.Drawing.Point(38, 312)
        Me.Label92.Name = "Label92"
        Me.Label92.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label92.Size = New System.Drawing.Size(226, 20)
        Me.Label92.TabIndex = 57
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88.CausesValidation = False
        Me.Label88.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label88.Location = New System.Drawing.Point(38, 83)
        Me.Label88.Name = "Label88"
        Me.Label88.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label88.Size = New System.Drawing.Size(226, 20)
        Me.Label88.TabIndex = 9
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.CausesValidation = False
        Me.Label87.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label87.Location = New System.Drawing.Point(6, 83)
        Me.Label87.Name = "Label87"
        Me.Label87.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label87.Size = New System.Drawing.Size(33, 20)
        Me.Label87.TabIndex = 8
        '
        'txtVL_RECOL_DIFAL
        '
        Me.txtVL_RECOL_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_RECOL_DIFAL.Location = New System.Drawing.Point(287, 312)
        Me.txtVL_RECOL_DIFAL.Name = "txtVL_RECOL_DIFAL"
        Me.txtVL_RECOL_DIFAL.ReadOnly = True
        Me.txtVL_RECOL_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_RECOL_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_RECOL_DIFAL.TabIndex = 59
        '
        'txtVL_OUT_DEB_DIFAL
        '
        Me.txtVL_OUT_DEB_DIFAL.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_OUT_DEB_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OUT_DEB_DIFAL.Location = New System.Drawing.Point(287, 64)
        Me.txtVL_OUT_DEB_DIFAL.Name = "txtVL_OUT_DEB_DIFAL"
        Me.txtVL_OUT_DEB_DIFAL.ReadOnly = True
        Me.txtVL_OUT_DEB_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OUT_DEB_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_OUT_DEB_DIFAL.TabIndex = 7
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.CausesValidation = False
        Me.Label83.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label83.Location = New System.Drawing.Point(6, 331)
        Me.Label83.Name = "Label83"
        Me.Label83.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label83.Size = New System.Drawing.Size(33, 20)
        Me.Label83.TabIndex = 60
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.CausesValidation = False
        Me.Label82.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label82.Location = New System.Drawing.Point(263, 64)
        Me.Label82.Name = "Label82"
        Me.Label82.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label82.Size = New System.Drawing.Size(28, 20)
        Me.Label82.TabIndex = 6
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.CausesValidation = False
        Me.Label79.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label79.Location = New System.Drawing.Point(38, 331)
        Me.Label79.Name = "Label79"
        Me.Label79.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label79.Size = New System.Drawing.Size(226, 20)
        Me.Label79.TabIndex = 61
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label78.CausesValidation = False
        Me.Label78.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label78.Location = New System.Drawing.Point(6, 64)
        Me.Label78.Name = "Label78"
        Me.Label78.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label78.Size = New System.Drawing.Size(33, 20)
        Me.Label78.TabIndex = 4
        '
        'txtVL_TOT_DEBITOS_DIFAL
        '
        Me.txtVL_TOT_DEBITOS_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_DEBITOS_DIFAL.Location = New System.Drawing.Point(287, 45)
        Me.txtVL_TOT_DEBITOS_DIFAL.Name = "txtVL_TOT_DEBITOS_DIFAL"
        Me.txtVL_TOT_DEBITOS_DIFAL.ReadOnly = True
        Me.txtVL_TOT_DEBITOS_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_DEBITOS_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_TOT_DEBITOS_DIFAL.TabIndex = 3
        '
        'txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL
        '
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.Location = New System.Drawing.Point(287, 331)
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.Name = "txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL"
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.ReadOnly = True
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.TabIndex = 63
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label76.CausesValidation = False
        Me.Label76.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label76.Location = New System.Drawing.Point(263, 45)
        Me.Label76.Name = "Label76"
        Me.Label76.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label76.Size = New System.Drawing.Size(28, 20)
        Me.Label76.TabIndex = 2
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Yellow
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.CausesValidation = False
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label73.Location = New System.Drawing.Point(6, 26)
        Me.Label73.Name = "Label73"
        Me.Label73.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label73.Size = New System.Drawing.Size(374, 20)
        Me.Label73.TabIndex = 64
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.CausesValidation = False
        Me.Label72.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label72.Location = New System.Drawing.Point(38, 45)
        Me.Label72.Name = "Label72"
        Me.Label72.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label72.Size = New System.Drawing.Size(226, 20)
        Me.Label72.TabIndex = 1
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Yellow
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.CausesValidation = False
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label68.Location = New System.Drawing.Point(6, 121)
        Me.Label68.Name = "Label68"
        Me.Label68.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label68.Size = New System.Drawing.Size(374, 20)
        Me.Label68.TabIndex = 65
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.CausesValidation = False
        Me.Label64.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label64.Location = New System.Drawing.Point(6, 45)
        Me.Label64.Name = "Label64"
        Me.Label64.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label64.Size = New System.Drawing.Size(33, 20)
        Me.Label64.TabIndex = 0
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.CausesValidation = False
        Me.Label61.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label61.Location = New System.Drawing.Point(38, 64)
        Me.Label61.Name = "Label61"
        Me.Label61.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label61.Size = New System.Drawing.Size(226, 20)
        Me.Label61.TabIndex = 5
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.CausesValidation = False
        Me.Label48.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label48.Location = New System.Drawing.Point(263, 197)
        Me.Label48.Name = "Label48"
        Me.Label48.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label48.Size = New System.Drawing.Size(28, 20)
        Me.Label48.TabIndex = 38
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.CausesValidation = False
        Me.Label45.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label45.Location = New System.Drawing.Point(263, 216)
        Me.Label45.Name = "Label45"

    End Sub
End Class
