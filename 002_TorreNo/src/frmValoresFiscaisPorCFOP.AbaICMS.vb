Option Explicit On

Partial Public Class frmValoresFiscaisPorCFOP
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'This method is required by the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.Color.Yellow
        Me.Label120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label120.CausesValidation = False
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label120.Location = New System.Drawing.Point(6, 205)
        Me.Label120.Name = "Label120"
        Me.Label120.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label120.Size = New System.Drawing.Size(386, 20)
        Me.Label120.TabIndex = 66
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVL_DEB_IPI
        '
        Me.lblVL_DEB_IPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_DEB_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_DEB_IPI.CausesValidation = False
        Me.lblVL_DEB_IPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_DEB_IPI.Location = New System.Drawing.Point(38, 34)
        Me.lblVL_DEB_IPI.Name = "lblVL_DEB_IPI"
        Me.lblVL_DEB_IPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_DEB_IPI.Size = New System.Drawing.Size(236, 20)
        Me.lblVL_DEB_IPI.TabIndex = 1
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label134.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label134.CausesValidation = False
        Me.Label134.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label134.Location = New System.Drawing.Point(273, 34)
        Me.Label134.Name = "Label134"
        Me.Label134.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label134.Size = New System.Drawing.Size(27, 20)
        Me.Label134.TabIndex = 2
        '
        'lnkAjusteE530
        '
        Me.lnkAjusteE530.AutoSize = True
        Me.lnkAjusteE530.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkAjusteE530.Location = New System.Drawing.Point(103, 272)
        Me.lnkAjusteE530.Name = "lnkAjusteE530"
        Me.lnkAjusteE530.Size = New System.Drawing.Size(186, 13)
        Me.lnkAjusteE530.TabIndex = 121
        Me.lnkAjusteE530.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(352, 604)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(66, 44)
        Me.GroupBox5.TabIndex = 120
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Visible = False
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Silver
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label104.Location = New System.Drawing.Point(6, 8)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(397, 19)
        Me.Label104.TabIndex = 112
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtgIPI
        '
        Me.dtgIPI.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgIPI.Location = New System.Drawing.Point(3, 347)
        Me.dtgIPI.Name = "dtgIPI"
        Me.dtgIPI.Size = New System.Drawing.Size(395, 256)
        Me.dtgIPI.TabIndex = 121
        '
        'lblIPI
        '
        Me.lblIPI.BackColor = System.Drawing.Color.Silver
        Me.lblIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPI.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblIPI.Location = New System.Drawing.Point(3, 321)
        Me.lblIPI.Name = "lblIPI"
        Me.lblIPI.Size = New System.Drawing.Size(395, 19)
        Me.lblIPI.TabIndex = 122
        Me.lblIPI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1203, 622)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ICMS"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(6, 405)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(383, 212)
        Me.GroupBox3.TabIndex = 68
        Me.GroupBox3.TabStop = False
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
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(7, 16)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(96, 13)
        Me.Label105.TabIndex = 5
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(12, 65)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(83, 13)
        Me.Label106.TabIndex = 7
        '
        'txtCOD_REC
        '
        Me.txtCOD_REC.Location = New System.Drawing.Point(94, 63)
        Me.txtCOD_REC.MaxLength = 10
        Me.txtCOD_REC.Name = "txtCOD_REC"
        Me.txtCOD_REC.Size = New System.Drawing.Size(63, 20)
        Me.txtCOD_REC.TabIndex = 8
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
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.saveHS
        Me.Button2.Location = New System.Drawing.Point(348, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 24)
        Me.Button2.TabIndex = 10
        Me.Button2.UseVisualStyleBackColor = True
        '
        'dtgE116
        '
        Me.dtgE116.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE116.Location = New System.Drawing.Point(6, 88)
        Me.dtgE116.Name = "dtgE116"
        Me.dtgE116.Size = New System.Drawing.Size(377, 121)
        Me.dtgE116.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(169, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 11
        '
        'txtValor
        '
        Me.txtValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor.Location = New System.Drawing.Point(209, 62)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtValor.Size = New System.Drawing.Size(93, 20)
        Me.txtValor.TabIndex = 69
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
        'btnLimpar
        '
        Me.btnLimpar.Image = My.Resources.Resources.NewDocumentHS
        Me.btnLimpar.Location = New System.Drawing.Point(313, 12)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(32, 24)
        Me.btnLimpar.TabIndex = 128
        Me.btnLimpar.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.DeleteHS
        Me.Button1.Location = New System.Drawing.Point(348, 59)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 24)
        Me.Button1.TabIndex = 129
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(3, -8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(386, 414)
        Me.GroupBox1.TabIndex = 105
        Me.GroupBox1.TabStop = False
        '
        'lblVL_TOT_AJ_CREDITOS
        '
        Me.lblVL_TOT_AJ_CREDITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_AJ_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_AJ_CREDITOS.CausesValidation = False
        Me.lblVL_TOT_AJ_CREDITOS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_AJ_CREDITOS.Location = New System.Drawing.Point(38, 217)
        Me.lblVL_TOT_AJ_CREDITOS.Name = "lblVL_TOT_AJ_CREDITOS"
        Me.lblVL_TOT_AJ_CREDITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_AJ_CREDITOS.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_TOT_AJ_CREDITOS.TabIndex = 33
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.CausesValidation = False
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label31.Location = New System.Drawing.Point(6, 217)
        Me.Label31.Name = "Label31"
        Me.Label31.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label31.Size = New System.Drawing.Size(33, 20)
        Me.Label31.TabIndex = 32
        '
        'txtVL_TOT_AJ_CREDITOS
        '
        Me.txtVL_TOT_AJ_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_AJ_CREDITOS.Location = New System.Drawing.Point(287, 217)
        Me.txtVL_TOT_AJ_CREDITOS.Name = "txtVL_TOT_AJ_CREDITOS"
        Me.txtVL_TOT_AJ_CREDITOS.ReadOnly = True
        Me.txtVL_TOT_AJ_CREDITOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_AJ_CREDITOS.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_TOT_AJ_CREDITOS.TabIndex = 35
        '
        'txtVL_ESTORNOS_DEB
        '
        Me.txtVL_ESTORNOS_DEB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_ESTORNOS_DEB.Location = New System.Drawing.Point(287, 198)
        Me.txtVL_ESTORNOS_DEB.Name = "txtVL_ESTORNOS_DEB"
        Me.txtVL_ESTORNOS_DEB.ReadOnly = True
        Me.txtVL_ESTORNOS_DEB.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_ESTORNOS_DEB.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_ESTORNOS_DEB.TabIndex = 31
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.CausesValidation = False
        Me.Label34.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label34.Location = New System.Drawing.Point(6, 236)
        Me.Label34.Name = "Label34"
        Me.Label34.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label34.Size = New System.Drawing.Size(33, 20)
        Me.Label34.TabIndex = 36
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.CausesValidation = False
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label26.Location = New System.Drawing.Point(263, 198)
        Me.Label26.Name = "Label26"
        Me.Label26.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label26.Size = New System.Drawing.Size(28, 20)
        Me.Label26.TabIndex = 30
        '
        'lblSC
        '
        Me.lblSC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSC.CausesValidation = False
        Me.lblSC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblSC.Location = New System.Drawing.Point(38, 236)
        Me.lblSC.Name = "lblSC"
        Me.lblSC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblSC.Size = New System.Drawing.Size(226, 20)
        Me.lblSC.TabIndex = 37
        '
        'lblVL_ESTORNOS_DEB
        '
        Me.lblVL_ESTORNOS_DEB.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_ESTORNOS_DEB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_ESTORNOS_DEB.CausesValidation = False
        Me.lblVL_ESTORNOS_DEB.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_ESTORNOS_DEB.Location = New System.Drawing.Point(38, 198)
        Me.lblVL_ESTORNOS_DEB.Name = "lblVL_ESTORNOS_DEB"
        Me.lblVL_ESTORNOS_DEB.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_ESTORNOS_DEB.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_ESTORNOS_DEB.TabIndex = 29
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.CausesValidation = False
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label28.Location = New System.Drawing.Point(6, 198)
        Me.Label28.Name = "Label28"
        Me.Label28.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label28.Size = New System.Drawing.Size(33, 20)
        Me.Label28.TabIndex = 28
        '
        'txtSC
        '
        Me.txtSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSC.Location = New System.Drawing.Point(287, 236)
        Me.txtSC.Name = "txtSC"
        Me.txtSC.ReadOnly = True
        Me.txtSC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSC.Size = New System.Drawing.Size(93, 20)
        Me.txtSC.TabIndex = 39
        '
        'txtVL_AJ_CREDITOS
        '
        Me.txtVL_AJ_CREDITOS.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_AJ_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_AJ_CREDITOS.Location = New System.Drawing.Point(287, 179)
        Me.txtVL_AJ_CREDITOS.Name = "txtVL_AJ_CREDITOS"
        Me.txtVL_AJ_CREDITOS.ReadOnly = True
        Me.txtVL_AJ_CREDITOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_AJ_CREDITOS.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_AJ_CREDITOS.TabIndex = 27
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.CausesValidation = False
        Me.Label37.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label37.Location = New System.Drawing.Point(6, 255)
        Me.Label37.Name = "Label37"
        Me.Label37.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label37.Size = New System.Drawing.Size(33, 20)
        Me.Label37.TabIndex = 40
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.CausesValidation = False
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label23.Location = New System.Drawing.Point(263, 179)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label23.Size = New System.Drawing.Size(28, 20)
        Me.Label23.TabIndex = 26
        '
        'lblVL_SLD_CREDOR_ANT
        '
        Me.lblVL_SLD_CREDOR_ANT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SLD_CREDOR_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SLD_CREDOR_ANT.CausesValidation = False
        Me.lblVL_SLD_CREDOR_ANT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SLD_CREDOR_ANT.Location = New System.Drawing.Point(38, 255)
        Me.lblVL_SLD_CREDOR_ANT.Name = "lblVL_SLD_CREDOR_ANT"
        Me.lblVL_SLD_CREDOR_ANT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SLD_CREDOR_ANT.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_SLD_CREDOR_ANT.TabIndex = 41
        '
        'lblVL_AJ_CREDITOS
        '
        Me.lblVL_AJ_CREDITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJ_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJ_CREDITOS.CausesValidation = False
        Me.lblVL_AJ_CREDITOS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_AJ_CREDITOS.Location = New System.Drawing.Point(38, 179)
        Me.lblVL_AJ_CREDITOS.Name = "lblVL_AJ_CREDITOS"
        Me.lblVL_AJ_CREDITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJ_CREDITOS.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_AJ_CREDITOS.TabIndex = 25
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.CausesValidation = False
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label25.Location = New System.Drawing.Point(6, 179)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label25.Size = New System.Drawing.Size(33, 20)
        Me.Label25.TabIndex = 24
        '
        'txtVL_SLD_CREDOR_ANT
        '
        Me.txtVL_SLD_CREDOR_ANT.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_SLD_CREDOR_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_CREDOR_ANT.Location = New System.Drawing.Point(287, 255)
        Me.txtVL_SLD_CREDOR_ANT.Name = "txtVL_SLD_CREDOR_ANT"
        Me.txtVL_SLD_CREDOR_ANT.ReadOnly = True
        Me.txtVL_SLD_CREDOR_ANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_CREDOR_ANT.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SLD_CREDOR_ANT.TabIndex = 43
        '
        'txtVL_TOT_CREDITOS
        '
        Me.txtVL_TOT_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_CREDITOS.Location = New System.Drawing.Point(287, 160)
        Me.txtVL_TOT_CREDITOS.Name = "txtVL_TOT_CREDITOS"
        Me.txtVL_TOT_CREDITOS.ReadOnly = True
        Me.txtVL_TOT_CREDITOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_CREDITOS.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_TOT_CREDITOS.TabIndex = 23
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.CausesValidation = False
        Me.Label40.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label40.Location = New System.Drawing.Point(6, 274)
        Me.Label40.Name = "Label40"
        Me.Label40.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label40.Size = New System.Drawing.Size(33, 20)
        Me.Label40.TabIndex = 44
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.CausesValidation = False
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label20.Location = New System.Drawing.Point(263, 160)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label20.Size = New System.Drawing.Size(28, 20)
        Me.Label20.TabIndex = 22
        '
        'lblTC
        '
        Me.lblTC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTC.CausesValidation = False
        Me.lblTC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTC.Location = New System.Drawing.Point(38, 274)
        Me.lblTC.Name = "lblTC"
        Me.lblTC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTC.Size = New System.Drawing.Size(226, 20)
        Me.lblTC.TabIndex = 45
        '
        'lblVL_TOT_CREDITOS
        '
        Me.lblVL_TOT_CREDITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CREDITOS.CausesValidation = False
        Me.lblVL_TOT_CREDITOS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_CREDITOS.Location = New System.Drawing.Point(38, 160)
        Me.lblVL_TOT_CREDITOS.Name = "lblVL_TOT_CREDITOS"
        Me.lblVL_TOT_CREDITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CREDITOS.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_TOT_CREDITOS.TabIndex = 21
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.CausesValidation = False
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label22.Location = New System.Drawing.Point(6, 160)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label22.Size = New System.Drawing.Size(33, 20)
        Me.Label22.TabIndex = 20
        '
        'txtTC
        '
        Me.txtTC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTC.Location = New System.Drawing.Point(287, 274)
        Me.txtTC.Name = "txtTC"
        Me.txtTC.ReadOnly = True
        Me.txtTC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTC.Size = New System.Drawing.Size(93, 20)
        Me.txtTC.TabIndex = 47
        '
        'txtTD
        '
        Me.txtTD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTD.Location = New System.Drawing.Point(287, 122)
        Me.txtTD.Name = "txtTD"
        Me.txtTD.ReadOnly = True
        Me.txtTD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTD.Size = New System.Drawing.Size(93, 20)
        Me.txtTD.TabIndex = 19
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.CausesValidation = False
        Me.Label43.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label43.Location = New System.Drawing.Point(6, 312)
        Me.Label43.Name = "Label43"
        Me.Label43.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label43.Size = New System.Drawing.Size(33, 20)
        Me.Label43.TabIndex = 48
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.CausesValidation = False
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label17.Location = New System.Drawing.Point(263, 122)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label17.Size = New System.Drawing.Size(28, 20)
        Me.Label17.TabIndex = 18
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVL_SLD_APURADO
        '
        Me.lblVL_SLD_APURADO.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SLD_APURADO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SLD_APURADO.CausesValidation = False
        Me.lblVL_SLD_APURADO.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SLD_APURADO.Location = New System.Drawing.Point(38, 312)
        Me.lblVL_SLD_APURADO.Name = "lblVL_SLD_APURADO"
        Me.lblVL_SLD_APURADO.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SLD_APURADO.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_SLD_APURADO.TabIndex = 49
        '
        'lblTD
        '
        Me.lblTD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTD.CausesValidation = False
        Me.lblTD.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTD.Location = New System.Drawing.Point(38, 122)
        Me.lblTD.Name = "lblTD"
        Me.lblTD.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTD.Size = New System.Drawing.Size(226, 20)
        Me.lblTD.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.CausesValidation = False
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label19.Location = New System.Drawing.Point(6, 122)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label19.Size = New System.Drawing.Size(33, 20)
        Me.Label19.TabIndex = 16
        '
        'txtVL_SLD_APURADO
        '
        Me.txtVL_SLD_APURADO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_APURADO.Location = New System.Drawing.Point(287, 312)
        Me.txtVL_SLD_APURADO.Name = "txtVL_SLD_APURADO"
        Me.txtVL_SLD_APURADO.ReadOnly = True
        Me.txtVL_SLD_APURADO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_APURADO.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SLD_APURADO.TabIndex = 51
        '
        'txtVL_TOT_AJ_DEBITOS
        '
        Me.txtVL_TOT_AJ_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_AJ_DEBITOS.Location = New System.Drawing.Point(287, 103)
        Me.txtVL_TOT_AJ_DEBITOS.Name = "txtVL_TOT_AJ_DEBITOS"
        Me.txtVL_TOT_AJ_DEBITOS.ReadOnly = True
        Me.txtVL_TOT_AJ_DEBITOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_AJ_DEBITOS.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_TOT_AJ_DEBITOS.TabIndex = 15
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.CausesValidation = False
        Me.Label46.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label46.Location = New System.Drawing.Point(6, 331)
        Me.Label46.Name = "Label46"
        Me.Label46.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label46.Size = New System.Drawing.Size(33, 20)
        Me.Label46.TabIndex = 52
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.CausesValidation = False
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label14.Location = New System.Drawing.Point(263, 103)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label14.Size = New System.Drawing.Size(28, 20)
        Me.Label14.TabIndex = 14
        '
        'lblVL_TOT_DED
        '
        Me.lblVL_TOT_DED.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_DED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_DED.CausesValidation = False
        Me.lblVL_TOT_DED.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_DED.Location = New System.Drawing.Point(38, 331)
        Me.lblVL_TOT_DED.Name = "lblVL_TOT_DED"
        Me.lblVL_TOT_DED.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_DED.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_TOT_DED.TabIndex = 53
        '
        'lblVL_TOT_AJ_DEBITOS
        '
        Me.lblVL_TOT_AJ_DEBITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_AJ_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_AJ_DEBITOS.CausesValidation = False
        Me.lblVL_TOT_AJ_DEBITOS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_AJ_DEBITOS.Location = New System.Drawing.Point(38, 103)
        Me.lblVL_TOT_AJ_DEBITOS.Name = "lblVL_TOT_AJ_DEBITOS"
        Me.lblVL_TOT_AJ_DEBITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_AJ_DEBITOS.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_TOT_AJ_DEBITOS.TabIndex = 13
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.CausesValidation = False
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label16.Location = New System.Drawing.Point(6, 103)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label16.Size = New System.Drawing.Size(33, 20)
        Me.Label16.TabIndex = 12
        '
        'txtVL_TOT_DED
        '
        Me.txtVL_TOT_DED.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_TOT_DED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_DED.Location = New System.Drawing.Point(287, 331)
        Me.txtVL_TOT_DED.Name = "txtVL_TOT_DED"
        Me.txtVL_TOT_DED.ReadOnly = True
        Me.txtVL_TOT_DED.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_DED.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_TOT_DED.TabIndex = 55
        '
        'txtVL_ESTORNOS_CRED
        '
        Me.txtVL_ESTORNOS_CRED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_ESTORNOS_CRED.Location = New System.Drawing.Point(287, 84)
        Me.txtVL_ESTORNOS_CRED.Name = "txtVL_ESTORNOS_CRED"
        Me.txtVL_ESTORNOS_CRED.ReadOnly = True
        Me.txtVL_ESTORNOS_CRED.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_ESTORNOS_CRED.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_ESTORNOS_CRED.TabIndex = 11
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.CausesValidation = False
        Me.Label49.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label49.Location = New System.Drawing.Point(6, 350)
        Me.Label49.Name = "Label49"
        Me.Label49.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label49.Size = New System.Drawing.Size(33, 20)
        Me.Label49.TabIndex = 56
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.CausesValidation = False
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label11.Location = New System.Drawing.Point(263, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label11.Size = New System.Drawing.Size(28, 20)
        Me.Label11.TabIndex = 10
        '
        'lblVL_ICMS_RECOLHER
        '
        Me.lblVL_ICMS_RECOLHER.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_ICMS_RECOLHER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_ICMS_RECOLHER.CausesValidation = False
        Me.lblVL_ICMS_RECOLHER.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_ICMS_RECOLHER.Location = New System.Drawing.Point(38, 350)
        Me.lblVL_ICMS_RECOLHER.Name = "lblVL_ICMS_RECOLHER"
        Me.lblVL_ICMS_RECOLHER.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_ICMS_RECOLHER.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_ICMS_RECOLHER.TabIndex = 57
        '
        'lblVL_ESTORNOS_CRED
        '
        Me.lblVL_ESTORNOS_CRED.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_ESTORNOS_CRED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_ESTORNOS_CRED.CausesValidation = False
        Me.lblVL_ESTORNOS_CRED.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_ESTORNOS_CRED.Location = New System.Drawing.Point(38, 84)
        Me.lblVL_ESTORNOS_CRED.Name = "lblVL_ESTORNOS_CRED"
        Me.lblVL_ESTORNOS_CRED.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_ESTORNOS_CRED.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_ESTORNOS_CRED.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.CausesValidation = False
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label13.Location = New System.Drawing.Point(6, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label13.Size = New System.Drawing.Size(33, 20)
        Me.Label13.TabIndex = 8
        '
        'txtVL_ICMS_RECOLHER
        '
        Me.txtVL_ICMS_RECOLHER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_ICMS_RECOLHER.Location = New System.Drawing.Point(287, 350)
        Me.txtVL_ICMS_RECOLHER.Name = "txtVL_ICMS_RECOLHER"
        Me.txtVL_ICMS_RECOLHER.ReadOnly = True
        Me.txtVL_ICMS_RECOLHER.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_ICMS_RECOLHER.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_ICMS_RECOLHER.TabIndex = 59
        '
        'txtVL_AJ_DEBITOS
        '
        Me.txtVL_AJ_DEBITOS.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_AJ_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_AJ_DEBITOS.Location = New System.Drawing.Point(287, 65)
        Me.txtVL_AJ_DEBITOS.Name = "txtVL_AJ_DEBITOS"
        Me.txtVL_AJ_DEBITOS.ReadOnly = True
        Me.txtVL_AJ_DEBITOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_AJ_DEBITOS.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_AJ_DEBITOS.TabIndex = 7
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.CausesValidation = False
        Me.Label52.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label52.Location = New System.Drawing.Point(6, 369)
        Me.Label52.Name = "Label52"
        Me.Label52.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label52.Size = New System.Drawing.Size(33, 20)
        Me.Label52.TabIndex = 60
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.CausesValidation = False
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label8.Location = New System.Drawing.Point(263, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label8.Size = New System.Drawing.Size(28, 20)
        Me.Label8.TabIndex = 6
        '
        'lblVL_SLD_CREDOR_TRANSPORTAR
        '
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.CausesValidation = False
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.Location = New System.Drawing.Point(38, 369)
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.Name = "lblVL_SLD_CREDOR_TRANSPORTAR"
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.TabIndex = 61
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.CausesValidation = False
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label10.Location = New System.Drawing.Point(6, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label10.Size = New System.Drawing.Size(33, 20)
        Me.Label10.TabIndex = 4
        '
        'txtVL_TOT_DEBITOS
        '
        Me.txtVL_TOT_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_DEBITOS.Location = New System.Drawing.Point(287, 46)
        Me.txtVL_TOT_DEBITOS.Name = "txtVL_TOT_DEBITOS"
        Me.txtVL_TOT_DEBITOS.ReadOnly = True
        Me.txtVL_TOT_DEBITOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_DEBITOS.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_TOT_DEBITOS.TabIndex = 3
        '
        'txtVL_SLD_CREDOR_TRANSPORTAR
        '
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.Location = New System.Drawing.Point(287, 369)
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.Name = "txtVL_SLD_CREDOR_TRANSPORTAR"
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.ReadOnly = True
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.TabIndex = 63
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.CausesValidation = False
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label7.Location = New System.Drawing.Point(263, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label7.Size = New System.Drawing.Size(28, 20)
        Me.Label7.TabIndex = 2
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Yellow
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.CausesValidation = False
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label53.Location = New System.Drawing.Point(6, 27)
        Me.Label53.Name = "Label53"
        Me.Label53.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label53.Size = New System.Drawing.Size(374, 20)
        Me.Label53.TabIndex = 64
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVL_TOT_DEBITOS
        '
        Me.lblVL_TOT_DEBITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_DEBITOS.CausesValidation = False
        Me.lblVL_TOT_DEBITOS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_DEBITOS.Location = New System.Drawing.Point(38, 46)
        Me.lblVL_TOT_DEBITOS.Name = "lblVL_TOT_DEBITOS"
        Me.lblVL_TOT_DEBITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_DEBITOS.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_TOT_DEBITOS.TabIndex = 1
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Yellow
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.CausesValidation = False
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label54.Location = New System.Drawing.Point(6, 141)
        Me.Label54.Name = "Label54"
        Me.Label54.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label54.Size = New System.Drawing.Size(374, 20)
        Me.Label54.TabIndex = 65
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.CausesValidation = False
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label5.Location = New System.Drawing.Point(6, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label5.Size = New System.Drawing.Size(33, 20)
        Me.Label5.TabIndex = 0
        '
        'lblVL_AJ_DEBITOS
        '
        Me.lblVL_AJ_DEBITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJ_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJ_DEBITOS.CausesValidation = False
        Me.lblVL_AJ_DEBITOS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_AJ_DEBITOS.Location = New System.Drawing.Point(38, 65)
        Me.lblVL_AJ_DEBITOS.Name = "lblVL_AJ_DEBITOS"
        Me.lblVL_AJ_DEBITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJ_DEBITOS.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_AJ_DEBITOS.TabIndex = 5
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.CausesValidation = False
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label29.Location = New System.Drawing.Point(263, 217)
        Me.Label29.Name = "Label29"
        Me.Label29.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label29.Size = New System.Drawing.Size(28, 20)
        Me.Label29.TabIndex = 34
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.CausesValidation = False
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label32.Location = New System.Drawing.Point(263, 236)
        Me.Label32.Name = "Label32"
        Me.Label32.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label32.Size = New System.Drawing.Size(28, 20)
        Me.Label32.TabIndex = 38
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.CausesValidation = False
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label35.Location = New System.Drawing.Point(263, 255)
        Me.Label35.Name = "Label35"
        Me.Label35.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label35.Size = New System.Drawing.Size(28, 20)
        Me.Label35.TabIndex = 42
        '
        'TC
        '
        Me.TC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TC.CausesValidation = False
        Me.TC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.TC.Location = New System.Drawing.Point(263, 274)
        Me.TC.Name = "TC"
        Me.TC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.TC.Size = New System.Drawing.Size(28, 20)
        Me.TC.TabIndex = 46
        Me.TC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.CausesValidation = False
        Me.Label41.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label41.Location = New System.Drawing.Point(263, 312)
        Me.Label41.Name = "Label41"
        Me.Label41.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label41.Size = New System.Drawing.Size(28, 20)
        Me.Label41.TabIndex = 50
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.CausesValidation = False
        Me.Label44.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label44.Location = New System.Drawing.Point(263, 331)
        Me.Label44.Name = "Label44"
        Me.Label44.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label44.Size = New System.Drawing.Size(28, 20)
        Me.Label44.TabIndex = 54
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.CausesValidation = False
        Me.Label47.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label47.Location = New System.Drawing.Point(263, 350)
        Me.Label47.Name = "Label47"
        Me.Label47.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label47.Size = New System.Drawing.Size(28, 20)
        Me.Label47.TabIndex = 58
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.CausesValidation = False
        Me.Label50.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label50.Location = New System.Drawing.Point(263, 369)
        Me.Label50.Name = "Label50"
        Me.Label50.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label50.Size = New System.Drawing.Size(28, 20)
        Me.Label50.TabIndex = 62
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Yellow

    End Sub

#End Region

End Class
