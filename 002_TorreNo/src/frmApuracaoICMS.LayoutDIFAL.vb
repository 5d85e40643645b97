Partial Public Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(6, 75)
        Me.Label78.Name = "Label78"
        Me.Label78.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label78.Size = New System.Drawing.Size(33, 20)
        Me.Label78.TabIndex = 4
        Me.Label78.Text = "002"
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.CausesValidation = False
        Me.Label79.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label79.Location = New System.Drawing.Point(38, 395)
        Me.Label79.Name = "Label79"
        Me.Label79.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label79.Size = New System.Drawing.Size(226, 20)
        Me.Label79.TabIndex = 61
        Me.Label79.Text = "Saldo credor a transportar ( 12 - 11 )"
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.CausesValidation = False
        Me.Label82.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label82.Location = New System.Drawing.Point(263, 75)
        Me.Label82.Name = "Label82"
        Me.Label82.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label82.Size = New System.Drawing.Size(28, 20)
        Me.Label82.TabIndex = 6
        Me.Label82.Text = "05"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.CausesValidation = False
        Me.Label83.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label83.Location = New System.Drawing.Point(6, 395)
        Me.Label83.Name = "Label83"
        Me.Label83.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label83.Size = New System.Drawing.Size(33, 20)
        Me.Label83.TabIndex = 60
        Me.Label83.Text = "016"
        '
        'txtVL_OUT_DEB_DIFAL
        '
        Me.txtVL_OUT_DEB_DIFAL.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_OUT_DEB_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OUT_DEB_DIFAL.Location = New System.Drawing.Point(290, 75)
        Me.txtVL_OUT_DEB_DIFAL.Name = "txtVL_OUT_DEB_DIFAL"
        Me.txtVL_OUT_DEB_DIFAL.ReadOnly = True
        Me.txtVL_OUT_DEB_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OUT_DEB_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_OUT_DEB_DIFAL.TabIndex = 7
        Me.txtVL_OUT_DEB_DIFAL.Text = "0,00"
        '
        'txtVL_RECOL_DIFAL
        '
        Me.txtVL_RECOL_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_RECOL_DIFAL.Location = New System.Drawing.Point(290, 375)
        Me.txtVL_RECOL_DIFAL.Name = "txtVL_RECOL_DIFAL"
        Me.txtVL_RECOL_DIFAL.ReadOnly = True
        Me.txtVL_RECOL_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_RECOL_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_RECOL_DIFAL.TabIndex = 59
        Me.txtVL_RECOL_DIFAL.Text = "0,00"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.CausesValidation = False
        Me.Label87.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label87.Location = New System.Drawing.Point(6, 95)
        Me.Label87.Name = "Label87"
        Me.Label87.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label87.Size = New System.Drawing.Size(33, 20)
        Me.Label87.TabIndex = 8
        Me.Label87.Text = "003"
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88.CausesValidation = False
        Me.Label88.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label88.Location = New System.Drawing.Point(38, 95)
        Me.Label88.Name = "Label88"
        Me.Label88.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label88.Size = New System.Drawing.Size(226, 20)
        Me.Label88.TabIndex = 9
        Me.Label88.Text = "Por Saídas FCP"
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.CausesValidation = False
        Me.Label92.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label92.Location = New System.Drawing.Point(38, 375)
        Me.Label92.Name = "Label92"
        Me.Label92.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label92.Size = New System.Drawing.Size(226, 20)
        Me.Label92.TabIndex = 57
        Me.Label92.Text = "Imposto a recolher ( 10 - 11 )"
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label93.CausesValidation = False
        Me.Label93.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label93.Location = New System.Drawing.Point(263, 95)
        Me.Label93.Name = "Label93"
        Me.Label93.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label93.Size = New System.Drawing.Size(28, 20)
        Me.Label93.TabIndex = 10
        Me.Label93.Text = "06"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label97.CausesValidation = False
        Me.Label97.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label97.Location = New System.Drawing.Point(6, 375)
        Me.Label97.Name = "Label97"
        Me.Label97.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label97.Size = New System.Drawing.Size(33, 20)
        Me.Label97.TabIndex = 56
        Me.Label97.Text = "015"
        '
        'txtVL_TOT_DEB_FCP
        '
        Me.txtVL_TOT_DEB_FCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_DEB_FCP.Location = New System.Drawing.Point(290, 95)
        Me.txtVL_TOT_DEB_FCP.Name = "txtVL_TOT_DEB_FCP"
        Me.txtVL_TOT_DEB_FCP.ReadOnly = True
        Me.txtVL_TOT_DEB_FCP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_DEB_FCP.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_TOT_DEB_FCP.TabIndex = 11
        Me.txtVL_TOT_DEB_FCP.Text = "0,00"
        '
        'txtVL_TOT_DED_DIFAL
        '
        Me.txtVL_TOT_DED_DIFAL.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_TOT_DED_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_DED_DIFAL.Location = New System.Drawing.Point(290, 355)
        Me.txtVL_TOT_DED_DIFAL.Name = "txtVL_TOT_DED_DIFAL"
        Me.txtVL_TOT_DED_DIFAL.ReadOnly = True
        Me.txtVL_TOT_DED_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_DED_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_TOT_DED_DIFAL.TabIndex = 55
        Me.txtVL_TOT_DED_DIFAL.Text = "0,00"
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label109.CausesValidation = False
        Me.Label109.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label109.Location = New System.Drawing.Point(38, 355)
        Me.Label109.Name = "Label109"
        Me.Label109.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label109.Size = New System.Drawing.Size(226, 20)
        Me.Label109.TabIndex = 53
        Me.Label109.Text = "Deduções (DIFAL + FCP)"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label111.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label111.CausesValidation = False
        Me.Label111.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label111.Location = New System.Drawing.Point(6, 355)
        Me.Label111.Name = "Label111"
        Me.Label111.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label111.Size = New System.Drawing.Size(33, 20)
        Me.Label111.TabIndex = 52
        Me.Label111.Text = "014"
        '
        'txtVL_SLD_DEV_ANT_DIFAL
        '
        Me.txtVL_SLD_DEV_ANT_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_DEV_ANT_DIFAL.Location = New System.Drawing.Point(290, 335)
        Me.txtVL_SLD_DEV_ANT_DIFAL.Name = "txtVL_SLD_DEV_ANT_DIFAL"
        Me.txtVL_SLD_DEV_ANT_DIFAL.ReadOnly = True
        Me.txtVL_SLD_DEV_ANT_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_DEV_ANT_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_SLD_DEV_ANT_DIFAL.TabIndex = 51
        Me.txtVL_SLD_DEV_ANT_DIFAL.Text = "0,00"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label112.CausesValidation = False
        Me.Label112.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label112.Location = New System.Drawing.Point(6, 135)
        Me.Label112.Name = "Label112"
        Me.Label112.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label112.Size = New System.Drawing.Size(33, 20)
        Me.Label112.TabIndex = 16
        Me.Label112.Text = "005"
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label113.CausesValidation = False
        Me.Label113.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label113.Location = New System.Drawing.Point(38, 135)
        Me.Label113.Name = "Label113"
        Me.Label113.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label113.Size = New System.Drawing.Size(226, 20)
        Me.Label113.TabIndex = 17
        Me.Label113.Text = "TOTAL ( 04 + 05 + 06 + 07 )"
        '
        'Label114
        '
        Me.Label114.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label114.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label114.CausesValidation = False
        Me.Label114.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label114.Location = New System.Drawing.Point(38, 335)
        Me.Label114.Name = "Label114"
        Me.Label114.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label114.Size = New System.Drawing.Size(226, 20)
        Me.Label114.TabIndex = 49
        Me.Label114.Text = "Saldo Devedor ( TD - TC )"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label116.CausesValidation = False
        Me.Label116.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label116.Location = New System.Drawing.Point(6, 335)
        Me.Label116.Name = "Label116"
        Me.Label116.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label116.Size = New System.Drawing.Size(33, 20)
        Me.Label116.TabIndex = 48
        Me.Label116.Text = "013"
        '
        'txtTD_DIFAL
        '
        Me.txtTD_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTD_DIFAL.Location = New System.Drawing.Point(290, 135)
        Me.txtTD_DIFAL.Name = "txtTD_DIFAL"
        Me.txtTD_DIFAL.ReadOnly = True
        Me.txtTD_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTD_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtTD_DIFAL.TabIndex = 19
        Me.txtTD_DIFAL.Text = "0,00"
        '
        'txtTC_DIFAL
        '
        Me.txtTC_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTC_DIFAL.Location = New System.Drawing.Point(290, 295)
        Me.txtTC_DIFAL.Name = "txtTC_DIFAL"
        Me.txtTC_DIFAL.ReadOnly = True
        Me.txtTC_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTC_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtTC_DIFAL.TabIndex = 47
        Me.txtTC_DIFAL.Text = "0,00"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label117.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label117.CausesValidation = False
        Me.Label117.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label117.Location = New System.Drawing.Point(6, 175)
        Me.Label117.Name = "Label117"
        Me.Label117.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label117.Size = New System.Drawing.Size(33, 20)
        Me.Label117.TabIndex = 20
        Me.Label117.Text = "006"
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label118.CausesValidation = False
        Me.Label118.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label118.Location = New System.Drawing.Point(38, 175)
        Me.Label118.Name = "Label118"
        Me.Label118.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label118.Size = New System.Drawing.Size(226, 20)
        Me.Label118.TabIndex = 21
        Me.Label118.Text = "Por entradas com crédito do imposto"
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label119.CausesValidation = False
        Me.Label119.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label119.Location = New System.Drawing.Point(38, 295)
        Me.Label119.Name = "Label119"
        Me.Label119.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label119.Size = New System.Drawing.Size(226, 20)
        Me.Label119.TabIndex = 45
        Me.Label119.Text = "TOTAL ( SC + 03 )"
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label122.CausesValidation = False
        Me.Label122.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label122.Location = New System.Drawing.Point(263, 175)
        Me.Label122.Name = "Label122"
        Me.Label122.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label122.Size = New System.Drawing.Size(28, 20)
        Me.Label122.TabIndex = 22
        Me.Label122.Text = "07"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label123.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label123.CausesValidation = False
        Me.Label123.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label123.Location = New System.Drawing.Point(6, 295)
        Me.Label123.Name = "Label123"
        Me.Label123.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label123.Size = New System.Drawing.Size(33, 20)
        Me.Label123.TabIndex = 44
        Me.Label123.Text = "012"
        '
        'txtVL_TOT_CREDITOS_DIFAL
        '
        Me.txtVL_TOT_CREDITOS_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_CREDITOS_DIFAL.Location = New System.Drawing.Point(290, 175)
        Me.txtVL_TOT_CREDITOS_DIFAL.Name = "txtVL_TOT_CREDITOS_DIFAL"
        Me.txtVL_TOT_CREDITOS_DIFAL.ReadOnly = True
        Me.txtVL_TOT_CREDITOS_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_CREDITOS_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_TOT_CREDITOS_DIFAL.TabIndex = 23
        Me.txtVL_TOT_CREDITOS_DIFAL.Text = "0,00"
        '
        'txtVL_SLD_CRED_ANT_DIFAL
        '
        Me.txtVL_SLD_CRED_ANT_DIFAL.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_SLD_CRED_ANT_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_CRED_ANT_DIFAL.Location = New System.Drawing.Point(290, 275)
        Me.txtVL_SLD_CRED_ANT_DIFAL.Name = "txtVL_SLD_CRED_ANT_DIFAL"
        Me.txtVL_SLD_CRED_ANT_DIFAL.ReadOnly = True
        Me.txtVL_SLD_CRED_ANT_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_CRED_ANT_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_SLD_CRED_ANT_DIFAL.TabIndex = 43
        Me.txtVL_SLD_CRED_ANT_DIFAL.Text = "0,00"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label127.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label127.CausesValidation = False
        Me.Label127.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label127.Location = New System.Drawing.Point(6, 195)
        Me.Label127.Name = "Label127"
        Me.Label127.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label127.Size = New System.Drawing.Size(33, 20)
        Me.Label127.TabIndex = 24
        Me.Label127.Text = "007"
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label128.CausesValidation = False
        Me.Label128.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label128.Location = New System.Drawing.Point(38, 195)
        Me.Label128.Name = "Label128"
        Me.Label128.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label128.Size = New System.Drawing.Size(226, 20)
        Me.Label128.TabIndex = 25
        Me.Label128.Text = "Outros Créditos / Estornos de Débitos"
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label129.CausesValidation = False
        Me.Label129.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label129.Location = New System.Drawing.Point(38, 275)
        Me.Label129.Name = "Label129"
        Me.Label129.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label129.Size = New System.Drawing.Size(226, 20)
        Me.Label129.TabIndex = 41
        Me.Label129.Text = "Saldo Credor Anterior FCP + DIFAL"
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label132.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label132.CausesValidation = False
        Me.Label132.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label132.Location = New System.Drawing.Point(263, 195)
        Me.Label132.Name = "Label132"
        Me.Label132.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label132.Size = New System.Drawing.Size(28, 20)
        Me.Label132.TabIndex = 26
        Me.Label132.Text = "08"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label136.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label136.CausesValidation = False
        Me.Label136.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label136.Location = New System.Drawing.Point(6, 275)
        Me.Label136.Name = "Label136"
        Me.Label136.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label136.Size = New System.Drawing.Size(33, 20)
        Me.Label136.TabIndex = 40
        Me.Label136.Text = "011"
        '
        'txtVL_OUT_CRED_DIFAL
        '
        Me.txtVL_OUT_CRED_DIFAL.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_OUT_CRED_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OUT_CRED_DIFAL.Location = New System.Drawing.Point(290, 195)
        Me.txtVL_OUT_CRED_DIFAL.Name = "txtVL_OUT_CRED_DIFAL"
        Me.txtVL_OUT_CRED_DIFAL.ReadOnly = True
        Me.txtVL_OUT_CRED_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OUT_CRED_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_OUT_CRED_DIFAL.TabIndex = 27
        Me.txtVL_OUT_CRED_DIFAL.Text = "0,00"
        '
        'txtSC_DIFAL
        '
        Me.txtSC_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSC_DIFAL.Location = New System.Drawing.Point(290, 255)
        Me.txtSC_DIFAL.Name = "txtSC_DIFAL"
        Me.txtSC_DIFAL.ReadOnly = True
        Me.txtSC_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSC_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtSC_DIFAL.TabIndex = 39
        Me.txtSC_DIFAL.Text = "0,00"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label140.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label140.CausesValidation = False
        Me.Label140.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label140.Location = New System.Drawing.Point(6, 215)
        Me.Label140.Name = "Label140"
        Me.Label140.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label140.Size = New System.Drawing.Size(33, 20)
        Me.Label140.TabIndex = 28
        Me.Label140.Text = "008"
        '
        'Label141
        '
        Me.Label141.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label141.CausesValidation = False
        Me.Label141.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label141.Location = New System.Drawing.Point(38, 215)
        Me.Label141.Name = "Label141"
        Me.Label141.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label141.Size = New System.Drawing.Size(226, 20)
        Me.Label141.TabIndex = 29
        Me.Label141.Text = "Por Entradas FPC"
        '
        'Label143
        '
        Me.Label143.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label143.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label143.CausesValidation = False
        Me.Label143.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label143.Location = New System.Drawing.Point(38, 255)
        Me.Label143.Name = "Label143"
        Me.Label143.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label143.Size = New System.Drawing.Size(226, 20)
        Me.Label143.TabIndex = 37
        Me.Label143.Text = "SUBTOTAL ( 07 + 08 + 09 + 10)"
        '
        'Label144
        '
        Me.Label144.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label144.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label144.CausesValidation = False
        Me.Label144.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label144.Location = New System.Drawing.Point(263, 215)
        Me.Label144.Name = "Label144"
        Me.Label144.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label144.Size = New System.Drawing.Size(28, 20)
        Me.Label144.TabIndex = 30
        Me.Label144.Text = "09"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label145.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label145.CausesValidation = False
        Me.Label145.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label145.Location = New System.Drawing.Point(6, 255)
        Me.Label145.Name = "Label145"
        Me.Label145.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label145.Size = New System.Drawing.Size(33, 20)
        Me.Label145.TabIndex = 36
        Me.Label145.Text = "010"
        '
        'txtVL_TOT_CRED_FCP
        '
        Me.txtVL_TOT_CRED_FCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_CRED_FCP.Location = New System.Drawing.Point(290, 215)
        Me.txtVL_TOT_CRED_FCP.Name = "txtVL_TOT_CRED_FCP"
        Me.txtVL_TOT_CRED_FCP.ReadOnly = True
        Me.txtVL_TOT_CRED_FCP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_CRED_FCP.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_TOT_CRED_FCP.TabIndex = 31
        Me.txtVL_TOT_CRED_FCP.Text = "0,00"
        '
        'Label115
        '
        Me.Label115.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label115.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label115.CausesValidation = False
        Me.Label115.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label115.Location = New System.Drawing.Point(263, 135)
        Me.Label115.Name = "Label115"
        Me.Label115.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label115.Size = New System.Drawing.Size(30, 20)
        Me.Label115.TabIndex = 18
        Me.Label115.Text = "TD"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.CausesValidation = False
        Me.Label42.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label42.Location = New System.Drawing.Point(263, 295)
        Me.Label42.Name = "Label42"
        Me.Label42.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label42.Size = New System.Drawing.Size(30, 20)
        Me.Label42.TabIndex = 46
        Me.Label42.Text = "TC"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'grpRecolhimentoDIFAL
        '
        Me.grpRecolhimentoDIFAL.Controls.Add(Me.btnExcluir_DIFAL)
        Me.grpRecolhimentoDIFAL.Controls.Add(Me.btnLimparDIFAL)
        Me.grpRecolhimentoDIFAL.Controls.Add(Me.btnAdicionar_DIFAL)
        Me.grpRecolhimentoDIFAL.Controls.Add(Me.txtValor_DIFAL)
        Me.grpRecolhimentoDIFAL.Controls.Add(Me.Label148)
        Me.grpRecolhimentoDIFAL.Controls.Add(Me.dtgE316)
        Me.grpRecolhimentoDIFAL.Controls.Add(Me.btnSalvar_DIFAL)
        Me.grpRecolhimentoDIFAL.Controls.Add(Me.cmbCOD_OR_DIFAL)
        Me.grpRecolhimentoDIFAL.Controls.Add(Me.txtCOD_REC_DIFAL)
        Me.grpRecolhimentoDIFAL.Controls.Add(Me.Label149)
        Me.grpRecolhimentoDIFAL.Controls.Add(Me.Label150)
        Me.grpRecolhimentoDIFAL.Controls.Add(Me.txtDT_VCTO_DIFAL)
        Me.grpRecolhimentoDIFAL.Location = New System.Drawing.Point(814, 464)
        Me.grpRecolhimentoDIFAL.Name = "grpRecolhimentoDIFAL"
        Me.grpRecolhimentoDIFAL.Size = New System.Drawing.Size(383, 212)
        Me.grpRecolhimentoDIFAL.TabIndex = 118
        Me.grpRecolhimentoDIFAL.TabStop = False
        Me.grpRecolhimentoDIFAL.Text = "Recolhimento Imposto Devido "
        '
        'btnExcluir_DIFAL
        '
        Me.btnExcluir_DIFAL.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir_DIFAL.Location = New System.Drawing.Point(348, 59)
        Me.btnExcluir_DIFAL.Name = "btnExcluir_DIFAL"
        Me.btnExcluir_DIFAL.Size = New System.Drawing.Size(32, 24)
        Me.btnExcluir_DIFAL.TabIndex = 129
        Me.btnExcluir_DIFAL.UseVisualStyleBackColor = True
        '
        'btnLimparDIFAL
        '
        Me.btnLimparDIFAL.Image = My.Resources.Resources.NewDocumentHS
        Me.btnLimparDIFAL.Location = New System.Drawing.Point(313, 12)
        Me.btnLimparDIFAL.Name = "btnLimparDIFAL"
        Me.btnLimparDIFAL.Size = New System.Drawing.Size(32, 24)
        Me.btnLimparDIFAL.TabIndex = 128
        Me.btnLimparDIFAL.UseVisualStyleBackColor = True
        '
        'btnAdicionar_DIFAL
        '
        Me.btnAdicionar_DIFAL.Image = My.Resources.Resources.AddTableHS
        Me.btnAdicionar_DIFAL.Location = New System.Drawing.Point(313, 60)
        Me.btnAdicionar_DIFAL.Name = "btnAdicionar_DIFAL"
        Me.btnAdicionar_DIFAL.Size = New System.Drawing.Size(32, 24)
        Me.btnAdicionar_DIFAL.TabIndex = 70
        Me.btnAdicionar_DIFAL.UseVisualStyleBackColor = True
        '
        'txtValor_DIFAL
        '
        Me.txtValor_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor_DIFAL.Location = New System.Drawing.Point(209, 62)
        Me.txtValor_DIFAL.Name = "txtValor_DIFAL"
        Me.txtValor_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtValor_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtValor_DIFAL.TabIndex = 69
        Me.txtValor_DIFAL.Text = "0,00"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(169, 66)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(34, 13)
        Me.Label148.TabIndex = 11
        Me.Label148.Text = "Valor:"
        '
        'dtgE316
        '
        Me.dtgE316.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE316.Location = New System.Drawing.Point(6, 88)
        Me.dtgE316.Name = "dtgE316"
        Me.dtgE316.Size = New System.Drawing.Size(377, 121)
        Me.dtgE316.TabIndex = 10
        '
        'btnSalvar_DIFAL
        '
        Me.btnSalvar_DIFAL.Image = My.Resources.Resources.saveHS
        Me.btnSalvar_DIFAL.Location = New System.Drawing.Point(348, 12)
        Me.btnSalvar_DIFAL.Name = "btnSalvar_DIFAL"
        Me.btnSalvar_DIFAL.Size = New System.Drawing.Size(32, 24)
        Me.btnSalvar_DIFAL.TabIndex = 10
        Me.btnSalvar_DIFAL.UseVisualStyleBackColor = True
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
        'txtCOD_REC_DIFAL
        '
        Me.txtCOD_REC_DIFAL.Location = New System.Drawing.Point(94, 63)
        Me.txtCOD_REC_DIFAL.MaxLength = 10
        Me.txtCOD_REC_DIFAL.Name = "txtCOD_REC_DIFAL"
        Me.txtCOD_REC_DIFAL.Size = New System.Drawing.Size(63, 20)
        Me.txtCOD_REC_DIFAL.TabIndex = 8
        Me.txtCOD_REC_DIFAL.Text = "999999999"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(12, 65)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(83, 13)
        Me.Label149.TabIndex = 7
        Me.Label149.Text = "Código Receita:"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(7, 16)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(96, 13)
        Me.Label150.TabIndex = 5
        Me.Label150.Text = "Obrigação e Vcto.:"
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
        'grpRecolhimentoST
        '
        Me.grpRecolhimentoST.Controls.Add(Me.btnExcluirST)
        Me.grpRecolhimentoST.Controls.Add(Me.btnLimparST)
        Me.grpRecolhimentoST.Controls.Add(Me.btnAdicionarST)
        Me.grpRecolhimentoST.Controls.Add(Me.txtValorST)
        Me.grpRecolhimentoST.Controls.Add(Me.Label9)
        Me.grpRecolhimentoST.Controls.Add(Me.dtgE250)
        Me.grpRecolhimentoST.Controls.Add(Me.btnSalvarST)
        Me.grpRecolhimentoST.Controls.Add(Me.cmbCOD_OR_ST)
        Me.grpRecolhimentoST.Controls.Add(Me.txtCOD_REC_ST)
        Me.grpRecolhimentoST.Controls.Add(Me.Label12)
        Me.grpRecolhimentoST.Controls.Add(Me.Label15)
        Me.grpRecolhimentoST.Controls.Add(Me.txtDT_VCTO_ST)
        Me.grpRecolhimentoST.Location = New System.Drawing.Point(405, 464)
        Me.grpRecolhimentoST.Name = "grpRecolhimentoST"
        Me.grpRecolhimentoST.Size = New System.Drawing.Size(395, 210)
        Me.grpRecolhimentoST.TabIndex = 117
        Me.grpRecolhimentoST.TabStop = False
        Me.grpRecolhimentoST.Text = "Recolhimento Imposto Devido "
        '
        'btnExcluirST
        '
        Me.btnExcluirST.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirST.Location = New System.Drawing.Point(348, 59)
        Me.btnExcluirST.Name = "btnExcluirST"
        Me.btnExcluirST.Size = New System.Drawing.Size(32, 24)
        Me.btnExcluirST.TabIndex = 130
        Me.btnExcluirST.UseVisualStyleBackColor = True
        '
        'btnLimparST
        '
        Me.btnLimparST.Image = My.Resources.Resources.NewDocumentHS
        Me.btnLimparST.Location = New System.Drawing.Point(313, 12)
        Me.btnLimparST.Name = "btnLimparST"
        Me.btnLimparST.Size = New System.Drawing.Size(32, 24)
        Me.btnLimparST.TabIndex = 128
        Me.btnLimparST.UseVisualStyleBackColor = True
        '
        'btnAdicionarST
        '
        Me.btnAdicionarST.Image = My.Resources.Resources.AddTableHS
        Me.btnAdicionarST.Location = New System.Drawing.Point(314, 59)
        Me.btnAdicionarST.Name = "btnAdicionarST"
        Me.btnAdicionarST.Size = New System.Drawing.Size(32, 24)
        Me.btnAdicionarST.TabIndex = 70
        Me.btnAdicionarST.UseVisualStyleBackColor = True
        '
        'txtValorST
        '
        Me.txtValorST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValorST.Location = New System.Drawing.Point(215, 63)
        Me.txtValorST.Name = "txtValorST"
        Me.txtValorST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtValorST.Size = New System.Drawing.Size(93, 20)
        Me.txtValorST.TabIndex = 69
        Me.txtValorST.Text = "0,00"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(175, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Valor:"
        '
        'dtgE250
        '
        Me.dtgE250.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE250.Location = New System.Drawing.Point(6, 89)
        Me.dtgE250.Name = "dtgE250"
        Me.dtgE250.Size = New System.Drawing.Size(377, 118)
        Me.dtgE250.TabIndex = 10
        '
        'btnSalvarST
        '
        Me.btnSalvarST.Image = My.Resources.Resources.saveHS
        Me.btnSalvarST.Location = New System.Drawing.Point(348, 12)
        Me.btnSalvarST.Name = "btnSalvarST"
        Me.btnSalvarST.Size = New System.Drawing.Size(32, 24)
        Me.btnSalvarST.TabIndex = 10
        Me.btnSalvarST.UseVisualStyleBackColor = True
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
        'txtCOD_REC_ST
        '
        Me.txtCOD_REC_ST.Location = New System.Drawing.Point(94, 63)
        Me.txtCOD_REC_ST.MaxLength = 10
        Me.txtCOD_REC_ST.Name = "txtCOD_REC_ST"
        Me.txtCOD_REC_ST.Size = New System.Drawing.Size(63, 20)
        Me.txtCOD_REC_ST.TabIndex = 8
        Me.txtCOD_REC_ST.Text = "999999999"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Código Receita:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 13)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Obrigação e Vcto.:"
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label151)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.Label152)
        Me.GroupBox2.Controls.Add(Me.Label155)
        Me.GroupBox2.Controls.Add(Me.cmbUF)
        Me.GroupBox2.Controls.Add(Me.lnkVL_AJ_DEBITOS_ST)
        Me.GroupBox2.Controls.Add(Me.lnkVL_AJ_CREDITOS_ST)
        Me.GroupBox2.Controls.Add(Me.Label108)
        Me.GroupBox2.Controls.Add(Me.lnkDEB_ESP_ST)
        Me.GroupBox2.Controls.Add(Me.lnkVL_DEDUCOES_ST)
        Me.GroupBox2.Controls.Add(Me.lnkVL_OUT_DEB_ST)
        Me.GroupBox2.Controls.Add(Me.lnkVL_OUT_CRED_ST)
        Me.GroupBox2.Controls.Add(Me.lblDEB_ESP_ST)
        Me.GroupBox2.Controls.Add(Me.lblVL_SLD_CRED_ST_TRANSPORTAR)
        Me.GroupBox2.Controls.Add(Me.lblVL_ICMS_RECOL_ST)
        Me.GroupBox2.Controls.Add(Me.lblVL_DEDUCOES_ST)
        Me.GroupBox2.Controls.Add(Me.lblVL_SLD_DEV_ANT_ST)
        Me.GroupBox2.Controls.Add(Me.lblTCST)
        Me.GroupBox2.Controls.Add(Me.lblVL_SLD_CRED_ANT_ST)
        Me.GroupBox2.Controls.Add(Me.lblSCST)
        Me.GroupBox2.Controls.Add(Me.lblVL_AJ_CREDITOS_ST)
        Me.GroupBox2.Controls.Add(Me.txtVL_OUT_CRED_ST)
        Me.GroupBox2.Controls.Add(Me.txtVL_RESSARC_ST)
        Me.GroupBox2.Controls.Add(Me.Label77)
        Me.GroupBox2.Controls.Add(Me.txtDEB_ESP_ST)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label56)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.Label58)
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.Label60)
        Me.GroupBox2.Controls.Add(Me.lblVL_OUT_DEB_ST)
        Me.GroupBox2.Controls.Add(Me.Label62)
        Me.GroupBox2.Controls.Add(Me.Label63)
        Me.GroupBox2.Controls.Add(Me.lblVL_RETENCAO_ST)
        Me.GroupBox2.Controls.Add(Me.Label65)
        Me.GroupBox2.Controls.Add(Me.Label66)
        Me.GroupBox2.Controls.Add(Me.txtVL_SLD_CRED_ST_TRANSPORTAR)
        Me.GroupBox2.Controls.Add(Me.txtVL_RETENCAO_ST)
        Me.GroupBox2.Controls.Add(Me.Label67)
        Me.GroupBox2.Controls.Add(Me.Label69)
        Me.GroupBox2.Controls.Add(Me.Label70)
        Me.GroupBox2.Controls.Add(Me.txtVL_OUT_DEB_ST)
        Me.GroupBox2.Controls.Add(Me.txtVL_ICMS_RECOL_ST)
        Me.GroupBox2.Controls.Add(Me.Label71)
        Me.GroupBox2.Controls.Add(Me.lblVL_AJ_DEBITOS_ST)
        Me.GroupBox2.Controls.Add(Me.Label74)
        Me.GroupBox2.Controls.Add(Me.Label75)
        Me.GroupBox2.Controls.Add(Me.txtVL_AJ_DEBITOS_ST)
        Me.GroupBox2.Controls.Add(Me.txtVL_DEDUCOES_ST)
        Me.GroupBox2.Controls.Add(Me.Label80)
        Me.GroupBox2.Controls.Add(Me.txtVL_SLD_DEV_ANT_ST)
        Me.GroupBox2.Controls.Add(Me.Label81)
        Me.GroupBox2.Controls.Add(Me.lblTDST)
        Me.GroupBox2.Controls.Add(Me.Label84)
        Me.GroupBox2.Controls.Add(Me.Label85)
        Me.GroupBox2.Controls.Add(Me.txtTDST)
        Me.GroupBox2.Controls.Add(Me.txtTCST)
        Me.GroupBox2.Controls.Add(Me.Label86)
        Me.GroupBox2.Controls.Add(Me.lblVL_DEVOLV_ST)
        Me.GroupBox2.Controls.Add(Me.Label89)
        Me.GroupBox2.Controls.Add(Me.Label90)
        Me.GroupBox2.Controls.Add(Me.txtVL_DEVOLV_ST)
        Me.GroupBox2.Controls.Add(Me.txtVL_SLD_CRED_ANT_ST)
        Me.GroupBox2.Controls.Add(Me.Label91)
        Me.GroupBox2.Controls.Add(Me.lblVL_RESSARC_ST)
        Me.GroupBox2.Controls.Add(Me.Label94)
        Me.GroupBox2.Controls.Add(Me.Label95)
        Me.GroupBox2.Controls.Add(Me.txtSCST)
        Me.GroupBox2.Controls.Add(Me.Label96)
        Me.GroupBox2.Controls.Add(Me.lblVL_OUT_CRED_ST)
        Me.GroupBox2.Controls.Add(Me.Label99)
        Me.GroupBox2.Controls.Add(Me.Label100)
        Me.GroupBox2.Controls.Add(Me.txtVL_AJ_CREDITOS_ST)
        Me.GroupBox2.Controls.Add(Me.Label101)
        Me.GroupBox2.Location = New System.Drawing.Point(405, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(392, 447)
        Me.GroupBox2.TabIndex = 116
        Me.GroupBox2.TabStop = False
        '
        'Label151
        '
        Me.Label151.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label151.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label151.CausesValidation = False
        Me.Label151.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label151.Location = New System.Drawing.Point(264, 95)
        Me.Label151.Name = "Label151"
        Me.Label151.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label151.Size = New System.Drawing.Size(28, 20)
        Me.Label151.TabIndex = 135
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(291, 95)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox3.Size = New System.Drawing.Size(90, 20)
        Me.TextBox3.TabIndex = 136
        '
        'Label152
        '
        Me.Label152.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label152.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label152.CausesValidation = False
        Me.Label152.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label152.Location = New System.Drawing.Point(7, 95)
        Me.Label152.Name = "Label152"
        Me.Label152.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label152.Size = New System.Drawing.Size(33, 20)
        Me.Label152.TabIndex = 133
        '
        'Label155
        '
        Me.Label155.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label155.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label155.CausesValidation = False
        Me.Label155.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label155.Location = New System.Drawing.Point(39, 95)
        Me.Label155.Name = "Label155"
        Me.Label155.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label155.Size = New System.Drawing.Size(226, 20)
        Me.Label155.TabIndex = 134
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
        'lnkVL_AJ_DEBITOS_ST
        '
        Me.lnkVL_AJ_DEBITOS_ST.AutoSize = True
        Me.lnkVL_AJ_DEBITOS_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_AJ_DEBITOS_ST.Location = New System.Drawing.Point(227, 118)
        Me.lnkVL_AJ_DEBITOS_ST.Name = "lnkVL_AJ_DEBITOS_ST"
        Me.lnkVL_AJ_DEBITOS_ST.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_AJ_DEBITOS_ST.TabIndex = 122
        Me.lnkVL_AJ_DEBITOS_ST.TabStop = True
        Me.lnkVL_AJ_DEBITOS_ST.Text = "Atalho"
        Me.lnkVL_AJ_DEBITOS_ST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_AJ_CREDITOS_ST
        '
        Me.lnkVL_AJ_CREDITOS_ST.AutoSize = True
        Me.lnkVL_AJ_CREDITOS_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_AJ_CREDITOS_ST.Location = New System.Drawing.Point(227, 238)
        Me.lnkVL_AJ_CREDITOS_ST.Name = "lnkVL_AJ_CREDITOS_ST"
        Me.lnkVL_AJ_CREDITOS_ST.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_AJ_CREDITOS_ST.TabIndex = 121
        Me.lnkVL_AJ_CREDITOS_ST.TabStop = True
        Me.lnkVL_AJ_CREDITOS_ST.Text = "Atalho"
        Me.lnkVL_AJ_CREDITOS_ST.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.Label108.Text = "ICMS - Operações ST"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkDEB_ESP_ST
        '
        Me.lnkDEB_ESP_ST.AutoSize = True
        Me.lnkDEB_ESP_ST.BackColor = System.Drawing.Color.LightSteelBlue
    End Sub

End Class
