Partial Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'lnkDEB_ESP_ST
        '
        Me.lnkDEB_ESP_ST.Location = New System.Drawing.Point(227, 419)
        Me.lnkDEB_ESP_ST.Name = "lnkDEB_ESP_ST"
        Me.lnkDEB_ESP_ST.Size = New System.Drawing.Size(37, 13)
        Me.lnkDEB_ESP_ST.TabIndex = 120
        Me.lnkDEB_ESP_ST.TabStop = True
        Me.lnkDEB_ESP_ST.Text = "Atalho"
        Me.lnkDEB_ESP_ST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_DEDUCOES_ST
        '
        Me.lnkVL_DEDUCOES_ST.AutoSize = True
        Me.lnkVL_DEDUCOES_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_DEDUCOES_ST.Location = New System.Drawing.Point(227, 360)
        Me.lnkVL_DEDUCOES_ST.Name = "lnkVL_DEDUCOES_ST"
        Me.lnkVL_DEDUCOES_ST.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_DEDUCOES_ST.TabIndex = 120
        Me.lnkVL_DEDUCOES_ST.TabStop = True
        Me.lnkVL_DEDUCOES_ST.Text = "Atalho"
        Me.lnkVL_DEDUCOES_ST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_OUT_DEB_ST
        '
        Me.lnkVL_OUT_DEB_ST.AutoSize = True
        Me.lnkVL_OUT_DEB_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_OUT_DEB_ST.Location = New System.Drawing.Point(227, 78)
        Me.lnkVL_OUT_DEB_ST.Name = "lnkVL_OUT_DEB_ST"
        Me.lnkVL_OUT_DEB_ST.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_OUT_DEB_ST.TabIndex = 120
        Me.lnkVL_OUT_DEB_ST.TabStop = True
        Me.lnkVL_OUT_DEB_ST.Text = "Atalho"
        Me.lnkVL_OUT_DEB_ST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_OUT_CRED_ST
        '
        Me.lnkVL_OUT_CRED_ST.AutoSize = True
        Me.lnkVL_OUT_CRED_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_OUT_CRED_ST.Location = New System.Drawing.Point(227, 218)
        Me.lnkVL_OUT_CRED_ST.Name = "lnkVL_OUT_CRED_ST"
        Me.lnkVL_OUT_CRED_ST.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_OUT_CRED_ST.TabIndex = 120
        Me.lnkVL_OUT_CRED_ST.TabStop = True
        Me.lnkVL_OUT_CRED_ST.Text = "Atalho"
        Me.lnkVL_OUT_CRED_ST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDEB_ESP_ST
        '
        Me.lblDEB_ESP_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblDEB_ESP_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDEB_ESP_ST.CausesValidation = False
        Me.lblDEB_ESP_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblDEB_ESP_ST.Location = New System.Drawing.Point(7, 415)
        Me.lblDEB_ESP_ST.Name = "lblDEB_ESP_ST"
        Me.lblDEB_ESP_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblDEB_ESP_ST.Size = New System.Drawing.Size(258, 20)
        Me.lblDEB_ESP_ST.TabIndex = 69
        Me.lblDEB_ESP_ST.Text = "Val. Recolher extra-apur. (DEB_ESP_ST)"
        '
        'lblVL_SLD_CRED_ST_TRANSPORTAR
        '
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.CausesValidation = False
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.Location = New System.Drawing.Point(39, 395)
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.Name = "lblVL_SLD_CRED_ST_TRANSPORTAR"
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.TabIndex = 61
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR.Text = "Saldo credor a transportar ( 12 - 11 )"
        '
        'lblVL_ICMS_RECOL_ST
        '
        Me.lblVL_ICMS_RECOL_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_ICMS_RECOL_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_ICMS_RECOL_ST.CausesValidation = False
        Me.lblVL_ICMS_RECOL_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_ICMS_RECOL_ST.Location = New System.Drawing.Point(39, 375)
        Me.lblVL_ICMS_RECOL_ST.Name = "lblVL_ICMS_RECOL_ST"
        Me.lblVL_ICMS_RECOL_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_ICMS_RECOL_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_ICMS_RECOL_ST.TabIndex = 57
        Me.lblVL_ICMS_RECOL_ST.Text = "Imposto a recolher ( 11 - 12 )"
        '
        'lblVL_DEDUCOES_ST
        '
        Me.lblVL_DEDUCOES_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_DEDUCOES_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_DEDUCOES_ST.CausesValidation = False
        Me.lblVL_DEDUCOES_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_DEDUCOES_ST.Location = New System.Drawing.Point(39, 355)
        Me.lblVL_DEDUCOES_ST.Name = "lblVL_DEDUCOES_ST"
        Me.lblVL_DEDUCOES_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_DEDUCOES_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_DEDUCOES_ST.TabIndex = 53
        Me.lblVL_DEDUCOES_ST.Text = "Deduções"
        '
        'lblVL_SLD_DEV_ANT_ST
        '
        Me.lblVL_SLD_DEV_ANT_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SLD_DEV_ANT_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SLD_DEV_ANT_ST.CausesValidation = False
        Me.lblVL_SLD_DEV_ANT_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SLD_DEV_ANT_ST.Location = New System.Drawing.Point(39, 335)
        Me.lblVL_SLD_DEV_ANT_ST.Name = "lblVL_SLD_DEV_ANT_ST"
        Me.lblVL_SLD_DEV_ANT_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SLD_DEV_ANT_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_SLD_DEV_ANT_ST.TabIndex = 49
        Me.lblVL_SLD_DEV_ANT_ST.Text = "Saldo Devedor (TD - TC)"
        '
        'lblTCST
        '
        Me.lblTCST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTCST.CausesValidation = False
        Me.lblTCST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTCST.Location = New System.Drawing.Point(39, 295)
        Me.lblTCST.Name = "lblTCST"
        Me.lblTCST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTCST.Size = New System.Drawing.Size(226, 20)
        Me.lblTCST.TabIndex = 45
        Me.lblTCST.Text = "TOTAL ( SC + 03 )"
        '
        'lblVL_SLD_CRED_ANT_ST
        '
        Me.lblVL_SLD_CRED_ANT_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SLD_CRED_ANT_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SLD_CRED_ANT_ST.CausesValidation = False
        Me.lblVL_SLD_CRED_ANT_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SLD_CRED_ANT_ST.Location = New System.Drawing.Point(39, 275)
        Me.lblVL_SLD_CRED_ANT_ST.Name = "lblVL_SLD_CRED_ANT_ST"
        Me.lblVL_SLD_CRED_ANT_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SLD_CRED_ANT_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_SLD_CRED_ANT_ST.TabIndex = 41
        Me.lblVL_SLD_CRED_ANT_ST.Text = "Saldo credor do período anterior"
        '
        'lblSCST
        '
        Me.lblSCST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSCST.CausesValidation = False
        Me.lblSCST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblSCST.Location = New System.Drawing.Point(39, 255)
        Me.lblSCST.Name = "lblSCST"
        Me.lblSCST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblSCST.Size = New System.Drawing.Size(226, 20)
        Me.lblSCST.TabIndex = 37
        Me.lblSCST.Text = "SUBTOTAL ( 04 + 05 + 06 + 07 )"
        '
        'lblVL_AJ_CREDITOS_ST
        '
        Me.lblVL_AJ_CREDITOS_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJ_CREDITOS_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJ_CREDITOS_ST.CausesValidation = False
        Me.lblVL_AJ_CREDITOS_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_AJ_CREDITOS_ST.Location = New System.Drawing.Point(39, 235)
        Me.lblVL_AJ_CREDITOS_ST.Name = "lblVL_AJ_CREDITOS_ST"
        Me.lblVL_AJ_CREDITOS_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJ_CREDITOS_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_AJ_CREDITOS_ST.TabIndex = 33
        Me.lblVL_AJ_CREDITOS_ST.Text = "Ajustes dos créditos"
        '
        'txtVL_OUT_CRED_ST
        '
        Me.txtVL_OUT_CRED_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OUT_CRED_ST.Location = New System.Drawing.Point(291, 215)
        Me.txtVL_OUT_CRED_ST.Name = "txtVL_OUT_CRED_ST"
        Me.txtVL_OUT_CRED_ST.ReadOnly = True
        Me.txtVL_OUT_CRED_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OUT_CRED_ST.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_OUT_CRED_ST.TabIndex = 31
        Me.txtVL_OUT_CRED_ST.Text = "0,00"
        '
        'txtVL_RESSARC_ST
        '
        Me.txtVL_RESSARC_ST.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_RESSARC_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_RESSARC_ST.Location = New System.Drawing.Point(291, 195)
        Me.txtVL_RESSARC_ST.Name = "txtVL_RESSARC_ST"
        Me.txtVL_RESSARC_ST.ReadOnly = True
        Me.txtVL_RESSARC_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_RESSARC_ST.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_RESSARC_ST.TabIndex = 27
        Me.txtVL_RESSARC_ST.Text = "0,00"
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.CausesValidation = False
        Me.Label77.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label77.Location = New System.Drawing.Point(264, 415)
        Me.Label77.Name = "Label77"
        Me.Label77.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label77.Size = New System.Drawing.Size(28, 20)
        Me.Label77.TabIndex = 71
        Me.Label77.Text = "15"
        '
        'txtDEB_ESP_ST
        '
        Me.txtDEB_ESP_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDEB_ESP_ST.Location = New System.Drawing.Point(291, 415)
        Me.txtDEB_ESP_ST.Name = "txtDEB_ESP_ST"
        Me.txtDEB_ESP_ST.ReadOnly = True
        Me.txtDEB_ESP_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDEB_ESP_ST.Size = New System.Drawing.Size(90, 20)
        Me.txtDEB_ESP_ST.TabIndex = 70
        Me.txtDEB_ESP_ST.Text = "0,00"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.CausesValidation = False
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label4.Location = New System.Drawing.Point(264, 355)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label4.Size = New System.Drawing.Size(28, 20)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "12"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Yellow
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.CausesValidation = False
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label1.Location = New System.Drawing.Point(7, 315)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label1.Size = New System.Drawing.Size(374, 20)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Apuração dos Saldos ( RPA )"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.CausesValidation = False
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label2.Location = New System.Drawing.Point(264, 395)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label2.Size = New System.Drawing.Size(28, 20)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "14"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.CausesValidation = False
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label3.Location = New System.Drawing.Point(264, 375)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label3.Size = New System.Drawing.Size(28, 20)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "13"
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.CausesValidation = False
        Me.Label56.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label56.Location = New System.Drawing.Point(264, 335)
        Me.Label56.Name = "Label56"
        Me.Label56.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label56.Size = New System.Drawing.Size(28, 20)
        Me.Label56.TabIndex = 50
        Me.Label56.Text = "11"
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.CausesValidation = False
        Me.Label57.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label57.Location = New System.Drawing.Point(264, 295)
        Me.Label57.Name = "Label57"
        Me.Label57.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label57.Size = New System.Drawing.Size(28, 20)
        Me.Label57.TabIndex = 46
        Me.Label57.Text = "TC"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.CausesValidation = False
        Me.Label58.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label58.Location = New System.Drawing.Point(264, 275)
        Me.Label58.Name = "Label58"
        Me.Label58.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label58.Size = New System.Drawing.Size(28, 20)
        Me.Label58.TabIndex = 42
        Me.Label58.Text = "03"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.CausesValidation = False
        Me.Label59.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label59.Location = New System.Drawing.Point(264, 255)
        Me.Label59.Name = "Label59"
        Me.Label59.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label59.Size = New System.Drawing.Size(28, 20)
        Me.Label59.TabIndex = 38
        Me.Label59.Text = "SC"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.CausesValidation = False
        Me.Label60.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label60.Location = New System.Drawing.Point(264, 235)
        Me.Label60.Name = "Label60"
        Me.Label60.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label60.Size = New System.Drawing.Size(28, 20)
        Me.Label60.TabIndex = 34
        Me.Label60.Text = "07"
        '
        'lblVL_OUT_DEB_ST
        '
        Me.lblVL_OUT_DEB_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_OUT_DEB_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_OUT_DEB_ST.CausesValidation = False
        Me.lblVL_OUT_DEB_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_OUT_DEB_ST.Location = New System.Drawing.Point(39, 75)
        Me.lblVL_OUT_DEB_ST.Name = "lblVL_OUT_DEB_ST"
        Me.lblVL_OUT_DEB_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_OUT_DEB_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_OUT_DEB_ST.TabIndex = 5
        Me.lblVL_OUT_DEB_ST.Text = "Outros Débitos e Estornos de Créditos"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.CausesValidation = False
        Me.Label62.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label62.Location = New System.Drawing.Point(7, 55)
        Me.Label62.Name = "Label62"
        Me.Label62.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label62.Size = New System.Drawing.Size(33, 20)
        Me.Label62.TabIndex = 0
        Me.Label62.Text = "001"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Yellow
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.CausesValidation = False
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label63.Location = New System.Drawing.Point(7, 155)
        Me.Label63.Name = "Label63"
        Me.Label63.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label63.Size = New System.Drawing.Size(377, 20)
        Me.Label63.TabIndex = 65
        Me.Label63.Text = "Crédito do imposto"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVL_RETENCAO_ST
        '
        Me.lblVL_RETENCAO_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_RETENCAO_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_RETENCAO_ST.CausesValidation = False
        Me.lblVL_RETENCAO_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_RETENCAO_ST.Location = New System.Drawing.Point(39, 55)
        Me.lblVL_RETENCAO_ST.Name = "lblVL_RETENCAO_ST"
        Me.lblVL_RETENCAO_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_RETENCAO_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_RETENCAO_ST.TabIndex = 1
        Me.lblVL_RETENCAO_ST.Text = "Valor do ICMS Retido"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Yellow
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.CausesValidation = False
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label65.Location = New System.Drawing.Point(7, 35)
        Me.Label65.Name = "Label65"
        Me.Label65.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label65.Size = New System.Drawing.Size(377, 20)
        Me.Label65.TabIndex = 64
        Me.Label65.Text = "Débito do imposto"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.CausesValidation = False
        Me.Label66.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label66.Location = New System.Drawing.Point(264, 55)
        Me.Label66.Name = "Label66"
        Me.Label66.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label66.Size = New System.Drawing.Size(28, 20)
        Me.Label66.TabIndex = 2
        Me.Label66.Text = "08"
        '
        'txtVL_SLD_CRED_ST_TRANSPORTAR
        '
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.Location = New System.Drawing.Point(291, 395)
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.Name = "txtVL_SLD_CRED_ST_TRANSPORTAR"
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.ReadOnly = True
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.TabIndex = 63
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.Text = "0,00"
        '
        'txtVL_RETENCAO_ST
        '
        Me.txtVL_RETENCAO_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_RETENCAO_ST.Location = New System.Drawing.Point(291, 55)
        Me.txtVL_RETENCAO_ST.Name = "txtVL_RETENCAO_ST"
        Me.txtVL_RETENCAO_ST.ReadOnly = True
        Me.txtVL_RETENCAO_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_RETENCAO_ST.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_RETENCAO_ST.TabIndex = 3
        Me.txtVL_RETENCAO_ST.Text = "0,00"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.CausesValidation = False
        Me.Label67.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label67.Location = New System.Drawing.Point(7, 75)
        Me.Label67.Name = "Label67"
        Me.Label67.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label67.Size = New System.Drawing.Size(33, 20)
        Me.Label67.TabIndex = 4
        Me.Label67.Text = "002"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.CausesValidation = False
        Me.Label69.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label69.Location = New System.Drawing.Point(264, 75)
        Me.Label69.Name = "Label69"
        Me.Label69.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label69.Size = New System.Drawing.Size(28, 20)
        Me.Label69.TabIndex = 6
        Me.Label69.Text = "09"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label70.CausesValidation = False
        Me.Label70.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label70.Location = New System.Drawing.Point(7, 395)
        Me.Label70.Name = "Label70"
        Me.Label70.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label70.Size = New System.Drawing.Size(33, 20)
        Me.Label70.TabIndex = 60
        Me.Label70.Text = "016"
        '
        'txtVL_OUT_DEB_ST
        '
        Me.txtVL_OUT_DEB_ST.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_OUT_DEB_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OUT_DEB_ST.Location = New System.Drawing.Point(291, 75)
        Me.txtVL_OUT_DEB_ST.Name = "txtVL_OUT_DEB_ST"
        Me.txtVL_OUT_DEB_ST.ReadOnly = True
        Me.txtVL_OUT_DEB_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OUT_DEB_ST.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_OUT_DEB_ST.TabIndex = 7
        Me.txtVL_OUT_DEB_ST.Text = "0,00"
        '
        'txtVL_ICMS_RECOL_ST
        '
        Me.txtVL_ICMS_RECOL_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_ICMS_RECOL_ST.Location = New System.Drawing.Point(291, 375)
        Me.txtVL_ICMS_RECOL_ST.Name = "txtVL_ICMS_RECOL_ST"
        Me.txtVL_ICMS_RECOL_ST.ReadOnly = True
        Me.txtVL_ICMS_RECOL_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_ICMS_RECOL_ST.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_ICMS_RECOL_ST.TabIndex = 59
        Me.txtVL_ICMS_RECOL_ST.Text = "0,00"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.CausesValidation = False
        Me.Label71.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label71.Location = New System.Drawing.Point(7, 115)
        Me.Label71.Name = "Label71"
        Me.Label71.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label71.Size = New System.Drawing.Size(33, 20)
        Me.Label71.TabIndex = 8
        Me.Label71.Text = "003"
        '
        'lblVL_AJ_DEBITOS_ST
        '
        Me.lblVL_AJ_DEBITOS_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJ_DEBITOS_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJ_DEBITOS_ST.CausesValidation = False
        Me.lblVL_AJ_DEBITOS_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_AJ_DEBITOS_ST.Location = New System.Drawing.Point(39, 115)
        Me.lblVL_AJ_DEBITOS_ST.Name = "lblVL_AJ_DEBITOS_ST"
        Me.lblVL_AJ_DEBITOS_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJ_DEBITOS_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_AJ_DEBITOS_ST.TabIndex = 9
        Me.lblVL_AJ_DEBITOS_ST.Text = "Ajustes dos débitos"
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.CausesValidation = False
        Me.Label74.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label74.Location = New System.Drawing.Point(264, 115)
        Me.Label74.Name = "Label74"
        Me.Label74.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label74.Size = New System.Drawing.Size(28, 20)
        Me.Label74.TabIndex = 10
        Me.Label74.Text = "10"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.CausesValidation = False
        Me.Label75.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label75.Location = New System.Drawing.Point(7, 375)
        Me.Label75.Name = "Label75"
        Me.Label75.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label75.Size = New System.Drawing.Size(33, 20)
        Me.Label75.TabIndex = 56
        Me.Label75.Text = "015"
        '
        'txtVL_AJ_DEBITOS_ST
        '
        Me.txtVL_AJ_DEBITOS_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_AJ_DEBITOS_ST.Location = New System.Drawing.Point(291, 115)
        Me.txtVL_AJ_DEBITOS_ST.Name = "txtVL_AJ_DEBITOS_ST"
        Me.txtVL_AJ_DEBITOS_ST.ReadOnly = True
        Me.txtVL_AJ_DEBITOS_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_AJ_DEBITOS_ST.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_AJ_DEBITOS_ST.TabIndex = 11
        Me.txtVL_AJ_DEBITOS_ST.Text = "0,00"
        '
        'txtVL_DEDUCOES_ST
        '
        Me.txtVL_DEDUCOES_ST.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_DEDUCOES_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_DEDUCOES_ST.Location = New System.Drawing.Point(291, 355)
        Me.txtVL_DEDUCOES_ST.Name = "txtVL_DEDUCOES_ST"
        Me.txtVL_DEDUCOES_ST.ReadOnly = True
        Me.txtVL_DEDUCOES_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_DEDUCOES_ST.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_DEDUCOES_ST.TabIndex = 55
        Me.txtVL_DEDUCOES_ST.Text = "0,00"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.CausesValidation = False
        Me.Label80.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label80.Location = New System.Drawing.Point(7, 355)
        Me.Label80.Name = "Label80"
        Me.Label80.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label80.Size = New System.Drawing.Size(33, 20)
        Me.Label80.TabIndex = 52
        Me.Label80.Text = "014"
        '
        'txtVL_SLD_DEV_ANT_ST
        '
        Me.txtVL_SLD_DEV_ANT_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_DEV_ANT_ST.Location = New System.Drawing.Point(291, 335)
        Me.txtVL_SLD_DEV_ANT_ST.Name = "txtVL_SLD_DEV_ANT_ST"
        Me.txtVL_SLD_DEV_ANT_ST.ReadOnly = True
        Me.txtVL_SLD_DEV_ANT_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_DEV_ANT_ST.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_SLD_DEV_ANT_ST.TabIndex = 51
        Me.txtVL_SLD_DEV_ANT_ST.Text = "0,00"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.CausesValidation = False
        Me.Label81.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label81.Location = New System.Drawing.Point(7, 135)
        Me.Label81.Name = "Label81"
        Me.Label81.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label81.Size = New System.Drawing.Size(33, 20)
        Me.Label81.TabIndex = 16
        Me.Label81.Text = "005"
        '
        'lblTDST
        '
        Me.lblTDST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTDST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTDST.CausesValidation = False
        Me.lblTDST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTDST.Location = New System.Drawing.Point(39, 135)
        Me.lblTDST.Name = "lblTDST"
        Me.lblTDST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTDST.Size = New System.Drawing.Size(226, 20)
        Me.lblTDST.TabIndex = 17
        Me.lblTDST.Text = "TOTAL ( 08 + 09+ 10 )"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.CausesValidation = False
        Me.Label84.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label84.Location = New System.Drawing.Point(264, 135)
        Me.Label84.Name = "Label84"
        Me.Label84.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label84.Size = New System.Drawing.Size(28, 20)
        Me.Label84.TabIndex = 18
        Me.Label84.Text = "TD"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.CausesValidation = False
        Me.Label85.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label85.Location = New System.Drawing.Point(7, 335)
        Me.Label85.Name = "Label85"
        Me.Label85.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label85.Size = New System.Drawing.Size(33, 20)
        Me.Label85.TabIndex = 48
        Me.Label85.Text = "013"
        '
        'txtTDST
        '
        Me.txtTDST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDST.Location = New System.Drawing.Point(291, 135)
        Me.txtTDST.Name = "txtTDST"
        Me.txtTDST.ReadOnly = True
        Me.txtTDST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTDST.Size = New System.Drawing.Size(90, 20)
        Me.txtTDST.TabIndex = 19
        Me.txtTDST.Text = "0,00"
        '
        'txtTCST
        '
        Me.txtTCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTCST.Location = New System.Drawing.Point(291, 295)
        Me.txtTCST.Name = "txtTCST"
        Me.txtTCST.ReadOnly = True
        Me.txtTCST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTCST.Size = New System.Drawing.Size(90, 20)
        Me.txtTCST.TabIndex = 47
        Me.txtTCST.Text = "0,00"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label86.CausesValidation = False
        Me.Label86.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label86.Location = New System.Drawing.Point(7, 175)
        Me.Label86.Name = "Label86"
        Me.Label86.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label86.Size = New System.Drawing.Size(33, 20)
        Me.Label86.TabIndex = 20
        Me.Label86.Text = "006"
        '
        'lblVL_DEVOLV_ST
        '
        Me.lblVL_DEVOLV_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_DEVOLV_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_DEVOLV_ST.CausesValidation = False
        Me.lblVL_DEVOLV_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_DEVOLV_ST.Location = New System.Drawing.Point(39, 175)
        Me.lblVL_DEVOLV_ST.Name = "lblVL_DEVOLV_ST"
        Me.lblVL_DEVOLV_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_DEVOLV_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_DEVOLV_ST.TabIndex = 21
        Me.lblVL_DEVOLV_ST.Text = "Valor Devoluções"
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.CausesValidation = False
        Me.Label89.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label89.Location = New System.Drawing.Point(264, 175)
        Me.Label89.Name = "Label89"
        Me.Label89.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label89.Size = New System.Drawing.Size(28, 20)
        Me.Label89.TabIndex = 22
        Me.Label89.Text = "04"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.CausesValidation = False
        Me.Label90.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label90.Location = New System.Drawing.Point(7, 295)
        Me.Label90.Name = "Label90"
        Me.Label90.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label90.Size = New System.Drawing.Size(33, 20)
        Me.Label90.TabIndex = 44
        Me.Label90.Text = "012"
        '
        'txtVL_DEVOLV_ST
        '
        Me.txtVL_DEVOLV_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_DEVOLV_ST.Location = New System.Drawing.Point(291, 175)
        Me.txtVL_DEVOLV_ST.Name = "txtVL_DEVOLV_ST"
        Me.txtVL_DEVOLV_ST.ReadOnly = True
        Me.txtVL_DEVOLV_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_DEVOLV_ST.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_DEVOLV_ST.TabIndex = 23
        Me.txtVL_DEVOLV_ST.Text = "0,00"
        '
        'txtVL_SLD_CRED_ANT_ST
        '
        Me.txtVL_SLD_CRED_ANT_ST.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_SLD_CRED_ANT_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_CRED_ANT_ST.Location = New System.Drawing.Point(291, 275)
        Me.txtVL_SLD_CRED_ANT_ST.Name = "txtVL_SLD_CRED_ANT_ST"
        Me.txtVL_SLD_CRED_ANT_ST.ReadOnly = True
        Me.txtVL_SLD_CRED_ANT_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_CRED_ANT_ST.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_SLD_CRED_ANT_ST.TabIndex = 43
        Me.txtVL_SLD_CRED_ANT_ST.Text = "0,00"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.CausesValidation = False
        Me.Label91.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label91.Location = New System.Drawing.Point(7, 195)
        Me.Label91.Name = "Label91"
        Me.Label91.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label91.Size = New System.Drawing.Size(33, 20)
        Me.Label91.TabIndex = 24
        Me.Label91.Text = "007"
        '
        'lblVL_RESSARC_ST
        '
        Me.lblVL_RESSARC_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_RESSARC_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_RESSARC_ST.CausesValidation = False
        Me.lblVL_RESSARC_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_RESSARC_ST.Location = New System.Drawing.Point(39, 195)
        Me.lblVL_RESSARC_ST.Name = "lblVL_RESSARC_ST"
        Me.lblVL_RESSARC_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_RESSARC_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_RESSARC_ST.TabIndex = 25
        Me.lblVL_RESSARC_ST.Text = "Ressarcimento de Valores"
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.CausesValidation = False
        Me.Label94.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label94.Location = New System.Drawing.Point(264, 195)
        Me.Label94.Name = "Label94"
        Me.Label94.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label94.Size = New System.Drawing.Size(28, 20)
        Me.Label94.TabIndex = 26
        Me.Label94.Text = "05"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label95.CausesValidation = False
        Me.Label95.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label95.Location = New System.Drawing.Point(7, 275)
        Me.Label95.Name = "Label95"
        Me.Label95.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label95.Size = New System.Drawing.Size(33, 20)
        Me.Label95.TabIndex = 40
        Me.Label95.Text = "011"
        '
        'txtSCST
        '
        Me.txtSCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSCST.Location = New System.Drawing.Point(291, 255)
        Me.txtSCST.Name = "txtSCST"
        Me.txtSCST.ReadOnly = True
        Me.txtSCST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSCST.Size = New System.Drawing.Size(90, 20)
        Me.txtSCST.TabIndex = 39
        Me.txtSCST.Text = "0,00"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label96.CausesValidation = False
        Me.Label96.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label96.Location = New System.Drawing.Point(7, 215)
        Me.Label96.Name = "Label96"
        Me.Label96.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label96.Size = New System.Drawing.Size(33, 20)
        Me.Label96.TabIndex = 28
        Me.Label96.Text = "008"
        '
        'lblVL_OUT_CRED_ST
        '
        Me.lblVL_OUT_CRED_ST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_OUT_CRED_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_OUT_CRED_ST.CausesValidation = False
        Me.lblVL_OUT_CRED_ST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_OUT_CRED_ST.Location = New System.Drawing.Point(39, 215)
        Me.lblVL_OUT_CRED_ST.Name = "lblVL_OUT_CRED_ST"
        Me.lblVL_OUT_CRED_ST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_OUT_CRED_ST.Size = New System.Drawing.Size(226, 20)
        Me.lblVL_OUT_CRED_ST.TabIndex = 29
        Me.lblVL_OUT_CRED_ST.Text = "Outros Créditos / Estornos de Débitos"
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label99.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label99.CausesValidation = False
        Me.Label99.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label99.Location = New System.Drawing.Point(264, 215)
        Me.Label99.Name = "Label99"
        Me.Label99.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label99.Size = New System.Drawing.Size(28, 20)
        Me.Label99.TabIndex = 30
        Me.Label99.Text = "06"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label100.CausesValidation = False
        Me.Label100.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label100.Location = New System.Drawing.Point(7, 255)
        Me.Label100.Name = "Label100"
        Me.Label100.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label100.Size = New System.Drawing.Size(33, 20)
        Me.Label100.TabIndex = 36
        Me.Label100.Text = "010"
        '
        'txtVL_AJ_CREDITOS_ST
        '
        Me.txtVL_AJ_CREDITOS_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_AJ_CREDITOS_ST.Location = New System.Drawing.Point(291, 235)
        Me.txtVL_AJ_CREDITOS_ST.Name = "txtVL_AJ_CREDITOS_ST"
        Me.txtVL_AJ_CREDITOS_ST.ReadOnly = True
        Me.txtVL_AJ_CREDITOS_ST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_AJ_CREDITOS_ST.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_AJ_CREDITOS_ST.TabIndex = 35
        Me.txtVL_AJ_CREDITOS_ST.Text = "0,00"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label101.CausesValidation = False
        Me.Label101.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label101.Location = New System.Drawing.Point(7, 235)
        Me.Label101.Name = "Label101"
        Me.Label101.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label101.Size = New System.Drawing.Size(33, 20)
        Me.Label101.TabIndex = 32
        Me.Label101.Text = "009"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lnkVL_AJ_CREDITOS)
        Me.GroupBox1.Controls.Add(Me.lnkVL_AJ_DEBITOS)
        Me.GroupBox1.Controls.Add(Me.lnkDEB_ESP)
        Me.GroupBox1.Controls.Add(Me.lnkVL_TOT_DED)
        Me.GroupBox1.Controls.Add(Me.Label107)
        Me.GroupBox1.Controls.Add(Me.lnkVL_ESTORNOS_DEB)
        Me.GroupBox1.Controls.Add(Me.lnkVL_TOT_AJ_CREDITOS)
        Me.GroupBox1.Controls.Add(Me.lnkVL_ESTORNOS_CRED)
        Me.GroupBox1.Controls.Add(Me.lnkVL_TOT_AJ_DEBITOS)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.lblDEB_ESP)
        Me.GroupBox1.Controls.Add(Me.txtDEB_ESP)
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.TC)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.lblVL_AJ_DEBITOS)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.lblVL_TOT_DEBITOS)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtVL_SLD_CREDOR_TRANSPORTAR)
        Me.GroupBox1.Controls.Add(Me.txtVL_TOT_DEBITOS)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.lblVL_SLD_CREDOR_TRANSPORTAR)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label52)
        Me.GroupBox1.Controls.Add(Me.txtVL_AJ_DEBITOS)
        Me.GroupBox1.Controls.Add(Me.txtVL_ICMS_RECOLHER)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.lblVL_ESTORNOS_CRED)
        Me.GroupBox1.Controls.Add(Me.lblVL_ICMS_RECOLHER)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.txtVL_ESTORNOS_CRED)
        Me.GroupBox1.Controls.Add(Me.txtVL_TOT_DED)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.lblVL_TOT_AJ_DEBITOS)
        Me.GroupBox1.Controls.Add(Me.lblVL_TOT_DED)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.txtVL_TOT_AJ_DEBITOS)
        Me.GroupBox1.Controls.Add(Me.txtVL_SLD_APURADO)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.lblTD)
        Me.GroupBox1.Controls.Add(Me.lblVL_SLD_APURADO)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.txtTD)
        Me.GroupBox1.Controls.Add(Me.txtTC)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.lblVL_TOT_CREDITOS)
        Me.GroupBox1.Controls.Add(Me.lblTC)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.txtVL_TOT_CREDITOS)
        Me.GroupBox1.Controls.Add(Me.txtVL_SLD_CREDOR_ANT)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.lblVL_AJ_CREDITOS)
        Me.GroupBox1.Controls.Add(Me.lblVL_SLD_CREDOR_ANT)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.txtVL_AJ_CREDITOS)
        Me.GroupBox1.Controls.Add(Me.txtSC)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.lblVL_ESTORNOS_DEB)
        Me.GroupBox1.Controls.Add(Me.lblSC)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label34)
    End Sub

End Class
