Partial Class frmValoresFiscaisPorCFOP
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExportarExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tcContainer = New System.Windows.Forms.TabControl()
        Me.tpCFOPEntrada = New System.Windows.Forms.TabPage()
        Me.cmbCFOP = New System.Windows.Forms.ComboBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.dtgEntradaDetalhe = New System.Windows.Forms.DataGridView()
        Me.dtgEntrada = New System.Windows.Forms.DataGridView()
        Me.tpCFOPSaida = New System.Windows.Forms.TabPage()
        Me.dtgSaidaDetalhe = New System.Windows.Forms.DataGridView()
        Me.dtgSaida = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtSCIPI = New System.Windows.Forms.TextBox()
        Me.label200 = New System.Windows.Forms.Label()
        Me.lblSTIPI = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.txtVL_OC_IPI = New System.Windows.Forms.TextBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.lblVL_SD_ANT_IPI = New System.Windows.Forms.Label()
        Me.lblVL_OC_IPI = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.txtVL_SD_ANT_IPI = New System.Windows.Forms.TextBox()
        Me.txtVL_CRED_IPI = New System.Windows.Forms.TextBox()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.LABEL220 = New System.Windows.Forms.Label()
        Me.lblTCIPI = New System.Windows.Forms.Label()
        Me.lblCR_ENTR = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.txtTCIPI = New System.Windows.Forms.TextBox()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.lblVL_SD_IPI = New System.Windows.Forms.Label()
        Me.txtVL_SD_IPI = New System.Windows.Forms.TextBox()
        Me.txtTDIPI = New System.Windows.Forms.TextBox()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.lblTDIPI = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.txtVL_OD_IPI = New System.Windows.Forms.TextBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.lblVL_SC_IPI = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.txtVL_DEB_IPI = New System.Windows.Forms.TextBox()
        Me.txtVL_SC_IPI = New System.Windows.Forms.TextBox()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.lblVL_OD_IPI = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.lblVL_DEB_IPI = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.lnkAjusteE530 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.dtgIPI = New System.Windows.Forms.DataGridView()
        Me.lblIPI = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtDT_VCTO = New System.Windows.Forms.DateTimePicker()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.txtCOD_REC = New System.Windows.Forms.TextBox()
        Me.cmbCOD_OR = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.dtgE116 = New System.Windows.Forms.DataGridView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.btnAdicionar = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblVL_TOT_AJ_CREDITOS = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtVL_TOT_AJ_CREDITOS = New System.Windows.Forms.TextBox()
        Me.txtVL_ESTORNOS_DEB = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblSC = New System.Windows.Forms.Label()
        Me.lblVL_ESTORNOS_DEB = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtSC = New System.Windows.Forms.TextBox()
        Me.txtVL_AJ_CREDITOS = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblVL_SLD_CREDOR_ANT = New System.Windows.Forms.Label()
        Me.lblVL_AJ_CREDITOS = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtVL_SLD_CREDOR_ANT = New System.Windows.Forms.TextBox()
        Me.txtVL_TOT_CREDITOS = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblTC = New System.Windows.Forms.Label()
        Me.lblVL_TOT_CREDITOS = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtTC = New System.Windows.Forms.TextBox()
        Me.txtTD = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblVL_SLD_APURADO = New System.Windows.Forms.Label()
        Me.lblTD = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtVL_SLD_APURADO = New System.Windows.Forms.TextBox()
        Me.txtVL_TOT_AJ_DEBITOS = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblVL_TOT_DED = New System.Windows.Forms.Label()
        Me.lblVL_TOT_AJ_DEBITOS = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtVL_TOT_DED = New System.Windows.Forms.TextBox()
        Me.txtVL_ESTORNOS_CRED = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblVL_ICMS_RECOLHER = New System.Windows.Forms.Label()
        Me.lblVL_ESTORNOS_CRED = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtVL_ICMS_RECOLHER = New System.Windows.Forms.TextBox()
        Me.txtVL_AJ_DEBITOS = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblVL_SLD_CREDOR_TRANSPORTAR = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtVL_TOT_DEBITOS = New System.Windows.Forms.TextBox()
        Me.txtVL_SLD_CREDOR_TRANSPORTAR = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lblVL_TOT_DEBITOS = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblVL_AJ_DEBITOS = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TC = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtDEB_ESP = New System.Windows.Forms.TextBox()
        Me.lblDEB_ESP = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lnkVL_TOT_AJ_DEBITOS = New System.Windows.Forms.LinkLabel()
        Me.lnkVL_ESTORNOS_CRED = New System.Windows.Forms.LinkLabel()
        Me.lnkVL_TOT_AJ_CREDITOS = New System.Windows.Forms.LinkLabel()
        Me.lnkVL_ESTORNOS_DEB = New System.Windows.Forms.LinkLabel()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.lnkVL_TOT_DED = New System.Windows.Forms.LinkLabel()
        Me.lnkDEB_ESP = New System.Windows.Forms.LinkLabel()
        Me.lnkVL_AJ_DEBITOS = New System.Windows.Forms.LinkLabel()
        Me.lnkVL_AJ_CREDITOS = New System.Windows.Forms.LinkLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.txtVL_AJ_CREDITOS_ST = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.lblVL_OUT_CRED_ST = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.txtSCST = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.lblVL_RESSARC_ST = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtVL_SLD_CRED_ANT_ST = New System.Windows.Forms.TextBox()
        Me.txtVL_DEVOLV_ST = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.lblVL_DEVOLV_ST = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtTCST = New System.Windows.Forms.TextBox()
        Me.txtTDST = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.lblTDST = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtVL_SLD_DEV_ANT_ST = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtVL_DEDUCOES_ST = New System.Windows.Forms.TextBox()
        Me.txtVL_AJ_DEBITOS_ST = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.lblVL_AJ_DEBITOS_ST = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtVL_ICMS_RECOL_ST = New System.Windows.Forms.TextBox()
        Me.txtVL_OUT_DEB_ST = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtVL_RETENCAO_ST = New System.Windows.Forms.TextBox()
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.lblVL_RETENCAO_ST = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.lblVL_OUT_DEB_ST = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDEB_ESP_ST = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtVL_RESSARC_ST = New System.Windows.Forms.TextBox()
        Me.txtVL_OUT_CRED_ST = New System.Windows.Forms.TextBox()
        Me.lblVL_AJ_CREDITOS_ST = New System.Windows.Forms.Label()
        Me.lblSCST = New System.Windows.Forms.Label()
        Me.lblVL_SLD_CRED_ANT_ST = New System.Windows.Forms.Label()
        Me.lblTCST = New System.Windows.Forms.Label()
        Me.lblVL_SLD_DEV_ANT_ST = New System.Windows.Forms.Label()
        Me.lblVL_DEDUCOES_ST = New System.Windows.Forms.Label()
        Me.lblVL_ICMS_RECOL_ST = New System.Windows.Forms.Label()
        Me.lblVL_SLD_CRED_ST_TRANSPORTAR = New System.Windows.Forms.Label()
        Me.lblDEB_ESP_ST = New System.Windows.Forms.Label()
        Me.lnkVL_OUT_CRED_ST = New System.Windows.Forms.LinkLabel()
        Me.lnkVL_OUT_DEB_ST = New System.Windows.Forms.LinkLabel()
        Me.lnkVL_DEDUCOES_ST = New System.Windows.Forms.LinkLabel()
        Me.lnkDEB_ESP_ST = New System.Windows.Forms.LinkLabel()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.lnkVL_AJ_CREDITOS_ST = New System.Windows.Forms.LinkLabel()
        Me.lnkVL_AJ_DEBITOS_ST = New System.Windows.Forms.LinkLabel()
        Me.cmbUF = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDT_VCTO_ST = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCOD_REC_ST = New System.Windows.Forms.TextBox()
        Me.cmbCOD_OR_ST = New System.Windows.Forms.ComboBox()
        Me.btnSalvarST = New System.Windows.Forms.Button()
        Me.dtgE250 = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtValorST = New System.Windows.Forms.TextBox()
        Me.btnAdicionarST = New System.Windows.Forms.Button()
        Me.btnLimparST = New System.Windows.Forms.Button()
        Me.btnExcluirST = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtDT_VCTO_DIFAL = New System.Windows.Forms.DateTimePicker()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.txtCOD_REC_DIFAL = New System.Windows.Forms.TextBox()
        Me.cmbCOD_OR_DIFAL = New System.Windows.Forms.ComboBox()
        Me.btnSalvar_DIFAL = New System.Windows.Forms.Button()
        Me.dtgE316 = New System.Windows.Forms.DataGridView()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.txtValor_DIFAL = New System.Windows.Forms.TextBox()
        Me.btnAdicionar_DIFAL = New System.Windows.Forms.Button()
        Me.btnLimparDIFAL = New System.Windows.Forms.Button()
        Me.btnExcluir_DIFAL = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtVL_TOT_CRED_FCP = New System.Windows.Forms.TextBox()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.txtSC_DIFAL = New System.Windows.Forms.TextBox()
        Me.txtVL_OUT_CRED_DIFAL = New System.Windows.Forms.TextBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.txtVL_SLD_CRED_ANT_DIFAL = New System.Windows.Forms.TextBox()
        Me.txtVL_TOT_CREDITOS_DIFAL = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.txtTC_DIFAL = New System.Windows.Forms.TextBox()
        Me.txtTD_DIFAL = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.txtVL_SLD_DEV_ANT_DIFAL = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.txtVL_TOT_DED_DIFAL = New System.Windows.Forms.TextBox()
        Me.txtVL_TOT_DEB_FCP = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtVL_RECOL_DIFAL = New System.Windows.Forms.TextBox()
        Me.txtVL_OUT_DEB_DIFAL = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtVL_TOT_DEBITOS_DIFAL = New System.Windows.Forms.TextBox()
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtDEB_ESP_DIFAL = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lnkVL_TOT_DED_DIFAL = New System.Windows.Forms.LinkLabel()
        Me.lnkDEB_ESP_DIFAL = New System.Windows.Forms.LinkLabel()
        Me.lnkVL_OUT_DEB_DIFAL = New System.Windows.Forms.LinkLabel()
        Me.lnkVL_OUT_CRED_DIFAL = New System.Windows.Forms.LinkLabel()
        Me.cmbUF_DIFAL = New System.Windows.Forms.ComboBox()
        Me.dtpDataIncial = New System.Windows.Forms.DateTimePicker()
        Me.dtpDataFinal = New System.Windows.Forms.DateTimePicker()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lblDataInicial = New System.Windows.Forms.Label()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.ts.SuspendLayout()
        Me.tcContainer.SuspendLayout()
        Me.tpCFOPEntrada.SuspendLayout()
        CType(Me.dtgEntradaDetalhe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgEntrada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpCFOPSaida.SuspendLayout()
        CType(Me.dtgSaidaDetalhe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgSaida, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgIPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgE116, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgE250, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgE316, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator3, Me.btnExportarExcel, Me.ToolStripSeparator2, Me.btnRefresh, Me.ToolStripSeparator1})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1225, 25)
        Me.ts.TabIndex = 102
        Me.ts.Text = "ToolStrip1"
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnExportarExcel
        '
        Me.btnExportarExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportarExcel.Image = My.Resources.Resources.excel
        Me.btnExportarExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportarExcel.Name = "btnExportarExcel"
        Me.btnExportarExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExportarExcel.Text = "Exportar Conteúdo para Excel"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tcContainer
        '
        Me.tcContainer.Controls.Add(Me.tpCFOPEntrada)
        Me.tcContainer.Controls.Add(Me.tpCFOPSaida)
        Me.tcContainer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tcContainer.Location = New System.Drawing.Point(3, 28)
        Me.tcContainer.Name = "tcContainer"
        Me.tcContainer.SelectedIndex = 0
        Me.tcContainer.Size = New System.Drawing.Size(1225, 680)
        Me.tcContainer.TabIndex = 103
        '
        'tpCFOPEntrada
        '
        Me.tpCFOPEntrada.Controls.Add(Me.cmbCFOP)
        Me.tpCFOPEntrada.Controls.Add(Me.Label103)
        Me.tpCFOPEntrada.Controls.Add(Me.dtgEntradaDetalhe)
        Me.tpCFOPEntrada.Controls.Add(Me.dtgEntrada)
        Me.tpCFOPEntrada.Location = New System.Drawing.Point(4, 22)
        Me.tpCFOPEntrada.Name = "tpCFOPEntrada"
        Me.tpCFOPEntrada.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCFOPEntrada.Size = New System.Drawing.Size(1217, 654)
        Me.tpCFOPEntrada.TabIndex = 0
        Me.tpCFOPEntrada.Text = "Lançamentos CFOP Entrada"
        Me.tpCFOPEntrada.UseVisualStyleBackColor = True
        '
        'cmbCFOP
        '
        Me.cmbCFOP.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCFOP.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCFOP.FormattingEnabled = True
        Me.cmbCFOP.Location = New System.Drawing.Point(750, 36)
        Me.cmbCFOP.Name = "cmbCFOP"
        Me.cmbCFOP.Size = New System.Drawing.Size(48, 21)
        Me.cmbCFOP.TabIndex = 108
        Me.cmbCFOP.Visible = False
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Gray
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(8, 316)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(1201, 19)
        Me.Label103.TabIndex = 104
        Me.Label103.Text = "Detalhamento por CST x Alíquota"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtgEntradaDetalhe
        '
        Me.dtgEntradaDetalhe.AllowUserToAddRows = False
        Me.dtgEntradaDetalhe.AllowUserToDeleteRows = False
        Me.dtgEntradaDetalhe.AllowUserToOrderColumns = True
        Me.dtgEntradaDetalhe.AllowUserToResizeColumns = False
        Me.dtgEntradaDetalhe.AllowUserToResizeRows = False
        Me.dtgEntradaDetalhe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgEntradaDetalhe.Location = New System.Drawing.Point(8, 338)
        Me.dtgEntradaDetalhe.Name = "dtgEntradaDetalhe"
        Me.dtgEntradaDetalhe.Size = New System.Drawing.Size(1201, 310)
        Me.dtgEntradaDetalhe.TabIndex = 98
        '
        'dtgEntrada
        '
        Me.dtgEntrada.AllowUserToAddRows = False
        Me.dtgEntrada.AllowUserToDeleteRows = False
        Me.dtgEntrada.AllowUserToOrderColumns = True
        Me.dtgEntrada.AllowUserToResizeColumns = False
        Me.dtgEntrada.AllowUserToResizeRows = False
        Me.dtgEntrada.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgEntrada.Location = New System.Drawing.Point(8, 10)
        Me.dtgEntrada.Name = "dtgEntrada"
        Me.dtgEntrada.Size = New System.Drawing.Size(1201, 303)
        Me.dtgEntrada.TabIndex = 95
        '
        'tpCFOPSaida
        '
        Me.tpCFOPSaida.Controls.Add(Me.Label98)
        Me.tpCFOPSaida.Controls.Add(Me.dtgSaidaDetalhe)
        Me.tpCFOPSaida.Controls.Add(Me.dtgSaida)
        Me.tpCFOPSaida.Location = New System.Drawing.Point(4, 22)
        Me.tpCFOPSaida.Name = "tpCFOPSaida"
        Me.tpCFOPSaida.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCFOPSaida.Size = New System.Drawing.Size(1217, 654)
        Me.tpCFOPSaida.TabIndex = 1
        Me.tpCFOPSaida.Text = "Lançamentos CFOP Saída"
        Me.tpCFOPSaida.UseVisualStyleBackColor = True
        '
        'dtgSaidaDetalhe
        '
        Me.dtgSaidaDetalhe.AllowUserToAddRows = False
        Me.dtgSaidaDetalhe.AllowUserToDeleteRows = False
        Me.dtgSaidaDetalhe.AllowUserToOrderColumns = True
        Me.dtgSaidaDetalhe.AllowUserToResizeColumns = False
        Me.dtgSaidaDetalhe.AllowUserToResizeRows = False
        Me.dtgSaidaDetalhe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgSaidaDetalhe.Location = New System.Drawing.Point(8, 338)
        Me.dtgSaidaDetalhe.Name = "dtgSaidaDetalhe"
        Me.dtgSaidaDetalhe.Size = New System.Drawing.Size(1201, 310)
        Me.dtgSaidaDetalhe.TabIndex = 102
        '
        'dtgSaida
        '
        Me.dtgSaida.AllowUserToAddRows = False
        Me.dtgSaida.AllowUserToDeleteRows = False
        Me.dtgSaida.AllowUserToOrderColumns = True
        Me.dtgSaida.AllowUserToResizeColumns = False
        Me.dtgSaida.AllowUserToResizeRows = False
        Me.dtgSaida.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgSaida.Location = New System.Drawing.Point(8, 10)
        Me.dtgSaida.Name = "dtgSaida"
        Me.dtgSaida.Size = New System.Drawing.Size(1201, 303)
        Me.dtgSaida.TabIndex = 99
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1203, 622)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "IPI"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(6, 30)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(399, 288)
        Me.GroupBox7.TabIndex = 119
        Me.GroupBox7.TabStop = False
        '
        'txtSCIPI
        '
        Me.txtSCIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSCIPI.Location = New System.Drawing.Point(299, 148)
        Me.txtSCIPI.Name = "txtSCIPI"
        Me.txtSCIPI.ReadOnly = True
        Me.txtSCIPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSCIPI.Size = New System.Drawing.Size(93, 20)
        Me.txtSCIPI.TabIndex = 31
        '
        'label200
        '
        Me.label200.BackColor = System.Drawing.Color.LightSteelBlue
        Me.label200.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label200.CausesValidation = False
        Me.label200.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.label200.Location = New System.Drawing.Point(273, 148)
        Me.label200.Name = "label200"
        Me.label200.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.label200.Size = New System.Drawing.Size(27, 20)
        Me.label200.TabIndex = 30
        '
        'lblSTIPI
        '
        Me.lblSTIPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSTIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSTIPI.CausesValidation = False
        Me.lblSTIPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblSTIPI.Location = New System.Drawing.Point(38, 148)
        Me.lblSTIPI.Name = "lblSTIPI"
        Me.lblSTIPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblSTIPI.Size = New System.Drawing.Size(236, 20)
        Me.lblSTIPI.TabIndex = 29
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label164.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label164.CausesValidation = False
        Me.Label164.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label164.Location = New System.Drawing.Point(6, 148)
        Me.Label164.Name = "Label164"
        Me.Label164.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label164.Size = New System.Drawing.Size(33, 20)
        Me.Label164.TabIndex = 28
        '
        'txtVL_OC_IPI
        '
        Me.txtVL_OC_IPI.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_OC_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OC_IPI.Location = New System.Drawing.Point(299, 129)
        Me.txtVL_OC_IPI.Name = "txtVL_OC_IPI"
        Me.txtVL_OC_IPI.ReadOnly = True
        Me.txtVL_OC_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OC_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_OC_IPI.TabIndex = 27
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label163.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label163.CausesValidation = False
        Me.Label163.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label163.Location = New System.Drawing.Point(6, 167)
        Me.Label163.Name = "Label163"
        Me.Label163.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label163.Size = New System.Drawing.Size(33, 20)
        Me.Label163.TabIndex = 40
        '
        'Label162
        '
        Me.Label162.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label162.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label162.CausesValidation = False
        Me.Label162.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label162.Location = New System.Drawing.Point(273, 129)
        Me.Label162.Name = "Label162"
        Me.Label162.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label162.Size = New System.Drawing.Size(27, 20)
        Me.Label162.TabIndex = 26
        '
        'lblVL_SD_ANT_IPI
        '
        Me.lblVL_SD_ANT_IPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SD_ANT_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SD_ANT_IPI.CausesValidation = False
        Me.lblVL_SD_ANT_IPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SD_ANT_IPI.Location = New System.Drawing.Point(38, 167)
        Me.lblVL_SD_ANT_IPI.Name = "lblVL_SD_ANT_IPI"
        Me.lblVL_SD_ANT_IPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SD_ANT_IPI.Size = New System.Drawing.Size(236, 20)
        Me.lblVL_SD_ANT_IPI.TabIndex = 41
        '
        'lblVL_OC_IPI
        '
        Me.lblVL_OC_IPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_OC_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_OC_IPI.CausesValidation = False
        Me.lblVL_OC_IPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_OC_IPI.Location = New System.Drawing.Point(38, 129)
        Me.lblVL_OC_IPI.Name = "lblVL_OC_IPI"
        Me.lblVL_OC_IPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_OC_IPI.Size = New System.Drawing.Size(236, 20)
        Me.lblVL_OC_IPI.TabIndex = 25
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label159.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label159.CausesValidation = False
        Me.Label159.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label159.Location = New System.Drawing.Point(6, 129)
        Me.Label159.Name = "Label159"
        Me.Label159.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label159.Size = New System.Drawing.Size(33, 20)
        Me.Label159.TabIndex = 24
        '
        'txtVL_SD_ANT_IPI
        '
        Me.txtVL_SD_ANT_IPI.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_SD_ANT_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SD_ANT_IPI.Location = New System.Drawing.Point(299, 167)
        Me.txtVL_SD_ANT_IPI.Name = "txtVL_SD_ANT_IPI"
        Me.txtVL_SD_ANT_IPI.ReadOnly = True
        Me.txtVL_SD_ANT_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SD_ANT_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SD_ANT_IPI.TabIndex = 43
        '
        'txtVL_CRED_IPI
        '
        Me.txtVL_CRED_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_CRED_IPI.Location = New System.Drawing.Point(299, 110)
        Me.txtVL_CRED_IPI.Name = "txtVL_CRED_IPI"
        Me.txtVL_CRED_IPI.ReadOnly = True
        Me.txtVL_CRED_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_CRED_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_CRED_IPI.TabIndex = 23
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label158.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label158.CausesValidation = False
        Me.Label158.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label158.Location = New System.Drawing.Point(6, 186)
        Me.Label158.Name = "Label158"
        Me.Label158.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label158.Size = New System.Drawing.Size(33, 20)
        Me.Label158.TabIndex = 44
        '
        'LABEL220
        '
        Me.LABEL220.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LABEL220.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LABEL220.CausesValidation = False
        Me.LABEL220.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.LABEL220.Location = New System.Drawing.Point(273, 110)
        Me.LABEL220.Name = "LABEL220"
        Me.LABEL220.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.LABEL220.Size = New System.Drawing.Size(27, 20)
        Me.LABEL220.TabIndex = 22
        '
        'lblTCIPI
        '
        Me.lblTCIPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTCIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTCIPI.CausesValidation = False
        Me.lblTCIPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTCIPI.Location = New System.Drawing.Point(38, 186)
        Me.lblTCIPI.Name = "lblTCIPI"
        Me.lblTCIPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTCIPI.Size = New System.Drawing.Size(236, 20)
        Me.lblTCIPI.TabIndex = 45
        '
        'lblCR_ENTR
        '
        Me.lblCR_ENTR.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCR_ENTR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCR_ENTR.CausesValidation = False
        Me.lblCR_ENTR.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblCR_ENTR.Location = New System.Drawing.Point(38, 110)
        Me.lblCR_ENTR.Name = "lblCR_ENTR"
        Me.lblCR_ENTR.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblCR_ENTR.Size = New System.Drawing.Size(236, 20)
        Me.lblCR_ENTR.TabIndex = 21
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label154.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label154.CausesValidation = False
        Me.Label154.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label154.Location = New System.Drawing.Point(6, 110)
        Me.Label154.Name = "Label154"
        Me.Label154.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label154.Size = New System.Drawing.Size(33, 20)
        Me.Label154.TabIndex = 20
        '
        'txtTCIPI
        '
        Me.txtTCIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTCIPI.Location = New System.Drawing.Point(299, 186)
        Me.txtTCIPI.Name = "txtTCIPI"
        Me.txtTCIPI.ReadOnly = True
        Me.txtTCIPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTCIPI.Size = New System.Drawing.Size(93, 20)
        Me.txtTCIPI.TabIndex = 47
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label153.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label153.CausesValidation = False
        Me.Label153.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label153.Location = New System.Drawing.Point(6, 224)
        Me.Label153.Name = "Label153"
        Me.Label153.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label153.Size = New System.Drawing.Size(33, 20)
        Me.Label153.TabIndex = 48
        '
        'lblVL_SD_IPI
        '
        Me.lblVL_SD_IPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SD_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SD_IPI.CausesValidation = False
        Me.lblVL_SD_IPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SD_IPI.Location = New System.Drawing.Point(38, 224)
        Me.lblVL_SD_IPI.Name = "lblVL_SD_IPI"
        Me.lblVL_SD_IPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SD_IPI.Size = New System.Drawing.Size(236, 20)
        Me.lblVL_SD_IPI.TabIndex = 49
        '
        'txtVL_SD_IPI
        '
        Me.txtVL_SD_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SD_IPI.Location = New System.Drawing.Point(299, 224)
        Me.txtVL_SD_IPI.Name = "txtVL_SD_IPI"
        Me.txtVL_SD_IPI.ReadOnly = True
        Me.txtVL_SD_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SD_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SD_IPI.TabIndex = 51
        '
        'txtTDIPI
        '
        Me.txtTDIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDIPI.Location = New System.Drawing.Point(299, 72)
        Me.txtTDIPI.Name = "txtTDIPI"
        Me.txtTDIPI.ReadOnly = True
        Me.txtTDIPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTDIPI.Size = New System.Drawing.Size(93, 20)
        Me.txtTDIPI.TabIndex = 11
        '
        'Label142
        '
        Me.Label142.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label142.CausesValidation = False
        Me.Label142.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label142.Location = New System.Drawing.Point(273, 72)
        Me.Label142.Name = "Label142"
        Me.Label142.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label142.Size = New System.Drawing.Size(27, 20)
        Me.Label142.TabIndex = 10
        '
        'lblTDIPI
        '
        Me.lblTDIPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTDIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTDIPI.CausesValidation = False
        Me.lblTDIPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTDIPI.Location = New System.Drawing.Point(38, 72)
        Me.lblTDIPI.Name = "lblTDIPI"
        Me.lblTDIPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTDIPI.Size = New System.Drawing.Size(236, 20)
        Me.lblTDIPI.TabIndex = 9
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label139.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label139.CausesValidation = False
        Me.Label139.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label139.Location = New System.Drawing.Point(6, 72)
        Me.Label139.Name = "Label139"
        Me.Label139.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label139.Size = New System.Drawing.Size(33, 20)
        Me.Label139.TabIndex = 8
        '
        'txtVL_OD_IPI
        '
        Me.txtVL_OD_IPI.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtVL_OD_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_OD_IPI.Location = New System.Drawing.Point(299, 53)
        Me.txtVL_OD_IPI.Name = "txtVL_OD_IPI"
        Me.txtVL_OD_IPI.ReadOnly = True
        Me.txtVL_OD_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_OD_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_OD_IPI.TabIndex = 7
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label138.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label138.CausesValidation = False
        Me.Label138.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label138.Location = New System.Drawing.Point(6, 243)
        Me.Label138.Name = "Label138"
        Me.Label138.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label138.Size = New System.Drawing.Size(33, 20)
        Me.Label138.TabIndex = 60
        '
        'Label137
        '
        Me.Label137.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label137.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label137.CausesValidation = False
        Me.Label137.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label137.Location = New System.Drawing.Point(273, 53)
        Me.Label137.Name = "Label137"
        Me.Label137.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label137.Size = New System.Drawing.Size(27, 20)
        Me.Label137.TabIndex = 6
        '
        'lblVL_SC_IPI
        '
        Me.lblVL_SC_IPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_SC_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_SC_IPI.CausesValidation = False
        Me.lblVL_SC_IPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_SC_IPI.Location = New System.Drawing.Point(38, 243)
        Me.lblVL_SC_IPI.Name = "lblVL_SC_IPI"
        Me.lblVL_SC_IPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_SC_IPI.Size = New System.Drawing.Size(236, 20)
        Me.lblVL_SC_IPI.TabIndex = 61
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label135.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label135.CausesValidation = False
        Me.Label135.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label135.Location = New System.Drawing.Point(6, 53)
        Me.Label135.Name = "Label135"
        Me.Label135.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label135.Size = New System.Drawing.Size(33, 20)
        Me.Label135.TabIndex = 4
        '
        'txtVL_DEB_IPI
        '
        Me.txtVL_DEB_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_DEB_IPI.Location = New System.Drawing.Point(299, 34)
        Me.txtVL_DEB_IPI.Name = "txtVL_DEB_IPI"
        Me.txtVL_DEB_IPI.ReadOnly = True
        Me.txtVL_DEB_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_DEB_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_DEB_IPI.TabIndex = 3
        '
        'txtVL_SC_IPI
        '
        Me.txtVL_SC_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_SC_IPI.Location = New System.Drawing.Point(299, 243)
        Me.txtVL_SC_IPI.Name = "txtVL_SC_IPI"
        Me.txtVL_SC_IPI.ReadOnly = True
        Me.txtVL_SC_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_SC_IPI.Size = New System.Drawing.Size(93, 20)
        Me.txtVL_SC_IPI.TabIndex = 63
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.Color.Yellow
        Me.Label133.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label133.CausesValidation = False
        Me.Label133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label133.Location = New System.Drawing.Point(6, 15)
        Me.Label133.Name = "Label133"
        Me.Label133.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label133.Size = New System.Drawing.Size(386, 20)
        Me.Label133.TabIndex = 64
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label131
        '
        Me.Label131.BackColor = System.Drawing.Color.Yellow
        Me.Label131.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label131.CausesValidation = False
        Me.Label131.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label131.Location = New System.Drawing.Point(6, 91)
        Me.Label131.Name = "Label131"
        Me.Label131.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label131.Size = New System.Drawing.Size(386, 20)
        Me.Label131.TabIndex = 65
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label130.CausesValidation = False
        Me.Label130.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label130.Location = New System.Drawing.Point(6, 34)
        Me.Label130.Name = "Label130"
        Me.Label130.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label130.Size = New System.Drawing.Size(33, 20)
        Me.Label130.TabIndex = 0
        '
        'lblVL_OD_IPI
        '
        Me.lblVL_OD_IPI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_OD_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_OD_IPI.CausesValidation = False
        Me.lblVL_OD_IPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_OD_IPI.Location = New System.Drawing.Point(38, 53)
        Me.lblVL_OD_IPI.Name = "lblVL_OD_IPI"
        Me.lblVL_OD_IPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_OD_IPI.Size = New System.Drawing.Size(236, 20)
        Me.lblVL_OD_IPI.TabIndex = 5
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label126.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label126.CausesValidation = False
        Me.Label126.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label126.Location = New System.Drawing.Point(273, 167)
        Me.Label126.Name = "Label126"
        Me.Label126.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label126.Size = New System.Drawing.Size(27, 20)
        Me.Label126.TabIndex = 42
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label125.CausesValidation = False
        Me.Label125.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label125.Location = New System.Drawing.Point(273, 186)
        Me.Label125.Name = "Label125"
        Me.Label125.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label125.Size = New System.Drawing.Size(27, 20)
        Me.Label125.TabIndex = 46
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label124.CausesValidation = False
        Me.Label124.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label124.Location = New System.Drawing.Point(273, 224)
        Me.Label124.Name = "Label124"
        Me.Label124.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label124.Size = New System.Drawing.Size(27, 20)
        Me.Label124.TabIndex = 50
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label121.CausesValidation = False
        Me.Label121.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label121.Location = New System.Drawing.Point(273, 243)
        Me.Label121.Name = "Label121"
        Me.Label121.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label121.Size = New System.Drawing.Size(27, 20)
        Me.Label121.TabIndex = 62
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
