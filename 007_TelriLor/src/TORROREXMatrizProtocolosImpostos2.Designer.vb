Partial Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento abaixo é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TORROREXMatrizProtocolosImpostos2))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabCadastroProtocolos = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbTipoAcordoUF = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtProtocoloUF = New System.Windows.Forms.TextBox()
        Me.txtVigenciaInicioProtocoloUF = New System.Windows.Forms.DateTimePicker()
        Me.txtVigenciaFinalProtocoloUF = New System.Windows.Forms.DateTimePicker()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.GroupUF = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.chkVar = New System.Windows.Forms.CheckBox()
        Me.chkAtc = New System.Windows.Forms.CheckBox()
        Me.chkInd = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmbUFDestinoUF = New System.Windows.Forms.ComboBox()
        Me.btnFiltroUf = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtPesquisaUf = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbUFOrigemUF = New System.Windows.Forms.ComboBox()
        Me.btnMultiplosUF = New System.Windows.Forms.Button()
        Me.txtVigenciaFinalUF = New System.Windows.Forms.DateTimePicker()
        Me.txtVigenciaInicioUF = New System.Windows.Forms.DateTimePicker()
        Me.cmbUFDestino = New System.Windows.Forms.ComboBox()
        Me.cmbUFOrigem = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblContProtocolos = New System.Windows.Forms.Label()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtPesquisarProtocolo = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTemplate = New System.Windows.Forms.ToolStripButton()
        Me.btnExportExcel = New System.Windows.Forms.ToolStripButton()
        Me.btnUploadExcel = New System.Windows.Forms.ToolStripButton()
        Me.AplicarParaProducao = New System.Windows.Forms.ToolStripButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupProtocolo = New System.Windows.Forms.GroupBox()
        Me.cmbTipoAcordo = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtVigenciaFinal = New System.Windows.Forms.DateTimePicker()
        Me.txtVigenciaInicio = New System.Windows.Forms.DateTimePicker()
        Me.txtLinkWeb = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpeInterEstProtoc = New System.Windows.Forms.TextBox()
        Me.txtProtocolo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabCadastroUF = New System.Windows.Forms.TabPage()
        Me.lblContUF = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.LBMultiplos = New System.Windows.Forms.ListBox()
        Me.DataGridView6 = New System.Windows.Forms.DataGridView()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSairUF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.txtPesquisarProtocoloUF = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshUF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovoUF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarUF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluirUF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTemplateUF = New System.Windows.Forms.ToolStripButton()
        Me.btnExportExcelUF = New System.Windows.Forms.ToolStripButton()
        Me.btnUploadExcelUF = New System.Windows.Forms.ToolStripButton()
        Me.dtgProtocolos = New System.Windows.Forms.DataGridView()
        Me.TabCadastroReferenciais = New System.Windows.Forms.TabPage()
        Me.lblContReferenciais = New System.Windows.Forms.Label()
        Me.chkRefAssociados = New System.Windows.Forms.CheckBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btnSairRef = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.txtPesquisaProtocoloRef = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshRef = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovoRef = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarRef = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluirRef = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTemplateRef = New System.Windows.Forms.ToolStripButton()
        Me.btnExportExcelRef = New System.Windows.Forms.ToolStripButton()
        Me.btnUploadExcelRef = New System.Windows.Forms.ToolStripButton()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.dtgProtocolosRef = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.btnFiltroUfRef = New System.Windows.Forms.Button()
        Me.cmbUFDestinoRef = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cmbUFOrigemRef = New System.Windows.Forms.ComboBox()
        Me.cmbTipoAcordoRef = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnFiltroNCM = New System.Windows.Forms.Button()
        Me.txtFiltroNCM = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.btnMultiplosRef = New System.Windows.Forms.Button()
        Me.txtVigenciaFinalRef = New System.Windows.Forms.DateTimePicker()
        Me.txtVigenciaInicioRef = New System.Windows.Forms.DateTimePicker()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.txtVigenciaFinalProtocoloRef = New System.Windows.Forms.DateTimePicker()
        Me.txtVigenciaInicioProtocoloRef = New System.Windows.Forms.DateTimePicker()
        Me.txtProtocoloRef = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabAssociacao = New System.Windows.Forms.TabPage()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.DataGridView9 = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.dtgProtocolosAss = New System.Windows.Forms.DataGridView()
        Me.btnPesquisarProdutoDatagridview1 = New System.Windows.Forms.Button()
        Me.lblStatusDataGridView1 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtPesquisarProdutoDatagridView8 = New System.Windows.Forms.TextBox()
        Me.DataGridView8 = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnPesquisarProduto = New System.Windows.Forms.Button()
        Me.lblStatus_dtgProtocolosProdutos = New System.Windows.Forms.Label()
        Me.txtPesquisaProduto = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.dtgProtocolosProdutos = New System.Windows.Forms.DataGridView()
        Me.btnMesclar = New System.Windows.Forms.Button()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.BtnSairAss = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.txtPesquisaProtocoloAss = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshAss = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEditar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarAss = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluirAss = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExportExcelAss = New System.Windows.Forms.ToolStripButton()
        Me.btnUploadExcelAss = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnSelAll = New System.Windows.Forms.Button()
        Me.btnPesquisarUfs = New System.Windows.Forms.Button()
        Me.lblStatus_dtgProtocolosUF = New System.Windows.Forms.Label()
        Me.txtPesquisarUFs = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.dtgProtocolosUF = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbTipoAcordoAss = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtLinkAss = New System.Windows.Forms.LinkLabel()
        Me.txtDescricaoAss = New System.Windows.Forms.TextBox()
        Me.txtVigenciaFinalAss = New System.Windows.Forms.DateTimePicker()
        Me.txtVigenciaInicioAss = New System.Windows.Forms.DateTimePicker()
        Me.txtProtocolosAss = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabImpExp = New System.Windows.Forms.TabPage()
        Me.chkInter = New System.Windows.Forms.CheckBox()
        Me.chkVarejo = New System.Windows.Forms.CheckBox()
        Me.chkAtacado = New System.Windows.Forms.CheckBox()
        Me.chkIndustrial = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DataGridView7 = New System.Windows.Forms.DataGridView()
        Me.lblContImport = New System.Windows.Forms.Label()
        Me.GroupPesqNCM = New System.Windows.Forms.GroupBox()
        Me.btnMultiplos = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnPesquisaNCM = New System.Windows.Forms.Button()
        Me.txtPesquisaNCM = New System.Windows.Forms.TextBox()
        Me.DataGridView5 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.btnSairExp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.txtProtocoloExp = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshExp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarExp = New System.Windows.Forms.ToolStripButton()
        Me.btnExcluirExp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTemplateExp = New System.Windows.Forms.ToolStripButton()
        Me.btnExportExcelExp = New System.Windows.Forms.ToolStripButton()
        Me.btnUploadExcelExp = New System.Windows.Forms.ToolStripButton()
        Me.btnBuscaSefaz = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbPesqUFOrigemImp = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel10 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbPesqUFDestinoImp = New System.Windows.Forms.ToolStripComboBox()
        Me.TabPesqRefxPro = New System.Windows.Forms.TabPage()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.DataGridView16 = New System.Windows.Forms.DataGridView()
        Me.chkInter2 = New System.Windows.Forms.CheckBox()
        Me.chkVarejo2 = New System.Windows.Forms.CheckBox()
        Me.chkAtacado2 = New System.Windows.Forms.CheckBox()
        Me.chkIndustrial2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.btnMultiplos_dtgRefxProtocolo = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnPesquisa_RefxProduto = New System.Windows.Forms.Button()
        Me.txtPesquisaProtocoloRef_Protocolo = New System.Windows.Forms.TextBox()
        Me.lblContPesquisa = New System.Windows.Forms.Label()
        Me.dtgRefxProtocolo = New System.Windows.Forms.DataGridView()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.btnSairPesqRef = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.txtPesquisaPesqRef = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshPesqRef = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarPesqRef = New System.Windows.Forms.ToolStripButton()
        Me.btnExluirPesqRef = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExportExcelPesqRef = New System.Windows.Forms.ToolStripButton()
        Me.btnUploadExcelPesqRef = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbPesqUFOrigem = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbPesqUFDestino = New System.Windows.Forms.ToolStripComboBox()
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.DataGridView10 = New System.Windows.Forms.DataGridView()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.DataGridView11 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel11 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel12 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel13 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.DataGridView12 = New System.Windows.Forms.DataGridView()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.DataGridView13 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip7 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel14 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel15 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox3 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel16 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox4 = New System.Windows.Forms.ToolStripComboBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.DataGridView14 = New System.Windows.Forms.DataGridView()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.DataGridView15 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip8 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel17 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel18 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox5 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel19 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox6 = New System.Windows.Forms.ToolStripComboBox()
        Me.TabControl1.SuspendLayout()
        Me.TabCadastroProtocolos.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupUF.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupProtocolo.SuspendLayout()
        Me.TabCadastroUF.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dtgProtocolos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastroReferenciais.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgProtocolosRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabAssociacao.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.dtgProtocolosAss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dtgProtocolosProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dtgProtocolosUF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabImpExp.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPesqNCM.SuspendLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip4.SuspendLayout()
        Me.TabPesqRefxPro.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        CType(Me.DataGridView16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        CType(Me.dtgRefxProtocolo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip5.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip6.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.DataGridView12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.DataGridView13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip7.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.DataGridView14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        CType(Me.DataGridView15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip8.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabCadastroProtocolos)
        Me.TabControl1.Controls.Add(Me.TabCadastroUF)
        Me.TabControl1.Controls.Add(Me.TabCadastroReferenciais)
        Me.TabControl1.Controls.Add(Me.TabAssociacao)
        Me.TabControl1.Controls.Add(Me.TabImpExp)
        Me.TabControl1.Controls.Add(Me.TabPesqRefxPro)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1270, 684)
        Me.TabControl1.TabIndex = 2
        '
        'TabCadastroProtocolos
        '
        Me.TabCadastroProtocolos.Controls.Add(Me.GroupBox12)
        Me.TabCadastroProtocolos.Controls.Add(Me.DataGridView3)
        Me.TabCadastroProtocolos.Controls.Add(Me.GroupUF)
        Me.TabCadastroProtocolos.Controls.Add(Me.lblContProtocolos)
        Me.TabCadastroProtocolos.Controls.Add(Me.ToolStrip)
        Me.TabCadastroProtocolos.Controls.Add(Me.DataGridView1)
        Me.TabCadastroProtocolos.Controls.Add(Me.GroupProtocolo)
        Me.TabCadastroProtocolos.Location = New System.Drawing.Point(4, 22)
        Me.TabCadastroProtocolos.Name = "TabCadastroProtocolos"
        Me.TabCadastroProtocolos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastroProtocolos.Size = New System.Drawing.Size(1262, 658)
        Me.TabCadastroProtocolos.TabIndex = 0
        Me.TabCadastroProtocolos.Text = "Cadastro Protocolos e UF"
        Me.TabCadastroProtocolos.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label1)
        Me.GroupBox12.Controls.Add(Me.Label2)
        Me.GroupBox12.Controls.Add(Me.cmbTipoAcordoUF)
        Me.GroupBox12.Controls.Add(Me.Label32)
        Me.GroupBox12.Controls.Add(Me.Label3)
        Me.GroupBox12.Controls.Add(Me.txtProtocoloUF)
        Me.GroupBox12.Controls.Add(Me.txtVigenciaInicioProtocoloUF)
        Me.GroupBox12.Controls.Add(Me.txtVigenciaFinalProtocoloUF)
        Me.GroupBox12.Location = New System.Drawing.Point(1231, 344)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(315, 212)
        Me.GroupBox12.TabIndex = 157
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Invisiveis"
        Me.GroupBox12.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Protocolo :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Vigência Inicio Protocolo :"
        '
        'cmbTipoAcordoUF
        '
        Me.cmbTipoAcordoUF.FormattingEnabled = True
        Me.cmbTipoAcordoUF.Location = New System.Drawing.Point(86, 98)
        Me.cmbTipoAcordoUF.Name = "cmbTipoAcordoUF"
        Me.cmbTipoAcordoUF.Size = New System.Drawing.Size(121, 21)
        Me.cmbTipoAcordoUF.TabIndex = 23
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(11, 105)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(71, 13)
        Me.Label32.TabIndex = 22
        Me.Label32.Text = "Tipo Acordo :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Vigência Final Protocolo :"
        '
        'txtProtocoloUF
        '
        Me.txtProtocoloUF.Location = New System.Drawing.Point(70, 21)
        Me.txtProtocoloUF.Name = "txtProtocoloUF"
        Me.txtProtocoloUF.Size = New System.Drawing.Size(224, 20)
        Me.txtProtocoloUF.TabIndex = 9
        '
        'txtVigenciaInicioProtocoloUF
        '
        Me.txtVigenciaInicioProtocoloUF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicioProtocoloUF.Location = New System.Drawing.Point(140, 48)
        Me.txtVigenciaInicioProtocoloUF.Name = "txtVigenciaInicioProtocoloUF"
        Me.txtVigenciaInicioProtocoloUF.Size = New System.Drawing.Size(154, 20)
        Me.txtVigenciaInicioProtocoloUF.TabIndex = 10
        '
        'txtVigenciaFinalProtocoloUF
        '
        Me.txtVigenciaFinalProtocoloUF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaFinalProtocoloUF.Location = New System.Drawing.Point(140, 75)
        Me.txtVigenciaFinalProtocoloUF.Name = "txtVigenciaFinalProtocoloUF"
        Me.txtVigenciaFinalProtocoloUF.Size = New System.Drawing.Size(154, 20)
        Me.txtVigenciaFinalProtocoloUF.TabIndex = 11
        '
        'DataGridView3
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView3.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView3.Location = New System.Drawing.Point(6, 244)
        Me.DataGridView3.Name = "DataGridView3"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView3.Size = New System.Drawing.Size(1242, 408)
        Me.DataGridView3.TabIndex = 156
        '
        'GroupUF
        '
        Me.GroupUF.Controls.Add(Me.GroupBox11)
        Me.GroupUF.Controls.Add(Me.GroupBox10)
        Me.GroupUF.Controls.Add(Me.txtVigenciaFinalUF)
        Me.GroupUF.Controls.Add(Me.txtVigenciaInicioUF)
        Me.GroupUF.Controls.Add(Me.cmbUFDestino)
        Me.GroupUF.Controls.Add(Me.cmbUFOrigem)
        Me.GroupUF.Controls.Add(Me.Label12)
        Me.GroupUF.Controls.Add(Me.Label11)
        Me.GroupUF.Controls.Add(Me.Label10)
        Me.GroupUF.Controls.Add(Me.Label9)
        Me.GroupUF.Location = New System.Drawing.Point(813, 39)
        Me.GroupUF.Name = "GroupUF"
        Me.GroupUF.Size = New System.Drawing.Size(446, 199)
        Me.GroupUF.TabIndex = 155
        Me.GroupUF.TabStop = False
        Me.GroupUF.Text = "UFs Ref. Protocolos"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.chkVar)
        Me.GroupBox11.Controls.Add(Me.chkAtc)
        Me.GroupBox11.Controls.Add(Me.chkInd)
        Me.GroupBox11.Location = New System.Drawing.Point(221, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(218, 41)
        Me.GroupBox11.TabIndex = 32
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Atividade : "
        '
        'chkVar
        '
        Me.chkVar.AutoSize = True
        Me.chkVar.Location = New System.Drawing.Point(158, 17)
        Me.chkVar.Name = "chkVar"
        Me.chkVar.Size = New System.Drawing.Size(56, 17)
        Me.chkVar.TabIndex = 19
        Me.chkVar.Text = "Varejo"
        Me.chkVar.UseVisualStyleBackColor = True
        '
        'chkAtc
        '
        Me.chkAtc.AutoSize = True
        Me.chkAtc.Location = New System.Drawing.Point(86, 18)
        Me.chkAtc.Name = "chkAtc"
        Me.chkAtc.Size = New System.Drawing.Size(66, 17)
        Me.chkAtc.TabIndex = 18
        Me.chkAtc.Text = "Atacado"
        Me.chkAtc.UseVisualStyleBackColor = True
        '
        'chkInd
        '
        Me.chkInd.AutoSize = True
        Me.chkInd.Location = New System.Drawing.Point(14, 18)
        Me.chkInd.Name = "chkInd"
        Me.chkInd.Size = New System.Drawing.Size(66, 17)
        Me.chkInd.TabIndex = 13
        Me.chkInd.Text = "Indústria"
        Me.chkInd.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Button1)
        Me.GroupBox10.Controls.Add(Me.cmbUFDestinoUF)
        Me.GroupBox10.Controls.Add(Me.btnFiltroUf)
        Me.GroupBox10.Controls.Add(Me.Label37)
        Me.GroupBox10.Controls.Add(Me.txtPesquisaUf)
        Me.GroupBox10.Controls.Add(Me.Label38)
        Me.GroupBox10.Controls.Add(Me.Label30)
        Me.GroupBox10.Controls.Add(Me.cmbUFOrigemUF)
        Me.GroupBox10.Controls.Add(Me.btnMultiplosUF)
        Me.GroupBox10.Location = New System.Drawing.Point(7, 105)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(433, 90)
        Me.GroupBox10.TabIndex = 31
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Filtrar por UFs "
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.Filter2HS
        Me.Button1.Location = New System.Drawing.Point(144, 52)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(33, 23)
        Me.Button1.TabIndex = 28
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmbUFDestinoUF
        '
        Me.cmbUFDestinoUF.FormattingEnabled = True
        Me.cmbUFDestinoUF.Location = New System.Drawing.Point(74, 53)
        Me.cmbUFDestinoUF.Name = "cmbUFDestinoUF"
        Me.cmbUFDestinoUF.Size = New System.Drawing.Size(67, 21)
        Me.cmbUFDestinoUF.TabIndex = 1
        '
        'btnFiltroUf
        '
        Me.btnFiltroUf.Image = My.Resources.Resources.Filter2HS
        Me.btnFiltroUf.Location = New System.Drawing.Point(387, 47)
        Me.btnFiltroUf.Name = "btnFiltroUf"
        Me.btnFiltroUf.Size = New System.Drawing.Size(33, 23)
        Me.btnFiltroUf.TabIndex = 21
        Me.btnFiltroUf.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 57)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(69, 13)
        Me.Label37.TabIndex = 3
        Me.Label37.Text = "UF Destino : "
        '
        'txtPesquisaUf
        '
        Me.txtPesquisaUf.Location = New System.Drawing.Point(240, 50)
        Me.txtPesquisaUf.Name = "txtPesquisaUf"
        Me.txtPesquisaUf.Size = New System.Drawing.Size(143, 20)
        Me.txtPesquisaUf.TabIndex = 20
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(5, 31)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(66, 13)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "UF Origem : "
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(183, 57)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(60, 13)
        Me.Label30.TabIndex = 19
        Me.Label30.Text = "Filtrar UFs :"
        '
        'cmbUFOrigemUF
        '
        Me.cmbUFOrigemUF.FormattingEnabled = True
        Me.cmbUFOrigemUF.Location = New System.Drawing.Point(74, 25)
        Me.cmbUFOrigemUF.Name = "cmbUFOrigemUF"
        Me.cmbUFOrigemUF.Size = New System.Drawing.Size(67, 21)
        Me.cmbUFOrigemUF.TabIndex = 0
        '
        'btnMultiplosUF
        '
        Me.btnMultiplosUF.Location = New System.Drawing.Point(256, 22)
        Me.btnMultiplosUF.Name = "btnMultiplosUF"
        Me.btnMultiplosUF.Size = New System.Drawing.Size(100, 23)
        Me.btnMultiplosUF.TabIndex = 5
        Me.btnMultiplosUF.Text = "Multiplos"
        Me.btnMultiplosUF.UseVisualStyleBackColor = True
        '
        'txtVigenciaFinalUF
        '
        Me.txtVigenciaFinalUF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaFinalUF.Location = New System.Drawing.Point(307, 78)
        Me.txtVigenciaFinalUF.Name = "txtVigenciaFinalUF"
        Me.txtVigenciaFinalUF.Size = New System.Drawing.Size(132, 20)
        Me.txtVigenciaFinalUF.TabIndex = 15
        '
        'txtVigenciaInicioUF
        '
        Me.txtVigenciaInicioUF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicioUF.Location = New System.Drawing.Point(307, 51)
        Me.txtVigenciaInicioUF.Name = "txtVigenciaInicioUF"
        Me.txtVigenciaInicioUF.Size = New System.Drawing.Size(132, 20)
        Me.txtVigenciaInicioUF.TabIndex = 14
        '
        'cmbUFDestino
        '
        Me.cmbUFDestino.FormattingEnabled = True
        Me.cmbUFDestino.Location = New System.Drawing.Point(87, 43)
        Me.cmbUFDestino.Name = "cmbUFDestino"
        Me.cmbUFDestino.Size = New System.Drawing.Size(121, 21)
        Me.cmbUFDestino.TabIndex = 12
        '
        'cmbUFOrigem
        '
        Me.cmbUFOrigem.FormattingEnabled = True
        Me.cmbUFOrigem.Location = New System.Drawing.Point(87, 16)
        Me.cmbUFOrigem.Name = "cmbUFOrigem"
        Me.cmbUFOrigem.Size = New System.Drawing.Size(121, 21)
        Me.cmbUFOrigem.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(220, 85)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Vigência Final :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(219, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Vigência Inicio :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "UF Destino :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "UF Origem :"
        '
        'lblContProtocolos
        '
        Me.lblContProtocolos.AutoSize = True
        Me.lblContProtocolos.Location = New System.Drawing.Point(1093, 15)
        Me.lblContProtocolos.Name = "lblContProtocolos"
        Me.lblContProtocolos.Size = New System.Drawing.Size(83, 13)
        Me.lblContProtocolos.TabIndex = 154
        Me.lblContProtocolos.Text = "Qtde Registros :"
        '
        'ToolStrip
        '
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator4, Me.ToolStripLabel1, Me.txtPesquisarProtocolo, Me.ToolStripSeparator18, Me.btnRefresh, Me.ToolStripSeparator7, Me.btnNovo, Me.ToolStripSeparator10, Me.btnSalvar, Me.ToolStripSeparator11, Me.btnExcluir, Me.ToolStripSeparator6, Me.btnTemplate, Me.btnExportExcel, Me.btnUploadExcel, Me.AplicarParaProducao})
        Me.ToolStrip.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(521, 25)
        Me.ToolStrip.TabIndex = 10
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = CType(resources.GetObject("btnSair.Image"), System.Drawing.Image)
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripLabel1.Text = "Pesquisa Protocolo :"
        Me.ToolStripLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtPesquisarProtocolo
        '
        Me.txtPesquisarProtocolo.AutoSize = False
        Me.txtPesquisarProtocolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisarProtocolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPesquisarProtocolo.MaxLength = 18
        Me.txtPesquisarProtocolo.Name = "txtPesquisarProtocolo"
        Me.txtPesquisarProtocolo.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = CType(resources.GetObject("btnNovo.Image"), System.Drawing.Image)
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "Novo Registro"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = CType(resources.GetObject("btnSalvar.Image"), System.Drawing.Image)
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton1"
        Me.btnSalvar.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = CType(resources.GetObject("btnExcluir.Image"), System.Drawing.Image)
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "ToolStripButton1"
        Me.btnExcluir.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnTemplate
        '
        Me.btnTemplate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTemplate.Image = My.Resources.Resources.PageUpHS1
        Me.btnTemplate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTemplate.Name = "btnTemplate"
        Me.btnTemplate.Size = New System.Drawing.Size(23, 22)
        Me.btnTemplate.Text = "Template para Importação"
        '
        'btnExportExcel
        '
        Me.btnExportExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcel.Image = CType(resources.GetObject("btnExportExcel.Image"), System.Drawing.Image)
        Me.btnExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcel.Text = "ToolStripButton2"
        Me.btnExportExcel.ToolTipText = "Exportar para Excel"
        '
        'btnUploadExcel
        '
        Me.btnUploadExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcel.Image = CType(resources.GetObject("btnUploadExcel.Image"), System.Drawing.Image)
        Me.btnUploadExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcel.Name = "btnUploadExcel"
        Me.btnUploadExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcel.Text = "ToolStripButton1"
        Me.btnUploadExcel.ToolTipText = "Importar do Excel"
        '
        'AplicarParaProducao
        '
        Me.AplicarParaProducao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AplicarParaProducao.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.AplicarParaProducao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AplicarParaProducao.Name = "AplicarParaProducao"
        Me.AplicarParaProducao.Size = New System.Drawing.Size(23, 22)
        '
        'DataGridView1
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.Location = New System.Drawing.Point(6, 151)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.Size = New System.Drawing.Size(801, 87)
        Me.DataGridView1.TabIndex = 1
        '
        'GroupProtocolo
        '
        Me.GroupProtocolo.Controls.Add(Me.cmbTipoAcordo)
        Me.GroupProtocolo.Controls.Add(Me.Label29)
        Me.GroupProtocolo.Controls.Add(Me.txtVigenciaFinal)
        Me.GroupProtocolo.Controls.Add(Me.txtVigenciaInicio)
        Me.GroupProtocolo.Controls.Add(Me.txtLinkWeb)
        Me.GroupProtocolo.Controls.Add(Me.txtLeiICMSOpeInterEstProtoc)
        Me.GroupProtocolo.Controls.Add(Me.txtProtocolo)
        Me.GroupProtocolo.Controls.Add(Me.Label8)
        Me.GroupProtocolo.Controls.Add(Me.Label7)
        Me.GroupProtocolo.Controls.Add(Me.Label6)
        Me.GroupProtocolo.Controls.Add(Me.Label5)
        Me.GroupProtocolo.Controls.Add(Me.Label4)
        Me.GroupProtocolo.Location = New System.Drawing.Point(6, 39)
        Me.GroupProtocolo.Name = "GroupProtocolo"
        Me.GroupProtocolo.Size = New System.Drawing.Size(801, 106)
        Me.GroupProtocolo.TabIndex = 0
        Me.GroupProtocolo.TabStop = False
        Me.GroupProtocolo.Text = "Protocolo "
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
