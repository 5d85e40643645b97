Partial Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tpApuracaoICMS = New System.Windows.Forms.TabPage
        Me.TcImpostos = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.lnkVL_OUT_CRED_FCP = New System.Windows.Forms.LinkLabel
        Me.lnkVL_OUT_DEB_FCP = New System.Windows.Forms.LinkLabel
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtVL_OUT_DEB_FCP = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.txtVL_OUT_CRED_FCP = New System.Windows.Forms.TextBox
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.cmbUF_DIFAL = New System.Windows.Forms.ComboBox
        Me.lnkVL_OUT_CRED_DIFAL = New System.Windows.Forms.LinkLabel
        Me.lnkVL_OUT_DEB_DIFAL = New System.Windows.Forms.LinkLabel
        Me.lnkDEB_ESP_DIFAL = New System.Windows.Forms.LinkLabel
        Me.lnkVL_TOT_DED_DIFAL = New System.Windows.Forms.LinkLabel
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtDEB_ESP_DIFAL = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL = New System.Windows.Forms.TextBox
        Me.txtVL_TOT_DEBITOS_DIFAL = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.txtVL_OUT_DEB_DIFAL = New System.Windows.Forms.TextBox
        Me.txtVL_RECOL_DIFAL = New System.Windows.Forms.TextBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.txtVL_TOT_DEB_FCP = New System.Windows.Forms.TextBox
        Me.txtVL_TOT_DED_DIFAL = New System.Windows.Forms.TextBox
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.txtVL_SLD_DEV_ANT_DIFAL = New System.Windows.Forms.TextBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.txtTD_DIFAL = New System.Windows.Forms.TextBox
        Me.txtTC_DIFAL = New System.Windows.Forms.TextBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.txtVL_TOT_CREDITOS_DIFAL = New System.Windows.Forms.TextBox
        Me.txtVL_SLD_CRED_ANT_DIFAL = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label132 = New System.Windows.Forms.Label
        Me.Label136 = New System.Windows.Forms.Label
        Me.txtVL_OUT_CRED_DIFAL = New System.Windows.Forms.TextBox
        Me.txtSC_DIFAL = New System.Windows.Forms.TextBox
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.txtVL_TOT_CRED_FCP = New System.Windows.Forms.TextBox
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.grpRecolhimentoDIFAL = New System.Windows.Forms.GroupBox
        Me.btnExcluir_DIFAL = New System.Windows.Forms.Button
        Me.btnLimparDIFAL = New System.Windows.Forms.Button
        Me.btnAdicionar_DIFAL = New System.Windows.Forms.Button
        Me.txtValor_DIFAL = New System.Windows.Forms.TextBox
        Me.Label148 = New System.Windows.Forms.Label
        Me.dtgE316 = New System.Windows.Forms.DataGridView
        Me.btnSalvar_DIFAL = New System.Windows.Forms.Button
        Me.cmbCOD_OR_DIFAL = New System.Windows.Forms.ComboBox
        Me.txtCOD_REC_DIFAL = New System.Windows.Forms.TextBox
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.txtDT_VCTO_DIFAL = New System.Windows.Forms.DateTimePicker
        Me.grpRecolhimentoST = New System.Windows.Forms.GroupBox
        Me.btnExcluirST = New System.Windows.Forms.Button
        Me.btnLimparST = New System.Windows.Forms.Button
        Me.btnAdicionarST = New System.Windows.Forms.Button
        Me.txtValorST = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtgE250 = New System.Windows.Forms.DataGridView
        Me.btnSalvarST = New System.Windows.Forms.Button
        Me.cmbCOD_OR_ST = New System.Windows.Forms.ComboBox
        Me.txtCOD_REC_ST = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtDT_VCTO_ST = New System.Windows.Forms.DateTimePicker
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label151 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label152 = New System.Windows.Forms.Label
        Me.Label155 = New System.Windows.Forms.Label
        Me.cmbUF = New System.Windows.Forms.ComboBox
        Me.lnkVL_AJ_DEBITOS_ST = New System.Windows.Forms.LinkLabel
        Me.lnkVL_AJ_CREDITOS_ST = New System.Windows.Forms.LinkLabel
        Me.Label108 = New System.Windows.Forms.Label
        Me.lnkDEB_ESP_ST = New System.Windows.Forms.LinkLabel
        Me.lnkVL_DEDUCOES_ST = New System.Windows.Forms.LinkLabel
        Me.lnkVL_OUT_DEB_ST = New System.Windows.Forms.LinkLabel
        Me.lnkVL_OUT_CRED_ST = New System.Windows.Forms.LinkLabel
        Me.lblDEB_ESP_ST = New System.Windows.Forms.Label
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR = New System.Windows.Forms.Label
        Me.lblVL_ICMS_RECOL_ST = New System.Windows.Forms.Label
        Me.lblVL_DEDUCOES_ST = New System.Windows.Forms.Label
        Me.lblVL_SLD_DEV_ANT_ST = New System.Windows.Forms.Label
        Me.lblTCST = New System.Windows.Forms.Label
        Me.lblVL_SLD_CRED_ANT_ST = New System.Windows.Forms.Label
        Me.lblSCST = New System.Windows.Forms.Label
        Me.lblVL_AJ_CREDITOS_ST = New System.Windows.Forms.Label
        Me.txtVL_OUT_CRED_ST = New System.Windows.Forms.TextBox
        Me.txtVL_RESSARC_ST = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.txtDEB_ESP_ST = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.lblVL_OUT_DEB_ST = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.lblVL_RETENCAO_ST = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR = New System.Windows.Forms.TextBox
        Me.txtVL_RETENCAO_ST = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.txtVL_OUT_DEB_ST = New System.Windows.Forms.TextBox
        Me.txtVL_ICMS_RECOL_ST = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.lblVL_AJ_DEBITOS_ST = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.txtVL_AJ_DEBITOS_ST = New System.Windows.Forms.TextBox
        Me.txtVL_DEDUCOES_ST = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.txtVL_SLD_DEV_ANT_ST = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.lblTDST = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.txtTDST = New System.Windows.Forms.TextBox
        Me.txtTCST = New System.Windows.Forms.TextBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.lblVL_DEVOLV_ST = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.txtVL_DEVOLV_ST = New System.Windows.Forms.TextBox
        Me.txtVL_SLD_CRED_ANT_ST = New System.Windows.Forms.TextBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.lblVL_RESSARC_ST = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.txtSCST = New System.Windows.Forms.TextBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.lblVL_OUT_CRED_ST = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.txtVL_AJ_CREDITOS_ST = New System.Windows.Forms.TextBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lnkVL_AJ_CREDITOS = New System.Windows.Forms.LinkLabel
        Me.lnkVL_AJ_DEBITOS = New System.Windows.Forms.LinkLabel
        Me.lnkDEB_ESP = New System.Windows.Forms.LinkLabel
        Me.lnkVL_TOT_DED = New System.Windows.Forms.LinkLabel
        Me.Label107 = New System.Windows.Forms.Label
        Me.lnkVL_ESTORNOS_DEB = New System.Windows.Forms.LinkLabel
        Me.lnkVL_TOT_AJ_CREDITOS = New System.Windows.Forms.LinkLabel
        Me.lnkVL_ESTORNOS_CRED = New System.Windows.Forms.LinkLabel
        Me.lnkVL_TOT_AJ_DEBITOS = New System.Windows.Forms.LinkLabel
        Me.Label38 = New System.Windows.Forms.Label
        Me.lblDEB_ESP = New System.Windows.Forms.Label
        Me.txtDEB_ESP = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.TC = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.lblVL_AJ_DEBITOS = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.lblVL_TOT_DEBITOS = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtVL_SLD_CREDOR_TRANSPORTAR = New System.Windows.Forms.TextBox
        Me.txtVL_TOT_DEBITOS = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblVL_SLD_CREDOR_TRANSPORTAR = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtVL_AJ_DEBITOS = New System.Windows.Forms.TextBox
        Me.txtVL_ICMS_RECOLHER = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblVL_ESTORNOS_CRED = New System.Windows.Forms.Label
        Me.lblVL_ICMS_RECOLHER = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtVL_ESTORNOS_CRED = New System.Windows.Forms.TextBox
        Me.txtVL_TOT_DED = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblVL_TOT_AJ_DEBITOS = New System.Windows.Forms.Label
        Me.lblVL_TOT_DED = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtVL_TOT_AJ_DEBITOS = New System.Windows.Forms.TextBox
        Me.txtVL_SLD_APURADO = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblTD = New System.Windows.Forms.Label
        Me.lblVL_SLD_APURADO = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtTD = New System.Windows.Forms.TextBox
        Me.txtTC = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblVL_TOT_CREDITOS = New System.Windows.Forms.Label
        Me.lblTC = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtVL_TOT_CREDITOS = New System.Windows.Forms.TextBox
        Me.txtVL_SLD_CREDOR_ANT = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblVL_AJ_CREDITOS = New System.Windows.Forms.Label
        Me.lblVL_SLD_CREDOR_ANT = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtVL_AJ_CREDITOS = New System.Windows.Forms.TextBox
        Me.txtSC = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblVL_ESTORNOS_DEB = New System.Windows.Forms.Label
        Me.lblSC = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtVL_ESTORNOS_DEB = New System.Windows.Forms.TextBox
        Me.txtVL_TOT_AJ_CREDITOS = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblVL_TOT_AJ_CREDITOS = New System.Windows.Forms.Label
        Me.grpRecolhimento = New System.Windows.Forms.GroupBox
        Me.BtnGAREICMS = New System.Windows.Forms.Button
        Me.btnExcluir = New System.Windows.Forms.Button
        Me.btnLimpar = New System.Windows.Forms.Button
        Me.btnAdicionar = New System.Windows.Forms.Button
        Me.txtValor = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtgE116 = New System.Windows.Forms.DataGridView
        Me.btnSalvar = New System.Windows.Forms.Button
        Me.cmbCOD_OR = New System.Windows.Forms.ComboBox
        Me.txtCOD_REC = New System.Windows.Forms.TextBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.txtDT_VCTO = New System.Windows.Forms.DateTimePicker
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.gbDetalhamentoIPI = New System.Windows.Forms.GroupBox
        Me.lblIPI = New System.Windows.Forms.Label
        Me.TabDetalhamentoIPI = New System.Windows.Forms.TabControl
        Me.TabIPIEntrada = New System.Windows.Forms.TabPage
        Me.dtgIPIEntrada = New System.Windows.Forms.DataGridView
        Me.TabIPISaidas = New System.Windows.Forms.TabPage
        Me.dtgIPISaida = New System.Windows.Forms.DataGridView
        Me.btnExcelIPI = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cmbCFOP = New System.Windows.Forms.ComboBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label167 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label168 = New System.Windows.Forms.Label
        Me.Label169 = New System.Windows.Forms.Label
        Me.Label170 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label171 = New System.Windows.Forms.Label
        Me.Label172 = New System.Windows.Forms.Label
        Me.Label161 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label165 = New System.Windows.Forms.Label
        Me.Label166 = New System.Windows.Forms.Label
        Me.Label156 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label157 = New System.Windows.Forms.Label
        Me.Label160 = New System.Windows.Forms.Label
        Me.lnkAjusteE530 = New System.Windows.Forms.LinkLabel
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.lblVL_DEB_IPI = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.lblVL_OD_IPI = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label133 = New System.Windows.Forms.Label
        Me.txtVL_SC_IPI = New System.Windows.Forms.TextBox
        Me.txtVL_DEB_IPI = New System.Windows.Forms.TextBox
        Me.Label135 = New System.Windows.Forms.Label
        Me.lblVL_SC_IPI = New System.Windows.Forms.Label
        Me.Label137 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.txtVL_OD_IPI = New System.Windows.Forms.TextBox
        Me.Label139 = New System.Windows.Forms.Label
        Me.lblTDIPI = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.txtTDIPI = New System.Windows.Forms.TextBox
        Me.txtVL_SD_IPI = New System.Windows.Forms.TextBox
        Me.lblVL_SD_IPI = New System.Windows.Forms.Label
        Me.Label153 = New System.Windows.Forms.Label
        Me.txtTCIPI = New System.Windows.Forms.TextBox
        Me.Label154 = New System.Windows.Forms.Label
        Me.lblCR_ENTR = New System.Windows.Forms.Label
        Me.lblTCIPI = New System.Windows.Forms.Label
        Me.LABEL220 = New System.Windows.Forms.Label
        Me.Label158 = New System.Windows.Forms.Label
        Me.txtVL_CRED_IPI = New System.Windows.Forms.TextBox
        Me.txtVL_SD_ANT_IPI = New System.Windows.Forms.TextBox
        Me.Label159 = New System.Windows.Forms.Label
        Me.lblVL_OC_IPI = New System.Windows.Forms.Label
        Me.lblVL_SD_ANT_IPI = New System.Windows.Forms.Label
        Me.Label162 = New System.Windows.Forms.Label
        Me.Label163 = New System.Windows.Forms.Label
        Me.txtVL_OC_IPI = New System.Windows.Forms.TextBox
        Me.Label164 = New System.Windows.Forms.Label
        Me.lblSTIPI = New System.Windows.Forms.Label
        Me.label200 = New System.Windows.Forms.Label
        Me.txtSCIPI = New System.Windows.Forms.TextBox
        Me.tpCFOPSaida = New System.Windows.Forms.TabPage
        Me.lblDetalhe = New System.Windows.Forms.Label
        Me.dtgSaidaDetalhe = New System.Windows.Forms.DataGridView
        Me.dtgSaida = New System.Windows.Forms.DataGridView
        Me.tpCFOPEntrada = New System.Windows.Forms.TabPage
        Me.Label103 = New System.Windows.Forms.Label
        Me.dtgEntradaDetalhe = New System.Windows.Forms.DataGridView
        Me.dtgEntrada = New System.Windows.Forms.DataGridView
        Me.tcContainer = New System.Windows.Forms.TabControl
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.tsGia = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnConferenciaST_IPI = New System.Windows.Forms.ToolStripMenuItem
        Me.btnConferenciaST_IPI_Saidas = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirGIA = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirApuracaoCONTMATIC = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirApuracaoIPI = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImplantarSaldoCredor = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImplantarSaldoCredorICMSST = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.btnVisualizarDetalheItens = New System.Windows.Forms.ToolStripButton
        Me.cmbUsuario = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.btnCalcular = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.btnImplantarSaldoCredorICMSDifal = New System.Windows.Forms.ToolStripMenuItem
        Me.tpApuracaoICMS.SuspendLayout()
        Me.TcImpostos.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.grpRecolhimentoDIFAL.SuspendLayout()
        CType(Me.dtgE316, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRecolhimentoST.SuspendLayout()
        CType(Me.dtgE250, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpRecolhimento.SuspendLayout()
        CType(Me.dtgE116, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.gbDetalhamentoIPI.SuspendLayout()
        Me.TabDetalhamentoIPI.SuspendLayout()
        Me.TabIPIEntrada.SuspendLayout()
        CType(Me.dtgIPIEntrada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabIPISaidas.SuspendLayout()
        CType(Me.dtgIPISaida, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.tpCFOPSaida.SuspendLayout()
        CType(Me.dtgSaidaDetalhe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgSaida, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpCFOPEntrada.SuspendLayout()
        CType(Me.dtgEntradaDetalhe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgEntrada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcContainer.SuspendLayout()
        Me.tsGia.SuspendLayout()
        Me.SuspendLayout()
        '
        'tpApuracaoICMS
        '
        Me.tpApuracaoICMS.Controls.Add(Me.TcImpostos)
        Me.tpApuracaoICMS.Location = New System.Drawing.Point(4, 22)
        Me.tpApuracaoICMS.Name = "tpApuracaoICMS"
        Me.tpApuracaoICMS.Size = New System.Drawing.Size(1217, 714)
        Me.tpApuracaoICMS.TabIndex = 2
        Me.tpApuracaoICMS.Text = "Apuração dos Impostos"
        Me.tpApuracaoICMS.UseVisualStyleBackColor = True
        '
        'TcImpostos
        '
        Me.TcImpostos.Controls.Add(Me.TabPage1)
        Me.TcImpostos.Controls.Add(Me.TabPage2)
        Me.TcImpostos.Location = New System.Drawing.Point(3, 3)
        Me.TcImpostos.Name = "TcImpostos"
        Me.TcImpostos.SelectedIndex = 0
        Me.TcImpostos.Size = New System.Drawing.Size(1211, 709)
        Me.TcImpostos.TabIndex = 119
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.grpRecolhimentoDIFAL)
        Me.TabPage1.Controls.Add(Me.grpRecolhimentoST)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.grpRecolhimento)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1203, 683)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ICMS"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lnkVL_OUT_CRED_FCP)
        Me.GroupBox6.Controls.Add(Me.lnkVL_OUT_DEB_FCP)
        Me.GroupBox6.Controls.Add(Me.Label51)
        Me.GroupBox6.Controls.Add(Me.txtVL_OUT_DEB_FCP)
        Me.GroupBox6.Controls.Add(Me.Label98)
        Me.GroupBox6.Controls.Add(Me.Label102)
        Me.GroupBox6.Controls.Add(Me.Label110)
        Me.GroupBox6.Controls.Add(Me.txtVL_OUT_CRED_FCP)
        Me.GroupBox6.Controls.Add(Me.Label146)
        Me.GroupBox6.Controls.Add(Me.Label147)
        Me.GroupBox6.Controls.Add(Me.cmbUF_DIFAL)
        Me.GroupBox6.Controls.Add(Me.lnkVL_OUT_CRED_DIFAL)
        Me.GroupBox6.Controls.Add(Me.lnkVL_OUT_DEB_DIFAL)
        Me.GroupBox6.Controls.Add(Me.lnkDEB_ESP_DIFAL)
        Me.GroupBox6.Controls.Add(Me.lnkVL_TOT_DED_DIFAL)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.txtDEB_ESP_DIFAL)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.Label45)
        Me.GroupBox6.Controls.Add(Me.Label48)
        Me.GroupBox6.Controls.Add(Me.Label61)
        Me.GroupBox6.Controls.Add(Me.Label64)
        Me.GroupBox6.Controls.Add(Me.Label68)
        Me.GroupBox6.Controls.Add(Me.Label72)
        Me.GroupBox6.Controls.Add(Me.Label73)
        Me.GroupBox6.Controls.Add(Me.Label76)
        Me.GroupBox6.Controls.Add(Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL)
        Me.GroupBox6.Controls.Add(Me.txtVL_TOT_DEBITOS_DIFAL)
        Me.GroupBox6.Controls.Add(Me.Label78)
        Me.GroupBox6.Controls.Add(Me.Label79)
        Me.GroupBox6.Controls.Add(Me.Label82)
        Me.GroupBox6.Controls.Add(Me.Label83)
        Me.GroupBox6.Controls.Add(Me.txtVL_OUT_DEB_DIFAL)
        Me.GroupBox6.Controls.Add(Me.txtVL_RECOL_DIFAL)
        Me.GroupBox6.Controls.Add(Me.Label87)
        Me.GroupBox6.Controls.Add(Me.Label88)
        Me.GroupBox6.Controls.Add(Me.Label92)
        Me.GroupBox6.Controls.Add(Me.Label93)
        Me.GroupBox6.Controls.Add(Me.Label97)
        Me.GroupBox6.Controls.Add(Me.txtVL_TOT_DEB_FCP)
        Me.GroupBox6.Controls.Add(Me.txtVL_TOT_DED_DIFAL)
        Me.GroupBox6.Controls.Add(Me.Label109)
        Me.GroupBox6.Controls.Add(Me.Label111)
        Me.GroupBox6.Controls.Add(Me.txtVL_SLD_DEV_ANT_DIFAL)
        Me.GroupBox6.Controls.Add(Me.Label112)
        Me.GroupBox6.Controls.Add(Me.Label113)
        Me.GroupBox6.Controls.Add(Me.Label114)
        Me.GroupBox6.Controls.Add(Me.Label116)
        Me.GroupBox6.Controls.Add(Me.txtTD_DIFAL)
        Me.GroupBox6.Controls.Add(Me.txtTC_DIFAL)
        Me.GroupBox6.Controls.Add(Me.Label117)
        Me.GroupBox6.Controls.Add(Me.Label118)
        Me.GroupBox6.Controls.Add(Me.Label119)
        Me.GroupBox6.Controls.Add(Me.Label122)
        Me.GroupBox6.Controls.Add(Me.Label123)
        Me.GroupBox6.Controls.Add(Me.txtVL_TOT_CREDITOS_DIFAL)
        Me.GroupBox6.Controls.Add(Me.txtVL_SLD_CRED_ANT_DIFAL)
        Me.GroupBox6.Controls.Add(Me.Label127)
        Me.GroupBox6.Controls.Add(Me.Label128)
        Me.GroupBox6.Controls.Add(Me.Label129)
        Me.GroupBox6.Controls.Add(Me.Label132)
        Me.GroupBox6.Controls.Add(Me.Label136)
        Me.GroupBox6.Controls.Add(Me.txtVL_OUT_CRED_DIFAL)
        Me.GroupBox6.Controls.Add(Me.txtSC_DIFAL)
        Me.GroupBox6.Controls.Add(Me.Label140)
        Me.GroupBox6.Controls.Add(Me.Label141)
        Me.GroupBox6.Controls.Add(Me.Label143)
        Me.GroupBox6.Controls.Add(Me.Label144)
        Me.GroupBox6.Controls.Add(Me.Label145)
        Me.GroupBox6.Controls.Add(Me.txtVL_TOT_CRED_FCP)
        Me.GroupBox6.Controls.Add(Me.Label115)
        Me.GroupBox6.Controls.Add(Me.Label42)
        Me.GroupBox6.Location = New System.Drawing.Point(814, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(386, 447)
        Me.GroupBox6.TabIndex = 119
        Me.GroupBox6.TabStop = False
        '
        'lnkVL_OUT_CRED_FCP
        '
        Me.lnkVL_OUT_CRED_FCP.AutoSize = True
        Me.lnkVL_OUT_CRED_FCP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_OUT_CRED_FCP.Location = New System.Drawing.Point(226, 238)
        Me.lnkVL_OUT_CRED_FCP.Name = "lnkVL_OUT_CRED_FCP"
        Me.lnkVL_OUT_CRED_FCP.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_OUT_CRED_FCP.TabIndex = 138
        Me.lnkVL_OUT_CRED_FCP.TabStop = True
        Me.lnkVL_OUT_CRED_FCP.Text = "Atalho"
        Me.lnkVL_OUT_CRED_FCP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_OUT_DEB_FCP
        '
        Me.lnkVL_OUT_DEB_FCP.AutoSize = True
        Me.lnkVL_OUT_DEB_FCP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_OUT_DEB_FCP.Location = New System.Drawing.Point(226, 118)
        Me.lnkVL_OUT_DEB_FCP.Name = "lnkVL_OUT_DEB_FCP"
        Me.lnkVL_OUT_DEB_FCP.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_OUT_DEB_FCP.TabIndex = 137
        Me.lnkVL_OUT_DEB_FCP.TabStop = True
        Me.lnkVL_OUT_DEB_FCP.Text = "Atalho"
        Me.lnkVL_OUT_DEB_FCP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.CausesValidation = False
        Me.Label51.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label51.Location = New System.Drawing.Point(263, 115)
        Me.Label51.Name = "Label51"
        Me.Label51.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label51.Size = New System.Drawing.Size(28, 20)
        Me.Label51.TabIndex = 135
        Me.Label51.Text = "07"
        '
        'txtVL_OUT_DEB_FCP
        '
        Me.txtVL_OUT_DEB_FCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OUT_DEB_FCP.Location = New System.Drawing.Point(290, 115)
        Me.txtVL_OUT_DEB_FCP.Name = "txtVL_OUT_DEB_FCP"
        Me.txtVL_OUT_DEB_FCP.ReadOnly = True
        Me.txtVL_OUT_DEB_FCP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OUT_DEB_FCP.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_OUT_DEB_FCP.TabIndex = 136
        Me.txtVL_OUT_DEB_FCP.Text = "0,00"
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label98.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label98.CausesValidation = False
        Me.Label98.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label98.Location = New System.Drawing.Point(6, 115)
        Me.Label98.Name = "Label98"
        Me.Label98.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label98.Size = New System.Drawing.Size(33, 20)
        Me.Label98.TabIndex = 133
        Me.Label98.Text = "004"
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label102.CausesValidation = False
        Me.Label102.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label102.Location = New System.Drawing.Point(38, 115)
        Me.Label102.Name = "Label102"
        Me.Label102.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label102.Size = New System.Drawing.Size(226, 20)
        Me.Label102.TabIndex = 134
        Me.Label102.Text = "Outros Débitos FCP"
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label110.CausesValidation = False
        Me.Label110.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label110.Location = New System.Drawing.Point(263, 235)
        Me.Label110.Name = "Label110"
        Me.Label110.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label110.Size = New System.Drawing.Size(28, 20)
        Me.Label110.TabIndex = 131
        Me.Label110.Text = "10"
        '
        'txtVL_OUT_CRED_FCP
        '
        Me.txtVL_OUT_CRED_FCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OUT_CRED_FCP.Location = New System.Drawing.Point(290, 235)
        Me.txtVL_OUT_CRED_FCP.Name = "txtVL_OUT_CRED_FCP"
        Me.txtVL_OUT_CRED_FCP.ReadOnly = True
        Me.txtVL_OUT_CRED_FCP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OUT_CRED_FCP.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_OUT_CRED_FCP.TabIndex = 132
        Me.txtVL_OUT_CRED_FCP.Text = "0,00"
        '
        'Label146
        '
        Me.Label146.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label146.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label146.CausesValidation = False
        Me.Label146.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label146.Location = New System.Drawing.Point(6, 235)
        Me.Label146.Name = "Label146"
        Me.Label146.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label146.Size = New System.Drawing.Size(33, 20)
        Me.Label146.TabIndex = 129
        Me.Label146.Text = "009"
        '
        'Label147
        '
        Me.Label147.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label147.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label147.CausesValidation = False
        Me.Label147.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label147.Location = New System.Drawing.Point(38, 235)
        Me.Label147.Name = "Label147"
        Me.Label147.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label147.Size = New System.Drawing.Size(226, 20)
        Me.Label147.TabIndex = 130
        Me.Label147.Text = "Outros Créditos FCP"
        '
        'cmbUF_DIFAL
        '
        Me.cmbUF_DIFAL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF_DIFAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUF_DIFAL.FormattingEnabled = True
        Me.cmbUF_DIFAL.Location = New System.Drawing.Point(314, 5)
        Me.cmbUF_DIFAL.Name = "cmbUF_DIFAL"
        Me.cmbUF_DIFAL.Size = New System.Drawing.Size(46, 21)
        Me.cmbUF_DIFAL.TabIndex = 125
        '
        'lnkVL_OUT_CRED_DIFAL
        '
        Me.lnkVL_OUT_CRED_DIFAL.AutoSize = True
        Me.lnkVL_OUT_CRED_DIFAL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_OUT_CRED_DIFAL.Location = New System.Drawing.Point(226, 198)
        Me.lnkVL_OUT_CRED_DIFAL.Name = "lnkVL_OUT_CRED_DIFAL"
        Me.lnkVL_OUT_CRED_DIFAL.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_OUT_CRED_DIFAL.TabIndex = 121
        Me.lnkVL_OUT_CRED_DIFAL.TabStop = True
        Me.lnkVL_OUT_CRED_DIFAL.Text = "Atalho"
        Me.lnkVL_OUT_CRED_DIFAL.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_OUT_DEB_DIFAL
        '
        Me.lnkVL_OUT_DEB_DIFAL.AutoSize = True
        Me.lnkVL_OUT_DEB_DIFAL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_OUT_DEB_DIFAL.Location = New System.Drawing.Point(226, 78)
        Me.lnkVL_OUT_DEB_DIFAL.Name = "lnkVL_OUT_DEB_DIFAL"
        Me.lnkVL_OUT_DEB_DIFAL.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_OUT_DEB_DIFAL.TabIndex = 120
        Me.lnkVL_OUT_DEB_DIFAL.TabStop = True
        Me.lnkVL_OUT_DEB_DIFAL.Text = "Atalho"
        Me.lnkVL_OUT_DEB_DIFAL.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkDEB_ESP_DIFAL
        '
        Me.lnkDEB_ESP_DIFAL.AutoSize = True
        Me.lnkDEB_ESP_DIFAL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkDEB_ESP_DIFAL.Location = New System.Drawing.Point(226, 419)
        Me.lnkDEB_ESP_DIFAL.Name = "lnkDEB_ESP_DIFAL"
        Me.lnkDEB_ESP_DIFAL.Size = New System.Drawing.Size(37, 13)
        Me.lnkDEB_ESP_DIFAL.TabIndex = 119
        Me.lnkDEB_ESP_DIFAL.TabStop = True
        Me.lnkDEB_ESP_DIFAL.Text = "Atalho"
        Me.lnkDEB_ESP_DIFAL.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkVL_TOT_DED_DIFAL
        '
        Me.lnkVL_TOT_DED_DIFAL.AutoSize = True
        Me.lnkVL_TOT_DED_DIFAL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_TOT_DED_DIFAL.Location = New System.Drawing.Point(226, 360)
        Me.lnkVL_TOT_DED_DIFAL.Name = "lnkVL_TOT_DED_DIFAL"
        Me.lnkVL_TOT_DED_DIFAL.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_TOT_DED_DIFAL.TabIndex = 119
        Me.lnkVL_TOT_DED_DIFAL.TabStop = True
        Me.lnkVL_TOT_DED_DIFAL.Text = "Atalho"
        Me.lnkVL_TOT_DED_DIFAL.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label18.Location = New System.Drawing.Point(6, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(374, 19)
        Me.Label18.TabIndex = 106
        Me.Label18.Text = "ICMS - Diferencial de Alíquota"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.CausesValidation = False
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label21.Location = New System.Drawing.Point(263, 415)
        Me.Label21.Name = "Label21"
        Me.Label21.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label21.Size = New System.Drawing.Size(28, 20)
        Me.Label21.TabIndex = 69
        Me.Label21.Text = "14"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.CausesValidation = False
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label24.Location = New System.Drawing.Point(6, 415)
        Me.Label24.Name = "Label24"
        Me.Label24.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label24.Size = New System.Drawing.Size(258, 20)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "Val. Recolher extra-apur. (DIFAL + FCP)"
        '
        'txtDEB_ESP_DIFAL
        '
        Me.txtDEB_ESP_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDEB_ESP_DIFAL.Location = New System.Drawing.Point(290, 415)
        Me.txtDEB_ESP_DIFAL.Name = "txtDEB_ESP_DIFAL"
        Me.txtDEB_ESP_DIFAL.ReadOnly = True
        Me.txtDEB_ESP_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDEB_ESP_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtDEB_ESP_DIFAL.TabIndex = 68
        Me.txtDEB_ESP_DIFAL.Text = "0,00"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Yellow
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.CausesValidation = False
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label27.Location = New System.Drawing.Point(6, 315)
        Me.Label27.Name = "Label27"
        Me.Label27.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label27.Size = New System.Drawing.Size(374, 20)
        Me.Label27.TabIndex = 66
        Me.Label27.Text = "Apuração dos Saldos ( RPA )"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.CausesValidation = False
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label30.Location = New System.Drawing.Point(263, 395)
        Me.Label30.Name = "Label30"
        Me.Label30.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label30.Size = New System.Drawing.Size(28, 20)
        Me.Label30.TabIndex = 62
        Me.Label30.Text = "13"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.CausesValidation = False
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label33.Location = New System.Drawing.Point(263, 375)
        Me.Label33.Name = "Label33"
        Me.Label33.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label33.Size = New System.Drawing.Size(28, 20)
        Me.Label33.TabIndex = 58
        Me.Label33.Text = "12"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.CausesValidation = False
        Me.Label36.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label36.Location = New System.Drawing.Point(263, 355)
        Me.Label36.Name = "Label36"
        Me.Label36.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label36.Size = New System.Drawing.Size(28, 20)
        Me.Label36.TabIndex = 54
        Me.Label36.Text = "11"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.CausesValidation = False
        Me.Label39.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label39.Location = New System.Drawing.Point(263, 335)
        Me.Label39.Name = "Label39"
        Me.Label39.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label39.Size = New System.Drawing.Size(28, 20)
        Me.Label39.TabIndex = 50
        Me.Label39.Text = "10"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.CausesValidation = False
        Me.Label45.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label45.Location = New System.Drawing.Point(263, 275)
        Me.Label45.Name = "Label45"
        Me.Label45.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label45.Size = New System.Drawing.Size(28, 20)
        Me.Label45.TabIndex = 42
        Me.Label45.Text = "03"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.CausesValidation = False
        Me.Label48.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label48.Location = New System.Drawing.Point(263, 255)
        Me.Label48.Name = "Label48"
        Me.Label48.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label48.Size = New System.Drawing.Size(28, 20)
        Me.Label48.TabIndex = 38
        Me.Label48.Text = "SC"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.CausesValidation = False
        Me.Label61.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label61.Location = New System.Drawing.Point(38, 75)
        Me.Label61.Name = "Label61"
        Me.Label61.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label61.Size = New System.Drawing.Size(226, 20)
        Me.Label61.TabIndex = 5
        Me.Label61.Text = "Outros débitos e Estorno de Créditos"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.CausesValidation = False
        Me.Label64.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label64.Location = New System.Drawing.Point(6, 55)
        Me.Label64.Name = "Label64"
        Me.Label64.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label64.Size = New System.Drawing.Size(33, 20)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "001"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Yellow
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.CausesValidation = False
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label68.Location = New System.Drawing.Point(6, 155)
        Me.Label68.Name = "Label68"
        Me.Label68.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label68.Size = New System.Drawing.Size(374, 20)
        Me.Label68.TabIndex = 65
        Me.Label68.Text = "Crédito do imposto"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.CausesValidation = False
        Me.Label72.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label72.Location = New System.Drawing.Point(38, 55)
        Me.Label72.Name = "Label72"
        Me.Label72.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label72.Size = New System.Drawing.Size(226, 20)
        Me.Label72.TabIndex = 1
        Me.Label72.Text = "Por saídas com débito do imposto"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Yellow
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.CausesValidation = False
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label73.Location = New System.Drawing.Point(6, 35)
        Me.Label73.Name = "Label73"
        Me.Label73.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label73.Size = New System.Drawing.Size(374, 20)
        Me.Label73.TabIndex = 64
        Me.Label73.Text = "Débito do imposto"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label76.CausesValidation = False
        Me.Label76.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label76.Location = New System.Drawing.Point(263, 55)
        Me.Label76.Name = "Label76"
        Me.Label76.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label76.Size = New System.Drawing.Size(28, 20)
        Me.Label76.TabIndex = 2
        Me.Label76.Text = "04"
        '
        'txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL
        '
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.Location = New System.Drawing.Point(290, 395)
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.Name = "txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL"
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.ReadOnly = True
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.TabIndex = 63
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.Text = "0,00"
        '
        'txtVL_TOT_DEBITOS_DIFAL
        '
        Me.txtVL_TOT_DEBITOS_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOT_DEBITOS_DIFAL.Location = New System.Drawing.Point(290, 55)
        Me.txtVL_TOT_DEBITOS_DIFAL.Name = "txtVL_TOT_DEBITOS_DIFAL"
        Me.txtVL_TOT_DEBITOS_DIFAL.ReadOnly = True
        Me.txtVL_TOT_DEBITOS_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_TOT_DEBITOS_DIFAL.Size = New System.Drawing.Size(90, 20)
        Me.txtVL_TOT_DEBITOS_DIFAL.TabIndex = 3
        Me.txtVL_TOT_DEBITOS_DIFAL.Text = "0,00"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label78.CausesValidation = False
        Me.Label78.ForeColor = System.Drawing.SystemColors.WindowFrame
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
