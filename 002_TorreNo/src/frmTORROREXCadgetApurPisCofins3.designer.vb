Partial Class frmTORROREXCadgetApurPisCofins3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnCalcular = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnDetDebito = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDetCredito = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.btnVisualizarBuffer_Deb_Trib = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnVisualizarBuffer_Deb_NaoTrib = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnVisualizarBuffer_Deb = New System.Windows.Forms.ToolStripMenuItem
        Me.btnVisualizarBuffer_Cre = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbResumoApuracaoPIS = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbResumoApuracaoCOFINS = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImplantarSaldoCredor = New System.Windows.Forms.ToolStripMenuItem
        Me.btnCaixasEntradas = New System.Windows.Forms.ToolStripDropDownButton
        Me.BacToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.lblBranco = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.lblStatus = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.lblPIS = New System.Windows.Forms.Label
        Me.lblCOFINS = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt600VL_TOT_CONT_NC_PER = New System.Windows.Forms.TextBox
        Me.txt600VL_TOT_CRED_DESC = New System.Windows.Forms.TextBox
        Me.txt600VL_TOT_CRED_DESC_ANT = New System.Windows.Forms.TextBox
        Me.txt600VL_TOT_CONT_NC_DEV = New System.Windows.Forms.TextBox
        Me.txt600VL_RET_NC = New System.Windows.Forms.TextBox
        Me.txt600VL_OUT_DED_NC = New System.Windows.Forms.TextBox
        Me.txt600VL_CONT_NC_REC = New System.Windows.Forms.TextBox
        Me.txt600VL_TOT_CONT_REC = New System.Windows.Forms.TextBox
        Me.txt600VL_TOT_CONT_CUM_PER = New System.Windows.Forms.TextBox
        Me.txt600VL_CONT_CUM_REC = New System.Windows.Forms.TextBox
        Me.txt600VL_RET_CUM = New System.Windows.Forms.TextBox
        Me.txt600VL_OUT_DED_CUM = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblVL_TOT_CONT_NC_PER = New System.Windows.Forms.Label
        Me.txt200VL_TOT_CONT_NC_PER = New System.Windows.Forms.TextBox
        Me.lblVL_TOT_CRED_DESC_ANT = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblVL_TOT_CRED_DESC = New System.Windows.Forms.Label
        Me.txt200VL_TOT_CRED_DESC = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt200VL_TOT_CRED_DESC_ANT = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblVL_TOT_CONT_NC_DEV = New System.Windows.Forms.Label
        Me.txt200VL_TOT_CONT_NC_DEV = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblVL_RET_NC = New System.Windows.Forms.Label
        Me.txt200VL_RET_NC = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblVL_OUT_DED_NC = New System.Windows.Forms.Label
        Me.txt200VL_OUT_DED_NC = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblVL_CONT_NC_REC = New System.Windows.Forms.Label
        Me.txt200VL_CONT_NC_REC = New System.Windows.Forms.TextBox
        Me.txt200VL_TOT_CONT_REC = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblVL_TOT_CONT_CUM_PER = New System.Windows.Forms.Label
        Me.lblVL_TOT_CONT_REC = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txt200VL_TOT_CONT_CUM_PER = New System.Windows.Forms.TextBox
        Me.txt200VL_CONT_CUM_REC = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblVL_RET_CUM = New System.Windows.Forms.Label
        Me.lblVL_CONT_CUM_REC = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txt200VL_RET_CUM = New System.Windows.Forms.TextBox
        Me.txt200VL_OUT_DED_CUM = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblVL_OUT_DED_CUM = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtVL_AJUS_ACRES_BC_COFINS = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.lblVL_AJUS_ACRES_BC_PIS = New System.Windows.Forms.Label
        Me.txtVL_AJUS_ACRES_BC_PIS = New System.Windows.Forms.TextBox
        Me.txt610VL_BC_CONT = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.lblVL_BC_CONT = New System.Windows.Forms.Label
        Me.txt210VL_BC_CONT = New System.Windows.Forms.TextBox
        Me.txt610VL_REC_BRT = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.lblVL_REC_BRT = New System.Windows.Forms.Label
        Me.txt210VL_REC_BRT = New System.Windows.Forms.TextBox
        Me.cmbAliq_Cofins = New System.Windows.Forms.ComboBox
        Me.cmbAliq_PIS = New System.Windows.Forms.ComboBox
        Me.btnAjusteDebito = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtVL_AJUS_REDUC_BC_COFINS = New System.Windows.Forms.TextBox
        Me.txt610VL_BC_CONT_AJUST = New System.Windows.Forms.TextBox
        Me.txtALIQ_COFINS = New System.Windows.Forms.TextBox
        Me.txtQUANT_BC_COFINS = New System.Windows.Forms.TextBox
        Me.txtALIQ_COFINS_QUANT = New System.Windows.Forms.TextBox
        Me.txt610VL_CONT_APUR = New System.Windows.Forms.TextBox
        Me.txt610VL_CONT_PER = New System.Windows.Forms.TextBox
        Me.txt610VL_AJUS_ACRES = New System.Windows.Forms.TextBox
        Me.txt610VL_CONT_DIFER_ANT = New System.Windows.Forms.TextBox
        Me.txt610VL_AJUS_REDUC = New System.Windows.Forms.TextBox
        Me.txt610VL_CONT_DIFER = New System.Windows.Forms.TextBox
        Me.lblVL_CONT_PER = New System.Windows.Forms.Label
        Me.lblVL_CONT_DIFER_ANT = New System.Windows.Forms.Label
        Me.lblVL_CONT_DIFER = New System.Windows.Forms.Label
        Me.cmbCOD_CONT = New System.Windows.Forms.ComboBox
        Me.lblVL_BC_CONT_AJUST = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblVL_AJUS_REDUC_BC = New System.Windows.Forms.Label
        Me.txtVL_AJUS_REDUC_BC_PIS = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txt210VL_BC_CONT_AJUST = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblALIQ_PIS = New System.Windows.Forms.Label
        Me.txtALIQ_PIS = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.lblQUANT_BC_PIS = New System.Windows.Forms.Label
        Me.txtQUANT_BC_PIS = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.lblALIQ_PIS_QUANT = New System.Windows.Forms.Label
        Me.txtALIQ_PIS_QUANT = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.lblVL_CONT_APUR = New System.Windows.Forms.Label
        Me.txt210VL_CONT_APUR = New System.Windows.Forms.TextBox
        Me.txt210VL_CONT_PER = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.lblVL_AJUS_ACRES = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.txt210VL_AJUS_ACRES = New System.Windows.Forms.TextBox
        Me.txt210VL_CONT_DIFER_ANT = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.lblVL_AJUS_REDUC = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.txt210VL_AJUS_REDUC = New System.Windows.Forms.TextBox
        Me.txt210VL_CONT_DIFER = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.txtCompetencia = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnUtilizarNovo = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmbNatBCCred = New System.Windows.Forms.ComboBox
        Me.cmbCSTCofins = New System.Windows.Forms.ComboBox
        Me.btnUtilizar_OLD = New System.Windows.Forms.Button
        Me.cmbCSTPis = New System.Windows.Forms.ComboBox
        Me.DataGridFiller = New System.Windows.Forms.DataGridView
        Me.btnAjusteCredito = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label19 = New System.Windows.Forms.Label
        Me.dtgM410810 = New System.Windows.Forms.DataGridView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lnkR1100_1500 = New System.Windows.Forms.LinkLabel
        Me.txt15C18_SLD_CRED_FIM = New System.Windows.Forms.TextBox
        Me.txt15C17_VL_CRED_OUT = New System.Windows.Forms.TextBox
        Me.txt15C16_VL_CRED_TRANS = New System.Windows.Forms.TextBox
        Me.txt15C06_VL_CRED_APU = New System.Windows.Forms.TextBox
        Me.txt15C07_VL_CRED_EXT_APU = New System.Windows.Forms.TextBox
        Me.txt15C08_VL_TOT_CRED_APU = New System.Windows.Forms.TextBox
        Me.txt15C09_VL_CRED_DESC_PA_AN = New System.Windows.Forms.TextBox
        Me.txt15C10_VL_CRED_PER_PA_ANT = New System.Windows.Forms.TextBox
        Me.txt15C15_VL_CRED_DCOMP_EFD = New System.Windows.Forms.TextBox
        Me.txt15C11_VL_CRED_DCOMP_PA_ANT = New System.Windows.Forms.TextBox
        Me.txt15C14_VL_CRED_PER_EFD = New System.Windows.Forms.TextBox
        Me.txt15C12_SD_CRED_DISP_EFD = New System.Windows.Forms.TextBox
        Me.txt15C13_VL_CRED_DESC_EFD = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbCodCred = New System.Windows.Forms.ComboBox
        Me.txt11C18_SLD_CRED_FIM = New System.Windows.Forms.TextBox
        Me.txt11C17_VL_CRED_OUT = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblSLD_CRED = New System.Windows.Forms.Label
        Me.txt11C16_VL_CRED_TRANS = New System.Windows.Forms.TextBox
        Me.lblVL_BC_PIS = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txt11C06_VL_CRED_APU = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txt11C07_VL_CRED_EXT_APU = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txt11C08_VL_TOT_CRED_APU = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.txt11C09_VL_CRED_DESC_PA_AN = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.lblVL_CRED = New System.Windows.Forms.Label
        Me.txt11C10_VL_CRED_PER_PA_ANT = New System.Windows.Forms.TextBox
        Me.txt11C15_VL_CRED_DCOMP_EFD = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.lblVL_CRED_DESC = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.txt11C11_VL_CRED_DCOMP_PA_ANT = New System.Windows.Forms.TextBox
        Me.txt11C14_VL_CRED_PER_EFD = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.lblVL_CRED_DISP = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txt11C12_SD_CRED_DISP_EFD = New System.Windows.Forms.TextBox
        Me.txt11C13_VL_CRED_DESC_EFD = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.lblVL_CRED_DIF = New System.Windows.Forms.Label
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridFiller, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dtgM410810, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.btnCalcular, Me.ToolStripSeparator1, Me.btnSalvar, Me.ToolStripSeparator3, Me.ToolStripSeparator6, Me.ToolStripDropDownButton1, Me.btnCaixasEntradas, Me.ToolStripSeparator7, Me.ToolStripLabel1, Me.lblBranco, Me.ToolStripSeparator5, Me.btnRefresh, Me.ToolStripSeparator8, Me.lblStatus, Me.ToolStripSeparator4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1264, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnCalcular
        '
        Me.btnCalcular.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCalcular.Image = My.Resources.Resources.compareversionsHS
        Me.btnCalcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(23, 22)
        Me.btnCalcular.Text = "ToolStripButton2"
        Me.btnCalcular.ToolTipText = "Cálculo da Apuração dos Valores do Imposto"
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
        Me.btnSalvar.Text = "ToolStripButton2"
        Me.btnSalvar.ToolTipText = "Salvar a Apuração"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDetDebito, Me.btnDetCredito, Me.ToolStripMenuItem1, Me.ToolStripMenuItem4, Me.btnVisualizarBuffer_Cre, Me.ToolStripMenuItem2, Me.tsbResumoApuracaoPIS, Me.tsbResumoApuracaoCOFINS, Me.ToolStripMenuItem3, Me.btnImplantarSaldoCredor})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.OptionsHS
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        '
        'btnDetDebito
        '
        Me.btnDetDebito.Name = "btnDetDebito"
        Me.btnDetDebito.Size = New System.Drawing.Size(298, 22)
        Me.btnDetDebito.Text = "Detalhamento Débitos por CFOP"
        '
        'btnDetCredito
        '
        Me.btnDetCredito.Name = "btnDetCredito"
        Me.btnDetCredito.Size = New System.Drawing.Size(298, 22)
        Me.btnDetCredito.Text = "Detalhamento Créditos por CFOP"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(295, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnVisualizarBuffer_Deb_Trib, Me.ToolStripMenuItem5, Me.btnVisualizarBuffer_Deb_NaoTrib, Me.ToolStripMenuItem6, Me.btnVisualizarBuffer_Deb})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(298, 22)
        Me.ToolStripMenuItem4.Text = "Composição dos Débitos"
        '
        'btnVisualizarBuffer_Deb_Trib
        '
        Me.btnVisualizarBuffer_Deb_Trib.Name = "btnVisualizarBuffer_Deb_Trib"
        Me.btnVisualizarBuffer_Deb_Trib.Size = New System.Drawing.Size(273, 22)
        Me.btnVisualizarBuffer_Deb_Trib.Text = "Tributados"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(270, 6)
        '
        'btnVisualizarBuffer_Deb_NaoTrib
        '
        Me.btnVisualizarBuffer_Deb_NaoTrib.Name = "btnVisualizarBuffer_Deb_NaoTrib"
        Me.btnVisualizarBuffer_Deb_NaoTrib.Size = New System.Drawing.Size(273, 22)
        Me.btnVisualizarBuffer_Deb_NaoTrib.Text = "Não Tributados"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(270, 6)
        '
        'btnVisualizarBuffer_Deb
        '
        Me.btnVisualizarBuffer_Deb.Name = "btnVisualizarBuffer_Deb"
        Me.btnVisualizarBuffer_Deb.Size = New System.Drawing.Size(273, 22)
        Me.btnVisualizarBuffer_Deb.Text = "Todos (Tributados && Não Tributados)"
        '
        'btnVisualizarBuffer_Cre
        '
        Me.btnVisualizarBuffer_Cre.Name = "btnVisualizarBuffer_Cre"
        Me.btnVisualizarBuffer_Cre.Size = New System.Drawing.Size(298, 22)
        Me.btnVisualizarBuffer_Cre.Text = "Composição dos Créditos"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(295, 6)
        '
        'tsbResumoApuracaoPIS
        '
        Me.tsbResumoApuracaoPIS.Image = My.Resources.Resources.PrintHS
        Me.tsbResumoApuracaoPIS.Name = "tsbResumoApuracaoPIS"
        Me.tsbResumoApuracaoPIS.Size = New System.Drawing.Size(298, 22)
        Me.tsbResumoApuracaoPIS.Text = "1 - Relatório Resumo da Apuração PIS"
        Me.tsbResumoApuracaoPIS.ToolTipText = "Relatório Resumo da Apuração PIS"
        '
        'tsbResumoApuracaoCOFINS
        '
        Me.tsbResumoApuracaoCOFINS.Image = My.Resources.Resources.PrintHS
        Me.tsbResumoApuracaoCOFINS.Name = "tsbResumoApuracaoCOFINS"
        Me.tsbResumoApuracaoCOFINS.Size = New System.Drawing.Size(298, 22)
        Me.tsbResumoApuracaoCOFINS.Text = "2 - Relatório Resumo da Apuração COFINS"
        Me.tsbResumoApuracaoCOFINS.ToolTipText = "Relatório Resumo da Apuração COFINS"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(295, 6)
        '
        'btnImplantarSaldoCredor
        '
        Me.btnImplantarSaldoCredor.Name = "btnImplantarSaldoCredor"
        Me.btnImplantarSaldoCredor.Size = New System.Drawing.Size(298, 22)
        Me.btnImplantarSaldoCredor.Text = "Implantar Saldo Credor "
        '
        'btnCaixasEntradas
        '
        Me.btnCaixasEntradas.AccessibleDescription = ""
        Me.btnCaixasEntradas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCaixasEntradas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BacToolStripMenuItem, Me.AaToolStripMenuItem})
        Me.btnCaixasEntradas.Image = My.Resources.Resources.MoveToFolderHS
        Me.btnCaixasEntradas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCaixasEntradas.Name = "btnCaixasEntradas"
        Me.btnCaixasEntradas.Size = New System.Drawing.Size(29, 22)
        Me.btnCaixasEntradas.Text = "ToolStripDropDownButton1"
        '
        'BacToolStripMenuItem
        '
        Me.BacToolStripMenuItem.Checked = True
        Me.BacToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.BacToolStripMenuItem.Name = "BacToolStripMenuItem"
        Me.BacToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.BacToolStripMenuItem.Text = "bac"
        '
        'AaToolStripMenuItem
        '
        Me.AaToolStripMenuItem.Name = "AaToolStripMenuItem"
        Me.AaToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.AaToolStripMenuItem.Text = "aa"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        '
        'lblBranco
        '
        Me.lblBranco.AutoSize = False
        Me.lblBranco.Name = "lblBranco"
        Me.lblBranco.Size = New System.Drawing.Size(80, 22)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.ToolTipText = "Trazer a Apuração Salva"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(52, 22)
        Me.lblStatus.Text = "lblStatus"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 20)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1255, 215)
        Me.DataGridView1.TabIndex = 3
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'lblPIS
        '
        Me.lblPIS.BackColor = System.Drawing.Color.Gray
        Me.lblPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPIS.Location = New System.Drawing.Point(385, 4)
        Me.lblPIS.Name = "lblPIS"
        Me.lblPIS.Size = New System.Drawing.Size(407, 15)
        Me.lblPIS.TabIndex = 138
        Me.lblPIS.Text = "Valores de Crédito do PIS"
        Me.lblPIS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCOFINS
        '
        Me.lblCOFINS.BackColor = System.Drawing.Color.Gray
        Me.lblCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOFINS.Location = New System.Drawing.Point(798, 3)
        Me.lblCOFINS.Name = "lblCOFINS"
        Me.lblCOFINS.Size = New System.Drawing.Size(407, 16)
        Me.lblCOFINS.TabIndex = 139
        Me.lblCOFINS.Text = "Valores de Crédito do COFINS"
        Me.lblCOFINS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txt600VL_TOT_CONT_NC_PER)
        Me.GroupBox1.Controls.Add(Me.txt600VL_TOT_CRED_DESC)
        Me.GroupBox1.Controls.Add(Me.txt600VL_TOT_CRED_DESC_ANT)
        Me.GroupBox1.Controls.Add(Me.txt600VL_TOT_CONT_NC_DEV)
        Me.GroupBox1.Controls.Add(Me.txt600VL_RET_NC)
        Me.GroupBox1.Controls.Add(Me.txt600VL_OUT_DED_NC)
        Me.GroupBox1.Controls.Add(Me.txt600VL_CONT_NC_REC)
        Me.GroupBox1.Controls.Add(Me.txt600VL_TOT_CONT_REC)
        Me.GroupBox1.Controls.Add(Me.txt600VL_TOT_CONT_CUM_PER)
        Me.GroupBox1.Controls.Add(Me.txt600VL_CONT_CUM_REC)
        Me.GroupBox1.Controls.Add(Me.txt600VL_RET_CUM)
        Me.GroupBox1.Controls.Add(Me.txt600VL_OUT_DED_CUM)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lblVL_TOT_CONT_NC_PER)
        Me.GroupBox1.Controls.Add(Me.txt200VL_TOT_CONT_NC_PER)
        Me.GroupBox1.Controls.Add(Me.lblVL_TOT_CRED_DESC_ANT)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lblVL_TOT_CRED_DESC)
        Me.GroupBox1.Controls.Add(Me.txt200VL_TOT_CRED_DESC)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txt200VL_TOT_CRED_DESC_ANT)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.lblVL_TOT_CONT_NC_DEV)
        Me.GroupBox1.Controls.Add(Me.txt200VL_TOT_CONT_NC_DEV)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.lblVL_RET_NC)
        Me.GroupBox1.Controls.Add(Me.txt200VL_RET_NC)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.lblVL_OUT_DED_NC)
        Me.GroupBox1.Controls.Add(Me.txt200VL_OUT_DED_NC)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.lblVL_CONT_NC_REC)
        Me.GroupBox1.Controls.Add(Me.txt200VL_CONT_NC_REC)
        Me.GroupBox1.Controls.Add(Me.txt200VL_TOT_CONT_REC)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.lblVL_TOT_CONT_CUM_PER)
        Me.GroupBox1.Controls.Add(Me.lblVL_TOT_CONT_REC)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txt200VL_TOT_CONT_CUM_PER)
        Me.GroupBox1.Controls.Add(Me.txt200VL_CONT_CUM_REC)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.lblVL_RET_CUM)
        Me.GroupBox1.Controls.Add(Me.lblVL_CONT_CUM_REC)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txt200VL_RET_CUM)
        Me.GroupBox1.Controls.Add(Me.txt200VL_OUT_DED_CUM)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.lblVL_OUT_DED_CUM)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 365)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(620, 267)
        Me.GroupBox1.TabIndex = 140
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "M200 && M600 - Consolidação da Contribuição"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(501, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 15)
        Me.Label3.TabIndex = 153
        Me.Label3.Text = "Valores COFINS"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt600VL_TOT_CONT_NC_PER
        '
        Me.txt600VL_TOT_CONT_NC_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_TOT_CONT_NC_PER.Location = New System.Drawing.Point(501, 26)
        Me.txt600VL_TOT_CONT_NC_PER.Name = "txt600VL_TOT_CONT_NC_PER"
        Me.txt600VL_TOT_CONT_NC_PER.ReadOnly = True
        Me.txt600VL_TOT_CONT_NC_PER.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_TOT_CONT_NC_PER.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_TOT_CONT_NC_PER.TabIndex = 152
        Me.txt600VL_TOT_CONT_NC_PER.Text = "0,00"
        '
        'txt600VL_TOT_CRED_DESC
        '
        Me.txt600VL_TOT_CRED_DESC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_TOT_CRED_DESC.Location = New System.Drawing.Point(501, 45)
        Me.txt600VL_TOT_CRED_DESC.Name = "txt600VL_TOT_CRED_DESC"
        Me.txt600VL_TOT_CRED_DESC.ReadOnly = True
        Me.txt600VL_TOT_CRED_DESC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_TOT_CRED_DESC.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_TOT_CRED_DESC.TabIndex = 141
        Me.txt600VL_TOT_CRED_DESC.Text = "0,00"
        '
        'txt600VL_TOT_CRED_DESC_ANT
        '
        Me.txt600VL_TOT_CRED_DESC_ANT.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt600VL_TOT_CRED_DESC_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_TOT_CRED_DESC_ANT.Location = New System.Drawing.Point(501, 64)
        Me.txt600VL_TOT_CRED_DESC_ANT.Name = "txt600VL_TOT_CRED_DESC_ANT"
        Me.txt600VL_TOT_CRED_DESC_ANT.ReadOnly = True
        Me.txt600VL_TOT_CRED_DESC_ANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_TOT_CRED_DESC_ANT.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_TOT_CRED_DESC_ANT.TabIndex = 142
        Me.txt600VL_TOT_CRED_DESC_ANT.Text = "0,00"
        '
        'txt600VL_TOT_CONT_NC_DEV
        '
        Me.txt600VL_TOT_CONT_NC_DEV.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt600VL_TOT_CONT_NC_DEV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_TOT_CONT_NC_DEV.Location = New System.Drawing.Point(501, 83)
        Me.txt600VL_TOT_CONT_NC_DEV.Name = "txt600VL_TOT_CONT_NC_DEV"
        Me.txt600VL_TOT_CONT_NC_DEV.ReadOnly = True
        Me.txt600VL_TOT_CONT_NC_DEV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_TOT_CONT_NC_DEV.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_TOT_CONT_NC_DEV.TabIndex = 143
        Me.txt600VL_TOT_CONT_NC_DEV.Text = "0,00"
        '
        'txt600VL_RET_NC
        '
        Me.txt600VL_RET_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_RET_NC.Location = New System.Drawing.Point(501, 102)
        Me.txt600VL_RET_NC.Name = "txt600VL_RET_NC"
        Me.txt600VL_RET_NC.ReadOnly = True
        Me.txt600VL_RET_NC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_RET_NC.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_RET_NC.TabIndex = 144
        Me.txt600VL_RET_NC.Text = "0,00"
        '
        'txt600VL_OUT_DED_NC
        '
        Me.txt600VL_OUT_DED_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_OUT_DED_NC.Location = New System.Drawing.Point(501, 121)
        Me.txt600VL_OUT_DED_NC.Name = "txt600VL_OUT_DED_NC"
        Me.txt600VL_OUT_DED_NC.ReadOnly = True
        Me.txt600VL_OUT_DED_NC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_OUT_DED_NC.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_OUT_DED_NC.TabIndex = 145
        Me.txt600VL_OUT_DED_NC.Text = "0,00"
        '
        'txt600VL_CONT_NC_REC
        '
        Me.txt600VL_CONT_NC_REC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt600VL_CONT_NC_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_CONT_NC_REC.Location = New System.Drawing.Point(501, 140)
        Me.txt600VL_CONT_NC_REC.Name = "txt600VL_CONT_NC_REC"
        Me.txt600VL_CONT_NC_REC.ReadOnly = True
        Me.txt600VL_CONT_NC_REC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_CONT_NC_REC.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_CONT_NC_REC.TabIndex = 146
        Me.txt600VL_CONT_NC_REC.Text = "0,00"
        '
        'txt600VL_TOT_CONT_REC
        '
        Me.txt600VL_TOT_CONT_REC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt600VL_TOT_CONT_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_TOT_CONT_REC.Location = New System.Drawing.Point(501, 235)
        Me.txt600VL_TOT_CONT_REC.Name = "txt600VL_TOT_CONT_REC"
        Me.txt600VL_TOT_CONT_REC.ReadOnly = True
        Me.txt600VL_TOT_CONT_REC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_TOT_CONT_REC.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_TOT_CONT_REC.TabIndex = 151
        Me.txt600VL_TOT_CONT_REC.Text = "0,00"
        '
        'txt600VL_TOT_CONT_CUM_PER
        '
        Me.txt600VL_TOT_CONT_CUM_PER.BackColor = System.Drawing.SystemColors.Control
        Me.txt600VL_TOT_CONT_CUM_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_TOT_CONT_CUM_PER.Location = New System.Drawing.Point(501, 159)
        Me.txt600VL_TOT_CONT_CUM_PER.Name = "txt600VL_TOT_CONT_CUM_PER"
        Me.txt600VL_TOT_CONT_CUM_PER.ReadOnly = True
        Me.txt600VL_TOT_CONT_CUM_PER.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_TOT_CONT_CUM_PER.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_TOT_CONT_CUM_PER.TabIndex = 147
        Me.txt600VL_TOT_CONT_CUM_PER.Text = "0,00"
        '
        'txt600VL_CONT_CUM_REC
        '
        Me.txt600VL_CONT_CUM_REC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt600VL_CONT_CUM_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_CONT_CUM_REC.Location = New System.Drawing.Point(501, 216)
        Me.txt600VL_CONT_CUM_REC.Name = "txt600VL_CONT_CUM_REC"
        Me.txt600VL_CONT_CUM_REC.ReadOnly = True
        Me.txt600VL_CONT_CUM_REC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_CONT_CUM_REC.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_CONT_CUM_REC.TabIndex = 150
        Me.txt600VL_CONT_CUM_REC.Text = "0,00"
        '
        'txt600VL_RET_CUM
        '
        Me.txt600VL_RET_CUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_RET_CUM.Location = New System.Drawing.Point(501, 178)
        Me.txt600VL_RET_CUM.Name = "txt600VL_RET_CUM"
        Me.txt600VL_RET_CUM.ReadOnly = True
        Me.txt600VL_RET_CUM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_RET_CUM.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_RET_CUM.TabIndex = 148
        Me.txt600VL_RET_CUM.Text = "0,00"
        '
        'txt600VL_OUT_DED_CUM
        '
        Me.txt600VL_OUT_DED_CUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt600VL_OUT_DED_CUM.Location = New System.Drawing.Point(501, 197)
        Me.txt600VL_OUT_DED_CUM.Name = "txt600VL_OUT_DED_CUM"
        Me.txt600VL_OUT_DED_CUM.ReadOnly = True
        Me.txt600VL_OUT_DED_CUM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt600VL_OUT_DED_CUM.Size = New System.Drawing.Size(112, 20)
        Me.txt600VL_OUT_DED_CUM.TabIndex = 149
        Me.txt600VL_OUT_DED_CUM.Text = "0,00"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(385, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 15)
        Me.Label1.TabIndex = 139
        Me.Label1.Text = "Valores PIS"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.CausesValidation = False
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label6.Location = New System.Drawing.Point(9, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label6.Size = New System.Drawing.Size(27, 20)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "02"
        '
        'lblVL_TOT_CONT_NC_PER
        '
        Me.lblVL_TOT_CONT_NC_PER.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CONT_NC_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CONT_NC_PER.CausesValidation = False
        Me.lblVL_TOT_CONT_NC_PER.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_CONT_NC_PER.Location = New System.Drawing.Point(35, 26)
        Me.lblVL_TOT_CONT_NC_PER.Name = "lblVL_TOT_CONT_NC_PER"
        Me.lblVL_TOT_CONT_NC_PER.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CONT_NC_PER.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_TOT_CONT_NC_PER.TabIndex = 45
        Me.lblVL_TOT_CONT_NC_PER.Text = "Valor Total da Contribuição Não Cumulativa do Período"
        '
        'txt200VL_TOT_CONT_NC_PER
        '
        Me.txt200VL_TOT_CONT_NC_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_TOT_CONT_NC_PER.Location = New System.Drawing.Point(385, 26)
        Me.txt200VL_TOT_CONT_NC_PER.Name = "txt200VL_TOT_CONT_NC_PER"
        Me.txt200VL_TOT_CONT_NC_PER.ReadOnly = True
        Me.txt200VL_TOT_CONT_NC_PER.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_TOT_CONT_NC_PER.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_TOT_CONT_NC_PER.TabIndex = 46
        Me.txt200VL_TOT_CONT_NC_PER.Text = "0,00"
        '
        'lblVL_TOT_CRED_DESC_ANT
        '
        Me.lblVL_TOT_CRED_DESC_ANT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CRED_DESC_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CRED_DESC_ANT.CausesValidation = False
        Me.lblVL_TOT_CRED_DESC_ANT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_CRED_DESC_ANT.Location = New System.Drawing.Point(35, 64)
        Me.lblVL_TOT_CRED_DESC_ANT.Name = "lblVL_TOT_CRED_DESC_ANT"
        Me.lblVL_TOT_CRED_DESC_ANT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CRED_DESC_ANT.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_TOT_CRED_DESC_ANT.TabIndex = 5
        Me.lblVL_TOT_CRED_DESC_ANT.Text = "Valor do Crédito Descontado, Apurado em Período Anterior"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.CausesValidation = False
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label8.Location = New System.Drawing.Point(9, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label8.Size = New System.Drawing.Size(27, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "03"
        '
        'lblVL_TOT_CRED_DESC
        '
        Me.lblVL_TOT_CRED_DESC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CRED_DESC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CRED_DESC.CausesValidation = False
        Me.lblVL_TOT_CRED_DESC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_CRED_DESC.Location = New System.Drawing.Point(35, 45)
        Me.lblVL_TOT_CRED_DESC.Name = "lblVL_TOT_CRED_DESC"
        Me.lblVL_TOT_CRED_DESC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CRED_DESC.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_TOT_CRED_DESC.TabIndex = 1
        Me.lblVL_TOT_CRED_DESC.Text = "Valor do Crédito Descontado, Apurado no Período Escrituração"
        '
        'txt200VL_TOT_CRED_DESC
        '
        Me.txt200VL_TOT_CRED_DESC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_TOT_CRED_DESC.Location = New System.Drawing.Point(385, 45)
        Me.txt200VL_TOT_CRED_DESC.Name = "txt200VL_TOT_CRED_DESC"
        Me.txt200VL_TOT_CRED_DESC.ReadOnly = True
        Me.txt200VL_TOT_CRED_DESC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_TOT_CRED_DESC.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_TOT_CRED_DESC.TabIndex = 3
        Me.txt200VL_TOT_CRED_DESC.Text = "0,00"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.CausesValidation = False
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label11.Location = New System.Drawing.Point(9, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label11.Size = New System.Drawing.Size(27, 20)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "04"
        '
        'txt200VL_TOT_CRED_DESC_ANT
        '
        Me.txt200VL_TOT_CRED_DESC_ANT.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt200VL_TOT_CRED_DESC_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_TOT_CRED_DESC_ANT.Location = New System.Drawing.Point(385, 64)
        Me.txt200VL_TOT_CRED_DESC_ANT.Name = "txt200VL_TOT_CRED_DESC_ANT"
        Me.txt200VL_TOT_CRED_DESC_ANT.ReadOnly = True
        Me.txt200VL_TOT_CRED_DESC_ANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_TOT_CRED_DESC_ANT.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_TOT_CRED_DESC_ANT.TabIndex = 7
        Me.txt200VL_TOT_CRED_DESC_ANT.Text = "0,00"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.CausesValidation = False
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label12.Location = New System.Drawing.Point(9, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label12.Size = New System.Drawing.Size(27, 20)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "05"
        '
        'lblVL_TOT_CONT_NC_DEV
        '
        Me.lblVL_TOT_CONT_NC_DEV.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CONT_NC_DEV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CONT_NC_DEV.CausesValidation = False
        Me.lblVL_TOT_CONT_NC_DEV.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_CONT_NC_DEV.Location = New System.Drawing.Point(35, 83)
        Me.lblVL_TOT_CONT_NC_DEV.Name = "lblVL_TOT_CONT_NC_DEV"
        Me.lblVL_TOT_CONT_NC_DEV.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CONT_NC_DEV.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_TOT_CONT_NC_DEV.TabIndex = 9
        Me.lblVL_TOT_CONT_NC_DEV.Text = "Valor Total da Contribuição Não Cumulativa Devida  (02 - 03 - 04)"
        '
        'txt200VL_TOT_CONT_NC_DEV
        '
        Me.txt200VL_TOT_CONT_NC_DEV.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt200VL_TOT_CONT_NC_DEV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_TOT_CONT_NC_DEV.Location = New System.Drawing.Point(385, 83)
        Me.txt200VL_TOT_CONT_NC_DEV.Name = "txt200VL_TOT_CONT_NC_DEV"
        Me.txt200VL_TOT_CONT_NC_DEV.ReadOnly = True
        Me.txt200VL_TOT_CONT_NC_DEV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_TOT_CONT_NC_DEV.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_TOT_CONT_NC_DEV.TabIndex = 11
        Me.txt200VL_TOT_CONT_NC_DEV.Text = "0,00"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.CausesValidation = False
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label14.Location = New System.Drawing.Point(9, 102)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label14.Size = New System.Drawing.Size(27, 20)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "06"
        '
        'lblVL_RET_NC
        '
        Me.lblVL_RET_NC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_RET_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_RET_NC.CausesValidation = False
        Me.lblVL_RET_NC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_RET_NC.Location = New System.Drawing.Point(35, 102)
        Me.lblVL_RET_NC.Name = "lblVL_RET_NC"
        Me.lblVL_RET_NC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_RET_NC.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_RET_NC.TabIndex = 13
        Me.lblVL_RET_NC.Text = "Valor Retido na Fonte Deduzido no Período"
        '
        'txt200VL_RET_NC
        '
        Me.txt200VL_RET_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_RET_NC.Location = New System.Drawing.Point(385, 102)
        Me.txt200VL_RET_NC.Name = "txt200VL_RET_NC"
        Me.txt200VL_RET_NC.ReadOnly = True
        Me.txt200VL_RET_NC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_RET_NC.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_RET_NC.TabIndex = 15
        Me.txt200VL_RET_NC.Text = "0,00"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.CausesValidation = False
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label16.Location = New System.Drawing.Point(9, 121)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label16.Size = New System.Drawing.Size(27, 20)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "07"
        '
        'lblVL_OUT_DED_NC
        '
        Me.lblVL_OUT_DED_NC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_OUT_DED_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_OUT_DED_NC.CausesValidation = False
        Me.lblVL_OUT_DED_NC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_OUT_DED_NC.Location = New System.Drawing.Point(35, 121)
        Me.lblVL_OUT_DED_NC.Name = "lblVL_OUT_DED_NC"
        Me.lblVL_OUT_DED_NC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_OUT_DED_NC.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_OUT_DED_NC.TabIndex = 17
        Me.lblVL_OUT_DED_NC.Text = "Outras Deduções no Período"
        '
        'txt200VL_OUT_DED_NC
        '
        Me.txt200VL_OUT_DED_NC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_OUT_DED_NC.Location = New System.Drawing.Point(385, 121)
        Me.txt200VL_OUT_DED_NC.Name = "txt200VL_OUT_DED_NC"
        Me.txt200VL_OUT_DED_NC.ReadOnly = True
        Me.txt200VL_OUT_DED_NC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_OUT_DED_NC.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_OUT_DED_NC.TabIndex = 19
        Me.txt200VL_OUT_DED_NC.Text = "0,00"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.CausesValidation = False
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label18.Location = New System.Drawing.Point(9, 140)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label18.Size = New System.Drawing.Size(27, 20)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "08"
        '
        'lblVL_CONT_NC_REC
        '
        Me.lblVL_CONT_NC_REC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_CONT_NC_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_CONT_NC_REC.CausesValidation = False
        Me.lblVL_CONT_NC_REC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_CONT_NC_REC.Location = New System.Drawing.Point(35, 140)
        Me.lblVL_CONT_NC_REC.Name = "lblVL_CONT_NC_REC"
        Me.lblVL_CONT_NC_REC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_CONT_NC_REC.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_CONT_NC_REC.TabIndex = 21
        Me.lblVL_CONT_NC_REC.Text = "Valor da Contribuição Não Cumulativa a Recolher/Pagar  (05 - 06 - 07)"
        '
        'txt200VL_CONT_NC_REC
        '
        Me.txt200VL_CONT_NC_REC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt200VL_CONT_NC_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_CONT_NC_REC.Location = New System.Drawing.Point(385, 140)
        Me.txt200VL_CONT_NC_REC.Name = "txt200VL_CONT_NC_REC"
        Me.txt200VL_CONT_NC_REC.ReadOnly = True
        Me.txt200VL_CONT_NC_REC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_CONT_NC_REC.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_CONT_NC_REC.TabIndex = 23
        Me.txt200VL_CONT_NC_REC.Text = "0,00"
        '
        'txt200VL_TOT_CONT_REC
        '
        Me.txt200VL_TOT_CONT_REC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt200VL_TOT_CONT_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_TOT_CONT_REC.Location = New System.Drawing.Point(385, 235)
        Me.txt200VL_TOT_CONT_REC.Name = "txt200VL_TOT_CONT_REC"
        Me.txt200VL_TOT_CONT_REC.ReadOnly = True
        Me.txt200VL_TOT_CONT_REC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_TOT_CONT_REC.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_TOT_CONT_REC.TabIndex = 43
        Me.txt200VL_TOT_CONT_REC.Text = "0,00"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.CausesValidation = False
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label20.Location = New System.Drawing.Point(9, 159)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label20.Size = New System.Drawing.Size(27, 20)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "09"
        '
        'lblVL_TOT_CONT_CUM_PER
        '
        Me.lblVL_TOT_CONT_CUM_PER.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CONT_CUM_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CONT_CUM_PER.CausesValidation = False
        Me.lblVL_TOT_CONT_CUM_PER.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_CONT_CUM_PER.Location = New System.Drawing.Point(35, 159)
        Me.lblVL_TOT_CONT_CUM_PER.Name = "lblVL_TOT_CONT_CUM_PER"
        Me.lblVL_TOT_CONT_CUM_PER.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CONT_CUM_PER.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_TOT_CONT_CUM_PER.TabIndex = 25
        Me.lblVL_TOT_CONT_CUM_PER.Text = "Valor Total da Contribuição Cumulativa do Período"
        '
        'lblVL_TOT_CONT_REC
        '
        Me.lblVL_TOT_CONT_REC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CONT_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CONT_REC.CausesValidation = False
        Me.lblVL_TOT_CONT_REC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOT_CONT_REC.Location = New System.Drawing.Point(35, 235)
        Me.lblVL_TOT_CONT_REC.Name = "lblVL_TOT_CONT_REC"
        Me.lblVL_TOT_CONT_REC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CONT_REC.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_TOT_CONT_REC.TabIndex = 41
        Me.lblVL_TOT_CONT_REC.Text = "Valor Total da Contribuição a Recolher/Pagar no Período  (08 + 12)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.CausesValidation = False
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label23.Location = New System.Drawing.Point(9, 235)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label23.Size = New System.Drawing.Size(27, 20)
        Me.Label23.TabIndex = 40
        Me.Label23.Text = "13"
        '
        'txt200VL_TOT_CONT_CUM_PER
        '
        Me.txt200VL_TOT_CONT_CUM_PER.BackColor = System.Drawing.SystemColors.Control
        Me.txt200VL_TOT_CONT_CUM_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_TOT_CONT_CUM_PER.Location = New System.Drawing.Point(385, 159)
        Me.txt200VL_TOT_CONT_CUM_PER.Name = "txt200VL_TOT_CONT_CUM_PER"
        Me.txt200VL_TOT_CONT_CUM_PER.ReadOnly = True
        Me.txt200VL_TOT_CONT_CUM_PER.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_TOT_CONT_CUM_PER.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_TOT_CONT_CUM_PER.TabIndex = 27
        Me.txt200VL_TOT_CONT_CUM_PER.Text = "0,00"
        '
        'txt200VL_CONT_CUM_REC
        '
        Me.txt200VL_CONT_CUM_REC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt200VL_CONT_CUM_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_CONT_CUM_REC.Location = New System.Drawing.Point(385, 216)
        Me.txt200VL_CONT_CUM_REC.Name = "txt200VL_CONT_CUM_REC"
        Me.txt200VL_CONT_CUM_REC.ReadOnly = True
        Me.txt200VL_CONT_CUM_REC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_CONT_CUM_REC.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_CONT_CUM_REC.TabIndex = 39
        Me.txt200VL_CONT_CUM_REC.Text = "0,00"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.CausesValidation = False
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label24.Location = New System.Drawing.Point(9, 178)
        Me.Label24.Name = "Label24"
        Me.Label24.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label24.Size = New System.Drawing.Size(27, 20)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "10"
        '
        'lblVL_RET_CUM
        '
        Me.lblVL_RET_CUM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_RET_CUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_RET_CUM.CausesValidation = False
        Me.lblVL_RET_CUM.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_RET_CUM.Location = New System.Drawing.Point(35, 178)
        Me.lblVL_RET_CUM.Name = "lblVL_RET_CUM"
        Me.lblVL_RET_CUM.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_RET_CUM.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_RET_CUM.TabIndex = 29
        Me.lblVL_RET_CUM.Text = "Valor Retido na Fonte Deduzido no Período"
        '
        'lblVL_CONT_CUM_REC
        '
        Me.lblVL_CONT_CUM_REC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_CONT_CUM_REC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_CONT_CUM_REC.CausesValidation = False
        Me.lblVL_CONT_CUM_REC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_CONT_CUM_REC.Location = New System.Drawing.Point(35, 216)
        Me.lblVL_CONT_CUM_REC.Name = "lblVL_CONT_CUM_REC"
        Me.lblVL_CONT_CUM_REC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_CONT_CUM_REC.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_CONT_CUM_REC.TabIndex = 37
        Me.lblVL_CONT_CUM_REC.Text = "Valor da Contribuição Cumulativa a Recolher/Pagar  (09 - 10 - 11)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.CausesValidation = False
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label28.Location = New System.Drawing.Point(9, 216)
        Me.Label28.Name = "Label28"
        Me.Label28.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label28.Size = New System.Drawing.Size(27, 20)
        Me.Label28.TabIndex = 36
        Me.Label28.Text = "12"
        '
        'txt200VL_RET_CUM
        '
        Me.txt200VL_RET_CUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_RET_CUM.Location = New System.Drawing.Point(385, 178)
        Me.txt200VL_RET_CUM.Name = "txt200VL_RET_CUM"
        Me.txt200VL_RET_CUM.ReadOnly = True
        Me.txt200VL_RET_CUM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_RET_CUM.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_RET_CUM.TabIndex = 31
        Me.txt200VL_RET_CUM.Text = "0,00"
        '
        'txt200VL_OUT_DED_CUM
        '
        Me.txt200VL_OUT_DED_CUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt200VL_OUT_DED_CUM.Location = New System.Drawing.Point(385, 197)
        Me.txt200VL_OUT_DED_CUM.Name = "txt200VL_OUT_DED_CUM"
        Me.txt200VL_OUT_DED_CUM.ReadOnly = True
        Me.txt200VL_OUT_DED_CUM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt200VL_OUT_DED_CUM.Size = New System.Drawing.Size(112, 20)
        Me.txt200VL_OUT_DED_CUM.TabIndex = 35
        Me.txt200VL_OUT_DED_CUM.Text = "0,00"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.CausesValidation = False
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label31.Location = New System.Drawing.Point(9, 197)
        Me.Label31.Name = "Label31"
        Me.Label31.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label31.Size = New System.Drawing.Size(27, 20)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "11"
        '
        'lblVL_OUT_DED_CUM
        '
        Me.lblVL_OUT_DED_CUM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_OUT_DED_CUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_OUT_DED_CUM.CausesValidation = False
        Me.lblVL_OUT_DED_CUM.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_OUT_DED_CUM.Location = New System.Drawing.Point(35, 197)
        Me.lblVL_OUT_DED_CUM.Name = "lblVL_OUT_DED_CUM"
        Me.lblVL_OUT_DED_CUM.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_OUT_DED_CUM.Size = New System.Drawing.Size(350, 20)
        Me.lblVL_OUT_DED_CUM.TabIndex = 33
        Me.lblVL_OUT_DED_CUM.Text = "Outras Deduções no Período"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtVL_AJUS_ACRES_BC_COFINS)
        Me.GroupBox5.Controls.Add(Me.Label53)
        Me.GroupBox5.Controls.Add(Me.lblVL_AJUS_ACRES_BC_PIS)
        Me.GroupBox5.Controls.Add(Me.txtVL_AJUS_ACRES_BC_PIS)
        Me.GroupBox5.Controls.Add(Me.txt610VL_BC_CONT)
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.GroupBox5.Controls.Add(Me.lblVL_BC_CONT)
        Me.GroupBox5.Controls.Add(Me.txt210VL_BC_CONT)
        Me.GroupBox5.Controls.Add(Me.txt610VL_REC_BRT)
        Me.GroupBox5.Controls.Add(Me.Label48)
        Me.GroupBox5.Controls.Add(Me.lblVL_REC_BRT)
        Me.GroupBox5.Controls.Add(Me.txt210VL_REC_BRT)
        Me.GroupBox5.Controls.Add(Me.cmbAliq_Cofins)
        Me.GroupBox5.Controls.Add(Me.cmbAliq_PIS)
        Me.GroupBox5.Controls.Add(Me.btnAjusteDebito)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.txtVL_AJUS_REDUC_BC_COFINS)
        Me.GroupBox5.Controls.Add(Me.txt610VL_BC_CONT_AJUST)
        Me.GroupBox5.Controls.Add(Me.txtALIQ_COFINS)
        Me.GroupBox5.Controls.Add(Me.txtQUANT_BC_COFINS)
        Me.GroupBox5.Controls.Add(Me.txtALIQ_COFINS_QUANT)
        Me.GroupBox5.Controls.Add(Me.txt610VL_CONT_APUR)
        Me.GroupBox5.Controls.Add(Me.txt610VL_CONT_PER)
        Me.GroupBox5.Controls.Add(Me.txt610VL_AJUS_ACRES)
        Me.GroupBox5.Controls.Add(Me.txt610VL_CONT_DIFER_ANT)
        Me.GroupBox5.Controls.Add(Me.txt610VL_AJUS_REDUC)
        Me.GroupBox5.Controls.Add(Me.txt610VL_CONT_DIFER)
        Me.GroupBox5.Controls.Add(Me.lblVL_CONT_PER)
        Me.GroupBox5.Controls.Add(Me.lblVL_CONT_DIFER_ANT)
        Me.GroupBox5.Controls.Add(Me.lblVL_CONT_DIFER)
        Me.GroupBox5.Controls.Add(Me.cmbCOD_CONT)
        Me.GroupBox5.Controls.Add(Me.lblVL_BC_CONT_AJUST)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.lblVL_AJUS_REDUC_BC)
        Me.GroupBox5.Controls.Add(Me.txtVL_AJUS_REDUC_BC_PIS)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.txt210VL_BC_CONT_AJUST)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.lblALIQ_PIS)
        Me.GroupBox5.Controls.Add(Me.txtALIQ_PIS)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.lblQUANT_BC_PIS)
        Me.GroupBox5.Controls.Add(Me.txtQUANT_BC_PIS)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.lblALIQ_PIS_QUANT)
        Me.GroupBox5.Controls.Add(Me.txtALIQ_PIS_QUANT)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.lblVL_CONT_APUR)
        Me.GroupBox5.Controls.Add(Me.txt210VL_CONT_APUR)
        Me.GroupBox5.Controls.Add(Me.txt210VL_CONT_PER)
        Me.GroupBox5.Controls.Add(Me.Label51)
        Me.GroupBox5.Controls.Add(Me.lblVL_AJUS_ACRES)
        Me.GroupBox5.Controls.Add(Me.Label64)
        Me.GroupBox5.Controls.Add(Me.txt210VL_AJUS_ACRES)
        Me.GroupBox5.Controls.Add(Me.txt210VL_CONT_DIFER_ANT)
        Me.GroupBox5.Controls.Add(Me.Label68)
        Me.GroupBox5.Controls.Add(Me.lblVL_AJUS_REDUC)
        Me.GroupBox5.Controls.Add(Me.Label73)
        Me.GroupBox5.Controls.Add(Me.txt210VL_AJUS_REDUC)
        Me.GroupBox5.Controls.Add(Me.txt210VL_CONT_DIFER)
        Me.GroupBox5.Controls.Add(Me.Label76)
        Me.GroupBox5.Location = New System.Drawing.Point(631, 322)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(628, 310)
        Me.GroupBox5.TabIndex = 154
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "M210 && M610 - Detalhamento da Contribuição"
        '
        'txtVL_AJUS_ACRES_BC_COFINS
        '
        Me.txtVL_AJUS_ACRES_BC_COFINS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_AJUS_ACRES_BC_COFINS.Location = New System.Drawing.Point(458, 81)
        Me.txtVL_AJUS_ACRES_BC_COFINS.Name = "txtVL_AJUS_ACRES_BC_COFINS"
        Me.txtVL_AJUS_ACRES_BC_COFINS.ReadOnly = True
        Me.txtVL_AJUS_ACRES_BC_COFINS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_AJUS_ACRES_BC_COFINS.Size = New System.Drawing.Size(112, 20)
        Me.txtVL_AJUS_ACRES_BC_COFINS.TabIndex = 170
        Me.txtVL_AJUS_ACRES_BC_COFINS.Text = "0,00"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.CausesValidation = False
        Me.Label53.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label53.Location = New System.Drawing.Point(6, 81)
        Me.Label53.Name = "Label53"
        Me.Label53.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label53.Size = New System.Drawing.Size(27, 20)
        Me.Label53.TabIndex = 167
        Me.Label53.Text = "05"
        '
        'lblVL_AJUS_ACRES_BC_PIS
        '
        Me.lblVL_AJUS_ACRES_BC_PIS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJUS_ACRES_BC_PIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJUS_ACRES_BC_PIS.CausesValidation = False
        Me.lblVL_AJUS_ACRES_BC_PIS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_AJUS_ACRES_BC_PIS.Location = New System.Drawing.Point(32, 81)
        Me.lblVL_AJUS_ACRES_BC_PIS.Name = "lblVL_AJUS_ACRES_BC_PIS"
        Me.lblVL_AJUS_ACRES_BC_PIS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJUS_ACRES_BC_PIS.Size = New System.Drawing.Size(310, 20)
        Me.lblVL_AJUS_ACRES_BC_PIS.TabIndex = 168
        Me.lblVL_AJUS_ACRES_BC_PIS.Text = "Valor total dos ajustes de acrescimo da base de cálculo"
        '
        'txtVL_AJUS_ACRES_BC_PIS
        '
        Me.txtVL_AJUS_ACRES_BC_PIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_AJUS_ACRES_BC_PIS.Location = New System.Drawing.Point(342, 81)
        Me.txtVL_AJUS_ACRES_BC_PIS.Name = "txtVL_AJUS_ACRES_BC_PIS"
        Me.txtVL_AJUS_ACRES_BC_PIS.ReadOnly = True
        Me.txtVL_AJUS_ACRES_BC_PIS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_AJUS_ACRES_BC_PIS.Size = New System.Drawing.Size(112, 20)
        Me.txtVL_AJUS_ACRES_BC_PIS.TabIndex = 169
        Me.txtVL_AJUS_ACRES_BC_PIS.Text = "0,00"
        '
        'txt610VL_BC_CONT
        '
        Me.txt610VL_BC_CONT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt610VL_BC_CONT.Location = New System.Drawing.Point(458, 63)
        Me.txt610VL_BC_CONT.Name = "txt610VL_BC_CONT"
        Me.txt610VL_BC_CONT.ReadOnly = True
        Me.txt610VL_BC_CONT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt610VL_BC_CONT.Size = New System.Drawing.Size(112, 20)
        Me.txt610VL_BC_CONT.TabIndex = 166
        Me.txt610VL_BC_CONT.Text = "0,00"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.CausesValidation = False
        Me.Label50.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label50.Location = New System.Drawing.Point(6, 63)
        Me.Label50.Name = "Label50"
        Me.Label50.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label50.Size = New System.Drawing.Size(27, 20)
        Me.Label50.TabIndex = 163
        Me.Label50.Text = "04"
        '
        'lblVL_BC_CONT
        '
        Me.lblVL_BC_CONT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_BC_CONT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_BC_CONT.CausesValidation = False
        Me.lblVL_BC_CONT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_BC_CONT.Location = New System.Drawing.Point(32, 63)
        Me.lblVL_BC_CONT.Name = "lblVL_BC_CONT"
        Me.lblVL_BC_CONT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_BC_CONT.Size = New System.Drawing.Size(310, 20)
        Me.lblVL_BC_CONT.TabIndex = 164
        Me.lblVL_BC_CONT.Text = "Valor da Base de Cálculo da Contribuição, antes de ajustes"
        '
        'txt210VL_BC_CONT
        '
        Me.txt210VL_BC_CONT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt210VL_BC_CONT.Location = New System.Drawing.Point(342, 63)
        Me.txt210VL_BC_CONT.Name = "txt210VL_BC_CONT"
        Me.txt210VL_BC_CONT.ReadOnly = True
        Me.txt210VL_BC_CONT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt210VL_BC_CONT.Size = New System.Drawing.Size(112, 20)
        Me.txt210VL_BC_CONT.TabIndex = 165
        Me.txt210VL_BC_CONT.Text = "0,00"
        '
        'txt610VL_REC_BRT
        '
        Me.txt610VL_REC_BRT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt610VL_REC_BRT.Location = New System.Drawing.Point(458, 44)
        Me.txt610VL_REC_BRT.Name = "txt610VL_REC_BRT"
        Me.txt610VL_REC_BRT.ReadOnly = True
        Me.txt610VL_REC_BRT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt610VL_REC_BRT.Size = New System.Drawing.Size(112, 20)
        Me.txt610VL_REC_BRT.TabIndex = 162
        Me.txt610VL_REC_BRT.Text = "0,00"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.CausesValidation = False
        Me.Label48.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label48.Location = New System.Drawing.Point(6, 44)
        Me.Label48.Name = "Label48"
        Me.Label48.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label48.Size = New System.Drawing.Size(27, 20)
        Me.Label48.TabIndex = 159
        Me.Label48.Text = "03"
        '
        'lblVL_REC_BRT
        '
        Me.lblVL_REC_BRT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_REC_BRT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_REC_BRT.CausesValidation = False
        Me.lblVL_REC_BRT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_REC_BRT.Location = New System.Drawing.Point(32, 44)
        Me.lblVL_REC_BRT.Name = "lblVL_REC_BRT"
        Me.lblVL_REC_BRT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_REC_BRT.Size = New System.Drawing.Size(310, 20)
        Me.lblVL_REC_BRT.TabIndex = 160
        Me.lblVL_REC_BRT.Text = "Valor da Receita Bruta"
        '
        'txt210VL_REC_BRT
        '
        Me.txt210VL_REC_BRT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt210VL_REC_BRT.Location = New System.Drawing.Point(342, 44)
        Me.txt210VL_REC_BRT.Name = "txt210VL_REC_BRT"
        Me.txt210VL_REC_BRT.ReadOnly = True
        Me.txt210VL_REC_BRT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt210VL_REC_BRT.Size = New System.Drawing.Size(112, 20)
        Me.txt210VL_REC_BRT.TabIndex = 161
        Me.txt210VL_REC_BRT.Text = "0,00"
        '
        'cmbAliq_Cofins
        '
        Me.cmbAliq_Cofins.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAliq_Cofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAliq_Cofins.FormattingEnabled = True
        Me.cmbAliq_Cofins.Location = New System.Drawing.Point(522, 18)
        Me.cmbAliq_Cofins.Name = "cmbAliq_Cofins"
        Me.cmbAliq_Cofins.Size = New System.Drawing.Size(51, 21)
        Me.cmbAliq_Cofins.TabIndex = 158
        '
        'cmbAliq_PIS
        '
        Me.cmbAliq_PIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAliq_PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAliq_PIS.FormattingEnabled = True
        Me.cmbAliq_PIS.Location = New System.Drawing.Point(406, 18)
        Me.cmbAliq_PIS.Name = "cmbAliq_PIS"
        Me.cmbAliq_PIS.Size = New System.Drawing.Size(51, 21)
        Me.cmbAliq_PIS.TabIndex = 157
        '
        'btnAjusteDebito
        '
        Me.btnAjusteDebito.Location = New System.Drawing.Point(579, 149)
        Me.btnAjusteDebito.Name = "btnAjusteDebito"
        Me.btnAjusteDebito.Size = New System.Drawing.Size(40, 35)
        Me.btnAjusteDebito.TabIndex = 73
        Me.btnAjusteDebito.Text = "Ajust (+,-)"
        Me.btnAjusteDebito.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 156
        Me.Label5.Text = "Cód. Contribuição:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(461, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 15)
        Me.Label2.TabIndex = 155
        Me.Label2.Text = "COFINS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(345, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 15)
        Me.Label4.TabIndex = 154
        Me.Label4.Text = "PIS"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVL_AJUS_REDUC_BC_COFINS
        '
        Me.txtVL_AJUS_REDUC_BC_COFINS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_AJUS_REDUC_BC_COFINS.Location = New System.Drawing.Point(458, 100)
        Me.txtVL_AJUS_REDUC_BC_COFINS.Name = "txtVL_AJUS_REDUC_BC_COFINS"
        Me.txtVL_AJUS_REDUC_BC_COFINS.ReadOnly = True
        Me.txtVL_AJUS_REDUC_BC_COFINS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_AJUS_REDUC_BC_COFINS.Size = New System.Drawing.Size(112, 20)
        Me.txtVL_AJUS_REDUC_BC_COFINS.TabIndex = 117
        Me.txtVL_AJUS_REDUC_BC_COFINS.Text = "0,00"
        '
        'txt610VL_BC_CONT_AJUST
        '
        Me.txt610VL_BC_CONT_AJUST.BackColor = System.Drawing.SystemColors.Control
        Me.txt610VL_BC_CONT_AJUST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt610VL_BC_CONT_AJUST.Location = New System.Drawing.Point(458, 119)
        Me.txt610VL_BC_CONT_AJUST.Name = "txt610VL_BC_CONT_AJUST"
        Me.txt610VL_BC_CONT_AJUST.ReadOnly = True
        Me.txt610VL_BC_CONT_AJUST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt610VL_BC_CONT_AJUST.Size = New System.Drawing.Size(112, 20)
        Me.txt610VL_BC_CONT_AJUST.TabIndex = 118
        Me.txt610VL_BC_CONT_AJUST.Text = "0,00"
        '
        'txtALIQ_COFINS
        '
        Me.txtALIQ_COFINS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtALIQ_COFINS.Location = New System.Drawing.Point(458, 138)
        Me.txtALIQ_COFINS.Name = "txtALIQ_COFINS"
        Me.txtALIQ_COFINS.ReadOnly = True
        Me.txtALIQ_COFINS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtALIQ_COFINS.Size = New System.Drawing.Size(112, 20)
        Me.txtALIQ_COFINS.TabIndex = 119
        Me.txtALIQ_COFINS.Text = "0,00"
        '
        'txtQUANT_BC_COFINS
        '
        Me.txtQUANT_BC_COFINS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQUANT_BC_COFINS.Location = New System.Drawing.Point(458, 157)
        Me.txtQUANT_BC_COFINS.Name = "txtQUANT_BC_COFINS"
        Me.txtQUANT_BC_COFINS.ReadOnly = True
        Me.txtQUANT_BC_COFINS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtQUANT_BC_COFINS.Size = New System.Drawing.Size(112, 20)
        Me.txtQUANT_BC_COFINS.TabIndex = 120
        Me.txtQUANT_BC_COFINS.Text = "0,00"
        '
        'txtALIQ_COFINS_QUANT
        '
        Me.txtALIQ_COFINS_QUANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtALIQ_COFINS_QUANT.Location = New System.Drawing.Point(458, 176)
        Me.txtALIQ_COFINS_QUANT.Name = "txtALIQ_COFINS_QUANT"
        Me.txtALIQ_COFINS_QUANT.ReadOnly = True
        Me.txtALIQ_COFINS_QUANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtALIQ_COFINS_QUANT.Size = New System.Drawing.Size(112, 20)
        Me.txtALIQ_COFINS_QUANT.TabIndex = 121
        Me.txtALIQ_COFINS_QUANT.Text = "0,00"
        '
        'txt610VL_CONT_APUR
        '
        Me.txt610VL_CONT_APUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt610VL_CONT_APUR.Location = New System.Drawing.Point(458, 195)
        Me.txt610VL_CONT_APUR.Name = "txt610VL_CONT_APUR"
        Me.txt610VL_CONT_APUR.ReadOnly = True
        Me.txt610VL_CONT_APUR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt610VL_CONT_APUR.Size = New System.Drawing.Size(112, 20)
        Me.txt610VL_CONT_APUR.TabIndex = 122
        Me.txt610VL_CONT_APUR.Text = "0,00"
        '
        'txt610VL_CONT_PER
        '
        Me.txt610VL_CONT_PER.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt610VL_CONT_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt610VL_CONT_PER.Location = New System.Drawing.Point(458, 290)
        Me.txt610VL_CONT_PER.Name = "txt610VL_CONT_PER"
        Me.txt610VL_CONT_PER.ReadOnly = True
        Me.txt610VL_CONT_PER.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt610VL_CONT_PER.Size = New System.Drawing.Size(112, 20)
        Me.txt610VL_CONT_PER.TabIndex = 127
        Me.txt610VL_CONT_PER.Text = "0,00"
        '
        'txt610VL_AJUS_ACRES
        '
        Me.txt610VL_AJUS_ACRES.BackColor = System.Drawing.SystemColors.Control
        Me.txt610VL_AJUS_ACRES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt610VL_AJUS_ACRES.Location = New System.Drawing.Point(458, 214)
        Me.txt610VL_AJUS_ACRES.Name = "txt610VL_AJUS_ACRES"
        Me.txt610VL_AJUS_ACRES.ReadOnly = True
        Me.txt610VL_AJUS_ACRES.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt610VL_AJUS_ACRES.Size = New System.Drawing.Size(112, 20)
        Me.txt610VL_AJUS_ACRES.TabIndex = 123
        Me.txt610VL_AJUS_ACRES.Text = "0,00"
        '
        'txt610VL_CONT_DIFER_ANT
        '
        Me.txt610VL_CONT_DIFER_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt610VL_CONT_DIFER_ANT.Location = New System.Drawing.Point(458, 271)
        Me.txt610VL_CONT_DIFER_ANT.Name = "txt610VL_CONT_DIFER_ANT"
        Me.txt610VL_CONT_DIFER_ANT.ReadOnly = True
        Me.txt610VL_CONT_DIFER_ANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt610VL_CONT_DIFER_ANT.Size = New System.Drawing.Size(112, 20)
        Me.txt610VL_CONT_DIFER_ANT.TabIndex = 126
        Me.txt610VL_CONT_DIFER_ANT.Text = "0,00"
        '
        'txt610VL_AJUS_REDUC
        '
        Me.txt610VL_AJUS_REDUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt610VL_AJUS_REDUC.Location = New System.Drawing.Point(458, 233)
        Me.txt610VL_AJUS_REDUC.Name = "txt610VL_AJUS_REDUC"
        Me.txt610VL_AJUS_REDUC.ReadOnly = True
        Me.txt610VL_AJUS_REDUC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt610VL_AJUS_REDUC.Size = New System.Drawing.Size(112, 20)
        Me.txt610VL_AJUS_REDUC.TabIndex = 124
        Me.txt610VL_AJUS_REDUC.Text = "0,00"
        '
        'txt610VL_CONT_DIFER
        '
        Me.txt610VL_CONT_DIFER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt610VL_CONT_DIFER.Location = New System.Drawing.Point(458, 252)
        Me.txt610VL_CONT_DIFER.Name = "txt610VL_CONT_DIFER"
        Me.txt610VL_CONT_DIFER.ReadOnly = True
        Me.txt610VL_CONT_DIFER.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt610VL_CONT_DIFER.Size = New System.Drawing.Size(112, 20)
        Me.txt610VL_CONT_DIFER.TabIndex = 125
        Me.txt610VL_CONT_DIFER.Text = "0,00"
        '
        'lblVL_CONT_PER
        '
        Me.lblVL_CONT_PER.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_CONT_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_CONT_PER.CausesValidation = False
        Me.lblVL_CONT_PER.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_CONT_PER.Location = New System.Drawing.Point(32, 290)
        Me.lblVL_CONT_PER.Name = "lblVL_CONT_PER"
        Me.lblVL_CONT_PER.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_CONT_PER.Size = New System.Drawing.Size(310, 20)
        Me.lblVL_CONT_PER.TabIndex = 41
        Me.lblVL_CONT_PER.Text = "Valor Total da Contribuição do Período (08 + 09 - 10 - 11 + 12)"
        '
        'lblVL_CONT_DIFER_ANT
        '
        Me.lblVL_CONT_DIFER_ANT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_CONT_DIFER_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_CONT_DIFER_ANT.CausesValidation = False
        Me.lblVL_CONT_DIFER_ANT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_CONT_DIFER_ANT.Location = New System.Drawing.Point(32, 271)
        Me.lblVL_CONT_DIFER_ANT.Name = "lblVL_CONT_DIFER_ANT"
        Me.lblVL_CONT_DIFER_ANT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_CONT_DIFER_ANT.Size = New System.Drawing.Size(310, 20)
        Me.lblVL_CONT_DIFER_ANT.TabIndex = 37
        Me.lblVL_CONT_DIFER_ANT.Text = "Valor da contribuição diferida em períodos anteriores"
        '
        'lblVL_CONT_DIFER
        '
        Me.lblVL_CONT_DIFER.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_CONT_DIFER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_CONT_DIFER.CausesValidation = False
        Me.lblVL_CONT_DIFER.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_CONT_DIFER.Location = New System.Drawing.Point(32, 252)
        Me.lblVL_CONT_DIFER.Name = "lblVL_CONT_DIFER"
        Me.lblVL_CONT_DIFER.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_CONT_DIFER.Size = New System.Drawing.Size(310, 20)
        Me.lblVL_CONT_DIFER.TabIndex = 33
        Me.lblVL_CONT_DIFER.Text = "Valor da contribuição a diferir no período"
        '
        'cmbCOD_CONT
        '
        Me.cmbCOD_CONT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_CONT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOD_CONT.FormattingEnabled = True
        Me.cmbCOD_CONT.Location = New System.Drawing.Point(101, 18)
        Me.cmbCOD_CONT.Name = "cmbCOD_CONT"
        Me.cmbCOD_CONT.Size = New System.Drawing.Size(239, 21)
        Me.cmbCOD_CONT.TabIndex = 115
        '
        'lblVL_BC_CONT_AJUST
        '
        Me.lblVL_BC_CONT_AJUST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_BC_CONT_AJUST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_BC_CONT_AJUST.CausesValidation = False
        Me.lblVL_BC_CONT_AJUST.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_BC_CONT_AJUST.Location = New System.Drawing.Point(32, 119)
        Me.lblVL_BC_CONT_AJUST.Name = "lblVL_BC_CONT_AJUST"
        Me.lblVL_BC_CONT_AJUST.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_BC_CONT_AJUST.Size = New System.Drawing.Size(310, 20)
        Me.lblVL_BC_CONT_AJUST.TabIndex = 5
        Me.lblVL_BC_CONT_AJUST.Text = "Valor da Base de Cálculo da Contribuição, após os ajustes"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.CausesValidation = False
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label25.Location = New System.Drawing.Point(6, 100)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label25.Size = New System.Drawing.Size(27, 20)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "06"
        '
        'lblVL_AJUS_REDUC_BC
        '
        Me.lblVL_AJUS_REDUC_BC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJUS_REDUC_BC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJUS_REDUC_BC.CausesValidation = False
        Me.lblVL_AJUS_REDUC_BC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_AJUS_REDUC_BC.Location = New System.Drawing.Point(32, 100)
        Me.lblVL_AJUS_REDUC_BC.Name = "lblVL_AJUS_REDUC_BC"
        Me.lblVL_AJUS_REDUC_BC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJUS_REDUC_BC.Size = New System.Drawing.Size(310, 20)
        Me.lblVL_AJUS_REDUC_BC.TabIndex = 1
        Me.lblVL_AJUS_REDUC_BC.Text = "Valor total dos ajustes de redução da base de cálculo"
        '
        'txtVL_AJUS_REDUC_BC_PIS
        '
        Me.txtVL_AJUS_REDUC_BC_PIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_AJUS_REDUC_BC_PIS.Location = New System.Drawing.Point(342, 100)
        Me.txtVL_AJUS_REDUC_BC_PIS.Name = "txtVL_AJUS_REDUC_BC_PIS"
        Me.txtVL_AJUS_REDUC_BC_PIS.ReadOnly = True
        Me.txtVL_AJUS_REDUC_BC_PIS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_AJUS_REDUC_BC_PIS.Size = New System.Drawing.Size(112, 20)
        Me.txtVL_AJUS_REDUC_BC_PIS.TabIndex = 3
        Me.txtVL_AJUS_REDUC_BC_PIS.Text = "0,00"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.CausesValidation = False
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label30.Location = New System.Drawing.Point(6, 119)
        Me.Label30.Name = "Label30"
        Me.Label30.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label30.Size = New System.Drawing.Size(27, 20)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "07"
        '
        'txt210VL_BC_CONT_AJUST
        '
        Me.txt210VL_BC_CONT_AJUST.BackColor = System.Drawing.SystemColors.Control
        Me.txt210VL_BC_CONT_AJUST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt210VL_BC_CONT_AJUST.Location = New System.Drawing.Point(342, 119)
        Me.txt210VL_BC_CONT_AJUST.Name = "txt210VL_BC_CONT_AJUST"
        Me.txt210VL_BC_CONT_AJUST.ReadOnly = True
        Me.txt210VL_BC_CONT_AJUST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt210VL_BC_CONT_AJUST.Size = New System.Drawing.Size(112, 20)
        Me.txt210VL_BC_CONT_AJUST.TabIndex = 7
        Me.txt210VL_BC_CONT_AJUST.Text = "0,00"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.CausesValidation = False
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label33.Location = New System.Drawing.Point(6, 138)
        Me.Label33.Name = "Label33"
        Me.Label33.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label33.Size = New System.Drawing.Size(27, 20)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "08"
        '
        'lblALIQ_PIS
        '
        Me.lblALIQ_PIS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblALIQ_PIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblALIQ_PIS.CausesValidation = False
        Me.lblALIQ_PIS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblALIQ_PIS.Location = New System.Drawing.Point(32, 138)
        Me.lblALIQ_PIS.Name = "lblALIQ_PIS"
        Me.lblALIQ_PIS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblALIQ_PIS.Size = New System.Drawing.Size(310, 20)
        Me.lblALIQ_PIS.TabIndex = 9
        Me.lblALIQ_PIS.Text = "Alíquota do Imposto(em percentual)"
        '
        'txtALIQ_PIS
        '
        Me.txtALIQ_PIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtALIQ_PIS.Location = New System.Drawing.Point(342, 138)
        Me.txtALIQ_PIS.Name = "txtALIQ_PIS"
        Me.txtALIQ_PIS.ReadOnly = True
        Me.txtALIQ_PIS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtALIQ_PIS.Size = New System.Drawing.Size(112, 20)
        Me.txtALIQ_PIS.TabIndex = 11
        Me.txtALIQ_PIS.Text = "0,00"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.CausesValidation = False
        Me.Label36.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label36.Location = New System.Drawing.Point(6, 157)
        Me.Label36.Name = "Label36"
        Me.Label36.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label36.Size = New System.Drawing.Size(27, 20)
        Me.Label36.TabIndex = 12
        Me.Label36.Text = "09"
        '
        'lblQUANT_BC_PIS
        '
        Me.lblQUANT_BC_PIS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblQUANT_BC_PIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQUANT_BC_PIS.CausesValidation = False
        Me.lblQUANT_BC_PIS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblQUANT_BC_PIS.Location = New System.Drawing.Point(32, 157)
        Me.lblQUANT_BC_PIS.Name = "lblQUANT_BC_PIS"
        Me.lblQUANT_BC_PIS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblQUANT_BC_PIS.Size = New System.Drawing.Size(310, 20)
        Me.lblQUANT_BC_PIS.TabIndex = 13
        Me.lblQUANT_BC_PIS.Text = "Quantidade - Base de Cálculo do Imposto"
        '
        'txtQUANT_BC_PIS
        '
        Me.txtQUANT_BC_PIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQUANT_BC_PIS.Location = New System.Drawing.Point(342, 157)
        Me.txtQUANT_BC_PIS.Name = "txtQUANT_BC_PIS"
        Me.txtQUANT_BC_PIS.ReadOnly = True
        Me.txtQUANT_BC_PIS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtQUANT_BC_PIS.Size = New System.Drawing.Size(112, 20)
        Me.txtQUANT_BC_PIS.TabIndex = 15
        Me.txtQUANT_BC_PIS.Text = "0,00"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.CausesValidation = False
        Me.Label39.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label39.Location = New System.Drawing.Point(6, 176)
        Me.Label39.Name = "Label39"
        Me.Label39.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label39.Size = New System.Drawing.Size(27, 20)
        Me.Label39.TabIndex = 16
        Me.Label39.Text = "10"
        '
        'lblALIQ_PIS_QUANT
        '
        Me.lblALIQ_PIS_QUANT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblALIQ_PIS_QUANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblALIQ_PIS_QUANT.CausesValidation = False
        Me.lblALIQ_PIS_QUANT.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblALIQ_PIS_QUANT.Location = New System.Drawing.Point(32, 176)
        Me.lblALIQ_PIS_QUANT.Name = "lblALIQ_PIS_QUANT"
        Me.lblALIQ_PIS_QUANT.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblALIQ_PIS_QUANT.Size = New System.Drawing.Size(310, 20)
        Me.lblALIQ_PIS_QUANT.TabIndex = 17
        Me.lblALIQ_PIS_QUANT.Text = "Alíquota do Imposto (em reais)"
        '
        'txtALIQ_PIS_QUANT
        '
        Me.txtALIQ_PIS_QUANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtALIQ_PIS_QUANT.Location = New System.Drawing.Point(342, 176)
        Me.txtALIQ_PIS_QUANT.Name = "txtALIQ_PIS_QUANT"
        Me.txtALIQ_PIS_QUANT.ReadOnly = True
        Me.txtALIQ_PIS_QUANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtALIQ_PIS_QUANT.Size = New System.Drawing.Size(112, 20)
        Me.txtALIQ_PIS_QUANT.TabIndex = 19
        Me.txtALIQ_PIS_QUANT.Text = "0,00"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.CausesValidation = False
        Me.Label42.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label42.Location = New System.Drawing.Point(6, 195)
        Me.Label42.Name = "Label42"
        Me.Label42.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label42.Size = New System.Drawing.Size(27, 20)
        Me.Label42.TabIndex = 20
        Me.Label42.Text = "11"
        '
        'lblVL_CONT_APUR
        '
        Me.lblVL_CONT_APUR.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_CONT_APUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_CONT_APUR.CausesValidation = False
        Me.lblVL_CONT_APUR.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_CONT_APUR.Location = New System.Drawing.Point(32, 195)
        Me.lblVL_CONT_APUR.Name = "lblVL_CONT_APUR"
        Me.lblVL_CONT_APUR.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_CONT_APUR.Size = New System.Drawing.Size(310, 20)
        Me.lblVL_CONT_APUR.TabIndex = 21
        Me.lblVL_CONT_APUR.Text = "Valor total da contribuição social apurada"
        '
        'txt210VL_CONT_APUR
        '
        Me.txt210VL_CONT_APUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt210VL_CONT_APUR.Location = New System.Drawing.Point(342, 195)
        Me.txt210VL_CONT_APUR.Name = "txt210VL_CONT_APUR"
        Me.txt210VL_CONT_APUR.ReadOnly = True
        Me.txt210VL_CONT_APUR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt210VL_CONT_APUR.Size = New System.Drawing.Size(112, 20)
        Me.txt210VL_CONT_APUR.TabIndex = 23
        Me.txt210VL_CONT_APUR.Text = "0,00"
        '
        'txt210VL_CONT_PER
        '
        Me.txt210VL_CONT_PER.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt210VL_CONT_PER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt210VL_CONT_PER.Location = New System.Drawing.Point(342, 290)
        Me.txt210VL_CONT_PER.Name = "txt210VL_CONT_PER"
        Me.txt210VL_CONT_PER.ReadOnly = True
        Me.txt210VL_CONT_PER.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt210VL_CONT_PER.Size = New System.Drawing.Size(112, 20)
        Me.txt210VL_CONT_PER.TabIndex = 43
        Me.txt210VL_CONT_PER.Text = "0,00"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.CausesValidation = False
        Me.Label51.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label51.Location = New System.Drawing.Point(6, 214)
        Me.Label51.Name = "Label51"
        Me.Label51.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label51.Size = New System.Drawing.Size(27, 20)
        Me.Label51.TabIndex = 24
        Me.Label51.Text = "12"
        '
        'lblVL_AJUS_ACRES
        '
        Me.lblVL_AJUS_ACRES.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJUS_ACRES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJUS_ACRES.CausesValidation = False
        Me.lblVL_AJUS_ACRES.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_AJUS_ACRES.Location = New System.Drawing.Point(32, 214)
        Me.lblVL_AJUS_ACRES.Name = "lblVL_AJUS_ACRES"
        Me.lblVL_AJUS_ACRES.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJUS_ACRES.Size = New System.Drawing.Size(310, 20)
        Me.lblVL_AJUS_ACRES.TabIndex = 25
        Me.lblVL_AJUS_ACRES.Text = "Valor total dos ajustes de acréscimo"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.CausesValidation = False
        Me.Label64.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label64.Location = New System.Drawing.Point(6, 290)
        Me.Label64.Name = "Label64"
        Me.Label64.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label64.Size = New System.Drawing.Size(27, 20)
        Me.Label64.TabIndex = 40
        Me.Label64.Text = "16"
        '
        'txt210VL_AJUS_ACRES
        '
        Me.txt210VL_AJUS_ACRES.BackColor = System.Drawing.SystemColors.Control
        Me.txt210VL_AJUS_ACRES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt210VL_AJUS_ACRES.Location = New System.Drawing.Point(342, 214)
        Me.txt210VL_AJUS_ACRES.Name = "txt210VL_AJUS_ACRES"
        Me.txt210VL_AJUS_ACRES.ReadOnly = True
        Me.txt210VL_AJUS_ACRES.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt210VL_AJUS_ACRES.Size = New System.Drawing.Size(112, 20)
        Me.txt210VL_AJUS_ACRES.TabIndex = 27
        Me.txt210VL_AJUS_ACRES.Text = "0,00"
        '
        'txt210VL_CONT_DIFER_ANT
        '
        Me.txt210VL_CONT_DIFER_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt210VL_CONT_DIFER_ANT.Location = New System.Drawing.Point(342, 271)
        Me.txt210VL_CONT_DIFER_ANT.Name = "txt210VL_CONT_DIFER_ANT"
        Me.txt210VL_CONT_DIFER_ANT.ReadOnly = True
        Me.txt210VL_CONT_DIFER_ANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt210VL_CONT_DIFER_ANT.Size = New System.Drawing.Size(112, 20)
        Me.txt210VL_CONT_DIFER_ANT.TabIndex = 39
        Me.txt210VL_CONT_DIFER_ANT.Text = "0,00"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.CausesValidation = False
        Me.Label68.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label68.Location = New System.Drawing.Point(6, 233)
        Me.Label68.Name = "Label68"
        Me.Label68.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label68.Size = New System.Drawing.Size(27, 20)
        Me.Label68.TabIndex = 28
        Me.Label68.Text = "13"
        '
        'lblVL_AJUS_REDUC
        '
        Me.lblVL_AJUS_REDUC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJUS_REDUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJUS_REDUC.CausesValidation = False
        Me.lblVL_AJUS_REDUC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_AJUS_REDUC.Location = New System.Drawing.Point(32, 233)
        Me.lblVL_AJUS_REDUC.Name = "lblVL_AJUS_REDUC"
        Me.lblVL_AJUS_REDUC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJUS_REDUC.Size = New System.Drawing.Size(310, 20)
        Me.lblVL_AJUS_REDUC.TabIndex = 29
        Me.lblVL_AJUS_REDUC.Text = "Valor total dos ajustes de redução"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.CausesValidation = False
        Me.Label73.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label73.Location = New System.Drawing.Point(6, 271)
        Me.Label73.Name = "Label73"
        Me.Label73.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label73.Size = New System.Drawing.Size(27, 20)
        Me.Label73.TabIndex = 36
        Me.Label73.Text = "15"
        '
        'txt210VL_AJUS_REDUC
        '
        Me.txt210VL_AJUS_REDUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt210VL_AJUS_REDUC.Location = New System.Drawing.Point(342, 233)
        Me.txt210VL_AJUS_REDUC.Name = "txt210VL_AJUS_REDUC"
        Me.txt210VL_AJUS_REDUC.ReadOnly = True
        Me.txt210VL_AJUS_REDUC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt210VL_AJUS_REDUC.Size = New System.Drawing.Size(112, 20)
        Me.txt210VL_AJUS_REDUC.TabIndex = 31
        Me.txt210VL_AJUS_REDUC.Text = "0,00"
        '
        'txt210VL_CONT_DIFER
        '
        Me.txt210VL_CONT_DIFER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt210VL_CONT_DIFER.Location = New System.Drawing.Point(342, 252)
        Me.txt210VL_CONT_DIFER.Name = "txt210VL_CONT_DIFER"
        Me.txt210VL_CONT_DIFER.ReadOnly = True
        Me.txt210VL_CONT_DIFER.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt210VL_CONT_DIFER.Size = New System.Drawing.Size(112, 20)
        Me.txt210VL_CONT_DIFER.TabIndex = 35
        Me.txt210VL_CONT_DIFER.Text = "0,00"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label76.CausesValidation = False
        Me.Label76.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label76.Location = New System.Drawing.Point(6, 252)
        Me.Label76.Name = "Label76"
        Me.Label76.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label76.Size = New System.Drawing.Size(27, 20)
        Me.Label76.TabIndex = 32
        Me.Label76.Text = "14"
        '
        'txtCompetencia
        '
        Me.txtCompetencia.CustomFormat = "MM/yyyy"
        Me.txtCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCompetencia.Location = New System.Drawing.Point(250, 3)
        Me.txtCompetencia.Name = "txtCompetencia"
        Me.txtCompetencia.ShowUpDown = True
        Me.txtCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.txtCompetencia.TabIndex = 156
        Me.txtCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(38, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(166, 13)
        Me.Label7.TabIndex = 157
        Me.Label7.Text = "(*) Inclui Ajustes do M110 e M510"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 31)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1263, 292)
        Me.TabControl1.TabIndex = 158
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnUtilizarNovo)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.btnAjusteCredito)
        Me.TabPage1.Controls.Add(Me.lblCOFINS)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.lblPIS)
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1255, 266)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Utilização de Créditos na Contribuição"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnUtilizarNovo
        '
        Me.btnUtilizarNovo.Location = New System.Drawing.Point(742, 236)
        Me.btnUtilizarNovo.Name = "btnUtilizarNovo"
        Me.btnUtilizarNovo.Size = New System.Drawing.Size(342, 27)
        Me.btnUtilizarNovo.TabIndex = 162
        Me.btnUtilizarNovo.Text = "Utilizar Crédito Disponível"
        Me.btnUtilizarNovo.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbNatBCCred)
        Me.GroupBox3.Controls.Add(Me.cmbCSTCofins)
        Me.GroupBox3.Controls.Add(Me.btnUtilizar_OLD)
        Me.GroupBox3.Controls.Add(Me.cmbCSTPis)
        Me.GroupBox3.Controls.Add(Me.DataGridFiller)
        Me.GroupBox3.Location = New System.Drawing.Point(291, 71)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(518, 69)
        Me.GroupBox3.TabIndex = 161
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Invisiveis"
        Me.GroupBox3.Visible = False
        '
        'cmbNatBCCred
        '
        Me.cmbNatBCCred.FormattingEnabled = True
        Me.cmbNatBCCred.Location = New System.Drawing.Point(60, 44)
        Me.cmbNatBCCred.Name = "cmbNatBCCred"
        Me.cmbNatBCCred.Size = New System.Drawing.Size(30, 21)
        Me.cmbNatBCCred.TabIndex = 163
        '
        'cmbCSTCofins
        '
        Me.cmbCSTCofins.FormattingEnabled = True
        Me.cmbCSTCofins.Location = New System.Drawing.Point(96, 17)
        Me.cmbCSTCofins.Name = "cmbCSTCofins"
        Me.cmbCSTCofins.Size = New System.Drawing.Size(30, 21)
        Me.cmbCSTCofins.TabIndex = 162
        '
        'btnUtilizar_OLD
        '
        Me.btnUtilizar_OLD.Location = New System.Drawing.Point(142, 20)
        Me.btnUtilizar_OLD.Name = "btnUtilizar_OLD"
        Me.btnUtilizar_OLD.Size = New System.Drawing.Size(342, 27)
        Me.btnUtilizar_OLD.TabIndex = 159
        Me.btnUtilizar_OLD.Text = "(OLD) - Invisivel- Utilizar Automaticamente o Crédito Disponível"
        Me.btnUtilizar_OLD.UseVisualStyleBackColor = True
        '
        'cmbCSTPis
        '
        Me.cmbCSTPis.FormattingEnabled = True
        Me.cmbCSTPis.Location = New System.Drawing.Point(60, 17)
        Me.cmbCSTPis.Name = "cmbCSTPis"
        Me.cmbCSTPis.Size = New System.Drawing.Size(30, 21)
        Me.cmbCSTPis.TabIndex = 1
        '
        'DataGridFiller
        '
        Me.DataGridFiller.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridFiller.Location = New System.Drawing.Point(18, 17)
        Me.DataGridFiller.Name = "DataGridFiller"
        Me.DataGridFiller.Size = New System.Drawing.Size(36, 30)
        Me.DataGridFiller.TabIndex = 161
        '
        'btnAjusteCredito
        '
        Me.btnAjusteCredito.Location = New System.Drawing.Point(222, 236)
        Me.btnAjusteCredito.Name = "btnAjusteCredito"
        Me.btnAjusteCredito.Size = New System.Drawing.Size(342, 27)
        Me.btnAjusteCredito.TabIndex = 158
        Me.btnAjusteCredito.Text = "Ajustes de Créditos do PIS (M105/M110) && COFINS (M505/M510)"
        Me.btnAjusteCredito.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.dtgM410810)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1255, 266)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Controle de Créditos && Ajustes"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Gray
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(784, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(462, 23)
        Me.Label19.TabIndex = 162
        Me.Label19.Text = "Receitas Não Alcançadas pela Tributação (M400 && M800 )"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtgM410810
        '
        Me.dtgM410810.AllowUserToAddRows = False
        Me.dtgM410810.AllowUserToDeleteRows = False
        Me.dtgM410810.AllowUserToOrderColumns = True
        Me.dtgM410810.AllowUserToResizeColumns = False
        Me.dtgM410810.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgM410810.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtgM410810.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgM410810.DefaultCellStyle = DataGridViewCellStyle2
        Me.dtgM410810.Location = New System.Drawing.Point(784, 41)
        Me.dtgM410810.Name = "dtgM410810"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgM410810.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtgM410810.Size = New System.Drawing.Size(462, 254)
        Me.dtgM410810.TabIndex = 107
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lnkR1100_1500)
        Me.GroupBox2.Controls.Add(Me.txt15C18_SLD_CRED_FIM)
        Me.GroupBox2.Controls.Add(Me.txt15C17_VL_CRED_OUT)
        Me.GroupBox2.Controls.Add(Me.txt15C16_VL_CRED_TRANS)
        Me.GroupBox2.Controls.Add(Me.txt15C06_VL_CRED_APU)
        Me.GroupBox2.Controls.Add(Me.txt15C07_VL_CRED_EXT_APU)
        Me.GroupBox2.Controls.Add(Me.txt15C08_VL_TOT_CRED_APU)
        Me.GroupBox2.Controls.Add(Me.txt15C09_VL_CRED_DESC_PA_AN)
        Me.GroupBox2.Controls.Add(Me.txt15C10_VL_CRED_PER_PA_ANT)
        Me.GroupBox2.Controls.Add(Me.txt15C15_VL_CRED_DCOMP_EFD)
        Me.GroupBox2.Controls.Add(Me.txt15C11_VL_CRED_DCOMP_PA_ANT)
        Me.GroupBox2.Controls.Add(Me.txt15C14_VL_CRED_PER_EFD)
        Me.GroupBox2.Controls.Add(Me.txt15C12_SD_CRED_DISP_EFD)
        Me.GroupBox2.Controls.Add(Me.txt15C13_VL_CRED_DESC_EFD)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.cmbCodCred)
        Me.GroupBox2.Controls.Add(Me.txt11C18_SLD_CRED_FIM)
        Me.GroupBox2.Controls.Add(Me.txt11C17_VL_CRED_OUT)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.lblSLD_CRED)
        Me.GroupBox2.Controls.Add(Me.txt11C16_VL_CRED_TRANS)
        Me.GroupBox2.Controls.Add(Me.lblVL_BC_PIS)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.txt11C06_VL_CRED_APU)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.txt11C07_VL_CRED_EXT_APU)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.txt11C08_VL_TOT_CRED_APU)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.txt11C09_VL_CRED_DESC_PA_AN)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.lblVL_CRED)
        Me.GroupBox2.Controls.Add(Me.txt11C10_VL_CRED_PER_PA_ANT)
        Me.GroupBox2.Controls.Add(Me.txt11C15_VL_CRED_DCOMP_EFD)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.lblVL_CRED_DESC)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.txt11C11_VL_CRED_DCOMP_PA_ANT)
        Me.GroupBox2.Controls.Add(Me.txt11C14_VL_CRED_PER_EFD)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.lblVL_CRED_DISP)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.txt11C12_SD_CRED_DISP_EFD)
        Me.GroupBox2.Controls.Add(Me.txt11C13_VL_CRED_DESC_EFD)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.lblVL_CRED_DIF)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(769, 292)
        Me.GroupBox2.TabIndex = 71
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Código Tipo de Crédito"
        '
        'lnkR1100_1500
        '
        Me.lnkR1100_1500.AutoSize = True
        Me.lnkR1100_1500.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkR1100_1500.Location = New System.Drawing.Point(515, 41)
        Me.lnkR1100_1500.Name = "lnkR1100_1500"
        Me.lnkR1100_1500.Size = New System.Drawing.Size(49, 13)
        Me.lnkR1100_1500.TabIndex = 176
        Me.lnkR1100_1500.TabStop = True
        Me.lnkR1100_1500.Text = "Detalhes"
        Me.lnkR1100_1500.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txt15C18_SLD_CRED_FIM
        '
        Me.txt15C18_SLD_CRED_FIM.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt15C18_SLD_CRED_FIM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C18_SLD_CRED_FIM.Location = New System.Drawing.Point(667, 266)
        Me.txt15C18_SLD_CRED_FIM.Name = "txt15C18_SLD_CRED_FIM"
        Me.txt15C18_SLD_CRED_FIM.ReadOnly = True
        Me.txt15C18_SLD_CRED_FIM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C18_SLD_CRED_FIM.Size = New System.Drawing.Size(95, 20)
        Me.txt15C18_SLD_CRED_FIM.TabIndex = 174
        Me.txt15C18_SLD_CRED_FIM.Text = "0,00"
        '
        'txt15C17_VL_CRED_OUT
        '
        Me.txt15C17_VL_CRED_OUT.BackColor = System.Drawing.SystemColors.Control
        Me.txt15C17_VL_CRED_OUT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C17_VL_CRED_OUT.Location = New System.Drawing.Point(667, 247)
        Me.txt15C17_VL_CRED_OUT.Name = "txt15C17_VL_CRED_OUT"
        Me.txt15C17_VL_CRED_OUT.ReadOnly = True
        Me.txt15C17_VL_CRED_OUT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C17_VL_CRED_OUT.Size = New System.Drawing.Size(95, 20)
        Me.txt15C17_VL_CRED_OUT.TabIndex = 173
        Me.txt15C17_VL_CRED_OUT.Text = "0,00"
        '
        'txt15C16_VL_CRED_TRANS
        '
        Me.txt15C16_VL_CRED_TRANS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C16_VL_CRED_TRANS.Location = New System.Drawing.Point(667, 228)
        Me.txt15C16_VL_CRED_TRANS.Name = "txt15C16_VL_CRED_TRANS"
        Me.txt15C16_VL_CRED_TRANS.ReadOnly = True
        Me.txt15C16_VL_CRED_TRANS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C16_VL_CRED_TRANS.Size = New System.Drawing.Size(95, 20)
        Me.txt15C16_VL_CRED_TRANS.TabIndex = 172
        Me.txt15C16_VL_CRED_TRANS.Text = "0,00"
        '
        'txt15C06_VL_CRED_APU
        '
        Me.txt15C06_VL_CRED_APU.BackColor = System.Drawing.SystemColors.Control
        Me.txt15C06_VL_CRED_APU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C06_VL_CRED_APU.Location = New System.Drawing.Point(667, 38)
        Me.txt15C06_VL_CRED_APU.Name = "txt15C06_VL_CRED_APU"
        Me.txt15C06_VL_CRED_APU.ReadOnly = True
        Me.txt15C06_VL_CRED_APU.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C06_VL_CRED_APU.Size = New System.Drawing.Size(95, 20)
        Me.txt15C06_VL_CRED_APU.TabIndex = 162
        Me.txt15C06_VL_CRED_APU.Text = "0,00"
        '
        'txt15C07_VL_CRED_EXT_APU
        '
        Me.txt15C07_VL_CRED_EXT_APU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C07_VL_CRED_EXT_APU.Location = New System.Drawing.Point(667, 57)
        Me.txt15C07_VL_CRED_EXT_APU.Name = "txt15C07_VL_CRED_EXT_APU"
        Me.txt15C07_VL_CRED_EXT_APU.ReadOnly = True
        Me.txt15C07_VL_CRED_EXT_APU.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C07_VL_CRED_EXT_APU.Size = New System.Drawing.Size(95, 20)
        Me.txt15C07_VL_CRED_EXT_APU.TabIndex = 163
        Me.txt15C07_VL_CRED_EXT_APU.Text = "0,00"
        '
        'txt15C08_VL_TOT_CRED_APU
        '
        Me.txt15C08_VL_TOT_CRED_APU.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt15C08_VL_TOT_CRED_APU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C08_VL_TOT_CRED_APU.Location = New System.Drawing.Point(667, 76)
        Me.txt15C08_VL_TOT_CRED_APU.Name = "txt15C08_VL_TOT_CRED_APU"
        Me.txt15C08_VL_TOT_CRED_APU.ReadOnly = True
        Me.txt15C08_VL_TOT_CRED_APU.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C08_VL_TOT_CRED_APU.Size = New System.Drawing.Size(95, 20)
        Me.txt15C08_VL_TOT_CRED_APU.TabIndex = 164
        Me.txt15C08_VL_TOT_CRED_APU.Text = "0,00"
        '
        'txt15C09_VL_CRED_DESC_PA_AN
        '
        Me.txt15C09_VL_CRED_DESC_PA_AN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C09_VL_CRED_DESC_PA_AN.Location = New System.Drawing.Point(667, 95)
        Me.txt15C09_VL_CRED_DESC_PA_AN.Name = "txt15C09_VL_CRED_DESC_PA_AN"
        Me.txt15C09_VL_CRED_DESC_PA_AN.ReadOnly = True
        Me.txt15C09_VL_CRED_DESC_PA_AN.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C09_VL_CRED_DESC_PA_AN.Size = New System.Drawing.Size(95, 20)
        Me.txt15C09_VL_CRED_DESC_PA_AN.TabIndex = 165
        Me.txt15C09_VL_CRED_DESC_PA_AN.Text = "0,00"
        '
        'txt15C10_VL_CRED_PER_PA_ANT
        '
        Me.txt15C10_VL_CRED_PER_PA_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C10_VL_CRED_PER_PA_ANT.Location = New System.Drawing.Point(667, 114)
        Me.txt15C10_VL_CRED_PER_PA_ANT.Name = "txt15C10_VL_CRED_PER_PA_ANT"
        Me.txt15C10_VL_CRED_PER_PA_ANT.ReadOnly = True
        Me.txt15C10_VL_CRED_PER_PA_ANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C10_VL_CRED_PER_PA_ANT.Size = New System.Drawing.Size(95, 20)
        Me.txt15C10_VL_CRED_PER_PA_ANT.TabIndex = 166
        Me.txt15C10_VL_CRED_PER_PA_ANT.Text = "0,00"
        '
        'txt15C15_VL_CRED_DCOMP_EFD
        '
        Me.txt15C15_VL_CRED_DCOMP_EFD.BackColor = System.Drawing.SystemColors.Control
        Me.txt15C15_VL_CRED_DCOMP_EFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C15_VL_CRED_DCOMP_EFD.Location = New System.Drawing.Point(667, 209)
        Me.txt15C15_VL_CRED_DCOMP_EFD.Name = "txt15C15_VL_CRED_DCOMP_EFD"
        Me.txt15C15_VL_CRED_DCOMP_EFD.ReadOnly = True
        Me.txt15C15_VL_CRED_DCOMP_EFD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C15_VL_CRED_DCOMP_EFD.Size = New System.Drawing.Size(95, 20)
        Me.txt15C15_VL_CRED_DCOMP_EFD.TabIndex = 171
        Me.txt15C15_VL_CRED_DCOMP_EFD.Text = "0,00"
        '
        'txt15C11_VL_CRED_DCOMP_PA_ANT
        '
        Me.txt15C11_VL_CRED_DCOMP_PA_ANT.BackColor = System.Drawing.SystemColors.Control
        Me.txt15C11_VL_CRED_DCOMP_PA_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C11_VL_CRED_DCOMP_PA_ANT.Location = New System.Drawing.Point(667, 133)
        Me.txt15C11_VL_CRED_DCOMP_PA_ANT.Name = "txt15C11_VL_CRED_DCOMP_PA_ANT"
        Me.txt15C11_VL_CRED_DCOMP_PA_ANT.ReadOnly = True
        Me.txt15C11_VL_CRED_DCOMP_PA_ANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C11_VL_CRED_DCOMP_PA_ANT.Size = New System.Drawing.Size(95, 20)
        Me.txt15C11_VL_CRED_DCOMP_PA_ANT.TabIndex = 167
        Me.txt15C11_VL_CRED_DCOMP_PA_ANT.Text = "0,00"
        '
        'txt15C14_VL_CRED_PER_EFD
        '
        Me.txt15C14_VL_CRED_PER_EFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C14_VL_CRED_PER_EFD.Location = New System.Drawing.Point(667, 190)
        Me.txt15C14_VL_CRED_PER_EFD.Name = "txt15C14_VL_CRED_PER_EFD"
        Me.txt15C14_VL_CRED_PER_EFD.ReadOnly = True
        Me.txt15C14_VL_CRED_PER_EFD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C14_VL_CRED_PER_EFD.Size = New System.Drawing.Size(95, 20)
        Me.txt15C14_VL_CRED_PER_EFD.TabIndex = 170
        Me.txt15C14_VL_CRED_PER_EFD.Text = "0,00"
        '
        'txt15C12_SD_CRED_DISP_EFD
        '
        Me.txt15C12_SD_CRED_DISP_EFD.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt15C12_SD_CRED_DISP_EFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C12_SD_CRED_DISP_EFD.Location = New System.Drawing.Point(667, 152)
        Me.txt15C12_SD_CRED_DISP_EFD.Name = "txt15C12_SD_CRED_DISP_EFD"
        Me.txt15C12_SD_CRED_DISP_EFD.ReadOnly = True
        Me.txt15C12_SD_CRED_DISP_EFD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C12_SD_CRED_DISP_EFD.Size = New System.Drawing.Size(95, 20)
        Me.txt15C12_SD_CRED_DISP_EFD.TabIndex = 168
        Me.txt15C12_SD_CRED_DISP_EFD.Text = "0,00"
        '
        'txt15C13_VL_CRED_DESC_EFD
        '
        Me.txt15C13_VL_CRED_DESC_EFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15C13_VL_CRED_DESC_EFD.Location = New System.Drawing.Point(667, 171)
        Me.txt15C13_VL_CRED_DESC_EFD.Name = "txt15C13_VL_CRED_DESC_EFD"
        Me.txt15C13_VL_CRED_DESC_EFD.ReadOnly = True
        Me.txt15C13_VL_CRED_DESC_EFD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt15C13_VL_CRED_DESC_EFD.Size = New System.Drawing.Size(95, 20)
        Me.txt15C13_VL_CRED_DESC_EFD.TabIndex = 169
        Me.txt15C13_VL_CRED_DESC_EFD.Text = "0,00"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Gray
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(667, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 15)
        Me.Label17.TabIndex = 161
        Me.Label17.Text = "Vlr.  COFINS"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Gray
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(566, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(95, 15)
        Me.Label21.TabIndex = 160
        Me.Label21.Text = "Vlr. PIS"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.CausesValidation = False
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label9.Location = New System.Drawing.Point(5, 266)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label9.Size = New System.Drawing.Size(27, 20)
        Me.Label9.TabIndex = 157
        Me.Label9.Text = "18"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.CausesValidation = False
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label10.Location = New System.Drawing.Point(31, 266)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label10.Size = New System.Drawing.Size(535, 20)
        Me.Label10.TabIndex = 158
        Me.Label10.Text = "Saldo de créditos a utilizar em período de apuração futuro (12 – 13 – 14 – 15 – 1" & _
            "6 - 17)"
        '
        'cmbCodCred
        '
        Me.cmbCodCred.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodCred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodCred.FormattingEnabled = True
        Me.cmbCodCred.Location = New System.Drawing.Point(6, 14)
        Me.cmbCodCred.Name = "cmbCodCred"
        Me.cmbCodCred.Size = New System.Drawing.Size(515, 21)
        Me.cmbCodCred.TabIndex = 150
        '
        'txt11C18_SLD_CRED_FIM
        '
        Me.txt11C18_SLD_CRED_FIM.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt11C18_SLD_CRED_FIM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C18_SLD_CRED_FIM.Location = New System.Drawing.Point(566, 266)
        Me.txt11C18_SLD_CRED_FIM.Name = "txt11C18_SLD_CRED_FIM"
        Me.txt11C18_SLD_CRED_FIM.ReadOnly = True
        Me.txt11C18_SLD_CRED_FIM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C18_SLD_CRED_FIM.Size = New System.Drawing.Size(95, 20)
        Me.txt11C18_SLD_CRED_FIM.TabIndex = 159
        Me.txt11C18_SLD_CRED_FIM.Text = "0,00"
        '
        'txt11C17_VL_CRED_OUT
        '
        Me.txt11C17_VL_CRED_OUT.BackColor = System.Drawing.SystemColors.Control
        Me.txt11C17_VL_CRED_OUT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C17_VL_CRED_OUT.Location = New System.Drawing.Point(566, 247)
        Me.txt11C17_VL_CRED_OUT.Name = "txt11C17_VL_CRED_OUT"
        Me.txt11C17_VL_CRED_OUT.ReadOnly = True
        Me.txt11C17_VL_CRED_OUT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C17_VL_CRED_OUT.Size = New System.Drawing.Size(95, 20)
        Me.txt11C17_VL_CRED_OUT.TabIndex = 156
        Me.txt11C17_VL_CRED_OUT.Text = "0,00"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.CausesValidation = False
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label13.Location = New System.Drawing.Point(31, 247)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label13.Size = New System.Drawing.Size(535, 20)
        Me.Label13.TabIndex = 155
        Me.Label13.Text = "Valor do crédito utilizado por outras formas"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.CausesValidation = False
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label15.Location = New System.Drawing.Point(5, 247)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label15.Size = New System.Drawing.Size(27, 20)
        Me.Label15.TabIndex = 154
        Me.Label15.Text = "17"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.CausesValidation = False
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label22.Location = New System.Drawing.Point(5, 228)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label22.Size = New System.Drawing.Size(27, 20)
        Me.Label22.TabIndex = 44
        Me.Label22.Text = "16"
        '
        'lblSLD_CRED
        '
        Me.lblSLD_CRED.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSLD_CRED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSLD_CRED.CausesValidation = False
        Me.lblSLD_CRED.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblSLD_CRED.Location = New System.Drawing.Point(31, 228)
        Me.lblSLD_CRED.Name = "lblSLD_CRED"
        Me.lblSLD_CRED.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblSLD_CRED.Size = New System.Drawing.Size(535, 20)
        Me.lblSLD_CRED.TabIndex = 45
        Me.lblSLD_CRED.Text = "Valor do crédito transferido em evento de cisão, fusão ou incorporação"
        '
        'txt11C16_VL_CRED_TRANS
        '
        Me.txt11C16_VL_CRED_TRANS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C16_VL_CRED_TRANS.Location = New System.Drawing.Point(566, 228)
        Me.txt11C16_VL_CRED_TRANS.Name = "txt11C16_VL_CRED_TRANS"
        Me.txt11C16_VL_CRED_TRANS.ReadOnly = True
        Me.txt11C16_VL_CRED_TRANS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C16_VL_CRED_TRANS.Size = New System.Drawing.Size(95, 20)
        Me.txt11C16_VL_CRED_TRANS.TabIndex = 46
        Me.txt11C16_VL_CRED_TRANS.Text = "0,00"
        '
        'lblVL_BC_PIS
        '
        Me.lblVL_BC_PIS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_BC_PIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_BC_PIS.CausesValidation = False
        Me.lblVL_BC_PIS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_BC_PIS.Location = New System.Drawing.Point(31, 38)
        Me.lblVL_BC_PIS.Name = "lblVL_BC_PIS"
        Me.lblVL_BC_PIS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_BC_PIS.Size = New System.Drawing.Size(535, 20)
        Me.lblVL_BC_PIS.TabIndex = 5
        Me.lblVL_BC_PIS.Text = "Valor do Crédito apurado na Escrit. Fiscal Digital ou em demonstrativo DACON de p" & _
            "eríodos anteriores"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.CausesValidation = False
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label26.Location = New System.Drawing.Point(5, 38)
        Me.Label26.Name = "Label26"
        Me.Label26.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label26.Size = New System.Drawing.Size(27, 20)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "06"
        '
        'txt11C06_VL_CRED_APU
        '
        Me.txt11C06_VL_CRED_APU.BackColor = System.Drawing.SystemColors.Control
        Me.txt11C06_VL_CRED_APU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C06_VL_CRED_APU.Location = New System.Drawing.Point(566, 38)
        Me.txt11C06_VL_CRED_APU.Name = "txt11C06_VL_CRED_APU"
        Me.txt11C06_VL_CRED_APU.ReadOnly = True
        Me.txt11C06_VL_CRED_APU.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C06_VL_CRED_APU.Size = New System.Drawing.Size(95, 20)
        Me.txt11C06_VL_CRED_APU.TabIndex = 7
        Me.txt11C06_VL_CRED_APU.Text = "0,00"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.CausesValidation = False
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label27.Location = New System.Drawing.Point(5, 57)
        Me.Label27.Name = "Label27"
        Me.Label27.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label27.Size = New System.Drawing.Size(27, 20)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "07"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.CausesValidation = False
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label29.Location = New System.Drawing.Point(31, 57)
        Me.Label29.Name = "Label29"
        Me.Label29.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label29.Size = New System.Drawing.Size(535, 20)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "Valor de Crédito Extemporâneo Apurado (Registro 1101), referente a Período Anteri" & _
            "or, Informado no Campo 02"
        '
        'txt11C07_VL_CRED_EXT_APU
        '
        Me.txt11C07_VL_CRED_EXT_APU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C07_VL_CRED_EXT_APU.Location = New System.Drawing.Point(566, 57)
        Me.txt11C07_VL_CRED_EXT_APU.Name = "txt11C07_VL_CRED_EXT_APU"
        Me.txt11C07_VL_CRED_EXT_APU.ReadOnly = True
        Me.txt11C07_VL_CRED_EXT_APU.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C07_VL_CRED_EXT_APU.Size = New System.Drawing.Size(95, 20)
        Me.txt11C07_VL_CRED_EXT_APU.TabIndex = 11
        Me.txt11C07_VL_CRED_EXT_APU.Text = "0,00"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.CausesValidation = False
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label32.Location = New System.Drawing.Point(5, 76)
        Me.Label32.Name = "Label32"
        Me.Label32.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label32.Size = New System.Drawing.Size(27, 20)
        Me.Label32.TabIndex = 12
        Me.Label32.Text = "08"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.CausesValidation = False
        Me.Label34.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label34.Location = New System.Drawing.Point(31, 76)
        Me.Label34.Name = "Label34"
        Me.Label34.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label34.Size = New System.Drawing.Size(535, 20)
        Me.Label34.TabIndex = 13
        Me.Label34.Text = "Valor Total do Crédito Apurado (06 + 07)"
        '
        'txt11C08_VL_TOT_CRED_APU
        '
        Me.txt11C08_VL_TOT_CRED_APU.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt11C08_VL_TOT_CRED_APU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C08_VL_TOT_CRED_APU.Location = New System.Drawing.Point(566, 76)
        Me.txt11C08_VL_TOT_CRED_APU.Name = "txt11C08_VL_TOT_CRED_APU"
        Me.txt11C08_VL_TOT_CRED_APU.ReadOnly = True
        Me.txt11C08_VL_TOT_CRED_APU.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C08_VL_TOT_CRED_APU.Size = New System.Drawing.Size(95, 20)
        Me.txt11C08_VL_TOT_CRED_APU.TabIndex = 15
        Me.txt11C08_VL_TOT_CRED_APU.Text = "0,00"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.CausesValidation = False
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label35.Location = New System.Drawing.Point(5, 95)
        Me.Label35.Name = "Label35"
        Me.Label35.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label35.Size = New System.Drawing.Size(27, 20)
        Me.Label35.TabIndex = 16
        Me.Label35.Text = "09"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.CausesValidation = False
        Me.Label37.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label37.Location = New System.Drawing.Point(31, 95)
        Me.Label37.Name = "Label37"
        Me.Label37.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label37.Size = New System.Drawing.Size(535, 20)
        Me.Label37.TabIndex = 17
        Me.Label37.Text = "Valor do Crédito utilizado mediante Desconto, em Período(s) Anterior(es)"
        '
        'txt11C09_VL_CRED_DESC_PA_AN
        '
        Me.txt11C09_VL_CRED_DESC_PA_AN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C09_VL_CRED_DESC_PA_AN.Location = New System.Drawing.Point(566, 95)
        Me.txt11C09_VL_CRED_DESC_PA_AN.Name = "txt11C09_VL_CRED_DESC_PA_AN"
        Me.txt11C09_VL_CRED_DESC_PA_AN.ReadOnly = True
        Me.txt11C09_VL_CRED_DESC_PA_AN.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C09_VL_CRED_DESC_PA_AN.Size = New System.Drawing.Size(95, 20)
        Me.txt11C09_VL_CRED_DESC_PA_AN.TabIndex = 19
        Me.txt11C09_VL_CRED_DESC_PA_AN.Text = "0,00"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.CausesValidation = False
        Me.Label38.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label38.Location = New System.Drawing.Point(5, 114)
        Me.Label38.Name = "Label38"
        Me.Label38.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label38.Size = New System.Drawing.Size(27, 20)
        Me.Label38.TabIndex = 20
        Me.Label38.Text = "10"
        '
        'lblVL_CRED
        '
        Me.lblVL_CRED.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_CRED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_CRED.CausesValidation = False
        Me.lblVL_CRED.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_CRED.Location = New System.Drawing.Point(31, 114)
        Me.lblVL_CRED.Name = "lblVL_CRED"
        Me.lblVL_CRED.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_CRED.Size = New System.Drawing.Size(535, 20)
        Me.lblVL_CRED.TabIndex = 21
        Me.lblVL_CRED.Text = "Valor do Crédito utilizado mediante Pedido de Ressarcimento, em Período(s) Anteri" & _
            "or(es)"
        '
        'txt11C10_VL_CRED_PER_PA_ANT
        '
        Me.txt11C10_VL_CRED_PER_PA_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C10_VL_CRED_PER_PA_ANT.Location = New System.Drawing.Point(566, 114)
        Me.txt11C10_VL_CRED_PER_PA_ANT.Name = "txt11C10_VL_CRED_PER_PA_ANT"
        Me.txt11C10_VL_CRED_PER_PA_ANT.ReadOnly = True
        Me.txt11C10_VL_CRED_PER_PA_ANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C10_VL_CRED_PER_PA_ANT.Size = New System.Drawing.Size(95, 20)
        Me.txt11C10_VL_CRED_PER_PA_ANT.TabIndex = 23
        Me.txt11C10_VL_CRED_PER_PA_ANT.Text = "0,00"
        '
        'txt11C15_VL_CRED_DCOMP_EFD
        '
        Me.txt11C15_VL_CRED_DCOMP_EFD.BackColor = System.Drawing.SystemColors.Control
        Me.txt11C15_VL_CRED_DCOMP_EFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C15_VL_CRED_DCOMP_EFD.Location = New System.Drawing.Point(566, 209)
        Me.txt11C15_VL_CRED_DCOMP_EFD.Name = "txt11C15_VL_CRED_DCOMP_EFD"
        Me.txt11C15_VL_CRED_DCOMP_EFD.ReadOnly = True
        Me.txt11C15_VL_CRED_DCOMP_EFD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C15_VL_CRED_DCOMP_EFD.Size = New System.Drawing.Size(95, 20)
        Me.txt11C15_VL_CRED_DCOMP_EFD.TabIndex = 43
        Me.txt11C15_VL_CRED_DCOMP_EFD.Text = "0,00"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.CausesValidation = False
        Me.Label40.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label40.Location = New System.Drawing.Point(5, 133)
        Me.Label40.Name = "Label40"
        Me.Label40.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label40.Size = New System.Drawing.Size(27, 20)
        Me.Label40.TabIndex = 24
        Me.Label40.Text = "11"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.CausesValidation = False
        Me.Label41.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label41.Location = New System.Drawing.Point(31, 133)
        Me.Label41.Name = "Label41"
        Me.Label41.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label41.Size = New System.Drawing.Size(535, 20)
        Me.Label41.TabIndex = 25
        Me.Label41.Text = "Valor do Crédito utilizado mediante Decl. de Compensação Interm.a (Crédito de Exp" & _
            "or.), em Período(s) Anter."
        '
        'lblVL_CRED_DESC
        '
        Me.lblVL_CRED_DESC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_CRED_DESC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_CRED_DESC.CausesValidation = False
        Me.lblVL_CRED_DESC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_CRED_DESC.Location = New System.Drawing.Point(31, 209)
        Me.lblVL_CRED_DESC.Name = "lblVL_CRED_DESC"
        Me.lblVL_CRED_DESC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_CRED_DESC.Size = New System.Drawing.Size(535, 20)
        Me.lblVL_CRED_DESC.TabIndex = 41
        Me.lblVL_CRED_DESC.Text = "Valor do Crédito utilizado mediante Declaração de Compensação Intermediária neste" & _
            " período de escrituração"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.CausesValidation = False
        Me.Label43.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label43.Location = New System.Drawing.Point(5, 209)
        Me.Label43.Name = "Label43"
        Me.Label43.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label43.Size = New System.Drawing.Size(27, 20)
        Me.Label43.TabIndex = 40
        Me.Label43.Text = "15"
        '
        'txt11C11_VL_CRED_DCOMP_PA_ANT
        '
        Me.txt11C11_VL_CRED_DCOMP_PA_ANT.BackColor = System.Drawing.SystemColors.Control
        Me.txt11C11_VL_CRED_DCOMP_PA_ANT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C11_VL_CRED_DCOMP_PA_ANT.Location = New System.Drawing.Point(566, 133)
        Me.txt11C11_VL_CRED_DCOMP_PA_ANT.Name = "txt11C11_VL_CRED_DCOMP_PA_ANT"
        Me.txt11C11_VL_CRED_DCOMP_PA_ANT.ReadOnly = True
        Me.txt11C11_VL_CRED_DCOMP_PA_ANT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C11_VL_CRED_DCOMP_PA_ANT.Size = New System.Drawing.Size(95, 20)
        Me.txt11C11_VL_CRED_DCOMP_PA_ANT.TabIndex = 27
        Me.txt11C11_VL_CRED_DCOMP_PA_ANT.Text = "0,00"
        '
        'txt11C14_VL_CRED_PER_EFD
        '
        Me.txt11C14_VL_CRED_PER_EFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C14_VL_CRED_PER_EFD.Location = New System.Drawing.Point(566, 190)
        Me.txt11C14_VL_CRED_PER_EFD.Name = "txt11C14_VL_CRED_PER_EFD"
        Me.txt11C14_VL_CRED_PER_EFD.ReadOnly = True
        Me.txt11C14_VL_CRED_PER_EFD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C14_VL_CRED_PER_EFD.Size = New System.Drawing.Size(95, 20)
        Me.txt11C14_VL_CRED_PER_EFD.TabIndex = 39
        Me.txt11C14_VL_CRED_PER_EFD.Text = "0,00"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.CausesValidation = False
        Me.Label44.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label44.Location = New System.Drawing.Point(5, 152)
        Me.Label44.Name = "Label44"
        Me.Label44.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label44.Size = New System.Drawing.Size(27, 20)
        Me.Label44.TabIndex = 28
        Me.Label44.Text = "12"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.CausesValidation = False
        Me.Label45.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label45.Location = New System.Drawing.Point(31, 152)
        Me.Label45.Name = "Label45"
        Me.Label45.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label45.Size = New System.Drawing.Size(535, 20)
        Me.Label45.TabIndex = 29
        Me.Label45.Text = "Saldo do Crédito Disponível para Utilização neste Período de Escrituração (08 – 0" & _
            "9 – 10 - 11)"
        '
        'lblVL_CRED_DISP
        '
        Me.lblVL_CRED_DISP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_CRED_DISP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_CRED_DISP.CausesValidation = False
        Me.lblVL_CRED_DISP.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_CRED_DISP.Location = New System.Drawing.Point(31, 190)
        Me.lblVL_CRED_DISP.Name = "lblVL_CRED_DISP"
        Me.lblVL_CRED_DISP.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_CRED_DISP.Size = New System.Drawing.Size(535, 20)
        Me.lblVL_CRED_DISP.TabIndex = 37
        Me.lblVL_CRED_DISP.Text = "Valor do Crédito objeto de Pedido de Ressarcimento (PER) neste período de escritur" & _
            "ação"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.CausesValidation = False
        Me.Label46.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label46.Location = New System.Drawing.Point(5, 190)
        Me.Label46.Name = "Label46"
        Me.Label46.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label46.Size = New System.Drawing.Size(27, 20)
        Me.Label46.TabIndex = 36
        Me.Label46.Text = "14"
        '
        'txt11C12_SD_CRED_DISP_EFD
        '
        Me.txt11C12_SD_CRED_DISP_EFD.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txt11C12_SD_CRED_DISP_EFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C12_SD_CRED_DISP_EFD.Location = New System.Drawing.Point(566, 152)
        Me.txt11C12_SD_CRED_DISP_EFD.Name = "txt11C12_SD_CRED_DISP_EFD"
        Me.txt11C12_SD_CRED_DISP_EFD.ReadOnly = True
        Me.txt11C12_SD_CRED_DISP_EFD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C12_SD_CRED_DISP_EFD.Size = New System.Drawing.Size(95, 20)
        Me.txt11C12_SD_CRED_DISP_EFD.TabIndex = 31
        Me.txt11C12_SD_CRED_DISP_EFD.Text = "0,00"
        '
        'txt11C13_VL_CRED_DESC_EFD
        '
        Me.txt11C13_VL_CRED_DESC_EFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11C13_VL_CRED_DESC_EFD.Location = New System.Drawing.Point(566, 171)
        Me.txt11C13_VL_CRED_DESC_EFD.Name = "txt11C13_VL_CRED_DESC_EFD"
        Me.txt11C13_VL_CRED_DESC_EFD.ReadOnly = True
        Me.txt11C13_VL_CRED_DESC_EFD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt11C13_VL_CRED_DESC_EFD.Size = New System.Drawing.Size(95, 20)
        Me.txt11C13_VL_CRED_DESC_EFD.TabIndex = 35
        Me.txt11C13_VL_CRED_DESC_EFD.Text = "0,00"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.CausesValidation = False
        Me.Label47.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label47.Location = New System.Drawing.Point(5, 171)
        Me.Label47.Name = "Label47"
        Me.Label47.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label47.Size = New System.Drawing.Size(27, 20)
        Me.Label47.TabIndex = 32
        Me.Label47.Text = "13"
        '
        'lblVL_CRED_DIF
        '
        Me.lblVL_CRED_DIF.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_CRED_DIF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_CRED_DIF.CausesValidation = False
        Me.lblVL_CRED_DIF.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_CRED_DIF.Location = New System.Drawing.Point(31, 171)
        Me.lblVL_CRED_DIF.Name = "lblVL_CRED_DIF"
        Me.lblVL_CRED_DIF.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_CRED_DIF.Size = New System.Drawing.Size(535, 20)
        Me.lblVL_CRED_DIF.TabIndex = 33
        Me.lblVL_CRED_DIF.Text = "Valor do Crédito descontado neste período de escrituração"
        '
        'frmTORROREXCadgetApurPisCofins3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1264, 641)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtCompetencia)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTORROREXCadgetApurPisCofins3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Apuração do PIS/PASEP & COFINS"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DataGridFiller, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dtgM410810, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
