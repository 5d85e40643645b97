Partial Public Class frmValoresFiscaisPorCFOP
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.CausesValidation = False
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label55.Location = New System.Drawing.Point(6, 293)
        Me.Label55.Name = "Label55"
        Me.Label55.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label55.Size = New System.Drawing.Size(374, 20)
        Me.Label55.TabIndex = 66
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDEB_ESP
        '
        Me.txtDEB_ESP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDEB_ESP.Location = New System.Drawing.Point(287, 388)
        Me.txtDEB_ESP.Name = "txtDEB_ESP"
        Me.txtDEB_ESP.ReadOnly = True
        Me.txtDEB_ESP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDEB_ESP.Size = New System.Drawing.Size(93, 20)
        Me.txtDEB_ESP.TabIndex = 68
        '
        'lblDEB_ESP
        '
        Me.lblDEB_ESP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblDEB_ESP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDEB_ESP.CausesValidation = False
        Me.lblDEB_ESP.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblDEB_ESP.Location = New System.Drawing.Point(6, 388)
        Me.lblDEB_ESP.Name = "lblDEB_ESP"
        Me.lblDEB_ESP.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblDEB_ESP.Size = New System.Drawing.Size(258, 20)
        Me.lblDEB_ESP.TabIndex = 67
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.CausesValidation = False
        Me.Label38.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label38.Location = New System.Drawing.Point(263, 388)
        Me.Label38.Name = "Label38"
        Me.Label38.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label38.Size = New System.Drawing.Size(28, 20)
        Me.Label38.TabIndex = 69
        '
        'lnkVL_TOT_AJ_DEBITOS
        '
        Me.lnkVL_TOT_AJ_DEBITOS.AutoSize = True
        Me.lnkVL_TOT_AJ_DEBITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_TOT_AJ_DEBITOS.Location = New System.Drawing.Point(226, 105)
        Me.lnkVL_TOT_AJ_DEBITOS.Name = "lnkVL_TOT_AJ_DEBITOS"
        Me.lnkVL_TOT_AJ_DEBITOS.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_TOT_AJ_DEBITOS.TabIndex = 117
        Me.lnkVL_TOT_AJ_DEBITOS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_ESTORNOS_CRED
        '
        Me.lnkVL_ESTORNOS_CRED.AutoSize = True
        Me.lnkVL_ESTORNOS_CRED.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_ESTORNOS_CRED.Location = New System.Drawing.Point(226, 86)
        Me.lnkVL_ESTORNOS_CRED.Name = "lnkVL_ESTORNOS_CRED"
        Me.lnkVL_ESTORNOS_CRED.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_ESTORNOS_CRED.TabIndex = 119
        Me.lnkVL_ESTORNOS_CRED.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_TOT_AJ_CREDITOS
        '
        Me.lnkVL_TOT_AJ_CREDITOS.AutoSize = True
        Me.lnkVL_TOT_AJ_CREDITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_TOT_AJ_CREDITOS.Location = New System.Drawing.Point(226, 219)
        Me.lnkVL_TOT_AJ_CREDITOS.Name = "lnkVL_TOT_AJ_CREDITOS"
        Me.lnkVL_TOT_AJ_CREDITOS.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_TOT_AJ_CREDITOS.TabIndex = 120
        Me.lnkVL_TOT_AJ_CREDITOS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_ESTORNOS_DEB
        '
        Me.lnkVL_ESTORNOS_DEB.AutoSize = True
        Me.lnkVL_ESTORNOS_DEB.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_ESTORNOS_DEB.Location = New System.Drawing.Point(226, 200)
        Me.lnkVL_ESTORNOS_DEB.Name = "lnkVL_ESTORNOS_DEB"
        Me.lnkVL_ESTORNOS_DEB.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_ESTORNOS_DEB.TabIndex = 119
        Me.lnkVL_ESTORNOS_DEB.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Silver
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label107.Location = New System.Drawing.Point(6, 8)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(374, 19)
        Me.Label107.TabIndex = 106
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkVL_TOT_DED
        '
        Me.lnkVL_TOT_DED.AutoSize = True
        Me.lnkVL_TOT_DED.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_TOT_DED.Location = New System.Drawing.Point(226, 333)
        Me.lnkVL_TOT_DED.Name = "lnkVL_TOT_DED"
        Me.lnkVL_TOT_DED.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_TOT_DED.TabIndex = 119
        Me.lnkVL_TOT_DED.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkDEB_ESP
        '
        Me.lnkDEB_ESP.AutoSize = True
        Me.lnkDEB_ESP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkDEB_ESP.Location = New System.Drawing.Point(226, 390)
        Me.lnkDEB_ESP.Name = "lnkDEB_ESP"
        Me.lnkDEB_ESP.Size = New System.Drawing.Size(37, 13)
        Me.lnkDEB_ESP.TabIndex = 119
        Me.lnkDEB_ESP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_AJ_DEBITOS
        '
        Me.lnkVL_AJ_DEBITOS.AutoSize = True
        Me.lnkVL_AJ_DEBITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_AJ_DEBITOS.Location = New System.Drawing.Point(226, 67)
        Me.lnkVL_AJ_DEBITOS.Name = "lnkVL_AJ_DEBITOS"
        Me.lnkVL_AJ_DEBITOS.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_AJ_DEBITOS.TabIndex = 120
        Me.lnkVL_AJ_DEBITOS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_AJ_CREDITOS
        '
        Me.lnkVL_AJ_CREDITOS.AutoSize = True
        Me.lnkVL_AJ_CREDITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_AJ_CREDITOS.Location = New System.Drawing.Point(226, 180)
        Me.lnkVL_AJ_CREDITOS.Name = "lnkVL_AJ_CREDITOS"
        Me.lnkVL_AJ_CREDITOS.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_AJ_CREDITOS.TabIndex = 121
        Me.lnkVL_AJ_CREDITOS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(405, -6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(392, 412)
        Me.GroupBox2.TabIndex = 116
        Me.GroupBox2.TabStop = False
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label101.CausesValidation = False
        Me.Label101.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label101.Location = New System.Drawing.Point(7, 199)
        Me.Label101.Name = "Label101"
        Me.Label101.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label101.Size = New System.Drawing.Size(33, 20)
        Me.Label101.TabIndex = 32
        '
        'txtVL_AJ_CREDITOS_ST
        '
        Me.txtVL_AJ_CREDITOS_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_AJ_CREDITOS_ST.Location = New System.Drawing.Point(291, 199)
        Me.txtVL_AJ_CREDITOS_ST.Name = "txtVL_AJ_CREDITOS_ST"
        Me.txtVL_AJ_CREDITOS_ST.ReadOnly = True
        Me.txtVL_AJ_CREDITOS_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_AJ_CREDITOS_ST.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_AJ_CREDITOS_ST.TabIndex = 35
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label100.CausesValidation = False
        Me.Label100.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label100.Location = New System.Drawing.Point(7, 218)
        Me.Label100.Name = "Label100"
        Me.Label100.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label100.Size = New System.Drawing.Size(33, 20)
        Me.Label100.TabIndex = 36
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label99.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label99.CausesValidation = False
        Me.Label99.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label99.Location = New System.Drawing.Point(264, 180)
        Me.Label99.Name = "Label99"
        Me.Label99.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label99.Size = New System.Drawing.Size(28, 20)
        Me.Label99.TabIndex = 30
        '
        'lblVL_OUT_CRED_ST
        '
        Me.lblVL_OUT_CRED_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_OUT_CRED_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_OUT_CRED_ST.CausesValidation = False
        Me.lblVL_OUT_CRED_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_OUT_CRED_ST.Location = New System.Drawing.Point(39, 180)
        Me.lblVL_OUT_CRED_ST.Name = "lblVL_OUT_CRED_ST"
        Me.lblVL_OUT_CRED_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_OUT_CRED_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_OUT_CRED_ST.TabIndex = 29
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label96.CausesValidation = False
        Me.Label96.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label96.Location = New System.Drawing.Point(7, 180)
        Me.Label96.Name = "Label96"
        Me.Label96.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label96.Size = New System.Drawing.Size(33, 20)
        Me.Label96.TabIndex = 28
        '
        'txtSCST
        '
        Me.txtSCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSCST.Location = New System.Drawing.Point(291, 218)
        Me.txtSCST.Name = "txtSCST"
        Me.txtSCST.ReadOnly = True
        Me.txtSCST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSCST.Size = New System.Drawing.Size(93, 20)
        Me.txtSCST.TabIndex = 39
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label95.CausesValidation = False
        Me.Label95.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label95.Location = New System.Drawing.Point(7, 237)
        Me.Label95.Name = "Label95"
        Me.Label95.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label95.Size = New System.Drawing.Size(33, 20)
        Me.Label95.TabIndex = 40
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.CausesValidation = False
        Me.Label94.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label94.Location = New System.Drawing.Point(264, 161)
        Me.Label94.Name = "Label94"
        Me.Label94.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label94.Size = New System.Drawing.Size(28, 20)
        Me.Label94.TabIndex = 26
        '
        'lblVL_RESSARC_ST
        '
        Me.lblVL_RESSARC_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_RESSARC_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_RESSARC_ST.CausesValidation = False
        Me.lblVL_RESSARC_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_RESSARC_ST.Location = New System.Drawing.Point(39, 161)
        Me.lblVL_RESSARC_ST.Name = "lblVL_RESSARC_ST"
        Me.lblVL_RESSARC_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_RESSARC_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_RESSARC_ST.TabIndex = 25
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.CausesValidation = False
        Me.Label91.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label91.Location = New System.Drawing.Point(7, 161)
        Me.Label91.Name = "Label91"
        Me.Label91.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label91.Size = New System.Drawing.Size(33, 20)
        Me.Label91.TabIndex = 24
        '
        'txtVL_SLD_CRED_ANT_ST
        '
        Me.txtVL_SLD_CRED_ANT_ST.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_SLD_CRED_ANT_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_CRED_ANT_ST.Location = New System.Drawing.Point(291, 237)
        Me.txtVL_SLD_CRED_ANT_ST.Name = "txtVL_SLD_CRED_ANT_ST"
        Me.txtVL_SLD_CRED_ANT_ST.ReadOnly = True
        Me.txtVL_SLD_CRED_ANT_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_CRED_ANT_ST.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SLD_CRED_ANT_ST.TabIndex = 43
        '
        'txtVL_DEVOLV_ST
        '
        Me.txtVL_DEVOLV_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_DEVOLV_ST.Location = New System.Drawing.Point(291, 142)
        Me.txtVL_DEVOLV_ST.Name = "txtVL_DEVOLV_ST"
        Me.txtVL_DEVOLV_ST.ReadOnly = True
        Me.txtVL_DEVOLV_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_DEVOLV_ST.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_DEVOLV_ST.TabIndex = 23
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.CausesValidation = False
        Me.Label90.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label90.Location = New System.Drawing.Point(7, 256)
        Me.Label90.Name = "Label90"
        Me.Label90.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label90.Size = New System.Drawing.Size(33, 20)
        Me.Label90.TabIndex = 44
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.CausesValidation = False
        Me.Label89.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label89.Location = New System.Drawing.Point(264, 142)
        Me.Label89.Name = "Label89"
        Me.Label89.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label89.Size = New System.Drawing.Size(28, 20)
        Me.Label89.TabIndex = 22
        '
        'lblVL_DEVOLV_ST
        '
        Me.lblVL_DEVOLV_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_DEVOLV_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_DEVOLV_ST.CausesValidation = False
        Me.lblVL_DEVOLV_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_DEVOLV_ST.Location = New System.Drawing.Point(39, 142)
        Me.lblVL_DEVOLV_ST.Name = "lblVL_DEVOLV_ST"
        Me.lblVL_DEVOLV_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_DEVOLV_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_DEVOLV_ST.TabIndex = 21
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label86.CausesValidation = False
        Me.Label86.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label86.Location = New System.Drawing.Point(7, 142)
        Me.Label86.Name = "Label86"
        Me.Label86.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label86.Size = New System.Drawing.Size(33, 20)
        Me.Label86.TabIndex = 20
        '
        'txtTCST
        '
        Me.txtTCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTCST.Location = New System.Drawing.Point(291, 256)
        Me.txtTCST.Name = "txtTCST"
        Me.txtTCST.ReadOnly = True
        Me.txtTCST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTCST.Size = New System.Drawing.Size(93, 20)
        Me.txtTCST.TabIndex = 47
        '
        'txtTDST
        '
        Me.txtTDST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDST.Location = New System.Drawing.Point(291, 104)
        Me.txtTDST.Name = "txtTDST"
        Me.txtTDST.ReadOnly = True
        Me.txtTDST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTDST.Size = New System.Drawing.Size(93, 20)
        Me.txtTDST.TabIndex = 19
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.CausesValidation = False
        Me.Label85.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label85.Location = New System.Drawing.Point(7, 293)
        Me.Label85.Name = "Label85"
        Me.Label85.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label85.Size = New System.Drawing.Size(33, 20)
        Me.Label85.TabIndex = 48
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.CausesValidation = False
        Me.Label84.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label84.Location = New System.Drawing.Point(264, 104)
        Me.Label84.Name = "Label84"
        Me.Label84.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label84.Size = New System.Drawing.Size(28, 20)
        Me.Label84.TabIndex = 18
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTDST
        '
        Me.lblTDST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTDST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTDST.CausesValidation = False
        Me.lblTDST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTDST.Location = New System.Drawing.Point(39, 104)
        Me.lblTDST.Name = "lblTDST"
        Me.lblTDST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTDST.Size = New System.Drawing.Size(226, 20)
        Me.lblTDST.TabIndex = 17
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.CausesValidation = False
        Me.Label81.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label81.Location = New System.Drawing.Point(7, 104)
        Me.Label81.Name = "Label81"
        Me.Label81.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label81.Size = New System.Drawing.Size(33, 20)
        Me.Label81.TabIndex = 16
        '
        'txtVL_SLD_DEV_ANT_ST
        '
        Me.txtVL_SLD_DEV_ANT_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_DEV_ANT_ST.Location = New System.Drawing.Point(291, 293)
        Me.txtVL_SLD_DEV_ANT_ST.Name = "txtVL_SLD_DEV_ANT_ST"
        Me.txtVL_SLD_DEV_ANT_ST.ReadOnly = True
        Me.txtVL_SLD_DEV_ANT_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_DEV_ANT_ST.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SLD_DEV_ANT_ST.TabIndex = 51
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.CausesValidation = False
        Me.Label80.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label80.Location = New System.Drawing.Point(7, 312)
        Me.Label80.Name = "Label80"
        Me.Label80.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label80.Size = New System.Drawing.Size(33, 20)
        Me.Label80.TabIndex = 52
        '
        'txtVL_DEDUCOES_ST
        '
        Me.txtVL_DEDUCOES_ST.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_DEDUCOES_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_DEDUCOES_ST.Location = New System.Drawing.Point(291, 312)
        Me.txtVL_DEDUCOES_ST.Name = "txtVL_DEDUCOES_ST"
        Me.txtVL_DEDUCOES_ST.ReadOnly = True
        Me.txtVL_DEDUCOES_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_DEDUCOES_ST.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_DEDUCOES_ST.TabIndex = 55
        '
        'txtVL_AJ_DEBITOS_ST
        '
        Me.txtVL_AJ_DEBITOS_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_AJ_DEBITOS_ST.Location = New System.Drawing.Point(291, 85)
        Me.txtVL_AJ_DEBITOS_ST.Name = "txtVL_AJ_DEBITOS_ST"
        Me.txtVL_AJ_DEBITOS_ST.ReadOnly = True
        Me.txtVL_AJ_DEBITOS_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_AJ_DEBITOS_ST.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_AJ_DEBITOS_ST.TabIndex = 11
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.CausesValidation = False
        Me.Label75.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label75.Location = New System.Drawing.Point(7, 331)
        Me.Label75.Name = "Label75"
        Me.Label75.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label75.Size = New System.Drawing.Size(33, 20)
        Me.Label75.TabIndex = 56
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.CausesValidation = False
        Me.Label74.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label74.Location = New System.Drawing.Point(264, 85)
        Me.Label74.Name = "Label74"
        Me.Label74.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label74.Size = New System.Drawing.Size(28, 20)
        Me.Label74.TabIndex = 10
        '
        'lblVL_AJ_DEBITOS_ST
        '
        Me.lblVL_AJ_DEBITOS_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJ_DEBITOS_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJ_DEBITOS_ST.CausesValidation = False
        Me.lblVL_AJ_DEBITOS_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_AJ_DEBITOS_ST.Location = New System.Drawing.Point(39, 85)
        Me.lblVL_AJ_DEBITOS_ST.Name = "lblVL_AJ_DEBITOS_ST"
        Me.lblVL_AJ_DEBITOS_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJ_DEBITOS_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_AJ_DEBITOS_ST.TabIndex = 9
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.CausesValidation = False
        Me.Label71.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label71.Location = New System.Drawing.Point(7, 85)
        Me.Label71.Name = "Label71"
        Me.Label71.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label71.Size = New System.Drawing.Size(33, 20)
        Me.Label71.TabIndex = 8
        '
        'txtVL_ICMS_RECOL_ST
        '
        Me.txtVL_ICMS_RECOL_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_ICMS_RECOL_ST.Location = New System.Drawing.Point(291, 331)
        Me.txtVL_ICMS_RECOL_ST.Name = "txtVL_ICMS_RECOL_ST"
        Me.txtVL_ICMS_RECOL_ST.ReadOnly = True
        Me.txtVL_ICMS_RECOL_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_ICMS_RECOL_ST.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_ICMS_RECOL_ST.TabIndex = 59
        '
        'txtVL_OUT_DEB_ST
        '
        Me.txtVL_OUT_DEB_ST.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_OUT_DEB_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OUT_DEB_ST.Location = New System.Drawing.Point(291, 66)
        Me.txtVL_OUT_DEB_ST.Name = "txtVL_OUT_DEB_ST"
        Me.txtVL_OUT_DEB_ST.ReadOnly = True
        Me.txtVL_OUT_DEB_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OUT_DEB_ST.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_OUT_DEB_ST.TabIndex = 7
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label70.CausesValidation = False
        Me.Label70.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label70.Location = New System.Drawing.Point(7, 350)
        Me.Label70.Name = "Label70"
        Me.Label70.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label70.Size = New System.Drawing.Size(33, 20)
        Me.Label70.TabIndex = 60
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.CausesValidation = False
        Me.Label69.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label69.Location = New System.Drawing.Point(264, 66)
        Me.Label69.Name = "Label69"
        Me.Label69.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label69.Size = New System.Drawing.Size(28, 20)
        Me.Label69.TabIndex = 6
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.CausesValidation = False
        Me.Label67.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label67.Location = New System.Drawing.Point(7, 66)
        Me.Label67.Name = "Label67"
        Me.Label67.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label67.Size = New System.Drawing.Size(33, 20)
        Me.Label67.TabIndex = 4
        '
        'txtVL_RETENCAO_ST
        '
        Me.txtVL_RETENCAO_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_RETENCAO_ST.Location = New System.Drawing.Point(291, 47)
        Me.txtVL_RETENCAO_ST.Name = "txtVL_RETENCAO_ST"
        Me.txtVL_RETENCAO_ST.ReadOnly = True
        Me.txtVL_RETENCAO_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_RETENCAO_ST.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_RETENCAO_ST.TabIndex = 3
        '
        'txtVL_SLD_CRED_ST_TRANSPORTAR
        '
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.Location = New System.Drawing.Point(291, 350)
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.Name = "txtVL_SLD_CRED_ST_TRANSPORTAR"
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.ReadOnly = True
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.TabIndex = 63
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.CausesValidation = False
        Me.Label66.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label66.Location = New System.Drawing.Point(264, 47)
        Me.Label66.Name = "Label66"
        Me.Label66.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label66.Size = New System.Drawing.Size(28, 20)
        Me.Label66.TabIndex = 2
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Yellow
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.CausesValidation = False
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label65.Location = New System.Drawing.Point(7, 28)
        Me.Label65.Name = "Label65"
        Me.Label65.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label65.Size = New System.Drawing.Size(377, 20)
        Me.Label65.TabIndex = 64
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVL_RETENCAO_ST
        '
        Me.lblVL_RETENCAO_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_RETENCAO_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_RETENCAO_ST.CausesValidation = False
        Me.lblVL_RETENCAO_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_RETENCAO_ST.Location = New System.Drawing.Point(39, 47)
        Me.lblVL_RETENCAO_ST.Name = "lblVL_RETENCAO_ST"
        Me.lblVL_RETENCAO_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_RETENCAO_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_RETENCAO_ST.TabIndex = 1
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Yellow
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.CausesValidation = False
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label63.Location = New System.Drawing.Point(7, 123)
        Me.Label63.Name = "Label63"
        Me.Label63.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label63.Size = New System.Drawing.Size(377, 20)
        Me.Label63.TabIndex = 65
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.CausesValidation = False
        Me.Label62.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label62.Location = New System.Drawing.Point(7, 47)
        Me.Label62.Name = "Label62"
        Me.Label62.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label62.Size = New System.Drawing.Size(33, 20)
        Me.Label62.TabIndex = 0
        '
        'lblVL_OUT_DEB_ST
        '
        Me.lblVL_OUT_DEB_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_OUT_DEB_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_OUT_DEB_ST.CausesValidation = False
        Me.lblVL_OUT_DEB_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_OUT_DEB_ST.Location = New System.Drawing.Point(39, 66)
        Me.lblVL_OUT_DEB_ST.Name = "lblVL_OUT_DEB_ST"
        Me.lblVL_OUT_DEB_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_OUT_DEB_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_OUT_DEB_ST.TabIndex = 5
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.CausesValidation = False
        Me.Label60.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label60.Location = New System.Drawing.Point(264, 199)
        Me.Label60.Name = "Label60"
        Me.Label60.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label60.Size = New System.Drawing.Size(28, 20)
        Me.Label60.TabIndex = 34
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.CausesValidation = False
        Me.Label59.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label59.Location = New System.Drawing.Point(264, 218)
        Me.Label59.Name = "Label59"
        Me.Label59.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label59.Size = New System.Drawing.Size(28, 20)
        Me.Label59.TabIndex = 38
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.CausesValidation = False
        Me.Label58.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label58.Location = New System.Drawing.Point(264, 237)
        Me.Label58.Name = "Label58"
        Me.Label58.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label58.Size = New System.Drawing.Size(28, 20)
        Me.Label58.TabIndex = 42
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.CausesValidation = False
        Me.Label57.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label57.Location = New System.Drawing.Point(264, 256)
        Me.Label57.Name = "Label57"
        Me.Label57.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label57.Size = New System.Drawing.Size(28, 20)
        Me.Label57.TabIndex = 46
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.CausesValidation = False
        Me.Label56.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label56.Location = New System.Drawing.Point(264, 293)
        Me.Label56.Name = "Label56"
        Me.Label56.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label56.Size = New System.Drawing.Size(28, 20)
        Me.Label56.TabIndex = 50
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.CausesValidation = False
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label3.Location = New System.Drawing.Point(264, 331)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label3.Size = New System.Drawing.Size(28, 20)
        Me.Label3.TabIndex = 58
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.CausesValidation = False
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label2.Location = New System.Drawing.Point(264, 350)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label2.Size = New System.Drawing.Size(28, 20)
        Me.Label2.TabIndex = 62
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Yellow
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.CausesValidation = False
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label1.Location = New System.Drawing.Point(7, 274)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label1.Size = New System.Drawing.Size(377, 20)
        Me.Label1.TabIndex = 66
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.CausesValidation = False
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label4.Location = New System.Drawing.Point(264, 312)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label4.Size = New System.Drawing.Size(28, 20)
        Me.Label4.TabIndex = 54
        '
        'txtDEB_ESP_ST
        '
        Me.txtDEB_ESP_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDEB_ESP_ST.Location = New System.Drawing.Point(291, 369)
        Me.txtDEB_ESP_ST.Name = "txtDEB_ESP_ST"
        Me.txtDEB_ESP_ST.ReadOnly = True
        Me.txtDEB_ESP_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDEB_ESP_ST.Size = New System.Drawing.Size(93, 20)
        Me.txtDEB_ESP_ST.TabIndex = 70
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.CausesValidation = False
        Me.Label77.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label77.Location = New System.Drawing.Point(264, 369)
        Me.Label77.Name = "Label77"
        Me.Label77.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label77.Size = New System.Drawing.Size(28, 20)
        Me.Label77.TabIndex = 71
        '
        'txtVL_RESSARC_ST
        '
        Me.txtVL_RESSARC_ST.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_RESSARC_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_RESSARC_ST.Location = New System.Drawing.Point(291, 161)
        Me.txtVL_RESSARC_ST.Name = "txtVL_RESSARC_ST"
        Me.txtVL_RESSARC_ST.ReadOnly = True
        Me.txtVL_RESSARC_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_RESSARC_ST.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_RESSARC_ST.TabIndex = 27
        '
        'txtVL_OUT_CRED_ST
        '
        Me.txtVL_OUT_CRED_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OUT_CRED_ST.Location = New System.Drawing.Point(291, 180)
        Me.txtVL_OUT_CRED_ST.Name = "txtVL_OUT_CRED_ST"
        Me.txtVL_OUT_CRED_ST.ReadOnly = True
        Me.txtVL_OUT_CRED_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OUT_CRED_ST.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_OUT_CRED_ST.TabIndex = 31
        '
        'lblVL_AJ_CREDITOS_ST
        '
        Me.lblVL_AJ_CREDITOS_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJ_CREDITOS_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJ_CREDITOS_ST.CausesValidation = False
        Me.lblVL_AJ_CREDITOS_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_AJ_CREDITOS_ST.Location = New System.Drawing.Point(39, 199)
        Me.lblVL_AJ_CREDITOS_ST.Name = "lblVL_AJ_CREDITOS_ST"
        Me.lblVL_AJ_CREDITOS_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJ_CREDITOS_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_AJ_CREDITOS_ST.TabIndex = 33
        '
        'lblSCST
        '
        Me.lblSCST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSCST.CausesValidation = False
        Me.lblSCST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblSCST.Location = New System.Drawing.Point(39, 218)
        Me.lblSCST.Name = "lblSCST"
        Me.lblSCST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblSCST.Size = New System.Drawing.Size(226, 20)
        Me.lblSCST.TabIndex = 37
        '
        'lblVL_SLD_CRED_ANT_ST
        '
        Me.lblVL_SLD_CRED_ANT_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SLD_CRED_ANT_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SLD_CRED_ANT_ST.CausesValidation = False
        Me.lblVL_SLD_CRED_ANT_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SLD_CRED_ANT_ST.Location = New System.Drawing.Point(39, 237)
        Me.lblVL_SLD_CRED_ANT_ST.Name = "lblVL_SLD_CRED_ANT_ST"
        Me.lblVL_SLD_CRED_ANT_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SLD_CRED_ANT_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_SLD_CRED_ANT_ST.TabIndex = 41
        '
        'lblTCST
        '
        Me.lblTCST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTCST.CausesValidation = False
        Me.lblTCST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTCST.Location = New System.Drawing.Point(39, 256)
        Me.lblTCST.Name = "lblTCST"
        Me.lblTCST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTCST.Size = New System.Drawing.Size(226, 20)
        Me.lblTCST.TabIndex = 45
        '
        'lblVL_SLD_DEV_ANT_ST
        '
        Me.lblVL_SLD_DEV_ANT_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SLD_DEV_ANT_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SLD_DEV_ANT_ST.CausesValidation = False
        Me.lblVL_SLD_DEV_ANT_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SLD_DEV_ANT_ST.Location = New System.Drawing.Point(39, 293)
        Me.lblVL_SLD_DEV_ANT_ST.Name = "lblVL_SLD_DEV_ANT_ST"
        Me.lblVL_SLD_DEV_ANT_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SLD_DEV_ANT_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_SLD_DEV_ANT_ST.TabIndex = 49
        '
        'lblVL_DEDUCOES_ST
        '
        Me.lblVL_DEDUCOES_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_DEDUCOES_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_DEDUCOES_ST.CausesValidation = False
        Me.lblVL_DEDUCOES_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_DEDUCOES_ST.Location = New System.Drawing.Point(39, 312)
        Me.lblVL_DEDUCOES_ST.Name = "lblVL_DEDUCOES_ST"
        Me.lblVL_DEDUCOES_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_DEDUCOES_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_DEDUCOES_ST.TabIndex = 53
        '
        'lblVL_ICMS_RECOL_ST
        '
        Me.lblVL_ICMS_RECOL_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_ICMS_RECOL_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_ICMS_RECOL_ST.CausesValidation = False
        Me.lblVL_ICMS_RECOL_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_ICMS_RECOL_ST.Location = New System.Drawing.Point(39, 331)
        Me.lblVL_ICMS_RECOL_ST.Name = "lblVL_ICMS_RECOL_ST"
        Me.lblVL_ICMS_RECOL_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_ICMS_RECOL_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_ICMS_RECOL_ST.TabIndex = 57
        '
        'lblVL_SLD_CRED_ST_TRANSPORTAR
        '
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.CausesValidation = False
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.Location = New System.Drawing.Point(39, 350)
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.Name = "lblVL_SLD_CRED_ST_TRANSPORTAR"
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.TabIndex = 61
        '
        'lblDEB_ESP_ST
        '
        Me.lblDEB_ESP_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblDEB_ESP_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDEB_ESP_ST.CausesValidation = False
        Me.lblDEB_ESP_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblDEB_ESP_ST.Location = New System.Drawing.Point(7, 369)
        Me.lblDEB_ESP_ST.Name = "lblDEB_ESP_ST"
        Me.lblDEB_ESP_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblDEB_ESP_ST.Size = New System.Drawing.Size(258, 20)
        Me.lblDEB_ESP_ST.TabIndex = 69
        '
        'lnkVL_OUT_CRED_ST
        '
        Me.lnkVL_OUT_CRED_ST.AutoSize = True
        Me.lnkVL_OUT_CRED_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_OUT_CRED_ST.Location = New System.Drawing.Point(227, 183)
        Me.lnkVL_OUT_CRED_ST.Name = "lnkVL_OUT_CRED_ST"
        Me.lnkVL_OUT_CRED_ST.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_OUT_CRED_ST.TabIndex = 120
        Me.lnkVL_OUT_CRED_ST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_OUT_DEB_ST
        '
        Me.lnkVL_OUT_DEB_ST.AutoSize = True
        Me.lnkVL_OUT_DEB_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_OUT_DEB_ST.Location = New System.Drawing.Point(227, 69)
        Me.lnkVL_OUT_DEB_ST.Name = "lnkVL_OUT_DEB_ST"
        Me.lnkVL_OUT_DEB_ST.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_OUT_DEB_ST.TabIndex = 120
        Me.lnkVL_OUT_DEB_ST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_DEDUCOES_ST
        '
        Me.lnkVL_DEDUCOES_ST.AutoSize = True
        Me.lnkVL_DEDUCOES_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_DEDUCOES_ST.Location = New System.Drawing.Point(227, 316)
        Me.lnkVL_DEDUCOES_ST.Name = "lnkVL_DEDUCOES_ST"
        Me.lnkVL_DEDUCOES_ST.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_DEDUCOES_ST.TabIndex = 120
        Me.lnkVL_DEDUCOES_ST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkDEB_ESP_ST
        '
        Me.lnkDEB_ESP_ST.AutoSize = True
        Me.lnkDEB_ESP_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkDEB_ESP_ST.Location = New System.Drawing.Point(227, 371)
        Me.lnkDEB_ESP_ST.Name = "lnkDEB_ESP_ST"
        Me.lnkDEB_ESP_ST.Size = New System.Drawing.Size(37, 13)
        Me.lnkDEB_ESP_ST.TabIndex = 120
        Me.lnkDEB_ESP_ST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.Silver
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label108.Location = New System.Drawing.Point(6, 6)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(378, 22)
        Me.Label108.TabIndex = 123
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkVL_AJ_CREDITOS_ST
        '
        Me.lnkVL_AJ_CREDITOS_ST.AutoSize = True

    End Sub

End Class
