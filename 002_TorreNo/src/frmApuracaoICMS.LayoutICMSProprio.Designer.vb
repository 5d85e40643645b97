Partial Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtVL_ESTORNOS_DEB)
        Me.GroupBox1.Controls.Add(Me.txtVL_TOT_AJ_CREDITOS)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.lblVL_TOT_AJ_CREDITOS)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(386, 447)
        Me.GroupBox1.TabIndex = 105
        Me.GroupBox1.TabStop = False
        '
        'lnkVL_AJ_CREDITOS
        '
        Me.lnkVL_AJ_CREDITOS.AutoSize = True
        Me.lnkVL_AJ_CREDITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_AJ_CREDITOS.Location = New System.Drawing.Point(226, 198)
        Me.lnkVL_AJ_CREDITOS.Name = "lnkVL_AJ_CREDITOS"
        Me.lnkVL_AJ_CREDITOS.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_AJ_CREDITOS.TabIndex = 121
        Me.lnkVL_AJ_CREDITOS.TabStop = True
        Me.lnkVL_AJ_CREDITOS.Text = "Atalho"
        Me.lnkVL_AJ_CREDITOS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_AJ_DEBITOS
        '
        Me.lnkVL_AJ_DEBITOS.AutoSize = True
        Me.lnkVL_AJ_DEBITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_AJ_DEBITOS.Location = New System.Drawing.Point(226, 78)
        Me.lnkVL_AJ_DEBITOS.Name = "lnkVL_AJ_DEBITOS"
        Me.lnkVL_AJ_DEBITOS.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_AJ_DEBITOS.TabIndex = 120
        Me.lnkVL_AJ_DEBITOS.TabStop = True
        Me.lnkVL_AJ_DEBITOS.Text = "Atalho"
        Me.lnkVL_AJ_DEBITOS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkDEB_ESP
        '
        Me.lnkDEB_ESP.AutoSize = True
        Me.lnkDEB_ESP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkDEB_ESP.Location = New System.Drawing.Point(225, 419)
        Me.lnkDEB_ESP.Name = "lnkDEB_ESP"
        Me.lnkDEB_ESP.Size = New System.Drawing.Size(37, 13)
        Me.lnkDEB_ESP.TabIndex = 119
        Me.lnkDEB_ESP.TabStop = True
        Me.lnkDEB_ESP.Text = "Atalho"
        Me.lnkDEB_ESP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_TOT_DED
        '
        Me.lnkVL_TOT_DED.AutoSize = True
        Me.lnkVL_TOT_DED.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_TOT_DED.Location = New System.Drawing.Point(226, 360)
        Me.lnkVL_TOT_DED.Name = "lnkVL_TOT_DED"
        Me.lnkVL_TOT_DED.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_TOT_DED.TabIndex = 119
        Me.lnkVL_TOT_DED.TabStop = True
        Me.lnkVL_TOT_DED.Text = "Atalho"
        Me.lnkVL_TOT_DED.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.Label107.Text = "ICMS - Operações Próprias"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkVL_ESTORNOS_DEB
        '
        Me.lnkVL_ESTORNOS_DEB.AutoSize = True
        Me.lnkVL_ESTORNOS_DEB.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_ESTORNOS_DEB.Location = New System.Drawing.Point(226, 218)
        Me.lnkVL_ESTORNOS_DEB.Name = "lnkVL_ESTORNOS_DEB"
        Me.lnkVL_ESTORNOS_DEB.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_ESTORNOS_DEB.TabIndex = 119
        Me.lnkVL_ESTORNOS_DEB.TabStop = True
        Me.lnkVL_ESTORNOS_DEB.Text = "Atalho"
        Me.lnkVL_ESTORNOS_DEB.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_TOT_AJ_CREDITOS
        '
        Me.lnkVL_TOT_AJ_CREDITOS.AutoSize = True
        Me.lnkVL_TOT_AJ_CREDITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_TOT_AJ_CREDITOS.Location = New System.Drawing.Point(225, 238)
        Me.lnkVL_TOT_AJ_CREDITOS.Name = "lnkVL_TOT_AJ_CREDITOS"
        Me.lnkVL_TOT_AJ_CREDITOS.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_TOT_AJ_CREDITOS.TabIndex = 120
        Me.lnkVL_TOT_AJ_CREDITOS.TabStop = True
        Me.lnkVL_TOT_AJ_CREDITOS.Text = "Atalho"
        Me.lnkVL_TOT_AJ_CREDITOS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_ESTORNOS_CRED
        '
        Me.lnkVL_ESTORNOS_CRED.AutoSize = True
        Me.lnkVL_ESTORNOS_CRED.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_ESTORNOS_CRED.Location = New System.Drawing.Point(226, 98)
        Me.lnkVL_ESTORNOS_CRED.Name = "lnkVL_ESTORNOS_CRED"
        Me.lnkVL_ESTORNOS_CRED.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_ESTORNOS_CRED.TabIndex = 119
        Me.lnkVL_ESTORNOS_CRED.TabStop = True
        Me.lnkVL_ESTORNOS_CRED.Text = "Atalho"
        Me.lnkVL_ESTORNOS_CRED.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_TOT_AJ_DEBITOS
        '
        Me.lnkVL_TOT_AJ_DEBITOS.AutoSize = True
        Me.lnkVL_TOT_AJ_DEBITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_TOT_AJ_DEBITOS.Location = New System.Drawing.Point(226, 118)
        Me.lnkVL_TOT_AJ_DEBITOS.Name = "lnkVL_TOT_AJ_DEBITOS"
        Me.lnkVL_TOT_AJ_DEBITOS.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_TOT_AJ_DEBITOS.TabIndex = 117
        Me.lnkVL_TOT_AJ_DEBITOS.TabStop = True
        Me.lnkVL_TOT_AJ_DEBITOS.Text = "Atalho"
        Me.lnkVL_TOT_AJ_DEBITOS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.CausesValidation = False
        Me.Label38.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label38.Location = New System.Drawing.Point(263, 415)
        Me.Label38.Name = "Label38"
        Me.Label38.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label38.Size = New System.Drawing.Size(28, 20)
        Me.Label38.TabIndex = 69
        Me.Label38.Text = "15"
        '
        'lblDEB_ESP
        '
        Me.lblDEB_ESP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblDEB_ESP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDEB_ESP.CausesValidation = False
        Me.lblDEB_ESP.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblDEB_ESP.Location = New System.Drawing.Point(6, 415)
        Me.lblDEB_ESP.Name = "lblDEB_ESP"
        Me.lblDEB_ESP.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblDEB_ESP.Size = New System.Drawing.Size(258, 20)
        Me.lblDEB_ESP.TabIndex = 67
        Me.lblDEB_ESP.Text = "Val. a Recolher extra-apuração (DEB_ESP)"
        '
        'txtDEB_ESP
        '
        Me.txtDEB_ESP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDEB_ESP.Location = New System.Drawing.Point(290, 415)
        Me.txtDEB_ESP.Name = "txtDEB_ESP"
        Me.txtDEB_ESP.ReadOnly = True
        Me.txtDEB_ESP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDEB_ESP.Size = New System.Drawing.Size(90, 20)
        Me.txtDEB_ESP.TabIndex = 68
        Me.txtDEB_ESP.Text = "0,00"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Yellow
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.CausesValidation = False
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label55.Location = New System.Drawing.Point(6, 315)
        Me.Label55.Name = "Label55"
        Me.Label55.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label55.Size = New System.Drawing.Size(374, 20)
        Me.Label55.TabIndex = 66
        Me.Label55.Text = "Apuração dos Saldos ( RPA )"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.CausesValidation = False
        Me.Label50.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label50.Location = New System.Drawing.Point(263, 395)
        Me.Label50.Name = "Label50"
        Me.Label50.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label50.Size = New System.Drawing.Size(28, 20)
        Me.Label50.TabIndex = 62
        Me.Label50.Text = "14"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.CausesValidation = False
        Me.Label47.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label47.Location = New System.Drawing.Point(263, 375)
        Me.Label47.Name = "Label47"
        Me.Label47.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label47.Size = New System.Drawing.Size(28, 20)
        Me.Label47.TabIndex = 58
        Me.Label47.Text = "13"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.CausesValidation = False
        Me.Label44.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label44.Location = New System.Drawing.Point(263, 355)
        Me.Label44.Name = "Label44"
        Me.Label44.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label44.Size = New System.Drawing.Size(28, 20)
        Me.Label44.TabIndex = 54
        Me.Label44.Text = "12"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.CausesValidation = False
        Me.Label41.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label41.Location = New System.Drawing.Point(263, 335)
        Me.Label41.Name = "Label41"
        Me.Label41.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label41.Size = New System.Drawing.Size(28, 20)
        Me.Label41.TabIndex = 50
        Me.Label41.Text = "11"
        '
        'TC
        '
        Me.TC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TC.CausesValidation = False
        Me.TC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.TC.Location = New System.Drawing.Point(263, 295)
        Me.TC.Name = "TC"
        Me.TC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.TC.Size = New System.Drawing.Size(28, 20)
        Me.TC.TabIndex = 46
        Me.TC.Text = "TC"
        Me.TC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.CausesValidation = False
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label35.Location = New System.Drawing.Point(263, 275)
        Me.Label35.Name = "Label35"
        Me.Label35.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label35.Size = New System.Drawing.Size(28, 20)
        Me.Label35.TabIndex = 42
        Me.Label35.Text = "10"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.CausesValidation = False
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label32.Location = New System.Drawing.Point(263, 255)
        Me.Label32.Name = "Label32"
        Me.Label32.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label32.Size = New System.Drawing.Size(28, 20)
        Me.Label32.TabIndex = 38
        Me.Label32.Text = "SC"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.CausesValidation = False
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label29.Location = New System.Drawing.Point(263, 235)
        Me.Label29.Name = "Label29"
        Me.Label29.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label29.Size = New System.Drawing.Size(28, 20)
        Me.Label29.TabIndex = 34
        Me.Label29.Text = "08"
        '
        'lblVL_AJ_DEBITOS
        '
        Me.lblVL_AJ_DEBITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJ_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJ_DEBITOS.CausesValidation = False
        Me.lblVL_AJ_DEBITOS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_AJ_DEBITOS.Location = New System.Drawing.Point(38, 75)
        Me.lblVL_AJ_DEBITOS.Name = "lblVL_AJ_DEBITOS"
        Me.lblVL_AJ_DEBITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJ_DEBITOS.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_AJ_DEBITOS.TabIndex = 5
        Me.lblVL_AJ_DEBITOS.Text = "Outros débitos"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.CausesValidation = False
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label5.Location = New System.Drawing.Point(6, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label5.Size = New System.Drawing.Size(33, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "001"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Yellow
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.CausesValidation = False
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label54.Location = New System.Drawing.Point(6, 155)
        Me.Label54.Name = "Label54"
        Me.Label54.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label54.Size = New System.Drawing.Size(374, 20)
        Me.Label54.TabIndex = 65
        Me.Label54.Text = "Crédito do imposto"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVL_TOT_DEBITOS
        '
        Me.lblVL_TOT_DEBITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_DEBITOS.CausesValidation = False
        Me.lblVL_TOT_DEBITOS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_DEBITOS.Location = New System.Drawing.Point(38, 55)
        Me.lblVL_TOT_DEBITOS.Name = "lblVL_TOT_DEBITOS"
        Me.lblVL_TOT_DEBITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_DEBITOS.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_TOT_DEBITOS.TabIndex = 1
        Me.lblVL_TOT_DEBITOS.Text = "Por saídas com débito do imposto"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Yellow
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.CausesValidation = False
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label53.Location = New System.Drawing.Point(6, 35)
        Me.Label53.Name = "Label53"
        Me.Label53.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label53.Size = New System.Drawing.Size(374, 20)
        Me.Label53.TabIndex = 64
        Me.Label53.Text = "Débito do imposto"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.CausesValidation = False
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label7.Location = New System.Drawing.Point(263, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label7.Size = New System.Drawing.Size(28, 20)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "02"
        '
        'txtVL_SLD_CREDOR_TRANSPORTAR
        '
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.Location = New System.Drawing.Point(290, 395)
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.Name = "txtVL_SLD_CREDOR_TRANSPORTAR"
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.ReadOnly = True
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.TabIndex = 63
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.Text = "0,00"
        '
        'txtVL_TOT_DEBITOS
        '
        Me.txtVL_TOT_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_DEBITOS.Location = New System.Drawing.Point(290, 55)
        Me.txtVL_TOT_DEBITOS.Name = "txtVL_TOT_DEBITOS"
        Me.txtVL_TOT_DEBITOS.ReadOnly = True
        Me.txtVL_TOT_DEBITOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_DEBITOS.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_TOT_DEBITOS.TabIndex = 3
        Me.txtVL_TOT_DEBITOS.Text = "0,00"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.CausesValidation = False
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label10.Location = New System.Drawing.Point(6, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label10.Size = New System.Drawing.Size(33, 20)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "002"
        '
        'lblVL_SLD_CREDOR_TRANSPORTAR
        '
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.CausesValidation = False
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.Location = New System.Drawing.Point(38, 395)
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.Name = "lblVL_SLD_CREDOR_TRANSPORTAR"
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.TabIndex = 61
        Me.lblVL_SLD_CREDOR_TRANSPORTAR.Text = "Saldo credor a transportar ( 12 - 11 )"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.CausesValidation = False
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label8.Location = New System.Drawing.Point(263, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label8.Size = New System.Drawing.Size(28, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "03"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.CausesValidation = False
        Me.Label52.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label52.Location = New System.Drawing.Point(6, 395)
        Me.Label52.Name = "Label52"
        Me.Label52.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label52.Size = New System.Drawing.Size(33, 20)
        Me.Label52.TabIndex = 60
        Me.Label52.Text = "016"
        '
        'txtVL_AJ_DEBITOS
        '
        Me.txtVL_AJ_DEBITOS.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_AJ_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_AJ_DEBITOS.Location = New System.Drawing.Point(290, 75)
        Me.txtVL_AJ_DEBITOS.Name = "txtVL_AJ_DEBITOS"
        Me.txtVL_AJ_DEBITOS.ReadOnly = True
        Me.txtVL_AJ_DEBITOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_AJ_DEBITOS.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_AJ_DEBITOS.TabIndex = 7
        Me.txtVL_AJ_DEBITOS.Text = "0,00"
        '
        'txtVL_ICMS_RECOLHER
        '
        Me.txtVL_ICMS_RECOLHER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_ICMS_RECOLHER.Location = New System.Drawing.Point(290, 375)
        Me.txtVL_ICMS_RECOLHER.Name = "txtVL_ICMS_RECOLHER"
        Me.txtVL_ICMS_RECOLHER.ReadOnly = True
        Me.txtVL_ICMS_RECOLHER.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_ICMS_RECOLHER.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_ICMS_RECOLHER.TabIndex = 59
        Me.txtVL_ICMS_RECOLHER.Text = "0,00"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.CausesValidation = False
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label13.Location = New System.Drawing.Point(6, 95)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label13.Size = New System.Drawing.Size(33, 20)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "003"
        '
        'lblVL_ESTORNOS_CRED
        '
        Me.lblVL_ESTORNOS_CRED.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_ESTORNOS_CRED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_ESTORNOS_CRED.CausesValidation = False
        Me.lblVL_ESTORNOS_CRED.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_ESTORNOS_CRED.Location = New System.Drawing.Point(38, 95)
        Me.lblVL_ESTORNOS_CRED.Name = "lblVL_ESTORNOS_CRED"
        Me.lblVL_ESTORNOS_CRED.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_ESTORNOS_CRED.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_ESTORNOS_CRED.TabIndex = 9
        Me.lblVL_ESTORNOS_CRED.Text = "Estorno de créditos"
        '
        'lblVL_ICMS_RECOLHER
        '
        Me.lblVL_ICMS_RECOLHER.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_ICMS_RECOLHER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_ICMS_RECOLHER.CausesValidation = False
        Me.lblVL_ICMS_RECOLHER.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_ICMS_RECOLHER.Location = New System.Drawing.Point(38, 375)
        Me.lblVL_ICMS_RECOLHER.Name = "lblVL_ICMS_RECOLHER"
        Me.lblVL_ICMS_RECOLHER.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_ICMS_RECOLHER.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_ICMS_RECOLHER.TabIndex = 57
        Me.lblVL_ICMS_RECOLHER.Text = "Imposto a recolher ( 11 - 12 )"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.CausesValidation = False
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label11.Location = New System.Drawing.Point(263, 95)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label11.Size = New System.Drawing.Size(28, 20)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "05"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.CausesValidation = False
        Me.Label49.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label49.Location = New System.Drawing.Point(6, 375)
        Me.Label49.Name = "Label49"
        Me.Label49.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label49.Size = New System.Drawing.Size(33, 20)
        Me.Label49.TabIndex = 56
        Me.Label49.Text = "015"
        '
        'txtVL_ESTORNOS_CRED
        '
        Me.txtVL_ESTORNOS_CRED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_ESTORNOS_CRED.Location = New System.Drawing.Point(290, 95)
        Me.txtVL_ESTORNOS_CRED.Name = "txtVL_ESTORNOS_CRED"
        Me.txtVL_ESTORNOS_CRED.ReadOnly = True
        Me.txtVL_ESTORNOS_CRED.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_ESTORNOS_CRED.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_ESTORNOS_CRED.TabIndex = 11
        Me.txtVL_ESTORNOS_CRED.Text = "0,00"
        '
        'txtVL_TOT_DED
        '
        Me.txtVL_TOT_DED.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_TOT_DED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_DED.Location = New System.Drawing.Point(290, 355)
        Me.txtVL_TOT_DED.Name = "txtVL_TOT_DED"
        Me.txtVL_TOT_DED.ReadOnly = True
        Me.txtVL_TOT_DED.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_DED.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_TOT_DED.TabIndex = 55
        Me.txtVL_TOT_DED.Text = "0,00"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.CausesValidation = False
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label16.Location = New System.Drawing.Point(6, 115)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label16.Size = New System.Drawing.Size(33, 20)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "004"
        '
        'lblVL_TOT_AJ_DEBITOS
        '
        Me.lblVL_TOT_AJ_DEBITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_AJ_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_AJ_DEBITOS.CausesValidation = False
        Me.lblVL_TOT_AJ_DEBITOS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_AJ_DEBITOS.Location = New System.Drawing.Point(38, 115)
        Me.lblVL_TOT_AJ_DEBITOS.Name = "lblVL_TOT_AJ_DEBITOS"
        Me.lblVL_TOT_AJ_DEBITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_AJ_DEBITOS.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_TOT_AJ_DEBITOS.TabIndex = 13
        Me.lblVL_TOT_AJ_DEBITOS.Text = "Ajustes dos débitos"
        '
        'lblVL_TOT_DED
        '
        Me.lblVL_TOT_DED.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_DED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_DED.CausesValidation = False
        Me.lblVL_TOT_DED.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_DED.Location = New System.Drawing.Point(38, 355)
        Me.lblVL_TOT_DED.Name = "lblVL_TOT_DED"
        Me.lblVL_TOT_DED.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_DED.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_TOT_DED.TabIndex = 53
        Me.lblVL_TOT_DED.Text = "Deduções"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.CausesValidation = False
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label14.Location = New System.Drawing.Point(263, 115)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label14.Size = New System.Drawing.Size(28, 20)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "04"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.CausesValidation = False
        Me.Label46.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label46.Location = New System.Drawing.Point(6, 355)
        Me.Label46.Name = "Label46"
        Me.Label46.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label46.Size = New System.Drawing.Size(33, 20)
        Me.Label46.TabIndex = 52
        Me.Label46.Text = "014"
        '
        'txtVL_TOT_AJ_DEBITOS
        '
        Me.txtVL_TOT_AJ_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_AJ_DEBITOS.Location = New System.Drawing.Point(290, 115)
        Me.txtVL_TOT_AJ_DEBITOS.Name = "txtVL_TOT_AJ_DEBITOS"
        Me.txtVL_TOT_AJ_DEBITOS.ReadOnly = True
        Me.txtVL_TOT_AJ_DEBITOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_AJ_DEBITOS.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_TOT_AJ_DEBITOS.TabIndex = 15
        Me.txtVL_TOT_AJ_DEBITOS.Text = "0,00"
        '
        'txtVL_SLD_APURADO
        '
        Me.txtVL_SLD_APURADO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_APURADO.Location = New System.Drawing.Point(290, 335)
        Me.txtVL_SLD_APURADO.Name = "txtVL_SLD_APURADO"
        Me.txtVL_SLD_APURADO.ReadOnly = True
        Me.txtVL_SLD_APURADO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_APURADO.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_SLD_APURADO.TabIndex = 51
        Me.txtVL_SLD_APURADO.Text = "0,00"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.CausesValidation = False
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label19.Location = New System.Drawing.Point(6, 135)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label19.Size = New System.Drawing.Size(33, 20)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "005"
        '
        'lblTD
        '
        Me.lblTD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTD.CausesValidation = False
        Me.lblTD.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTD.Location = New System.Drawing.Point(38, 135)
        Me.lblTD.Name = "lblTD"
        Me.lblTD.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTD.Size = New System.Drawing.Size(226, 20)
        Me.lblTD.TabIndex = 17
        Me.lblTD.Text = "TOTAL ( 02 + 03 + 05 + 04 )"
        '
        'lblVL_SLD_APURADO
        '
        Me.lblVL_SLD_APURADO.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SLD_APURADO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SLD_APURADO.CausesValidation = False
        Me.lblVL_SLD_APURADO.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SLD_APURADO.Location = New System.Drawing.Point(38, 335)
        Me.lblVL_SLD_APURADO.Name = "lblVL_SLD_APURADO"
        Me.lblVL_SLD_APURADO.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SLD_APURADO.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_SLD_APURADO.TabIndex = 49
        Me.lblVL_SLD_APURADO.Text = "Saldo Devedor ( TD - TC )"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.CausesValidation = False
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label17.Location = New System.Drawing.Point(263, 135)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label17.Size = New System.Drawing.Size(28, 20)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "TD"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.CausesValidation = False
        Me.Label43.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label43.Location = New System.Drawing.Point(6, 335)
        Me.Label43.Name = "Label43"
        Me.Label43.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label43.Size = New System.Drawing.Size(33, 20)
        Me.Label43.TabIndex = 48
        Me.Label43.Text = "013"
        '
        'txtTD
        '
        Me.txtTD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTD.Location = New System.Drawing.Point(290, 135)
        Me.txtTD.Name = "txtTD"
        Me.txtTD.ReadOnly = True
        Me.txtTD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTD.Size = New System.Drawing.Size(90, 20)
        Me.txtTD.TabIndex = 19
        Me.txtTD.Text = "0,00"
        '
        'txtTC
        '
        Me.txtTC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTC.Location = New System.Drawing.Point(290, 295)
        Me.txtTC.Name = "txtTC"
        Me.txtTC.ReadOnly = True
        Me.txtTC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTC.Size = New System.Drawing.Size(90, 20)
        Me.txtTC.TabIndex = 47
        Me.txtTC.Text = "0,00"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.CausesValidation = False
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label22.Location = New System.Drawing.Point(6, 175)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label22.Size = New System.Drawing.Size(33, 20)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "006"
        '
        'lblVL_TOT_CREDITOS
        '
        Me.lblVL_TOT_CREDITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CREDITOS.CausesValidation = False
        Me.lblVL_TOT_CREDITOS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_CREDITOS.Location = New System.Drawing.Point(38, 175)
        Me.lblVL_TOT_CREDITOS.Name = "lblVL_TOT_CREDITOS"
        Me.lblVL_TOT_CREDITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CREDITOS.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_TOT_CREDITOS.TabIndex = 21
        Me.lblVL_TOT_CREDITOS.Text = "Por entradas com crédito do imposto"
        '
        'lblTC
        '
        Me.lblTC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTC.CausesValidation = False
        Me.lblTC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTC.Location = New System.Drawing.Point(38, 295)
        Me.lblTC.Name = "lblTC"
        Me.lblTC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTC.Size = New System.Drawing.Size(226, 20)
        Me.lblTC.TabIndex = 45
        Me.lblTC.Text = "TOTAL ( SC + 10 )"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.CausesValidation = False
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label20.Location = New System.Drawing.Point(263, 175)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label20.Size = New System.Drawing.Size(28, 20)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "06"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.CausesValidation = False
        Me.Label40.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label40.Location = New System.Drawing.Point(6, 295)
        Me.Label40.Name = "Label40"
        Me.Label40.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label40.Size = New System.Drawing.Size(33, 20)
        Me.Label40.TabIndex = 44
        Me.Label40.Text = "012"
        '
        'txtVL_TOT_CREDITOS
        '
        Me.txtVL_TOT_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_CREDITOS.Location = New System.Drawing.Point(290, 175)
        Me.txtVL_TOT_CREDITOS.Name = "txtVL_TOT_CREDITOS"
        Me.txtVL_TOT_CREDITOS.ReadOnly = True
        Me.txtVL_TOT_CREDITOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_CREDITOS.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_TOT_CREDITOS.TabIndex = 23
        Me.txtVL_TOT_CREDITOS.Text = "0,00"
        '
        'txtVL_SLD_CREDOR_ANT
        '
        Me.txtVL_SLD_CREDOR_ANT.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_SLD_CREDOR_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_CREDOR_ANT.Location = New System.Drawing.Point(290, 275)
        Me.txtVL_SLD_CREDOR_ANT.Name = "txtVL_SLD_CREDOR_ANT"
        Me.txtVL_SLD_CREDOR_ANT.ReadOnly = True
        Me.txtVL_SLD_CREDOR_ANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_CREDOR_ANT.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_SLD_CREDOR_ANT.TabIndex = 43
        Me.txtVL_SLD_CREDOR_ANT.Text = "0,00"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.CausesValidation = False
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label25.Location = New System.Drawing.Point(6, 195)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label25.Size = New System.Drawing.Size(33, 20)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "007"
        '
        'lblVL_AJ_CREDITOS
        '
        Me.lblVL_AJ_CREDITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJ_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJ_CREDITOS.CausesValidation = False
        Me.lblVL_AJ_CREDITOS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_AJ_CREDITOS.Location = New System.Drawing.Point(38, 195)
        Me.lblVL_AJ_CREDITOS.Name = "lblVL_AJ_CREDITOS"
        Me.lblVL_AJ_CREDITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJ_CREDITOS.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_AJ_CREDITOS.TabIndex = 25
        Me.lblVL_AJ_CREDITOS.Text = "Outros créditos"
        '
        'lblVL_SLD_CREDOR_ANT
        '
        Me.lblVL_SLD_CREDOR_ANT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SLD_CREDOR_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SLD_CREDOR_ANT.CausesValidation = False
        Me.lblVL_SLD_CREDOR_ANT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SLD_CREDOR_ANT.Location = New System.Drawing.Point(38, 275)
        Me.lblVL_SLD_CREDOR_ANT.Name = "lblVL_SLD_CREDOR_ANT"
        Me.lblVL_SLD_CREDOR_ANT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SLD_CREDOR_ANT.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_SLD_CREDOR_ANT.TabIndex = 41
        Me.lblVL_SLD_CREDOR_ANT.Text = "Saldo credor do período anterior"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.CausesValidation = False
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label23.Location = New System.Drawing.Point(263, 195)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label23.Size = New System.Drawing.Size(28, 20)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "07"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.CausesValidation = False
        Me.Label37.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label37.Location = New System.Drawing.Point(6, 275)
        Me.Label37.Name = "Label37"
        Me.Label37.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label37.Size = New System.Drawing.Size(33, 20)
        Me.Label37.TabIndex = 40
        Me.Label37.Text = "011"
        '
        'txtVL_AJ_CREDITOS
        '
        Me.txtVL_AJ_CREDITOS.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_AJ_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_AJ_CREDITOS.Location = New System.Drawing.Point(290, 195)
        Me.txtVL_AJ_CREDITOS.Name = "txtVL_AJ_CREDITOS"
        Me.txtVL_AJ_CREDITOS.ReadOnly = True
        Me.txtVL_AJ_CREDITOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_AJ_CREDITOS.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_AJ_CREDITOS.TabIndex = 27
        Me.txtVL_AJ_CREDITOS.Text = "0,00"
        '
        'txtSC
        '
        Me.txtSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSC.Location = New System.Drawing.Point(290, 255)
        Me.txtSC.Name = "txtSC"
        Me.txtSC.ReadOnly = True
        Me.txtSC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSC.Size = New System.Drawing.Size(90, 20)
        Me.txtSC.TabIndex = 39
        Me.txtSC.Text = "0,00"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.CausesValidation = False
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label28.Location = New System.Drawing.Point(6, 215)
        Me.Label28.Name = "Label28"
        Me.Label28.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label28.Size = New System.Drawing.Size(33, 20)
        Me.Label28.TabIndex = 28
        Me.Label28.Text = "008"
        '
        'lblVL_ESTORNOS_DEB
        '
        Me.lblVL_ESTORNOS_DEB.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_ESTORNOS_DEB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_ESTORNOS_DEB.CausesValidation = False
        Me.lblVL_ESTORNOS_DEB.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_ESTORNOS_DEB.Location = New System.Drawing.Point(38, 215)
        Me.lblVL_ESTORNOS_DEB.Name = "lblVL_ESTORNOS_DEB"
        Me.lblVL_ESTORNOS_DEB.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_ESTORNOS_DEB.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_ESTORNOS_DEB.TabIndex = 29
        Me.lblVL_ESTORNOS_DEB.Text = "Estorno de débitos"
        '
        'lblSC
        '
        Me.lblSC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSC.CausesValidation = False
        Me.lblSC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblSC.Location = New System.Drawing.Point(38, 255)
        Me.lblSC.Name = "lblSC"
        Me.lblSC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblSC.Size = New System.Drawing.Size(226, 20)
        Me.lblSC.TabIndex = 37
        Me.lblSC.Text = "SUBTOTAL ( 06 + 07 + 09 + 08 )"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.CausesValidation = False
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label26.Location = New System.Drawing.Point(263, 215)
        Me.Label26.Name = "Label26"
        Me.Label26.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label26.Size = New System.Drawing.Size(28, 20)
        Me.Label26.TabIndex = 30
        Me.Label26.Text = "09"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.CausesValidation = False
        Me.Label34.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label34.Location = New System.Drawing.Point(6, 255)
        Me.Label34.Name = "Label34"
        Me.Label34.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label34.Size = New System.Drawing.Size(33, 20)
        Me.Label34.TabIndex = 36
        Me.Label34.Text = "010"
        '
        'txtVL_ESTORNOS_DEB
        '
        Me.txtVL_ESTORNOS_DEB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_ESTORNOS_DEB.Location = New System.Drawing.Point(290, 215)
        Me.txtVL_ESTORNOS_DEB.Name = "txtVL_ESTORNOS_DEB"
        Me.txtVL_ESTORNOS_DEB.ReadOnly = True
        Me.txtVL_ESTORNOS_DEB.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_ESTORNOS_DEB.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_ESTORNOS_DEB.TabIndex = 31
        Me.txtVL_ESTORNOS_DEB.Text = "0,00"
        '
        'txtVL_TOT_AJ_CREDITOS
        '
        Me.txtVL_TOT_AJ_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_AJ_CREDITOS.Location = New System.Drawing.Point(290, 235)
        Me.txtVL_TOT_AJ_CREDITOS.Name = "txtVL_TOT_AJ_CREDITOS"
        Me.txtVL_TOT_AJ_CREDITOS.ReadOnly = True
        Me.txtVL_TOT_AJ_CREDITOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_AJ_CREDITOS.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_TOT_AJ_CREDITOS.TabIndex = 35
        Me.txtVL_TOT_AJ_CREDITOS.Text = "0,00"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.CausesValidation = False
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowFrame

    End Sub

End Class
