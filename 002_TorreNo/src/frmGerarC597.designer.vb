Partial Class frmGerarC597
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbStatus = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbTipoDocumento = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbTipo = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtFiltroDoc = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolFiltros = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCFOP = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCFOPNao = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtUsoNFEntradaFiltro = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCSTPisCofins = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator()
        Me.CSTICMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCSTIcms = New System.Windows.Forms.ToolStripTextBox()
        Me.CSTIcmsCADPROD = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCSTIcmsCADPROD = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCSTIpi = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCOD_SIT = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtNCM = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCodItem = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLimparFiltros = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnSalvar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluir = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImprimirC597 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.txtCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbOrigemTela = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbObservacoesC595 = New System.Windows.Forms.ComboBox()
        Me.cmbCOD_AJ = New System.Windows.Forms.ComboBox()
        Me.frmICMS = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbUF = New System.Windows.Forms.ComboBox()
        Me.txtVL_OUTROS = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtC170_ALIQ_ICMS = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtC170_VL_BC_ICMS = New System.Windows.Forms.TextBox()
        Me.txtC170_VL_ICMS = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.GbICMSProp_ICMSST = New System.Windows.Forms.GroupBox()
        Me.RdICMSST = New System.Windows.Forms.RadioButton()
        Me.RdICMSPropio = New System.Windows.Forms.RadioButton()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.frmICMS.SuspendLayout()
        Me.GbICMSProp_ICMSST.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator8, Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.cmbStatus, Me.ToolStripSeparator3, Me.ToolStripLabel3, Me.ToolStripSeparator2, Me.cmbTipoDocumento, Me.ToolStripSeparator9, Me.ToolStripLabel2, Me.ToolStripSeparator11, Me.cmbTipo, Me.ToolStripSeparator12, Me.ToolStripLabel4, Me.ToolStripSeparator10, Me.txtFiltroDoc, Me.ToolStripSeparator5, Me.toolFiltros, Me.ToolStripSeparator6, Me.btnRefresh, Me.ToolStripSeparator4, Me.btnOpcoes, Me.ToolStripSeparator22, Me.btnExcel, Me.ToolStripSeparator13, Me.ToolStripLabel5, Me.ToolStripSeparator7})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1159, 25)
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
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel1.Text = "Status:"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripLabel3.Text = "Tp. Docto.:"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmbTipoDocumento
        '
        Me.cmbTipoDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDocumento.Name = "cmbTipoDocumento"
        Me.cmbTipoDocumento.Size = New System.Drawing.Size(180, 25)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripLabel2.Text = "Tp. Ajuste:"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'cmbTipo
        '
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(120, 25)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripLabel4.Text = "NF Nro(s):"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'txtFiltroDoc
        '
        Me.txtFiltroDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtFiltroDoc.ForeColor = System.Drawing.Color.Blue
        Me.txtFiltroDoc.Name = "txtFiltroDoc"
        Me.txtFiltroDoc.Size = New System.Drawing.Size(120, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'toolFiltros
        '
        Me.toolFiltros.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolFiltros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem15, Me.ToolStripMenuItem37, Me.ToolStripMenuItem32, Me.ToolStripMenuItem19, Me.ToolStripMenuItem16, Me.ToolStripMenuItem20, Me.CSTICMSToolStripMenuItem, Me.CSTIcmsCADPROD, Me.ToolStripMenuItem22, Me.ToolStripSeparator15, Me.ToolStripMenuItem36, Me.ToolStripMenuItem23, Me.ToolStripMenuItem12, Me.ToolStripMenuItem26, Me.ToolStripMenuItem24, Me.btnLimparFiltros})
        Me.toolFiltros.Image = My.Resources.Resources.Filter2HS
        Me.toolFiltros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolFiltros.Name = "toolFiltros"
        Me.toolFiltros.Size = New System.Drawing.Size(29, 22)
        Me.toolFiltros.Text = "ToolStripDropDownButton1"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCFOP})
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem15.Text = "CFOP"
        '
        'txtCFOP
        '
        Me.txtCFOP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCFOP.MaxLength = 4
        Me.txtCFOP.Name = "txtCFOP"
        Me.txtCFOP.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem37
        '
        Me.ToolStripMenuItem37.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCFOPNao})
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        Me.ToolStripMenuItem37.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem37.Text = "Ignorar CFOP (p/ lista entre separado com "","")"
        '
        'txtCFOPNao
        '
        Me.txtCFOPNao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCFOPNao.MaxLength = 0
        Me.txtCFOPNao.Name = "txtCFOPNao"
        Me.txtCFOPNao.Size = New System.Drawing.Size(135, 23)
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtUsoNFEntradaFiltro})
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem32.Text = "UsoNFEntrada"
        '
        'txtUsoNFEntradaFiltro
        '
        Me.txtUsoNFEntradaFiltro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUsoNFEntradaFiltro.MaxLength = 1
        Me.txtUsoNFEntradaFiltro.Name = "txtUsoNFEntradaFiltro"
        Me.txtUsoNFEntradaFiltro.Size = New System.Drawing.Size(20, 23)
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(313, 6)
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCSTPisCofins})
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem16.Text = "CST (PIS/COFINS)"
        '
        'txtCSTPisCofins
        '
        Me.txtCSTPisCofins.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSTPisCofins.MaxLength = 2
        Me.txtCSTPisCofins.Name = "txtCSTPisCofins"
        Me.txtCSTPisCofins.Size = New System.Drawing.Size(30, 23)
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(313, 6)
        '
        'CSTICMSToolStripMenuItem
        '
        Me.CSTICMSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCSTIcms})
        Me.CSTICMSToolStripMenuItem.Name = "CSTICMSToolStripMenuItem"
        Me.CSTICMSToolStripMenuItem.Size = New System.Drawing.Size(316, 22)
        Me.CSTICMSToolStripMenuItem.Text = "CST (ICMS)"
        '
        'txtCSTIcms
        '
        Me.txtCSTIcms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSTIcms.MaxLength = 2
        Me.txtCSTIcms.Name = "txtCSTIcms"
        Me.txtCSTIcms.Size = New System.Drawing.Size(40, 23)
        '
        'CSTIcmsCADPROD
        '
        Me.CSTIcmsCADPROD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCSTIcmsCADPROD})
        Me.CSTIcmsCADPROD.Name = "CSTIcmsCADPROD"
        Me.CSTIcmsCADPROD.Size = New System.Drawing.Size(316, 22)
        Me.CSTIcmsCADPROD.Text = "CST (ICMS Cadastro)"
        '
        'txtCSTIcmsCADPROD
        '
        Me.txtCSTIcmsCADPROD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSTIcmsCADPROD.MaxLength = 2
        Me.txtCSTIcmsCADPROD.Name = "txtCSTIcmsCADPROD"
        Me.txtCSTIcmsCADPROD.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCSTIpi})
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem22.Text = "CST (IPI)"
        '
        'txtCSTIpi
        '
        Me.txtCSTIpi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSTIpi.MaxLength = 2
        Me.txtCSTIpi.Name = "txtCSTIpi"
        Me.txtCSTIpi.Size = New System.Drawing.Size(30, 23)
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(313, 6)
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCOD_SIT})
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        Me.ToolStripMenuItem36.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem36.Text = "COD_SIT"
        '
        'txtCOD_SIT
        '
        Me.txtCOD_SIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCOD_SIT.MaxLength = 1
        Me.txtCOD_SIT.Name = "txtCOD_SIT"
        Me.txtCOD_SIT.Size = New System.Drawing.Size(30, 23)
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(313, 6)
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtNCM})
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem12.Text = "NCM"
        '
        'txtNCM
        '
        Me.txtNCM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNCM.MaxLength = 0
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(160, 23)
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCodItem})
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem26.Text = "C170_COD_ITEM"
        '
        'txtCodItem
        '
        Me.txtCodItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodItem.MaxLength = 0
        Me.txtCodItem.Name = "txtCodItem"
        Me.txtCodItem.Size = New System.Drawing.Size(160, 23)
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(313, 6)
        '
        'btnLimparFiltros
        '
        Me.btnLimparFiltros.Name = "btnLimparFiltros"
        Me.btnLimparFiltros.Size = New System.Drawing.Size(316, 22)
        Me.btnLimparFiltros.Text = "Limpar Filtros"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSalvar, Me.ToolStripMenuItem1, Me.btnExcluir, Me.ToolStripMenuItem2, Me.MnuImprimir})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.btnOpcoes.Text = "ToolStripDropDownButton1"
        '
        'btnSalvar
        '
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(159, 22)
        Me.btnSalvar.Text = "Salvar Registros"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(156, 6)
        '
        'btnExcluir
        '
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(159, 22)
        Me.btnExcluir.Text = "Excluir Registros"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(156, 6)
        '
        'MnuImprimir
        '
        Me.MnuImprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImprimirC597})
        Me.MnuImprimir.Image = My.Resources.Resources.PrintHS
        Me.MnuImprimir.Name = "MnuImprimir"
        Me.MnuImprimir.Size = New System.Drawing.Size(159, 22)
        Me.MnuImprimir.Text = "Imprimir"
        '
        'btnImprimirC597
        '
        Me.btnImprimirC597.Image = My.Resources.Resources.PrintHS
        Me.btnImprimirC597.Name = "btnImprimirC597"
        Me.btnImprimirC597.Size = New System.Drawing.Size(152, 22)
        Me.btnImprimirC597.Text = "Relatório C597"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcel
        '
        Me.btnExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExcel.Text = "ToolStripButton1"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel5.Text = "Competência:"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1159, 234)
        Me.DataGridView1.TabIndex = 15
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 421)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1159, 22)
        Me.StatusStrip1.TabIndex = 19
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(250, 16)
        '
        'txtCompetencia
        '
        Me.txtCompetencia.CustomFormat = "MM/yyyy"
        Me.txtCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCompetencia.Location = New System.Drawing.Point(1081, 2)
        Me.txtCompetencia.Name = "txtCompetencia"
        Me.txtCompetencia.ShowUpDown = True
        Me.txtCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.txtCompetencia.TabIndex = 0
        Me.txtCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CmbOrigemTela)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbObservacoesC595)
        Me.GroupBox1.Controls.Add(Me.cmbCOD_AJ)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 268)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(478, 146)
        Me.GroupBox1.TabIndex = 162
        Me.GroupBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(28, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 169
        Me.Label6.Text = "Origem Tela:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbOrigemTela
        '
        Me.CmbOrigemTela.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOrigemTela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbOrigemTela.FormattingEnabled = True
        Me.CmbOrigemTela.Location = New System.Drawing.Point(108, 74)
        Me.CmbOrigemTela.Name = "CmbOrigemTela"
        Me.CmbOrigemTela.Size = New System.Drawing.Size(338, 21)
        Me.CmbOrigemTela.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 167
        Me.Label4.Text = "Código do Ajuste:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(28, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 166
        Me.Label3.Text = "Observação:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbObservacoesC595
        '
        Me.cmbObservacoesC595.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbObservacoesC595.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbObservacoesC595.FormattingEnabled = True
        Me.cmbObservacoesC595.Location = New System.Drawing.Point(108, 18)
        Me.cmbObservacoesC595.Name = "cmbObservacoesC595"
        Me.cmbObservacoesC595.Size = New System.Drawing.Size(338, 21)
        Me.cmbObservacoesC595.TabIndex = 0
        '
        'cmbCOD_AJ
        '
        Me.cmbCOD_AJ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_AJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOD_AJ.FormattingEnabled = True
        Me.cmbCOD_AJ.Location = New System.Drawing.Point(108, 47)
        Me.cmbCOD_AJ.Name = "cmbCOD_AJ"
        Me.cmbCOD_AJ.Size = New System.Drawing.Size(338, 21)
        Me.cmbCOD_AJ.TabIndex = 1
        '
        'frmICMS
        '
        Me.frmICMS.Controls.Add(Me.Label5)
        Me.frmICMS.Controls.Add(Me.cmbUF)
        Me.frmICMS.Controls.Add(Me.txtVL_OUTROS)
        Me.frmICMS.Controls.Add(Me.Label2)
        Me.frmICMS.Controls.Add(Me.Label1)
        Me.frmICMS.Controls.Add(Me.txtC170_ALIQ_ICMS)
        Me.frmICMS.Controls.Add(Me.Label33)
        Me.frmICMS.Controls.Add(Me.txtC170_VL_BC_ICMS)
        Me.frmICMS.Controls.Add(Me.txtC170_VL_ICMS)
        Me.frmICMS.Controls.Add(Me.Label36)
        Me.frmICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmICMS.Location = New System.Drawing.Point(493, 268)
        Me.frmICMS.Name = "frmICMS"
        Me.frmICMS.Size = New System.Drawing.Size(208, 146)
        Me.frmICMS.TabIndex = 163
        Me.frmICMS.TabStop = False
        Me.frmICMS.Text = "Valores do ICMS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(72, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 160
        Me.Label5.Text = "UF:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbUF
        '
        Me.cmbUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUF.FormattingEnabled = True
        Me.cmbUF.Location = New System.Drawing.Point(102, 15)
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(46, 21)
        Me.cmbUF.TabIndex = 0
        '
        'txtVL_OUTROS
        '
        Me.txtVL_OUTROS.BackColor = System.Drawing.Color.White
        Me.txtVL_OUTROS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_OUTROS.ForeColor = System.Drawing.Color.Blue
        Me.txtVL_OUTROS.Location = New System.Drawing.Point(102, 94)
        Me.txtVL_OUTROS.MaxLength = 15
        Me.txtVL_OUTROS.Name = "txtVL_OUTROS"
        Me.txtVL_OUTROS.Size = New System.Drawing.Size(94, 20)
        Me.txtVL_OUTROS.TabIndex = 3
        Me.txtVL_OUTROS.Text = "999999999999.99"
        Me.txtVL_OUTROS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(28, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "Valor Outros:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(46, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "Alíquota:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC170_ALIQ_ICMS
        '
        Me.txtC170_ALIQ_ICMS.BackColor = System.Drawing.Color.White
        Me.txtC170_ALIQ_ICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC170_ALIQ_ICMS.ForeColor = System.Drawing.Color.Blue
        Me.txtC170_ALIQ_ICMS.Location = New System.Drawing.Point(102, 68)
        Me.txtC170_ALIQ_ICMS.MaxLength = 5
        Me.txtC170_ALIQ_ICMS.Name = "txtC170_ALIQ_ICMS"
        Me.txtC170_ALIQ_ICMS.Size = New System.Drawing.Size(94, 20)
        Me.txtC170_ALIQ_ICMS.TabIndex = 2
        Me.txtC170_ALIQ_ICMS.Text = "99,99"
        Me.txtC170_ALIQ_ICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(28, 45)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 13)
        Me.Label33.TabIndex = 71
        Me.Label33.Text = "Base Cálculo:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC170_VL_BC_ICMS
        '
        Me.txtC170_VL_BC_ICMS.BackColor = System.Drawing.Color.White
        Me.txtC170_VL_BC_ICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC170_VL_BC_ICMS.ForeColor = System.Drawing.Color.Blue
        Me.txtC170_VL_BC_ICMS.Location = New System.Drawing.Point(102, 42)
        Me.txtC170_VL_BC_ICMS.MaxLength = 15
        Me.txtC170_VL_BC_ICMS.Name = "txtC170_VL_BC_ICMS"
        Me.txtC170_VL_BC_ICMS.Size = New System.Drawing.Size(94, 20)
        Me.txtC170_VL_BC_ICMS.TabIndex = 1
        Me.txtC170_VL_BC_ICMS.Text = "999999999999.99"
        Me.txtC170_VL_BC_ICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC170_VL_ICMS
        '
        Me.txtC170_VL_ICMS.BackColor = System.Drawing.Color.White
        Me.txtC170_VL_ICMS.Enabled = False
        Me.txtC170_VL_ICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC170_VL_ICMS.ForeColor = System.Drawing.Color.Blue
        Me.txtC170_VL_ICMS.Location = New System.Drawing.Point(102, 120)
        Me.txtC170_VL_ICMS.MaxLength = 15
        Me.txtC170_VL_ICMS.Name = "txtC170_VL_ICMS"
        Me.txtC170_VL_ICMS.Size = New System.Drawing.Size(94, 20)
        Me.txtC170_VL_ICMS.TabIndex = 4
        Me.txtC170_VL_ICMS.Text = "999999999999.99"
        Me.txtC170_VL_ICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(18, 123)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(78, 13)
        Me.Label36.TabIndex = 115
        Me.Label36.Text = "Valor do ICMS:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GbICMSProp_ICMSST
        '
        Me.GbICMSProp_ICMSST.Controls.Add(Me.RdICMSST)
        Me.GbICMSProp_ICMSST.Controls.Add(Me.RdICMSPropio)
        Me.GbICMSProp_ICMSST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbICMSProp_ICMSST.Location = New System.Drawing.Point(717, 268)
        Me.GbICMSProp_ICMSST.Name = "GbICMSProp_ICMSST"
        Me.GbICMSProp_ICMSST.Size = New System.Drawing.Size(160, 146)
        Me.GbICMSProp_ICMSST.TabIndex = 164
        Me.GbICMSProp_ICMSST.TabStop = False
        Me.GbICMSProp_ICMSST.Text = "ICMS Próprio / ICMS ST"
        '
        'RdICMSST
        '
        Me.RdICMSST.AutoSize = True
        Me.RdICMSST.Location = New System.Drawing.Point(30, 97)
        Me.RdICMSST.Name = "RdICMSST"
        Me.RdICMSST.Size = New System.Drawing.Size(75, 17)
        Me.RdICMSST.TabIndex = 1
        Me.RdICMSST.TabStop = True
        Me.RdICMSST.Text = "ICMS ST"
        Me.RdICMSST.UseVisualStyleBackColor = True
        '
        'RdICMSPropio
        '
        Me.RdICMSPropio.AutoSize = True
        Me.RdICMSPropio.Location = New System.Drawing.Point(30, 41)
        Me.RdICMSPropio.Name = "RdICMSPropio"
        Me.RdICMSPropio.Size = New System.Drawing.Size(99, 17)
        Me.RdICMSPropio.TabIndex = 0
        Me.RdICMSPropio.TabStop = True
        Me.RdICMSPropio.Text = "ICMS Próprio"
        Me.RdICMSPropio.UseVisualStyleBackColor = True
        '
        'frmGerarC597
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1159, 443)
        Me.ControlBox = False
        Me.Controls.Add(Me.GbICMSProp_ICMSST)
        Me.Controls.Add(Me.frmICMS)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtCompetencia)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGerarC597"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lanctos. de Ajustes em NF/Documento Específicos (C597)"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.frmICMS.ResumeLayout(False)
        Me.frmICMS.PerformLayout()
        Me.GbICMSProp_ICMSST.ResumeLayout(False)
        Me.GbICMSProp_ICMSST.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
