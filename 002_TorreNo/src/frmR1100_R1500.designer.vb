Partial Class frmR1100_R1500
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tab = New System.Windows.Forms.TabControl
        Me.tpR1100 = New System.Windows.Forms.TabPage
        Me.gpPis = New System.Windows.Forms.GroupBox
        Me.btnUtilizarCreditosUltraAutomatico = New System.Windows.Forms.Button
        Me.txt_M100_Credito_Utilizado_Periodo = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtM100_Utilizar_Credito = New System.Windows.Forms.TextBox
        Me.BtnM100_UtilizarCreditosAutomaticamente = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt200VL_TOT_CRED_DESC_ANT = New System.Windows.Forms.TextBox
        Me.lblVL_TOT_CRED_DESC_ANT = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt200VL_TOT_CONT_NC_PER = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblVL_TOT_CRED_DESC = New System.Windows.Forms.Label
        Me.txt200VL_TOT_CRED_DESC = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblVL_TOT_CONT_NC_PER = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbCodCredPIS = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtM100_Disponivel_Utilizacao = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtM100_VL_CRED_DISP = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt200VL_TOT_CONT_REC = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblVL_TOT_CONT_REC = New System.Windows.Forms.Label
        Me.dtgR1100 = New System.Windows.Forms.DataGridView
        Me.ts1100 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvar1100 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh1100 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSair1100 = New System.Windows.Forms.ToolStripButton
        Me.tpR1500 = New System.Windows.Forms.TabPage
        Me.gpCOFINS = New System.Windows.Forms.GroupBox
        Me.txtM500_Utilizar_Credito = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.BtnM500_UtilizarCreditosAutomaticamente = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_M500_Credito_Utilizado_Periodo = New System.Windows.Forms.TextBox
        Me.txt600VL_TOT_CRED_DESC_ANT = New System.Windows.Forms.TextBox
        Me.lblM600_VL_TOT_CRED_DESC_ANT = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txt600VL_TOT_CONT_NC_PER = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lbl_M600_VL_TOT_CRED_DESC = New System.Windows.Forms.Label
        Me.txt600VL_TOT_CRED_DESC = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.lbl_M600VL_TOT_CONT_NC_PER = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbCodCredCOFINS = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtM500_Disponivel_Utilizacao = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtM500_VL_CRED_DISP = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txt600VL_TOT_CONT_REC = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblM600_VL_TOT_CONT_REC = New System.Windows.Forms.Label
        Me.ts1500 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvar1500 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh1500 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSair1500 = New System.Windows.Forms.ToolStripButton
        Me.dtgR1500 = New System.Windows.Forms.DataGridView
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.txt200VL_RET_NC = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblVL_RET_NC = New System.Windows.Forms.Label
        Me.txt200VL_OUT_DED_NC = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblVL_OUT_DED_NC = New System.Windows.Forms.Label
        Me.txt600VL_OUT_DED_NC = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblM600_VL_OUT_DED_NC = New System.Windows.Forms.Label
        Me.txt600VL_RET_NC = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblM600_VL_RET_NC = New System.Windows.Forms.Label
        Me.tab.SuspendLayout()
        Me.tpR1100.SuspendLayout()
        Me.gpPis.SuspendLayout()
        CType(Me.dtgR1100, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ts1100.SuspendLayout()
        Me.tpR1500.SuspendLayout()
        Me.gpCOFINS.SuspendLayout()
        Me.ts1500.SuspendLayout()
        CType(Me.dtgR1500, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tab
        '
        Me.tab.Controls.Add(Me.tpR1100)
        Me.tab.Controls.Add(Me.tpR1500)
        Me.tab.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tab.Location = New System.Drawing.Point(0, 4)
        Me.tab.Name = "tab"
        Me.tab.SelectedIndex = 0
        Me.tab.Size = New System.Drawing.Size(1263, 602)
        Me.tab.TabIndex = 105
        '
        'tpR1100
        '
        Me.tpR1100.Controls.Add(Me.gpPis)
        Me.tpR1100.Controls.Add(Me.dtgR1100)
        Me.tpR1100.Controls.Add(Me.ts1100)
        Me.tpR1100.Location = New System.Drawing.Point(4, 22)
        Me.tpR1100.Name = "tpR1100"
        Me.tpR1100.Padding = New System.Windows.Forms.Padding(3)
        Me.tpR1100.Size = New System.Drawing.Size(1255, 576)
        Me.tpR1100.TabIndex = 5
        Me.tpR1100.Text = "(R1100) - Controle de Credito - PIS"
        Me.tpR1100.UseVisualStyleBackColor = True
        '
        'gpPis
        '
        Me.gpPis.Controls.Add(Me.txt200VL_OUT_DED_NC)
        Me.gpPis.Controls.Add(Me.Label25)
        Me.gpPis.Controls.Add(Me.lblVL_OUT_DED_NC)
        Me.gpPis.Controls.Add(Me.txt200VL_RET_NC)
        Me.gpPis.Controls.Add(Me.Label16)
        Me.gpPis.Controls.Add(Me.lblVL_RET_NC)
        Me.gpPis.Controls.Add(Me.btnUtilizarCreditosUltraAutomatico)
        Me.gpPis.Controls.Add(Me.txt_M100_Credito_Utilizado_Periodo)
        Me.gpPis.Controls.Add(Me.Label10)
        Me.gpPis.Controls.Add(Me.txtM100_Utilizar_Credito)
        Me.gpPis.Controls.Add(Me.BtnM100_UtilizarCreditosAutomaticamente)
        Me.gpPis.Controls.Add(Me.Label7)
        Me.gpPis.Controls.Add(Me.txt200VL_TOT_CRED_DESC_ANT)
        Me.gpPis.Controls.Add(Me.lblVL_TOT_CRED_DESC_ANT)
        Me.gpPis.Controls.Add(Me.Label11)
        Me.gpPis.Controls.Add(Me.txt200VL_TOT_CONT_NC_PER)
        Me.gpPis.Controls.Add(Me.Label8)
        Me.gpPis.Controls.Add(Me.lblVL_TOT_CRED_DESC)
        Me.gpPis.Controls.Add(Me.txt200VL_TOT_CRED_DESC)
        Me.gpPis.Controls.Add(Me.Label6)
        Me.gpPis.Controls.Add(Me.lblVL_TOT_CONT_NC_PER)
        Me.gpPis.Controls.Add(Me.Label5)
        Me.gpPis.Controls.Add(Me.cmbCodCredPIS)
        Me.gpPis.Controls.Add(Me.Label4)
        Me.gpPis.Controls.Add(Me.txtM100_Disponivel_Utilizacao)
        Me.gpPis.Controls.Add(Me.Label3)
        Me.gpPis.Controls.Add(Me.Label2)
        Me.gpPis.Controls.Add(Me.txtM100_VL_CRED_DISP)
        Me.gpPis.Controls.Add(Me.Label1)
        Me.gpPis.Controls.Add(Me.txt200VL_TOT_CONT_REC)
        Me.gpPis.Controls.Add(Me.Label23)
        Me.gpPis.Controls.Add(Me.lblVL_TOT_CONT_REC)
        Me.gpPis.Location = New System.Drawing.Point(8, 359)
        Me.gpPis.Name = "gpPis"
        Me.gpPis.Size = New System.Drawing.Size(783, 211)
        Me.gpPis.TabIndex = 107
        Me.gpPis.TabStop = False
        Me.gpPis.Text = "Ultilização De Créditos - PIS"
        '
        'btnUtilizarCreditosUltraAutomatico
        '
        Me.btnUtilizarCreditosUltraAutomatico.Location = New System.Drawing.Point(516, 19)
        Me.btnUtilizarCreditosUltraAutomatico.Name = "btnUtilizarCreditosUltraAutomatico"
        Me.btnUtilizarCreditosUltraAutomatico.Size = New System.Drawing.Size(261, 37)
        Me.btnUtilizarCreditosUltraAutomatico.TabIndex = 173
        Me.btnUtilizarCreditosUltraAutomatico.Text = "Utilizar Automaticamente Créditos Disponíveis"
        Me.btnUtilizarCreditosUltraAutomatico.UseVisualStyleBackColor = True
        '
        'txt_M100_Credito_Utilizado_Periodo
        '
        Me.txt_M100_Credito_Utilizado_Periodo.BackColor = System.Drawing.Color.LightGreen
        Me.txt_M100_Credito_Utilizado_Periodo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_M100_Credito_Utilizado_Periodo.Location = New System.Drawing.Point(662, 116)
        Me.txt_M100_Credito_Utilizado_Periodo.Name = "txt_M100_Credito_Utilizado_Periodo"
        Me.txt_M100_Credito_Utilizado_Periodo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_M100_Credito_Utilizado_Periodo.Size = New System.Drawing.Size(112, 20)
        Me.txt_M100_Credito_Utilizado_Periodo.TabIndex = 168
        Me.txt_M100_Credito_Utilizado_Periodo.Text = "0,00"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.CausesValidation = False
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label10.Location = New System.Drawing.Point(513, 116)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label10.Size = New System.Drawing.Size(150, 20)
        Me.Label10.TabIndex = 172
        Me.Label10.Text = "Crédito Utilizado no Perído"
        '
        'txtM100_Utilizar_Credito
        '
        Me.txtM100_Utilizar_Credito.BackColor = System.Drawing.Color.LightGreen
        Me.txtM100_Utilizar_Credito.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtM100_Utilizar_Credito.Location = New System.Drawing.Point(662, 135)
        Me.txtM100_Utilizar_Credito.Name = "txtM100_Utilizar_Credito"
        Me.txtM100_Utilizar_Credito.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtM100_Utilizar_Credito.Size = New System.Drawing.Size(112, 20)
        Me.txtM100_Utilizar_Credito.TabIndex = 171
        Me.txtM100_Utilizar_Credito.Text = "0,00"
        '
        'BtnM100_UtilizarCreditosAutomaticamente
        '
        Me.BtnM100_UtilizarCreditosAutomaticamente.Location = New System.Drawing.Point(250, 19)
        Me.BtnM100_UtilizarCreditosAutomaticamente.Name = "BtnM100_UtilizarCreditosAutomaticamente"
        Me.BtnM100_UtilizarCreditosAutomaticamente.Size = New System.Drawing.Size(261, 37)
        Me.BtnM100_UtilizarCreditosAutomaticamente.TabIndex = 170
        Me.BtnM100_UtilizarCreditosAutomaticamente.Text = "INVISIVEL - Utilizar Automaticamente Crédito Disponível"
        Me.BtnM100_UtilizarCreditosAutomaticamente.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.CausesValidation = False
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label7.Location = New System.Drawing.Point(513, 135)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label7.Size = New System.Drawing.Size(150, 20)
        Me.Label7.TabIndex = 169
        Me.Label7.Text = "Utilização de Crédito"
        '
        'txt200VL_TOT_CRED_DESC_ANT
        '
        Me.txt200VL_TOT_CRED_DESC_ANT.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt200VL_TOT_CRED_DESC_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_TOT_CRED_DESC_ANT.Location = New System.Drawing.Point(380, 115)
        Me.txt200VL_TOT_CRED_DESC_ANT.Name = "txt200VL_TOT_CRED_DESC_ANT"
        Me.txt200VL_TOT_CRED_DESC_ANT.ReadOnly = True
        Me.txt200VL_TOT_CRED_DESC_ANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_TOT_CRED_DESC_ANT.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_TOT_CRED_DESC_ANT.TabIndex = 167
        Me.txt200VL_TOT_CRED_DESC_ANT.Text = "0,00"
        '
        'lblVL_TOT_CRED_DESC_ANT
        '
        Me.lblVL_TOT_CRED_DESC_ANT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CRED_DESC_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CRED_DESC_ANT.CausesValidation = False
        Me.lblVL_TOT_CRED_DESC_ANT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_CRED_DESC_ANT.Location = New System.Drawing.Point(35, 115)
        Me.lblVL_TOT_CRED_DESC_ANT.Name = "lblVL_TOT_CRED_DESC_ANT"
        Me.lblVL_TOT_CRED_DESC_ANT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CRED_DESC_ANT.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_TOT_CRED_DESC_ANT.TabIndex = 166
        Me.lblVL_TOT_CRED_DESC_ANT.Text = "Valor do Crédito Descontado, Apurado em Período Anterior"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.CausesValidation = False
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label11.Location = New System.Drawing.Point(9, 115)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label11.Size = New System.Drawing.Size(27, 20)
        Me.Label11.TabIndex = 165
        Me.Label11.Text = "04"
        '
        'txt200VL_TOT_CONT_NC_PER
        '
        Me.txt200VL_TOT_CONT_NC_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_TOT_CONT_NC_PER.Location = New System.Drawing.Point(380, 77)
        Me.txt200VL_TOT_CONT_NC_PER.Name = "txt200VL_TOT_CONT_NC_PER"
        Me.txt200VL_TOT_CONT_NC_PER.ReadOnly = True
        Me.txt200VL_TOT_CONT_NC_PER.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_TOT_CONT_NC_PER.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_TOT_CONT_NC_PER.TabIndex = 160
        Me.txt200VL_TOT_CONT_NC_PER.Text = "0,00"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.CausesValidation = False
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label8.Location = New System.Drawing.Point(9, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label8.Size = New System.Drawing.Size(27, 20)
        Me.Label8.TabIndex = 162
        Me.Label8.Text = "03"
        '
        'lblVL_TOT_CRED_DESC
        '
        Me.lblVL_TOT_CRED_DESC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CRED_DESC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CRED_DESC.CausesValidation = False
        Me.lblVL_TOT_CRED_DESC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_CRED_DESC.Location = New System.Drawing.Point(35, 96)
        Me.lblVL_TOT_CRED_DESC.Name = "lblVL_TOT_CRED_DESC"
        Me.lblVL_TOT_CRED_DESC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CRED_DESC.Size = New System.Drawing.Size(346, 20)
        Me.lblVL_TOT_CRED_DESC.TabIndex = 163
        Me.lblVL_TOT_CRED_DESC.Text = "Valor do Crédito Descontado, Apurado no Período Escrituração"
        '
        'txt200VL_TOT_CRED_DESC
        '
        Me.txt200VL_TOT_CRED_DESC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_TOT_CRED_DESC.Location = New System.Drawing.Point(380, 96)
        Me.txt200VL_TOT_CRED_DESC.Name = "txt200VL_TOT_CRED_DESC"
        Me.txt200VL_TOT_CRED_DESC.ReadOnly = True
        Me.txt200VL_TOT_CRED_DESC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_TOT_CRED_DESC.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_TOT_CRED_DESC.TabIndex = 164
        Me.txt200VL_TOT_CRED_DESC.Text = "0,00"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.CausesValidation = False
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label6.Location = New System.Drawing.Point(9, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label6.Size = New System.Drawing.Size(27, 20)
        Me.Label6.TabIndex = 161
        Me.Label6.Text = "02"
        '
        'lblVL_TOT_CONT_NC_PER
        '
        Me.lblVL_TOT_CONT_NC_PER.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CONT_NC_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CONT_NC_PER.CausesValidation = False
        Me.lblVL_TOT_CONT_NC_PER.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_CONT_NC_PER.Location = New System.Drawing.Point(35, 77)
        Me.lblVL_TOT_CONT_NC_PER.Name = "lblVL_TOT_CONT_NC_PER"
        Me.lblVL_TOT_CONT_NC_PER.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CONT_NC_PER.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_TOT_CONT_NC_PER.TabIndex = 159
        Me.lblVL_TOT_CONT_NC_PER.Text = "Valor Total da Contribuição Não Cumulativa do Período"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 13)
        Me.Label5.TabIndex = 158
        Me.Label5.Text = "Código do Tipo de Crédito"
        '
        'cmbCodCredPIS
        '
        Me.cmbCodCredPIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodCredPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodCredPIS.FormattingEnabled = True
        Me.cmbCodCredPIS.Location = New System.Drawing.Point(5, 38)
        Me.cmbCodCredPIS.Name = "cmbCodCredPIS"
        Me.cmbCodCredPIS.Size = New System.Drawing.Size(239, 21)
        Me.cmbCodCredPIS.TabIndex = 157
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.CausesValidation = False
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label4.Location = New System.Drawing.Point(513, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Disponível Utilização"
        '
        'txtM100_Disponivel_Utilizacao
        '
        Me.txtM100_Disponivel_Utilizacao.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtM100_Disponivel_Utilizacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtM100_Disponivel_Utilizacao.Location = New System.Drawing.Point(662, 97)
        Me.txtM100_Disponivel_Utilizacao.Name = "txtM100_Disponivel_Utilizacao"
        Me.txtM100_Disponivel_Utilizacao.ReadOnly = True
        Me.txtM100_Disponivel_Utilizacao.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtM100_Disponivel_Utilizacao.Size = New System.Drawing.Size(112, 20)
        Me.txtM100_Disponivel_Utilizacao.TabIndex = 49
        Me.txtM100_Disponivel_Utilizacao.Text = "0,00"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.CausesValidation = False
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label3.Location = New System.Drawing.Point(513, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Disponível Período"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(510, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "M100"
        '
        'txtM100_VL_CRED_DISP
        '
        Me.txtM100_VL_CRED_DISP.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtM100_VL_CRED_DISP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtM100_VL_CRED_DISP.Location = New System.Drawing.Point(662, 78)
        Me.txtM100_VL_CRED_DISP.Name = "txtM100_VL_CRED_DISP"
        Me.txtM100_VL_CRED_DISP.ReadOnly = True
        Me.txtM100_VL_CRED_DISP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtM100_VL_CRED_DISP.Size = New System.Drawing.Size(112, 20)
        Me.txtM100_VL_CRED_DISP.TabIndex = 46
        Me.txtM100_VL_CRED_DISP.Text = "0,00"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "M200"
        '
        'txt200VL_TOT_CONT_REC
        '
        Me.txt200VL_TOT_CONT_REC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt200VL_TOT_CONT_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_TOT_CONT_REC.Location = New System.Drawing.Point(380, 172)
        Me.txt200VL_TOT_CONT_REC.Name = "txt200VL_TOT_CONT_REC"
        Me.txt200VL_TOT_CONT_REC.ReadOnly = True
        Me.txt200VL_TOT_CONT_REC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_TOT_CONT_REC.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_TOT_CONT_REC.TabIndex = 44
        Me.txt200VL_TOT_CONT_REC.Text = "0,00"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.CausesValidation = False
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label23.Location = New System.Drawing.Point(9, 172)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label23.Size = New System.Drawing.Size(27, 20)
        Me.Label23.TabIndex = 43
        Me.Label23.Text = "13"
        '
        'lblVL_TOT_CONT_REC
        '
        Me.lblVL_TOT_CONT_REC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CONT_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CONT_REC.CausesValidation = False
        Me.lblVL_TOT_CONT_REC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_CONT_REC.Location = New System.Drawing.Point(35, 172)
        Me.lblVL_TOT_CONT_REC.Name = "lblVL_TOT_CONT_REC"
        Me.lblVL_TOT_CONT_REC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CONT_REC.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_TOT_CONT_REC.TabIndex = 42
        Me.lblVL_TOT_CONT_REC.Text = "Valor Total da Contribuição a Recolher/Pagar no Período  (08 + 12)"
        '
        'dtgR1100
        '
        Me.dtgR1100.AllowUserToAddRows = False
        Me.dtgR1100.AllowUserToDeleteRows = False
        Me.dtgR1100.AllowUserToOrderColumns = True
        Me.dtgR1100.AllowUserToResizeColumns = False
        Me.dtgR1100.AllowUserToResizeRows = False
        Me.dtgR1100.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgR1100.Location = New System.Drawing.Point(0, 31)
        Me.dtgR1100.Name = "dtgR1100"
        Me.dtgR1100.Size = New System.Drawing.Size(1249, 325)
        Me.dtgR1100.TabIndex = 161
        '
        'ts1100
        '
        Me.ts1100.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator13, Me.btnSalvar1100, Me.ToolStripSeparator2, Me.btnRefresh1100, Me.ToolStripSeparator1, Me.btnSair1100})
        Me.ts1100.Location = New System.Drawing.Point(3, 3)
        Me.ts1100.Name = "ts1100"
        Me.ts1100.Size = New System.Drawing.Size(1249, 25)
        Me.ts1100.TabIndex = 160
        Me.ts1100.Text = "ToolStrip1"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar1100
        '
        Me.btnSalvar1100.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar1100.Image = My.Resources.Resources.saveHS
        Me.btnSalvar1100.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar1100.Name = "btnSalvar1100"
        Me.btnSalvar1100.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar1100.Text = "Salvar"
        Me.btnSalvar1100.ToolTipText = "Salvar o Registro"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh1100
        '
        Me.btnRefresh1100.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh1100.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh1100.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh1100.Name = "btnRefresh1100"
        Me.btnRefresh1100.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh1100.Text = "Atualizar"
        Me.btnRefresh1100.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSair1100
        '
        Me.btnSair1100.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair1100.Image = My.Resources.Resources.sair
        Me.btnSair1100.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair1100.Name = "btnSair1100"
        Me.btnSair1100.Size = New System.Drawing.Size(23, 22)
        Me.btnSair1100.Text = "Sair"
        Me.btnSair1100.ToolTipText = "Sair Fechando a Tela"
        '
        'tpR1500
        '
        Me.tpR1500.Controls.Add(Me.gpCOFINS)
        Me.tpR1500.Controls.Add(Me.ts1500)
        Me.tpR1500.Controls.Add(Me.dtgR1500)
        Me.tpR1500.Location = New System.Drawing.Point(4, 22)
        Me.tpR1500.Name = "tpR1500"
        Me.tpR1500.Size = New System.Drawing.Size(1255, 576)
        Me.tpR1500.TabIndex = 2
        Me.tpR1500.Text = "(R1500) - Controle de Credito - COFINS"
        Me.tpR1500.UseVisualStyleBackColor = True
        '
        'gpCOFINS
        '
        Me.gpCOFINS.Controls.Add(Me.txt600VL_OUT_DED_NC)
        Me.gpCOFINS.Controls.Add(Me.Label24)
        Me.gpCOFINS.Controls.Add(Me.lblM600_VL_OUT_DED_NC)
        Me.gpCOFINS.Controls.Add(Me.txt600VL_RET_NC)
        Me.gpCOFINS.Controls.Add(Me.Label27)
        Me.gpCOFINS.Controls.Add(Me.lblM600_VL_RET_NC)
        Me.gpCOFINS.Controls.Add(Me.txtM500_Utilizar_Credito)
        Me.gpCOFINS.Controls.Add(Me.Label14)
        Me.gpCOFINS.Controls.Add(Me.BtnM500_UtilizarCreditosAutomaticamente)
        Me.gpCOFINS.Controls.Add(Me.Label9)
        Me.gpCOFINS.Controls.Add(Me.txt_M500_Credito_Utilizado_Periodo)
        Me.gpCOFINS.Controls.Add(Me.txt600VL_TOT_CRED_DESC_ANT)
        Me.gpCOFINS.Controls.Add(Me.lblM600_VL_TOT_CRED_DESC_ANT)
        Me.gpCOFINS.Controls.Add(Me.Label12)
        Me.gpCOFINS.Controls.Add(Me.txt600VL_TOT_CONT_NC_PER)
        Me.gpCOFINS.Controls.Add(Me.Label13)
        Me.gpCOFINS.Controls.Add(Me.lbl_M600_VL_TOT_CRED_DESC)
        Me.gpCOFINS.Controls.Add(Me.txt600VL_TOT_CRED_DESC)
        Me.gpCOFINS.Controls.Add(Me.Label15)
        Me.gpCOFINS.Controls.Add(Me.lbl_M600VL_TOT_CONT_NC_PER)
        Me.gpCOFINS.Controls.Add(Me.Label17)
        Me.gpCOFINS.Controls.Add(Me.cmbCodCredCOFINS)
        Me.gpCOFINS.Controls.Add(Me.Label18)
        Me.gpCOFINS.Controls.Add(Me.txtM500_Disponivel_Utilizacao)
        Me.gpCOFINS.Controls.Add(Me.Label19)
        Me.gpCOFINS.Controls.Add(Me.Label20)
        Me.gpCOFINS.Controls.Add(Me.txtM500_VL_CRED_DISP)
        Me.gpCOFINS.Controls.Add(Me.Label21)
        Me.gpCOFINS.Controls.Add(Me.txt600VL_TOT_CONT_REC)
        Me.gpCOFINS.Controls.Add(Me.Label22)
        Me.gpCOFINS.Controls.Add(Me.lblM600_VL_TOT_CONT_REC)
        Me.gpCOFINS.Location = New System.Drawing.Point(8, 359)
        Me.gpCOFINS.Name = "gpCOFINS"
        Me.gpCOFINS.Size = New System.Drawing.Size(783, 211)
        Me.gpCOFINS.TabIndex = 160
        Me.gpCOFINS.TabStop = False
        Me.gpCOFINS.Text = "Ultilização De Créditos - COFINS"
        '
        'txtM500_Utilizar_Credito
        '
        Me.txtM500_Utilizar_Credito.BackColor = System.Drawing.Color.LightGreen
        Me.txtM500_Utilizar_Credito.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtM500_Utilizar_Credito.Location = New System.Drawing.Point(662, 135)
        Me.txtM500_Utilizar_Credito.Name = "txtM500_Utilizar_Credito"
        Me.txtM500_Utilizar_Credito.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtM500_Utilizar_Credito.Size = New System.Drawing.Size(112, 20)
        Me.txtM500_Utilizar_Credito.TabIndex = 173
        Me.txtM500_Utilizar_Credito.Text = "0,00"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.CausesValidation = False
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label14.Location = New System.Drawing.Point(513, 135)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label14.Size = New System.Drawing.Size(150, 20)
        Me.Label14.TabIndex = 172
        Me.Label14.Text = "Utilização de Crédito"
        '
        'BtnM500_UtilizarCreditosAutomaticamente
        '
        Me.BtnM500_UtilizarCreditosAutomaticamente.Location = New System.Drawing.Point(513, 19)
        Me.BtnM500_UtilizarCreditosAutomaticamente.Name = "BtnM500_UtilizarCreditosAutomaticamente"
        Me.BtnM500_UtilizarCreditosAutomaticamente.Size = New System.Drawing.Size(261, 37)
        Me.BtnM500_UtilizarCreditosAutomaticamente.TabIndex = 170
        Me.BtnM500_UtilizarCreditosAutomaticamente.Text = "INVISIVEL - Utilizar Automaticamente Crédito Disponível"
        Me.BtnM500_UtilizarCreditosAutomaticamente.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.CausesValidation = False
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label9.Location = New System.Drawing.Point(513, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label9.Size = New System.Drawing.Size(150, 20)
        Me.Label9.TabIndex = 169
        Me.Label9.Text = "Crédito Utilizado do Período"
        '
        'txt_M500_Credito_Utilizado_Periodo
        '
        Me.txt_M500_Credito_Utilizado_Periodo.BackColor = System.Drawing.Color.LightGreen
        Me.txt_M500_Credito_Utilizado_Periodo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_M500_Credito_Utilizado_Periodo.Location = New System.Drawing.Point(662, 116)
        Me.txt_M500_Credito_Utilizado_Periodo.Name = "txt_M500_Credito_Utilizado_Periodo"
        Me.txt_M500_Credito_Utilizado_Periodo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_M500_Credito_Utilizado_Periodo.Size = New System.Drawing.Size(112, 20)
        Me.txt_M500_Credito_Utilizado_Periodo.TabIndex = 168
        Me.txt_M500_Credito_Utilizado_Periodo.Text = "0,00"
        '
        'txt600VL_TOT_CRED_DESC_ANT
        '
        Me.txt600VL_TOT_CRED_DESC_ANT.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt600VL_TOT_CRED_DESC_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_TOT_CRED_DESC_ANT.Location = New System.Drawing.Point(380, 115)
        Me.txt600VL_TOT_CRED_DESC_ANT.Name = "txt600VL_TOT_CRED_DESC_ANT"
        Me.txt600VL_TOT_CRED_DESC_ANT.ReadOnly = True
        Me.txt600VL_TOT_CRED_DESC_ANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_TOT_CRED_DESC_ANT.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_TOT_CRED_DESC_ANT.TabIndex = 167
        Me.txt600VL_TOT_CRED_DESC_ANT.Text = "0,00"
        '
        'lblM600_VL_TOT_CRED_DESC_ANT
        '
        Me.lblM600_VL_TOT_CRED_DESC_ANT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblM600_VL_TOT_CRED_DESC_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblM600_VL_TOT_CRED_DESC_ANT.CausesValidation = False
        Me.lblM600_VL_TOT_CRED_DESC_ANT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblM600_VL_TOT_CRED_DESC_ANT.Location = New System.Drawing.Point(35, 115)
        Me.lblM600_VL_TOT_CRED_DESC_ANT.Name = "lblM600_VL_TOT_CRED_DESC_ANT"
        Me.lblM600_VL_TOT_CRED_DESC_ANT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblM600_VL_TOT_CRED_DESC_ANT.Size = New System.Drawing.Size(350, 20)
        Me.lblM600_VL_TOT_CRED_DESC_ANT.TabIndex = 166
        Me.lblM600_VL_TOT_CRED_DESC_ANT.Text = "Valor do Crédito Descontado, Apurado em Período Anterior"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.CausesValidation = False
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label12.Location = New System.Drawing.Point(9, 115)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label12.Size = New System.Drawing.Size(27, 20)
        Me.Label12.TabIndex = 165
        Me.Label12.Text = "04"
        '
        'txt600VL_TOT_CONT_NC_PER
        '
        Me.txt600VL_TOT_CONT_NC_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_TOT_CONT_NC_PER.Location = New System.Drawing.Point(380, 77)
        Me.txt600VL_TOT_CONT_NC_PER.Name = "txt600VL_TOT_CONT_NC_PER"
        Me.txt600VL_TOT_CONT_NC_PER.ReadOnly = True
        Me.txt600VL_TOT_CONT_NC_PER.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_TOT_CONT_NC_PER.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_TOT_CONT_NC_PER.TabIndex = 160
        Me.txt600VL_TOT_CONT_NC_PER.Text = "0,00"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.CausesValidation = False
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label13.Location = New System.Drawing.Point(9, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label13.Size = New System.Drawing.Size(27, 20)
        Me.Label13.TabIndex = 162
        Me.Label13.Text = "03"
        '
        'lbl_M600_VL_TOT_CRED_DESC
        '
        Me.lbl_M600_VL_TOT_CRED_DESC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_M600_VL_TOT_CRED_DESC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_M600_VL_TOT_CRED_DESC.CausesValidation = False
        Me.lbl_M600_VL_TOT_CRED_DESC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lbl_M600_VL_TOT_CRED_DESC.Location = New System.Drawing.Point(35, 96)
        Me.lbl_M600_VL_TOT_CRED_DESC.Name = "lbl_M600_VL_TOT_CRED_DESC"
        Me.lbl_M600_VL_TOT_CRED_DESC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lbl_M600_VL_TOT_CRED_DESC.Size = New System.Drawing.Size(346, 20)
        Me.lbl_M600_VL_TOT_CRED_DESC.TabIndex = 163
        Me.lbl_M600_VL_TOT_CRED_DESC.Text = "Valor do Crédito Descontado, Apurado no Período Escrituração"
        '
        'txt600VL_TOT_CRED_DESC
        '
        Me.txt600VL_TOT_CRED_DESC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_TOT_CRED_DESC.Location = New System.Drawing.Point(380, 96)
        Me.txt600VL_TOT_CRED_DESC.Name = "txt600VL_TOT_CRED_DESC"
        Me.txt600VL_TOT_CRED_DESC.ReadOnly = True
        Me.txt600VL_TOT_CRED_DESC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_TOT_CRED_DESC.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_TOT_CRED_DESC.TabIndex = 164
        Me.txt600VL_TOT_CRED_DESC.Text = "0,00"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.CausesValidation = False
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label15.Location = New System.Drawing.Point(9, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label15.Size = New System.Drawing.Size(27, 20)
        Me.Label15.TabIndex = 161
        Me.Label15.Text = "02"
        '
        'lbl_M600VL_TOT_CONT_NC_PER
        '
        Me.lbl_M600VL_TOT_CONT_NC_PER.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_M600VL_TOT_CONT_NC_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_M600VL_TOT_CONT_NC_PER.CausesValidation = False
        Me.lbl_M600VL_TOT_CONT_NC_PER.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lbl_M600VL_TOT_CONT_NC_PER.Location = New System.Drawing.Point(35, 77)
        Me.lbl_M600VL_TOT_CONT_NC_PER.Name = "lbl_M600VL_TOT_CONT_NC_PER"
        Me.lbl_M600VL_TOT_CONT_NC_PER.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lbl_M600VL_TOT_CONT_NC_PER.Size = New System.Drawing.Size(350, 20)
        Me.lbl_M600VL_TOT_CONT_NC_PER.TabIndex = 159
        Me.lbl_M600VL_TOT_CONT_NC_PER.Text = "Valor Total da Contribuição Não Cumulativa do Período"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(130, 13)
        Me.Label17.TabIndex = 158
        Me.Label17.Text = "Código do Tipo de Crédito"
        '
        'cmbCodCredCOFINS
        '
        Me.cmbCodCredCOFINS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodCredCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodCredCOFINS.FormattingEnabled = True
        Me.cmbCodCredCOFINS.Location = New System.Drawing.Point(5, 38)
        Me.cmbCodCredCOFINS.Name = "cmbCodCredCOFINS"
        Me.cmbCodCredCOFINS.Size = New System.Drawing.Size(239, 21)
        Me.cmbCodCredCOFINS.TabIndex = 157
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.CausesValidation = False
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label18.Location = New System.Drawing.Point(513, 97)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label18.Size = New System.Drawing.Size(150, 20)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "Disponível Utilização"
        '
        'txtM500_Disponivel_Utilizacao
        '
        Me.txtM500_Disponivel_Utilizacao.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtM500_Disponivel_Utilizacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtM500_Disponivel_Utilizacao.Location = New System.Drawing.Point(662, 97)
        Me.txtM500_Disponivel_Utilizacao.Name = "txtM500_Disponivel_Utilizacao"
        Me.txtM500_Disponivel_Utilizacao.ReadOnly = True
        Me.txtM500_Disponivel_Utilizacao.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtM500_Disponivel_Utilizacao.Size = New System.Drawing.Size(112, 20)
        Me.txtM500_Disponivel_Utilizacao.TabIndex = 49
        Me.txtM500_Disponivel_Utilizacao.Text = "0,00"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.CausesValidation = False
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label19.Location = New System.Drawing.Point(513, 78)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label19.Size = New System.Drawing.Size(150, 20)
        Me.Label19.TabIndex = 48
        Me.Label19.Text = "Disponível Período"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(510, 63)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 13)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "M500"
        '
        'txtM500_VL_CRED_DISP
        '
        Me.txtM500_VL_CRED_DISP.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtM500_VL_CRED_DISP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtM500_VL_CRED_DISP.Location = New System.Drawing.Point(662, 78)
        Me.txtM500_VL_CRED_DISP.Name = "txtM500_VL_CRED_DISP"
        Me.txtM500_VL_CRED_DISP.ReadOnly = True
        Me.txtM500_VL_CRED_DISP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtM500_VL_CRED_DISP.Size = New System.Drawing.Size(112, 20)
        Me.txtM500_VL_CRED_DISP.TabIndex = 46
        Me.txtM500_VL_CRED_DISP.Text = "0,00"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(9, 63)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 13)
        Me.Label21.TabIndex = 45
        Me.Label21.Text = "M600"
        '
        'txt600VL_TOT_CONT_REC
        '
        Me.txt600VL_TOT_CONT_REC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt600VL_TOT_CONT_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_TOT_CONT_REC.Location = New System.Drawing.Point(380, 172)
        Me.txt600VL_TOT_CONT_REC.Name = "txt600VL_TOT_CONT_REC"
        Me.txt600VL_TOT_CONT_REC.ReadOnly = True
        Me.txt600VL_TOT_CONT_REC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_TOT_CONT_REC.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_TOT_CONT_REC.TabIndex = 44
        Me.txt600VL_TOT_CONT_REC.Text = "0,00"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.CausesValidation = False
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label22.Location = New System.Drawing.Point(9, 172)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label22.Size = New System.Drawing.Size(27, 20)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "13"
        '
        'lblM600_VL_TOT_CONT_REC
        '
        Me.lblM600_VL_TOT_CONT_REC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblM600_VL_TOT_CONT_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblM600_VL_TOT_CONT_REC.CausesValidation = False
        Me.lblM600_VL_TOT_CONT_REC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblM600_VL_TOT_CONT_REC.Location = New System.Drawing.Point(35, 172)
        Me.lblM600_VL_TOT_CONT_REC.Name = "lblM600_VL_TOT_CONT_REC"
        Me.lblM600_VL_TOT_CONT_REC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblM600_VL_TOT_CONT_REC.Size = New System.Drawing.Size(350, 20)
        Me.lblM600_VL_TOT_CONT_REC.TabIndex = 42
        Me.lblM600_VL_TOT_CONT_REC.Text = "Valor Total da Contribuição a Recolher/Pagar no Período  (08 + 12)"
        '
        'ts1500
        '
        Me.ts1500.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.btnSalvar1500, Me.ToolStripSeparator4, Me.btnRefresh1500, Me.ToolStripSeparator6, Me.btnSair1500})
        Me.ts1500.Location = New System.Drawing.Point(0, 0)
        Me.ts1500.Name = "ts1500"
        Me.ts1500.Size = New System.Drawing.Size(1255, 25)
        Me.ts1500.TabIndex = 159
        Me.ts1500.Text = "ToolStrip1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar1500
        '
        Me.btnSalvar1500.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar1500.Image = My.Resources.Resources.saveHS
        Me.btnSalvar1500.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar1500.Name = "btnSalvar1500"
        Me.btnSalvar1500.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar1500.Text = "Salvar"
        Me.btnSalvar1500.ToolTipText = "Salvar o Registro"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh1500
        '
        Me.btnRefresh1500.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh1500.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh1500.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh1500.Name = "btnRefresh1500"
        Me.btnRefresh1500.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh1500.Text = "Atualizar"
        Me.btnRefresh1500.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnSair1500
        '
        Me.btnSair1500.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair1500.Image = My.Resources.Resources.sair
        Me.btnSair1500.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair1500.Name = "btnSair1500"
        Me.btnSair1500.Size = New System.Drawing.Size(23, 22)
        Me.btnSair1500.Text = "Sair"
        Me.btnSair1500.ToolTipText = "Sair Fechando a Tela"
        '
        'dtgR1500
        '
        Me.dtgR1500.AllowUserToAddRows = False
        Me.dtgR1500.AllowUserToDeleteRows = False
        Me.dtgR1500.AllowUserToOrderColumns = True
        Me.dtgR1500.AllowUserToResizeColumns = False
        Me.dtgR1500.AllowUserToResizeRows = False
        Me.dtgR1500.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgR1500.Location = New System.Drawing.Point(0, 31)
        Me.dtgR1500.Name = "dtgR1500"
        Me.dtgR1500.Size = New System.Drawing.Size(1249, 325)
        Me.dtgR1500.TabIndex = 105
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.NewDocumentHS
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Entrar com Novo Registro"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.saveHS
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Salvar o Registro"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.DeleteHS
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.ToolStripButton3.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.RefreshDocViewHS
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "ToolStripButton1"
        Me.ToolStripButton4.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.sair
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "ToolStripButton4"
        Me.ToolStripButton5.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = My.Resources.Resources.NewDocumentHS
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "ToolStripButton1"
        Me.ToolStripButton6.ToolTipText = "Entrar com Novo Registro"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = My.Resources.Resources.saveHS
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "ToolStripButton2"
        Me.ToolStripButton7.ToolTipText = "Salvar o Registro"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = My.Resources.Resources.DeleteHS
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "ToolStripButton3"
        Me.ToolStripButton8.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = My.Resources.Resources.RefreshDocViewHS
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ToolStripButton1"
        Me.ToolStripButton9.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = My.Resources.Resources.sair
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "ToolStripButton4"
        Me.ToolStripButton10.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.NewDocumentHS
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "ToolStripButton1"
        Me.ToolStripButton11.ToolTipText = "Entrar com Novo Registro"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = My.Resources.Resources.saveHS
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "ToolStripButton2"
        Me.ToolStripButton12.ToolTipText = "Salvar o Registro"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = My.Resources.Resources.DeleteHS
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "ToolStripButton3"
        Me.ToolStripButton13.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = My.Resources.Resources.RefreshDocViewHS
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton14.Text = "ToolStripButton1"
        Me.ToolStripButton14.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = My.Resources.Resources.sair
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton15.Text = "ToolStripButton4"
        Me.ToolStripButton15.ToolTipText = "Sair Fechando a Tela"
        '
        'txt200VL_RET_NC
        '
        Me.txt200VL_RET_NC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt200VL_RET_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_RET_NC.Location = New System.Drawing.Point(380, 134)
        Me.txt200VL_RET_NC.Name = "txt200VL_RET_NC"
        Me.txt200VL_RET_NC.ReadOnly = True
        Me.txt200VL_RET_NC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_RET_NC.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_RET_NC.TabIndex = 176
        Me.txt200VL_RET_NC.Text = "0,00"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.CausesValidation = False
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label16.Location = New System.Drawing.Point(9, 134)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label16.Size = New System.Drawing.Size(27, 20)
        Me.Label16.TabIndex = 175
        Me.Label16.Text = "06"
        '
        'lblVL_RET_NC
        '
        Me.lblVL_RET_NC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_RET_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_RET_NC.CausesValidation = False
        Me.lblVL_RET_NC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_RET_NC.Location = New System.Drawing.Point(35, 134)
        Me.lblVL_RET_NC.Name = "lblVL_RET_NC"
        Me.lblVL_RET_NC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_RET_NC.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_RET_NC.TabIndex = 174
        Me.lblVL_RET_NC.Text = "Valor Retido na Fonte Deduzido no Período"
        '
        'txt200VL_OUT_DED_NC
        '
        Me.txt200VL_OUT_DED_NC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt200VL_OUT_DED_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_OUT_DED_NC.Location = New System.Drawing.Point(380, 153)
        Me.txt200VL_OUT_DED_NC.Name = "txt200VL_OUT_DED_NC"
        Me.txt200VL_OUT_DED_NC.ReadOnly = True
        Me.txt200VL_OUT_DED_NC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_OUT_DED_NC.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_OUT_DED_NC.TabIndex = 179
        Me.txt200VL_OUT_DED_NC.Text = "0,00"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.CausesValidation = False
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label25.Location = New System.Drawing.Point(9, 153)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label25.Size = New System.Drawing.Size(27, 20)
        Me.Label25.TabIndex = 178
        Me.Label25.Text = "07"
        '
        'lblVL_OUT_DED_NC
        '
        Me.lblVL_OUT_DED_NC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_OUT_DED_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_OUT_DED_NC.CausesValidation = False
        Me.lblVL_OUT_DED_NC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_OUT_DED_NC.Location = New System.Drawing.Point(35, 153)
        Me.lblVL_OUT_DED_NC.Name = "lblVL_OUT_DED_NC"
        Me.lblVL_OUT_DED_NC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_OUT_DED_NC.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_OUT_DED_NC.TabIndex = 177
        Me.lblVL_OUT_DED_NC.Text = "Outras Deduções no Período"
        '
        'txt600VL_OUT_DED_NC
        '
        Me.txt600VL_OUT_DED_NC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt600VL_OUT_DED_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_OUT_DED_NC.Location = New System.Drawing.Point(380, 153)
        Me.txt600VL_OUT_DED_NC.Name = "txt600VL_OUT_DED_NC"
        Me.txt600VL_OUT_DED_NC.ReadOnly = True
        Me.txt600VL_OUT_DED_NC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_OUT_DED_NC.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_OUT_DED_NC.TabIndex = 185
        Me.txt600VL_OUT_DED_NC.Text = "0,00"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.CausesValidation = False
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label24.Location = New System.Drawing.Point(9, 153)
        Me.Label24.Name = "Label24"
        Me.Label24.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label24.Size = New System.Drawing.Size(27, 20)
        Me.Label24.TabIndex = 184
        Me.Label24.Text = "07"
        '
        'lblM600_VL_OUT_DED_NC
        '
        Me.lblM600_VL_OUT_DED_NC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblM600_VL_OUT_DED_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblM600_VL_OUT_DED_NC.CausesValidation = False
        Me.lblM600_VL_OUT_DED_NC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblM600_VL_OUT_DED_NC.Location = New System.Drawing.Point(35, 153)
        Me.lblM600_VL_OUT_DED_NC.Name = "lblM600_VL_OUT_DED_NC"
        Me.lblM600_VL_OUT_DED_NC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblM600_VL_OUT_DED_NC.Size = New System.Drawing.Size(350, 20)
        Me.lblM600_VL_OUT_DED_NC.TabIndex = 183
        Me.lblM600_VL_OUT_DED_NC.Text = "Outras Deduções no Período"
        '
        'txt600VL_RET_NC
        '
        Me.txt600VL_RET_NC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt600VL_RET_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_RET_NC.Location = New System.Drawing.Point(380, 134)
        Me.txt600VL_RET_NC.Name = "txt600VL_RET_NC"
        Me.txt600VL_RET_NC.ReadOnly = True
        Me.txt600VL_RET_NC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_RET_NC.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_RET_NC.TabIndex = 182
        Me.txt600VL_RET_NC.Text = "0,00"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.CausesValidation = False
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label27.Location = New System.Drawing.Point(9, 134)
        Me.Label27.Name = "Label27"
        Me.Label27.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label27.Size = New System.Drawing.Size(27, 20)
        Me.Label27.TabIndex = 181
        Me.Label27.Text = "06"
        '
        'lblM600_VL_RET_NC
        '
        Me.lblM600_VL_RET_NC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblM600_VL_RET_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblM600_VL_RET_NC.CausesValidation = False
        Me.lblM600_VL_RET_NC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblM600_VL_RET_NC.Location = New System.Drawing.Point(35, 134)
        Me.lblM600_VL_RET_NC.Name = "lblM600_VL_RET_NC"
        Me.lblM600_VL_RET_NC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblM600_VL_RET_NC.Size = New System.Drawing.Size(350, 20)
        Me.lblM600_VL_RET_NC.TabIndex = 180
        Me.lblM600_VL_RET_NC.Text = "Valor Retido na Fonte Deduzido no Período"
        '
        'frmR1100_R1500
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1263, 608)
        Me.Controls.Add(Me.tab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmR1100_R1500"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Crédito de PIS/PASEP do Período"
        Me.tab.ResumeLayout(False)
        Me.tpR1100.ResumeLayout(False)
        Me.tpR1100.PerformLayout()
        Me.gpPis.ResumeLayout(False)
        Me.gpPis.PerformLayout()
        CType(Me.dtgR1100, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts1100.ResumeLayout(False)
        Me.ts1100.PerformLayout()
        Me.tpR1500.ResumeLayout(False)
        Me.tpR1500.PerformLayout()
        Me.gpCOFINS.ResumeLayout(False)
        Me.gpCOFINS.PerformLayout()
        Me.ts1500.ResumeLayout(False)
        Me.ts1500.PerformLayout()
        CType(Me.dtgR1500, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
