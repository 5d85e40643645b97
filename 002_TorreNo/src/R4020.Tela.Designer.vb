Partial Class R4020
    Inherits System.Windows.Forms.Form

    ' The screen's layout, written from the controls its designer pieces declare and the code that
    ' uses them: the event list above, the event's tabs, the payment tabs and their groups.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarEvento = New System.Windows.Forms.ToolStripButton()
        Me.dtpperApur = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpInfoContrib = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txttpInsc = New System.Windows.Forms.TextBox()
        Me.txtnrInsc = New System.Windows.Forms.TextBox()
        Me.btnNovoEvento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbIndRetif = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtnrRecibo = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DataGridEventosPagamentos = New System.Windows.Forms.DataGridView()
        Me.btnRefreshEventos = New System.Windows.Forms.ToolStripButton()
        Me.dtpGeracao = New System.Windows.Forms.DateTimePicker()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviarEvento = New System.Windows.Forms.ToolStripButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grpIdeBenef = New System.Windows.Forms.GroupBox()
        Me.btnExcluirEvento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txttpInscEstab = New System.Windows.Forms.TextBox()
        Me.txtnrInscEstab = New System.Windows.Forms.TextBox()
        Me.txtcnpjBenef = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblnmBenef = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabControlInfoPgto = New System.Windows.Forms.TabControl()
        Me.TabPageRetencoes = New System.Windows.Forms.TabPage()
        Me.grpRetencoes = New System.Windows.Forms.GroupBox()
        Me.btnExcluirRetencoes = New System.Windows.Forms.Button()
        Me.btnSalvarRetencoes = New System.Windows.Forms.Button()
        Me.txtvlrBaseIR_retencoes = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.grpInfoProcRet = New System.Windows.Forms.GroupBox()
        Me.txtvlrBaseSuspIR = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtcodSusp = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.btnNovoInfoProcRet = New System.Windows.Forms.Button()
        Me.btnExcluirInfoProcRet = New System.Windows.Forms.Button()
        Me.btnSalvarInfoProcRet = New System.Windows.Forms.Button()
        Me.DataGridInfoProcRet = New System.Windows.Forms.DataGridView()
        Me.txtnrProcRet = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.grpInfoProcJud = New System.Windows.Forms.GroupBox()
        Me.txtdesc_infoProcJud = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtcnpjOrigRecurso_infoProcJud = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtnrProc_infoProcJud = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.grpInfoPgtoExt = New System.Windows.Forms.GroupBox()
        Me.txtnrLograd_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtdscLograd_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtnifBenef_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtestado_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtcidade_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtbairro_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtcomplem_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.cmbindNIF_InfoPgtoExt = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cmbfrmTribut_InfoPgtoExt = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txttelef_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtcodPostal_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.cmbindOrigRec_infoProcJud = New System.Windows.Forms.ComboBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtvlrDespAdvogados_infoProcJud = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtvlrDespCustas_infoProcJud = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.grpIdeAdv_InfoProcJud = New System.Windows.Forms.GroupBox()
        Me.cmbtpInscAdv_InfoProcJud = New System.Windows.Forms.ComboBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtvlrAdv_InfoProcJud = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtnrInscAdv_InfoProcJud = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.btnNovoIdeAdv_InfoProcJud = New System.Windows.Forms.Button()
        Me.btnExcluirIdeAdv_InfoProcJud = New System.Windows.Forms.Button()
        Me.btnSalvarIdeAdv_InfoProcJud = New System.Windows.Forms.Button()
        Me.DataGridIdeAdv_InfoProcJud = New System.Windows.Forms.DataGridView()
        Me.txtvlrNIR = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtvlrDepCSLL = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.txtvlrNCSLL = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtvlrBaseSuspCSLL = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.cmbtpProcRet = New System.Windows.Forms.ComboBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.txtvlrIR_retencoes = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabControlIdePgto = New System.Windows.Forms.TabControl()
        Me.TabPageIdePgto = New System.Windows.Forms.TabPage()
        Me.grpInfoPgto = New System.Windows.Forms.GroupBox()
        Me.txtvlrBruto = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.dtpdtFG = New System.Windows.Forms.DateTimePicker()
        Me.btnNovoInfoPgto = New System.Windows.Forms.Button()
        Me.btnExcluirInfoPgto = New System.Windows.Forms.Button()
        Me.btnSalvarInfoPgto = New System.Windows.Forms.Button()
        Me.DataGridInfoPgto = New System.Windows.Forms.DataGridView()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TabPageInfoPgto = New System.Windows.Forms.TabPage()
        Me.grpIdePgto = New System.Windows.Forms.GroupBox()
        Me.cmbnatRend = New System.Windows.Forms.ComboBox()
        Me.btnNovoIdePgto = New System.Windows.Forms.Button()
        Me.btnExcluirIdePgto = New System.Windows.Forms.Button()
        Me.btnSalvarIdePgto = New System.Windows.Forms.Button()
        Me.DataGridIdePgto = New System.Windows.Forms.DataGridView()
        Me.txtobserv = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtnrInscFciScp = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtpaisResidExt = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtpercSCP = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkindJud = New System.Windows.Forms.CheckBox()
        Me.cmbindFciScp = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnExcluirInfoProcJud = New System.Windows.Forms.Button()
        Me.btnSalvarInfoProcJud = New System.Windows.Forms.Button()
        Me.btnExcluirInfoPgtoExt = New System.Windows.Forms.Button()
        Me.btnSalvarInfoPgtoExt = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSequencial_idePgto = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtSequencial_infoPgto = New System.Windows.Forms.TextBox()
        Me.txtvlrBasePP_retencoes = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtvlrCofins_retencoes = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtvlrPP_retencoes = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtvlrAgreg_retencoes = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtvlrBaseCofins_retencoes = New System.Windows.Forms.TextBox()
        Me.txtvlrCSLL_retencoes = New System.Windows.Forms.TextBox()
        Me.txtvlrBaseCSLL_retencoes = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtvlrBaseAgreg_retencoes = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtvlrBaseSuspPP = New System.Windows.Forms.TextBox()
        Me.txtvlrNCofins = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtvlrBaseSuspCofins = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtvlrDepPP = New System.Windows.Forms.TextBox()
        Me.txtvlrNPP = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtvlrDepCofins = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbrelFontPg_InfoPgtoExt = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtvlrDepIR = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmbisenImun = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtIdeEvtAdic = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label36 = New System.Windows.Forms.Label()
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpInfoContrib.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridEventosPagamentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.grpIdeBenef.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabControlInfoPgto.SuspendLayout()
        Me.TabPageRetencoes.SuspendLayout()
        Me.grpRetencoes.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.grpInfoProcRet.SuspendLayout()
        CType(Me.DataGridInfoProcRet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInfoProcJud.SuspendLayout()
        Me.grpInfoPgtoExt.SuspendLayout()
        Me.grpIdeAdv_InfoProcJud.SuspendLayout()
        CType(Me.DataGridIdeAdv_InfoProcJud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlIdePgto.SuspendLayout()
        Me.TabPageIdePgto.SuspendLayout()
        Me.grpInfoPgto.SuspendLayout()
        CType(Me.DataGridInfoPgto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageInfoPgto.SuspendLayout()
        Me.grpIdePgto.SuspendLayout()
        CType(Me.DataGridIdePgto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnNovoEvento, Me.ToolStripSeparator2, Me.btnExcluirEvento, Me.ToolStripSeparator5, Me.btnSalvarEvento, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.ToolStripTextBox1, Me.btnRefreshEventos, Me.ToolStripSeparator4, Me.btnEnviarEvento, Me.ToolStripSeparator7, Me.btnOpcoes})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1211, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Text = "Sair"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.btnNovoEvento.Name = "btnNovoEvento"
        Me.btnNovoEvento.Text = "Novo"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.btnExcluirEvento.Name = "btnExcluirEvento"
        Me.btnExcluirEvento.Text = "Excluir"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.btnSalvarEvento.Name = "btnSalvarEvento"
        Me.btnSalvarEvento.Text = "Gerar"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.btnRefreshEventos.Name = "btnRefreshEventos"
        Me.btnRefreshEventos.Text = "Atualizar"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.btnEnviarEvento.Name = "btnEnviarEvento"
        Me.btnEnviarEvento.Text = "Enviar"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Text = "Opções"
        Me.ToolStripLabel1.Text = "Competência:"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(66, 25)
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImprimir})
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Text = "Imprimir"
        Me.dtpGeracao.CustomFormat = "MM/yyyy"
        Me.dtpGeracao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeracao.Location = New System.Drawing.Point(250, 3)
        Me.dtpGeracao.Name = "dtpGeracao"
        Me.dtpGeracao.ShowUpDown = True
        Me.dtpGeracao.Size = New System.Drawing.Size(66, 20)
        Me.dtpGeracao.TabIndex = 2
        Me.DataGridEventosPagamentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridEventosPagamentos.Location = New System.Drawing.Point(0, 28)
        Me.DataGridEventosPagamentos.Name = "DataGridEventosPagamentos"
        Me.DataGridEventosPagamentos.Size = New System.Drawing.Size(1207, 129)
        Me.DataGridEventosPagamentos.TabIndex = 3
        Me.TabControl1.Location = New System.Drawing.Point(0, 163)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1211, 617)
        Me.TabControl1.TabIndex = 4
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "ID do evento"
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.txtID.Location = New System.Drawing.Point(10, 34)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(160, 20)
        Me.txtID.TabIndex = 5
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1183, 66)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações do ambiente"
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Tipo de inscrição"
        Me.grpInfoContrib.Controls.Add(Me.Label5)
        Me.txttpInsc.Location = New System.Drawing.Point(10, 34)
        Me.txttpInsc.Name = "txttpInsc"
        Me.txttpInsc.Size = New System.Drawing.Size(160, 20)
        Me.txttpInsc.TabIndex = 6
        Me.grpInfoContrib.Controls.Add(Me.txttpInsc)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(182, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Número de inscrição"
        Me.grpInfoContrib.Controls.Add(Me.Label7)
        Me.txtnrInsc.Location = New System.Drawing.Point(182, 34)
        Me.txtnrInsc.Name = "txtnrInsc"
        Me.txtnrInsc.Size = New System.Drawing.Size(160, 20)
        Me.txtnrInsc.TabIndex = 7
        Me.grpInfoContrib.Controls.Add(Me.txtnrInsc)
        Me.grpInfoContrib.Name = "grpInfoContrib"
        Me.grpInfoContrib.Size = New System.Drawing.Size(1183, 66)
        Me.grpInfoContrib.TabStop = False
        Me.grpInfoContrib.Text = "Informações do Contribuinte"
        Me.grpInfoContrib.Location = New System.Drawing.Point(8, 78)
        Me.TabPage1.Controls.Add(Me.grpInfoContrib)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Período de apuração"
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.dtpperApur.Location = New System.Drawing.Point(10, 34)
        Me.dtpperApur.Name = "dtpperApur"
        Me.dtpperApur.Size = New System.Drawing.Size(100, 20)
        Me.dtpperApur.TabIndex = 8
        Me.dtpperApur.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.GroupBox2.Controls.Add(Me.dtpperApur)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(146, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Indicativo de retificação"
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.cmbIndRetif.Location = New System.Drawing.Point(146, 34)
        Me.cmbIndRetif.Name = "cmbIndRetif"
        Me.cmbIndRetif.Size = New System.Drawing.Size(300, 20)
        Me.cmbIndRetif.TabIndex = 9
        Me.cmbIndRetif.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GroupBox2.Controls.Add(Me.cmbIndRetif)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(458, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Número do recibo (retificação)"
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.txtnrRecibo.Location = New System.Drawing.Point(458, 34)
        Me.txtnrRecibo.Name = "txtnrRecibo"
        Me.txtnrRecibo.Size = New System.Drawing.Size(160, 20)
        Me.txtnrRecibo.TabIndex = 10
        Me.GroupBox2.Controls.Add(Me.txtnrRecibo)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1183, 66)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informações do Evento"
        Me.GroupBox2.Location = New System.Drawing.Point(8, 150)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 18)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Tipo de inscrição do estabelecimento"
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.txttpInscEstab.Location = New System.Drawing.Point(10, 34)
        Me.txttpInscEstab.Name = "txttpInscEstab"
        Me.txttpInscEstab.Size = New System.Drawing.Size(160, 20)
        Me.txttpInscEstab.TabIndex = 11
        Me.GroupBox5.Controls.Add(Me.txttpInscEstab)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(248, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Número de inscrição do estabelecimento"
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.txtnrInscEstab.Location = New System.Drawing.Point(248, 34)
        Me.txtnrInscEstab.Name = "txtnrInscEstab"
        Me.txtnrInscEstab.Size = New System.Drawing.Size(160, 20)
        Me.txtnrInscEstab.TabIndex = 12
        Me.GroupBox5.Controls.Add(Me.txtnrInscEstab)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1183, 66)
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Informações de identificação do estabelecimento"
        Me.GroupBox5.Location = New System.Drawing.Point(8, 222)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Evento"
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "CNPJ do beneficiário"
        Me.grpIdeBenef.Controls.Add(Me.Label2)
        Me.txtcnpjBenef.Location = New System.Drawing.Point(10, 34)
        Me.txtcnpjBenef.Name = "txtcnpjBenef"
        Me.txtcnpjBenef.Size = New System.Drawing.Size(160, 20)
        Me.txtcnpjBenef.TabIndex = 13
        Me.grpIdeBenef.Controls.Add(Me.txtcnpjBenef)
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(182, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Isenção/imunidade"
        Me.grpIdeBenef.Controls.Add(Me.Label33)
        Me.cmbisenImun.Location = New System.Drawing.Point(182, 34)
        Me.cmbisenImun.Name = "cmbisenImun"
        Me.cmbisenImun.Size = New System.Drawing.Size(300, 20)
        Me.cmbisenImun.TabIndex = 14
        Me.cmbisenImun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpIdeBenef.Controls.Add(Me.cmbisenImun)
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(494, 18)
        Me.Label97.Name = "Label97"
        Me.Label97.Text = "Identificador do evento adicional"
        Me.grpIdeBenef.Controls.Add(Me.Label97)
        Me.txtIdeEvtAdic.Location = New System.Drawing.Point(494, 34)
        Me.txtIdeEvtAdic.Name = "txtIdeEvtAdic"
        Me.txtIdeEvtAdic.Size = New System.Drawing.Size(160, 20)
        Me.txtIdeEvtAdic.TabIndex = 15
        Me.grpIdeBenef.Controls.Add(Me.txtIdeEvtAdic)
        Me.grpIdeBenef.Name = "grpIdeBenef"
        Me.grpIdeBenef.Size = New System.Drawing.Size(1183, 66)
        Me.grpIdeBenef.TabStop = False
        Me.grpIdeBenef.Text = "Identificação do beneficiário"
        Me.grpIdeBenef.Location = New System.Drawing.Point(8, 6)
        Me.TabPage2.Controls.Add(Me.grpIdeBenef)
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Beneficiário"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControlIdePgto.Location = New System.Drawing.Point(6, 6)
        Me.TabControlIdePgto.Name = "TabControlIdePgto"
        Me.TabControlIdePgto.SelectedIndex = 0
        Me.TabControlIdePgto.Size = New System.Drawing.Size(1187, 575)
        Me.TabControlIdePgto.TabIndex = 16
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(10, 18)
        Me.Label53.Name = "Label53"
        Me.Label53.Text = "Valor bruto"
        Me.grpInfoPgto.Controls.Add(Me.Label53)
        Me.txtvlrBruto.Location = New System.Drawing.Point(10, 34)
        Me.txtvlrBruto.Name = "txtvlrBruto"
        Me.txtvlrBruto.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrBruto.TabIndex = 17
        Me.grpInfoPgto.Controls.Add(Me.txtvlrBruto)
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(142, 18)
        Me.Label55.Name = "Label55"
        Me.Label55.Text = "Data do fato gerador"
        Me.grpInfoPgto.Controls.Add(Me.Label55)
        Me.dtpdtFG.Location = New System.Drawing.Point(142, 34)
        Me.dtpdtFG.Name = "dtpdtFG"
        Me.dtpdtFG.Size = New System.Drawing.Size(100, 20)
        Me.dtpdtFG.TabIndex = 18
        Me.dtpdtFG.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.grpInfoPgto.Controls.Add(Me.dtpdtFG)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(284, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "CNPJ do FCI/SCP"
        Me.grpInfoPgto.Controls.Add(Me.Label15)
        Me.txtnrInscFciScp.Location = New System.Drawing.Point(284, 34)
        Me.txtnrInscFciScp.Name = "txtnrInscFciScp"
        Me.txtnrInscFciScp.Size = New System.Drawing.Size(160, 20)
        Me.txtnrInscFciScp.TabIndex = 19
        Me.grpInfoPgto.Controls.Add(Me.txtnrInscFciScp)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(456, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Código do país (exterior)"
        Me.grpInfoPgto.Controls.Add(Me.Label18)
        Me.txtpaisResidExt.Location = New System.Drawing.Point(456, 34)
        Me.txtpaisResidExt.Name = "txtpaisResidExt"
        Me.txtpaisResidExt.Size = New System.Drawing.Size(160, 20)
        Me.txtpaisResidExt.TabIndex = 20
        Me.grpInfoPgto.Controls.Add(Me.txtpaisResidExt)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(628, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Percentual SCP"
        Me.grpInfoPgto.Controls.Add(Me.Label16)
        Me.txtpercSCP.Location = New System.Drawing.Point(628, 34)
        Me.txtpercSCP.Name = "txtpercSCP"
        Me.txtpercSCP.Size = New System.Drawing.Size(120, 20)
        Me.txtpercSCP.TabIndex = 21
        Me.grpInfoPgto.Controls.Add(Me.txtpercSCP)
        Me.chkindJud.Location = New System.Drawing.Point(760, 34)
        Me.chkindJud.Name = "chkindJud"
        Me.chkindJud.Size = New System.Drawing.Size(160, 20)
        Me.chkindJud.TabIndex = 22
        Me.chkindJud.Text = "Decisão judicial"
        Me.chkindJud.UseVisualStyleBackColor = True
        Me.grpInfoPgto.Controls.Add(Me.chkindJud)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 62)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Indicativo de Fundo/Clube de Investimento ou Sociedade em Conta de Participação"
        Me.grpInfoPgto.Controls.Add(Me.Label21)
        Me.cmbindFciScp.Location = New System.Drawing.Point(10, 78)
        Me.cmbindFciScp.Name = "cmbindFciScp"
        Me.cmbindFciScp.Size = New System.Drawing.Size(520, 20)
        Me.cmbindFciScp.TabIndex = 23
        Me.cmbindFciScp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpInfoPgto.Controls.Add(Me.cmbindFciScp)
        Me.txtSequencial_infoPgto.Location = New System.Drawing.Point(1099, 12)
        Me.txtSequencial_infoPgto.Name = "txtSequencial_infoPgto"
        Me.txtSequencial_infoPgto.Size = New System.Drawing.Size(36, 20)
        Me.txtSequencial_infoPgto.Visible = False
        Me.grpInfoPgto.Controls.Add(Me.txtSequencial_infoPgto)
        Me.btnNovoInfoPgto.Location = New System.Drawing.Point(10, 106)
        Me.btnNovoInfoPgto.Name = "btnNovoInfoPgto"
        Me.btnNovoInfoPgto.Size = New System.Drawing.Size(80, 25)
        Me.btnNovoInfoPgto.TabIndex = 24
        Me.btnNovoInfoPgto.Text = "Novo"
        Me.btnNovoInfoPgto.UseVisualStyleBackColor = True
        Me.grpInfoPgto.Controls.Add(Me.btnNovoInfoPgto)
        Me.btnSalvarInfoPgto.Location = New System.Drawing.Point(96, 106)
        Me.btnSalvarInfoPgto.Name = "btnSalvarInfoPgto"
        Me.btnSalvarInfoPgto.Size = New System.Drawing.Size(80, 25)
        Me.btnSalvarInfoPgto.TabIndex = 25
        Me.btnSalvarInfoPgto.Text = "Salvar"
        Me.btnSalvarInfoPgto.UseVisualStyleBackColor = True
        Me.grpInfoPgto.Controls.Add(Me.btnSalvarInfoPgto)
        Me.btnExcluirInfoPgto.Location = New System.Drawing.Point(182, 106)
        Me.btnExcluirInfoPgto.Name = "btnExcluirInfoPgto"
        Me.btnExcluirInfoPgto.Size = New System.Drawing.Size(80, 25)
        Me.btnExcluirInfoPgto.TabIndex = 26
        Me.btnExcluirInfoPgto.Text = "Excluir"
        Me.btnExcluirInfoPgto.UseVisualStyleBackColor = True
        Me.grpInfoPgto.Controls.Add(Me.btnExcluirInfoPgto)
        Me.DataGridInfoPgto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridInfoPgto.Location = New System.Drawing.Point(10, 138)
        Me.DataGridInfoPgto.Name = "DataGridInfoPgto"
        Me.DataGridInfoPgto.Size = New System.Drawing.Size(1139, 120)
        Me.DataGridInfoPgto.TabIndex = 27
        Me.grpInfoPgto.Controls.Add(Me.DataGridInfoPgto)
        Me.grpInfoPgto.Name = "grpInfoPgto"
        Me.grpInfoPgto.Size = New System.Drawing.Size(1159, 270)
        Me.grpInfoPgto.TabStop = False
        Me.grpInfoPgto.Text = "Informações relativas ao rendimento pago/creditado"
        Me.grpInfoPgto.Location = New System.Drawing.Point(8, 6)
        Me.TabPageIdePgto.Controls.Add(Me.grpInfoPgto)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Natureza do rendimento"
        Me.grpIdePgto.Controls.Add(Me.Label4)
        Me.cmbnatRend.Location = New System.Drawing.Point(10, 34)
        Me.cmbnatRend.Name = "cmbnatRend"
        Me.cmbnatRend.Size = New System.Drawing.Size(520, 20)
        Me.cmbnatRend.TabIndex = 28
        Me.cmbnatRend.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpIdePgto.Controls.Add(Me.cmbnatRend)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(542, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Observação"
        Me.grpIdePgto.Controls.Add(Me.Label17)
        Me.txtobserv.Location = New System.Drawing.Point(542, 34)
        Me.txtobserv.Name = "txtobserv"
        Me.txtobserv.Size = New System.Drawing.Size(520, 20)
        Me.txtobserv.TabIndex = 29
        Me.grpIdePgto.Controls.Add(Me.txtobserv)
        Me.txtSequencial_idePgto.Location = New System.Drawing.Point(1099, 12)
        Me.txtSequencial_idePgto.Name = "txtSequencial_idePgto"
        Me.txtSequencial_idePgto.Size = New System.Drawing.Size(36, 20)
        Me.txtSequencial_idePgto.Visible = False
        Me.grpIdePgto.Controls.Add(Me.txtSequencial_idePgto)
        Me.btnNovoIdePgto.Location = New System.Drawing.Point(10, 62)
        Me.btnNovoIdePgto.Name = "btnNovoIdePgto"
        Me.btnNovoIdePgto.Size = New System.Drawing.Size(80, 25)
        Me.btnNovoIdePgto.TabIndex = 30
        Me.btnNovoIdePgto.Text = "Novo"
        Me.btnNovoIdePgto.UseVisualStyleBackColor = True
        Me.grpIdePgto.Controls.Add(Me.btnNovoIdePgto)
        Me.btnSalvarIdePgto.Location = New System.Drawing.Point(96, 62)
        Me.btnSalvarIdePgto.Name = "btnSalvarIdePgto"
        Me.btnSalvarIdePgto.Size = New System.Drawing.Size(80, 25)
        Me.btnSalvarIdePgto.TabIndex = 31
        Me.btnSalvarIdePgto.Text = "Salvar"
        Me.btnSalvarIdePgto.UseVisualStyleBackColor = True
        Me.grpIdePgto.Controls.Add(Me.btnSalvarIdePgto)
        Me.btnExcluirIdePgto.Location = New System.Drawing.Point(182, 62)
        Me.btnExcluirIdePgto.Name = "btnExcluirIdePgto"
        Me.btnExcluirIdePgto.Size = New System.Drawing.Size(80, 25)
        Me.btnExcluirIdePgto.TabIndex = 32
        Me.btnExcluirIdePgto.Text = "Excluir"
        Me.btnExcluirIdePgto.UseVisualStyleBackColor = True
        Me.grpIdePgto.Controls.Add(Me.btnExcluirIdePgto)
        Me.DataGridIdePgto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridIdePgto.Location = New System.Drawing.Point(10, 94)
        Me.DataGridIdePgto.Name = "DataGridIdePgto"
        Me.DataGridIdePgto.Size = New System.Drawing.Size(1139, 120)
        Me.DataGridIdePgto.TabIndex = 33
        Me.grpIdePgto.Controls.Add(Me.DataGridIdePgto)
        Me.grpIdePgto.Name = "grpIdePgto"
        Me.grpIdePgto.Size = New System.Drawing.Size(1159, 226)
        Me.grpIdePgto.TabStop = False
        Me.grpIdePgto.Text = "Identificação do rendimento"
        Me.grpIdePgto.Location = New System.Drawing.Point(8, 282)
        Me.TabPageIdePgto.Controls.Add(Me.grpIdePgto)
        Me.TabPageIdePgto.AutoScroll = True
        Me.TabPageIdePgto.Name = "TabPageIdePgto"
        Me.TabPageIdePgto.Text = "Rendimento"
        Me.TabPageIdePgto.UseVisualStyleBackColor = True
        Me.TabControlIdePgto.Controls.Add(Me.TabPageIdePgto)
        Me.TabControlInfoPgto.Location = New System.Drawing.Point(6, 6)
        Me.TabControlInfoPgto.Name = "TabControlInfoPgto"
        Me.TabControlInfoPgto.SelectedIndex = 0
        Me.TabControlInfoPgto.Size = New System.Drawing.Size(1163, 533)
        Me.TabControlInfoPgto.TabIndex = 34
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(10, 18)
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "Base do IR"
        Me.grpRetencoes.Controls.Add(Me.Label42)
        Me.txtvlrBaseIR_retencoes.Location = New System.Drawing.Point(10, 34)
        Me.txtvlrBaseIR_retencoes.Name = "txtvlrBaseIR_retencoes"
        Me.txtvlrBaseIR_retencoes.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrBaseIR_retencoes.TabIndex = 35
        Me.grpRetencoes.Controls.Add(Me.txtvlrBaseIR_retencoes)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(142, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Valor do IR"
        Me.grpRetencoes.Controls.Add(Me.Label12)
        Me.txtvlrIR_retencoes.Location = New System.Drawing.Point(142, 34)
        Me.txtvlrIR_retencoes.Name = "txtvlrIR_retencoes"
        Me.txtvlrIR_retencoes.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrIR_retencoes.TabIndex = 36
        Me.grpRetencoes.Controls.Add(Me.txtvlrIR_retencoes)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(274, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Base do PIS/Pasep"
        Me.grpRetencoes.Controls.Add(Me.Label14)
        Me.txtvlrBasePP_retencoes.Location = New System.Drawing.Point(274, 34)
        Me.txtvlrBasePP_retencoes.Name = "txtvlrBasePP_retencoes"
        Me.txtvlrBasePP_retencoes.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrBasePP_retencoes.TabIndex = 37
        Me.grpRetencoes.Controls.Add(Me.txtvlrBasePP_retencoes)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(406, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Valor da Cofins"
        Me.grpRetencoes.Controls.Add(Me.Label22)
        Me.txtvlrCofins_retencoes.Location = New System.Drawing.Point(406, 34)
        Me.txtvlrCofins_retencoes.Name = "txtvlrCofins_retencoes"
        Me.txtvlrCofins_retencoes.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrCofins_retencoes.TabIndex = 38
        Me.grpRetencoes.Controls.Add(Me.txtvlrCofins_retencoes)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(538, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Valor do PIS/Pasep"
        Me.grpRetencoes.Controls.Add(Me.Label26)
        Me.txtvlrPP_retencoes.Location = New System.Drawing.Point(538, 34)
        Me.txtvlrPP_retencoes.Name = "txtvlrPP_retencoes"
        Me.txtvlrPP_retencoes.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrPP_retencoes.TabIndex = 39
        Me.grpRetencoes.Controls.Add(Me.txtvlrPP_retencoes)
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(670, 18)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Valor agregado"
        Me.grpRetencoes.Controls.Add(Me.Label24)
        Me.txtvlrAgreg_retencoes.Location = New System.Drawing.Point(670, 34)
        Me.txtvlrAgreg_retencoes.Name = "txtvlrAgreg_retencoes"
        Me.txtvlrAgreg_retencoes.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrAgreg_retencoes.TabIndex = 40
        Me.grpRetencoes.Controls.Add(Me.txtvlrAgreg_retencoes)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(802, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Base da Cofins"
        Me.grpRetencoes.Controls.Add(Me.Label13)
        Me.txtvlrBaseCofins_retencoes.Location = New System.Drawing.Point(802, 34)
        Me.txtvlrBaseCofins_retencoes.Name = "txtvlrBaseCofins_retencoes"
        Me.txtvlrBaseCofins_retencoes.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrBaseCofins_retencoes.TabIndex = 41
        Me.grpRetencoes.Controls.Add(Me.txtvlrBaseCofins_retencoes)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(934, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Valor da CSLL"
        Me.grpRetencoes.Controls.Add(Me.Label10)
        Me.txtvlrCSLL_retencoes.Location = New System.Drawing.Point(934, 34)
        Me.txtvlrCSLL_retencoes.Name = "txtvlrCSLL_retencoes"
        Me.txtvlrCSLL_retencoes.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrCSLL_retencoes.TabIndex = 42
        Me.grpRetencoes.Controls.Add(Me.txtvlrCSLL_retencoes)
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 62)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Base da CSLL"
        Me.grpRetencoes.Controls.Add(Me.Label25)
        Me.txtvlrBaseCSLL_retencoes.Location = New System.Drawing.Point(10, 78)
        Me.txtvlrBaseCSLL_retencoes.Name = "txtvlrBaseCSLL_retencoes"
        Me.txtvlrBaseCSLL_retencoes.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrBaseCSLL_retencoes.TabIndex = 43
        Me.grpRetencoes.Controls.Add(Me.txtvlrBaseCSLL_retencoes)
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(142, 62)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Base agregada"
        Me.grpRetencoes.Controls.Add(Me.Label23)
        Me.txtvlrBaseAgreg_retencoes.Location = New System.Drawing.Point(142, 78)
        Me.txtvlrBaseAgreg_retencoes.Name = "txtvlrBaseAgreg_retencoes"
        Me.txtvlrBaseAgreg_retencoes.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrBaseAgreg_retencoes.TabIndex = 44
        Me.grpRetencoes.Controls.Add(Me.txtvlrBaseAgreg_retencoes)
        Me.btnSalvarRetencoes.Location = New System.Drawing.Point(10, 106)
        Me.btnSalvarRetencoes.Name = "btnSalvarRetencoes"
        Me.btnSalvarRetencoes.Size = New System.Drawing.Size(80, 25)
        Me.btnSalvarRetencoes.TabIndex = 45
        Me.btnSalvarRetencoes.Text = "Salvar"
        Me.btnSalvarRetencoes.UseVisualStyleBackColor = True
        Me.grpRetencoes.Controls.Add(Me.btnSalvarRetencoes)
        Me.btnExcluirRetencoes.Location = New System.Drawing.Point(96, 106)
        Me.btnExcluirRetencoes.Name = "btnExcluirRetencoes"
        Me.btnExcluirRetencoes.Size = New System.Drawing.Size(80, 25)
        Me.btnExcluirRetencoes.TabIndex = 46
        Me.btnExcluirRetencoes.Text = "Excluir"
        Me.btnExcluirRetencoes.UseVisualStyleBackColor = True
        Me.grpRetencoes.Controls.Add(Me.btnExcluirRetencoes)
        Me.grpRetencoes.Name = "grpRetencoes"
        Me.grpRetencoes.Size = New System.Drawing.Size(1135, 142)
        Me.grpRetencoes.TabStop = False
        Me.grpRetencoes.Text = "Retenções na fonte"
        Me.grpRetencoes.Location = New System.Drawing.Point(8, 6)
        Me.TabPageRetencoes.Controls.Add(Me.grpRetencoes)
        Me.TabPageRetencoes.AutoScroll = True
        Me.TabPageRetencoes.Name = "TabPageRetencoes"
        Me.TabPageRetencoes.Text = "Retenções"
        Me.TabPageRetencoes.UseVisualStyleBackColor = True
        Me.TabControlInfoPgto.Controls.Add(Me.TabPageRetencoes)
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 18)
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Base suspensa IR"
        Me.grpInfoProcRet.Controls.Add(Me.Label44)
        Me.txtvlrBaseSuspIR.Location = New System.Drawing.Point(10, 34)
        Me.txtvlrBaseSuspIR.Name = "txtvlrBaseSuspIR"
        Me.txtvlrBaseSuspIR.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrBaseSuspIR.TabIndex = 47
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrBaseSuspIR)
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(142, 18)
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Ind. suspensão"
        Me.grpInfoProcRet.Controls.Add(Me.Label45)
        Me.txtcodSusp.Location = New System.Drawing.Point(142, 34)
        Me.txtcodSusp.Name = "txtcodSusp"
        Me.txtcodSusp.Size = New System.Drawing.Size(160, 20)
        Me.txtcodSusp.TabIndex = 48
        Me.grpInfoProcRet.Controls.Add(Me.txtcodSusp)
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(314, 18)
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "Número do processo"
        Me.grpInfoProcRet.Controls.Add(Me.Label46)
        Me.txtnrProcRet.Location = New System.Drawing.Point(314, 34)
        Me.txtnrProcRet.Name = "txtnrProcRet"
        Me.txtnrProcRet.Size = New System.Drawing.Size(160, 20)
        Me.txtnrProcRet.TabIndex = 49
        Me.grpInfoProcRet.Controls.Add(Me.txtnrProcRet)
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(486, 18)
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "IR não retido"
        Me.grpInfoProcRet.Controls.Add(Me.Label47)
        Me.txtvlrNIR.Location = New System.Drawing.Point(486, 34)
        Me.txtvlrNIR.Name = "txtvlrNIR"
        Me.txtvlrNIR.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrNIR.TabIndex = 50
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrNIR)
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(618, 18)
        Me.Label95.Name = "Label95"
        Me.Label95.Text = "Depósito judicial CSLL"
        Me.grpInfoProcRet.Controls.Add(Me.Label95)
        Me.txtvlrDepCSLL.Location = New System.Drawing.Point(618, 34)
        Me.txtvlrDepCSLL.Name = "txtvlrDepCSLL"
        Me.txtvlrDepCSLL.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrDepCSLL.TabIndex = 51
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrDepCSLL)
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(772, 18)
        Me.Label94.Name = "Label94"
        Me.Label94.Text = "CSLL não retida"
        Me.grpInfoProcRet.Controls.Add(Me.Label94)
        Me.txtvlrNCSLL.Location = New System.Drawing.Point(772, 34)
        Me.txtvlrNCSLL.Name = "txtvlrNCSLL"
        Me.txtvlrNCSLL.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrNCSLL.TabIndex = 52
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrNCSLL)
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(904, 18)
        Me.Label61.Name = "Label61"
        Me.Label61.Text = "Base suspensa CSLL"
        Me.grpInfoProcRet.Controls.Add(Me.Label61)
        Me.txtvlrBaseSuspCSLL.Location = New System.Drawing.Point(904, 34)
        Me.txtvlrBaseSuspCSLL.Name = "txtvlrBaseSuspCSLL"
        Me.txtvlrBaseSuspCSLL.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrBaseSuspCSLL.TabIndex = 53
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrBaseSuspCSLL)
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(10, 62)
        Me.Label96.Name = "Label96"
        Me.Label96.Text = "Tipo de processo"
        Me.grpInfoProcRet.Controls.Add(Me.Label96)
        Me.cmbtpProcRet.Location = New System.Drawing.Point(10, 78)
        Me.cmbtpProcRet.Name = "cmbtpProcRet"
        Me.cmbtpProcRet.Size = New System.Drawing.Size(300, 20)
        Me.cmbtpProcRet.TabIndex = 54
        Me.cmbtpProcRet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpInfoProcRet.Controls.Add(Me.cmbtpProcRet)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(322, 62)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Base suspensa PIS/Pasep"
        Me.grpInfoProcRet.Controls.Add(Me.Label11)
        Me.txtvlrBaseSuspPP.Location = New System.Drawing.Point(322, 78)
        Me.txtvlrBaseSuspPP.Name = "txtvlrBaseSuspPP"
        Me.txtvlrBaseSuspPP.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrBaseSuspPP.TabIndex = 55
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrBaseSuspPP)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(482, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Cofins não retida"
        Me.grpInfoProcRet.Controls.Add(Me.Label3)
        Me.txtvlrNCofins.Location = New System.Drawing.Point(482, 78)
        Me.txtvlrNCofins.Name = "txtvlrNCofins"
        Me.txtvlrNCofins.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrNCofins.TabIndex = 56
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrNCofins)
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(614, 62)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Base suspensa Cofins"
        Me.grpInfoProcRet.Controls.Add(Me.Label29)
        Me.txtvlrBaseSuspCofins.Location = New System.Drawing.Point(614, 78)
        Me.txtvlrBaseSuspCofins.Name = "txtvlrBaseSuspCofins"
        Me.txtvlrBaseSuspCofins.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrBaseSuspCofins.TabIndex = 57
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrBaseSuspCofins)
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(756, 62)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Depósito judicial PIS/Pasep"
        Me.grpInfoProcRet.Controls.Add(Me.Label28)
        Me.txtvlrDepPP.Location = New System.Drawing.Point(756, 78)
        Me.txtvlrDepPP.Name = "txtvlrDepPP"
        Me.txtvlrDepPP.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrDepPP.TabIndex = 58
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrDepPP)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(940, 62)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "PIS/Pasep não retido"
        Me.grpInfoProcRet.Controls.Add(Me.Label27)
        Me.txtvlrNPP.Location = New System.Drawing.Point(940, 78)
        Me.txtvlrNPP.Name = "txtvlrNPP"
        Me.txtvlrNPP.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrNPP.TabIndex = 59
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrNPP)
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 106)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Depósito judicial Cofins"
        Me.grpInfoProcRet.Controls.Add(Me.Label32)
        Me.txtvlrDepCofins.Location = New System.Drawing.Point(10, 122)
        Me.txtvlrDepCofins.Name = "txtvlrDepCofins"
        Me.txtvlrDepCofins.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrDepCofins.TabIndex = 60
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrDepCofins)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(176, 106)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Depósito judicial IR"
        Me.grpInfoProcRet.Controls.Add(Me.Label30)
        Me.txtvlrDepIR.Location = New System.Drawing.Point(176, 122)
        Me.txtvlrDepIR.Name = "txtvlrDepIR"
        Me.txtvlrDepIR.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrDepIR.TabIndex = 61
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrDepIR)
        Me.btnNovoInfoProcRet.Location = New System.Drawing.Point(10, 150)
        Me.btnNovoInfoProcRet.Name = "btnNovoInfoProcRet"
        Me.btnNovoInfoProcRet.Size = New System.Drawing.Size(80, 25)
        Me.btnNovoInfoProcRet.TabIndex = 62
        Me.btnNovoInfoProcRet.Text = "Novo"
        Me.btnNovoInfoProcRet.UseVisualStyleBackColor = True
        Me.grpInfoProcRet.Controls.Add(Me.btnNovoInfoProcRet)
        Me.btnSalvarInfoProcRet.Location = New System.Drawing.Point(96, 150)
        Me.btnSalvarInfoProcRet.Name = "btnSalvarInfoProcRet"
        Me.btnSalvarInfoProcRet.Size = New System.Drawing.Size(80, 25)
        Me.btnSalvarInfoProcRet.TabIndex = 63
        Me.btnSalvarInfoProcRet.Text = "Salvar"
        Me.btnSalvarInfoProcRet.UseVisualStyleBackColor = True
        Me.grpInfoProcRet.Controls.Add(Me.btnSalvarInfoProcRet)
        Me.btnExcluirInfoProcRet.Location = New System.Drawing.Point(182, 150)
        Me.btnExcluirInfoProcRet.Name = "btnExcluirInfoProcRet"
        Me.btnExcluirInfoProcRet.Size = New System.Drawing.Size(80, 25)
        Me.btnExcluirInfoProcRet.TabIndex = 64
        Me.btnExcluirInfoProcRet.Text = "Excluir"
        Me.btnExcluirInfoProcRet.UseVisualStyleBackColor = True
        Me.grpInfoProcRet.Controls.Add(Me.btnExcluirInfoProcRet)
        Me.DataGridInfoProcRet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridInfoProcRet.Location = New System.Drawing.Point(10, 182)
        Me.DataGridInfoProcRet.Name = "DataGridInfoProcRet"
        Me.DataGridInfoProcRet.Size = New System.Drawing.Size(1115, 120)
        Me.DataGridInfoProcRet.TabIndex = 65
        Me.grpInfoProcRet.Controls.Add(Me.DataGridInfoProcRet)
        Me.grpInfoProcRet.Name = "grpInfoProcRet"
        Me.grpInfoProcRet.Size = New System.Drawing.Size(1135, 314)
        Me.grpInfoProcRet.TabStop = False
        Me.grpInfoProcRet.Text = "Processos relacionados a não retenção de tributos"
        Me.grpInfoProcRet.Location = New System.Drawing.Point(8, 6)
        Me.TabPage10.Controls.Add(Me.grpInfoProcRet)
        Me.TabPage10.AutoScroll = True
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Text = "Processos"
        Me.TabPage10.UseVisualStyleBackColor = True
        Me.TabControlInfoPgto.Controls.Add(Me.TabPage10)
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(10, 18)
        Me.Label77.Name = "Label77"
        Me.Label77.Text = "Descrição"
        Me.grpInfoProcJud.Controls.Add(Me.Label77)
        Me.txtdesc_infoProcJud.Location = New System.Drawing.Point(10, 34)
        Me.txtdesc_infoProcJud.Name = "txtdesc_infoProcJud"
        Me.txtdesc_infoProcJud.Size = New System.Drawing.Size(520, 20)
        Me.txtdesc_infoProcJud.TabIndex = 66
        Me.grpInfoProcJud.Controls.Add(Me.txtdesc_infoProcJud)
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(542, 18)
        Me.Label78.Name = "Label78"
        Me.Label78.Text = "CNPJ de origem dos recursos"
        Me.grpInfoProcJud.Controls.Add(Me.Label78)
        Me.txtcnpjOrigRecurso_infoProcJud.Location = New System.Drawing.Point(542, 34)
        Me.txtcnpjOrigRecurso_infoProcJud.Name = "txtcnpjOrigRecurso_infoProcJud"
        Me.txtcnpjOrigRecurso_infoProcJud.Size = New System.Drawing.Size(160, 20)
        Me.txtcnpjOrigRecurso_infoProcJud.TabIndex = 67
        Me.grpInfoProcJud.Controls.Add(Me.txtcnpjOrigRecurso_infoProcJud)
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(726, 18)
        Me.Label79.Name = "Label79"
        Me.Label79.Text = "Número do processo"
        Me.grpInfoProcJud.Controls.Add(Me.Label79)
        Me.txtnrProc_infoProcJud.Location = New System.Drawing.Point(726, 34)
        Me.txtnrProc_infoProcJud.Name = "txtnrProc_infoProcJud"
        Me.txtnrProc_infoProcJud.Size = New System.Drawing.Size(160, 20)
        Me.txtnrProc_infoProcJud.TabIndex = 68
        Me.grpInfoProcJud.Controls.Add(Me.txtnrProc_infoProcJud)
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(10, 62)
        Me.Label80.Name = "Label80"
        Me.Label80.Text = "Origem dos recursos"
        Me.grpInfoProcJud.Controls.Add(Me.Label80)
        Me.cmbindOrigRec_infoProcJud.Location = New System.Drawing.Point(10, 78)
        Me.cmbindOrigRec_infoProcJud.Name = "cmbindOrigRec_infoProcJud"
        Me.cmbindOrigRec_infoProcJud.Size = New System.Drawing.Size(300, 20)
        Me.cmbindOrigRec_infoProcJud.TabIndex = 69
        Me.cmbindOrigRec_infoProcJud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpInfoProcJud.Controls.Add(Me.cmbindOrigRec_infoProcJud)
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(322, 62)
        Me.Label75.Name = "Label75"
        Me.Label75.Text = "Despesas com advogados"
        Me.grpInfoProcJud.Controls.Add(Me.Label75)
        Me.txtvlrDespAdvogados_infoProcJud.Location = New System.Drawing.Point(322, 78)
        Me.txtvlrDespAdvogados_infoProcJud.Name = "txtvlrDespAdvogados_infoProcJud"
        Me.txtvlrDespAdvogados_infoProcJud.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrDespAdvogados_infoProcJud.TabIndex = 70
        Me.grpInfoProcJud.Controls.Add(Me.txtvlrDespAdvogados_infoProcJud)
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(476, 62)
        Me.Label76.Name = "Label76"
        Me.Label76.Text = "Despesas com custas"
        Me.grpInfoProcJud.Controls.Add(Me.Label76)
        Me.txtvlrDespCustas_infoProcJud.Location = New System.Drawing.Point(476, 78)
        Me.txtvlrDespCustas_infoProcJud.Name = "txtvlrDespCustas_infoProcJud"
        Me.txtvlrDespCustas_infoProcJud.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrDespCustas_infoProcJud.TabIndex = 71
        Me.grpInfoProcJud.Controls.Add(Me.txtvlrDespCustas_infoProcJud)
        Me.btnSalvarInfoProcJud.Location = New System.Drawing.Point(10, 106)
        Me.btnSalvarInfoProcJud.Name = "btnSalvarInfoProcJud"
        Me.btnSalvarInfoProcJud.Size = New System.Drawing.Size(80, 25)
        Me.btnSalvarInfoProcJud.TabIndex = 72
        Me.btnSalvarInfoProcJud.Text = "Salvar"
        Me.btnSalvarInfoProcJud.UseVisualStyleBackColor = True
        Me.grpInfoProcJud.Controls.Add(Me.btnSalvarInfoProcJud)
        Me.btnExcluirInfoProcJud.Location = New System.Drawing.Point(96, 106)
        Me.btnExcluirInfoProcJud.Name = "btnExcluirInfoProcJud"
        Me.btnExcluirInfoProcJud.Size = New System.Drawing.Size(80, 25)
        Me.btnExcluirInfoProcJud.TabIndex = 73
        Me.btnExcluirInfoProcJud.Text = "Excluir"
        Me.btnExcluirInfoProcJud.UseVisualStyleBackColor = True
        Me.grpInfoProcJud.Controls.Add(Me.btnExcluirInfoProcJud)
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(10, 18)
        Me.Label90.Name = "Label90"
        Me.Label90.Text = "Tipo de inscrição"
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.Label90)
        Me.cmbtpInscAdv_InfoProcJud.Location = New System.Drawing.Point(10, 34)
        Me.cmbtpInscAdv_InfoProcJud.Name = "cmbtpInscAdv_InfoProcJud"
        Me.cmbtpInscAdv_InfoProcJud.Size = New System.Drawing.Size(300, 20)
        Me.cmbtpInscAdv_InfoProcJud.TabIndex = 74
        Me.cmbtpInscAdv_InfoProcJud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.cmbtpInscAdv_InfoProcJud)
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(322, 18)
        Me.Label73.Name = "Label73"
        Me.Label73.Text = "Valor da despesa"
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.Label73)
        Me.txtvlrAdv_InfoProcJud.Location = New System.Drawing.Point(322, 34)
        Me.txtvlrAdv_InfoProcJud.Name = "txtvlrAdv_InfoProcJud"
        Me.txtvlrAdv_InfoProcJud.Size = New System.Drawing.Size(120, 20)
        Me.txtvlrAdv_InfoProcJud.TabIndex = 75
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.txtvlrAdv_InfoProcJud)
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(454, 18)
        Me.Label74.Name = "Label74"
        Me.Label74.Text = "Inscrição do advogado"
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.Label74)
        Me.txtnrInscAdv_InfoProcJud.Location = New System.Drawing.Point(454, 34)
        Me.txtnrInscAdv_InfoProcJud.Name = "txtnrInscAdv_InfoProcJud"
        Me.txtnrInscAdv_InfoProcJud.Size = New System.Drawing.Size(160, 20)
        Me.txtnrInscAdv_InfoProcJud.TabIndex = 76
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.txtnrInscAdv_InfoProcJud)
        Me.btnNovoIdeAdv_InfoProcJud.Location = New System.Drawing.Point(10, 62)
        Me.btnNovoIdeAdv_InfoProcJud.Name = "btnNovoIdeAdv_InfoProcJud"
        Me.btnNovoIdeAdv_InfoProcJud.Size = New System.Drawing.Size(80, 25)
        Me.btnNovoIdeAdv_InfoProcJud.TabIndex = 77
        Me.btnNovoIdeAdv_InfoProcJud.Text = "Novo"
        Me.btnNovoIdeAdv_InfoProcJud.UseVisualStyleBackColor = True
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.btnNovoIdeAdv_InfoProcJud)
        Me.btnSalvarIdeAdv_InfoProcJud.Location = New System.Drawing.Point(96, 62)
        Me.btnSalvarIdeAdv_InfoProcJud.Name = "btnSalvarIdeAdv_InfoProcJud"
        Me.btnSalvarIdeAdv_InfoProcJud.Size = New System.Drawing.Size(80, 25)
        Me.btnSalvarIdeAdv_InfoProcJud.TabIndex = 78
        Me.btnSalvarIdeAdv_InfoProcJud.Text = "Salvar"
        Me.btnSalvarIdeAdv_InfoProcJud.UseVisualStyleBackColor = True
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.btnSalvarIdeAdv_InfoProcJud)
        Me.btnExcluirIdeAdv_InfoProcJud.Location = New System.Drawing.Point(182, 62)
        Me.btnExcluirIdeAdv_InfoProcJud.Name = "btnExcluirIdeAdv_InfoProcJud"
        Me.btnExcluirIdeAdv_InfoProcJud.Size = New System.Drawing.Size(80, 25)
        Me.btnExcluirIdeAdv_InfoProcJud.TabIndex = 79
        Me.btnExcluirIdeAdv_InfoProcJud.Text = "Excluir"
        Me.btnExcluirIdeAdv_InfoProcJud.UseVisualStyleBackColor = True
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.btnExcluirIdeAdv_InfoProcJud)
        Me.DataGridIdeAdv_InfoProcJud.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridIdeAdv_InfoProcJud.Location = New System.Drawing.Point(10, 94)
        Me.DataGridIdeAdv_InfoProcJud.Name = "DataGridIdeAdv_InfoProcJud"
        Me.DataGridIdeAdv_InfoProcJud.Size = New System.Drawing.Size(1095, 120)
        Me.DataGridIdeAdv_InfoProcJud.TabIndex = 80
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.DataGridIdeAdv_InfoProcJud)
        Me.grpIdeAdv_InfoProcJud.Name = "grpIdeAdv_InfoProcJud"
        Me.grpIdeAdv_InfoProcJud.Size = New System.Drawing.Size(1115, 226)
        Me.grpIdeAdv_InfoProcJud.TabStop = False
        Me.grpIdeAdv_InfoProcJud.Text = "Identificação do advogado"
        Me.grpIdeAdv_InfoProcJud.Location = New System.Drawing.Point(10, 138)
        Me.grpInfoProcJud.Controls.Add(Me.grpIdeAdv_InfoProcJud)
        Me.grpInfoProcJud.Name = "grpInfoProcJud"
        Me.grpInfoProcJud.Size = New System.Drawing.Size(1135, 374)
        Me.grpInfoProcJud.TabStop = False
        Me.grpInfoProcJud.Text = "Informações complementares - Demais rendimentos decorrentes de decisão judicial"
        Me.grpInfoProcJud.Location = New System.Drawing.Point(8, 6)
        Me.TabPage12.Controls.Add(Me.grpInfoProcJud)
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Text = "Decisão judicial"
        Me.TabPage12.UseVisualStyleBackColor = True
        Me.TabControlInfoPgto.Controls.Add(Me.TabPage12)
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(10, 18)
        Me.Label81.Name = "Label81"
        Me.Label81.Text = "Número"
        Me.grpInfoPgtoExt.Controls.Add(Me.Label81)
        Me.txtnrLograd_InfoPgtoExt.Location = New System.Drawing.Point(10, 34)
        Me.txtnrLograd_InfoPgtoExt.Name = "txtnrLograd_InfoPgtoExt"
        Me.txtnrLograd_InfoPgtoExt.Size = New System.Drawing.Size(160, 20)
        Me.txtnrLograd_InfoPgtoExt.TabIndex = 81
        Me.grpInfoPgtoExt.Controls.Add(Me.txtnrLograd_InfoPgtoExt)
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(182, 18)
        Me.Label82.Name = "Label82"
        Me.Label82.Text = "Logradouro"
        Me.grpInfoPgtoExt.Controls.Add(Me.Label82)
        Me.txtdscLograd_InfoPgtoExt.Location = New System.Drawing.Point(182, 34)
        Me.txtdscLograd_InfoPgtoExt.Name = "txtdscLograd_InfoPgtoExt"
        Me.txtdscLograd_InfoPgtoExt.Size = New System.Drawing.Size(520, 20)
        Me.txtdscLograd_InfoPgtoExt.TabIndex = 82
        Me.grpInfoPgtoExt.Controls.Add(Me.txtdscLograd_InfoPgtoExt)
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(714, 18)
        Me.Label83.Name = "Label83"
        Me.Label83.Text = "NIF do beneficiário"
        Me.grpInfoPgtoExt.Controls.Add(Me.Label83)
        Me.txtnifBenef_InfoPgtoExt.Location = New System.Drawing.Point(714, 34)
        Me.txtnifBenef_InfoPgtoExt.Name = "txtnifBenef_InfoPgtoExt"
        Me.txtnifBenef_InfoPgtoExt.Size = New System.Drawing.Size(160, 20)
        Me.txtnifBenef_InfoPgtoExt.TabIndex = 83
        Me.grpInfoPgtoExt.Controls.Add(Me.txtnifBenef_InfoPgtoExt)
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(886, 18)
        Me.Label86.Name = "Label86"
        Me.Label86.Text = "Estado"
        Me.grpInfoPgtoExt.Controls.Add(Me.Label86)
        Me.txtestado_InfoPgtoExt.Location = New System.Drawing.Point(886, 34)
        Me.txtestado_InfoPgtoExt.Name = "txtestado_InfoPgtoExt"
        Me.txtestado_InfoPgtoExt.Size = New System.Drawing.Size(160, 20)
        Me.txtestado_InfoPgtoExt.TabIndex = 84
        Me.grpInfoPgtoExt.Controls.Add(Me.txtestado_InfoPgtoExt)
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(10, 62)
        Me.Label87.Name = "Label87"
        Me.Label87.Text = "Cidade"
        Me.grpInfoPgtoExt.Controls.Add(Me.Label87)
        Me.txtcidade_InfoPgtoExt.Location = New System.Drawing.Point(10, 78)
        Me.txtcidade_InfoPgtoExt.Name = "txtcidade_InfoPgtoExt"
        Me.txtcidade_InfoPgtoExt.Size = New System.Drawing.Size(160, 20)
        Me.txtcidade_InfoPgtoExt.TabIndex = 85
        Me.grpInfoPgtoExt.Controls.Add(Me.txtcidade_InfoPgtoExt)
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(182, 62)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "Bairro"
        Me.grpInfoPgtoExt.Controls.Add(Me.Label39)
        Me.txtbairro_InfoPgtoExt.Location = New System.Drawing.Point(182, 78)
        Me.txtbairro_InfoPgtoExt.Name = "txtbairro_InfoPgtoExt"
        Me.txtbairro_InfoPgtoExt.Size = New System.Drawing.Size(160, 20)
        Me.txtbairro_InfoPgtoExt.TabIndex = 86
        Me.grpInfoPgtoExt.Controls.Add(Me.txtbairro_InfoPgtoExt)
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(354, 62)
        Me.Label84.Name = "Label84"
        Me.Label84.Text = "Complemento"
        Me.grpInfoPgtoExt.Controls.Add(Me.Label84)
        Me.txtcomplem_InfoPgtoExt.Location = New System.Drawing.Point(354, 78)
        Me.txtcomplem_InfoPgtoExt.Name = "txtcomplem_InfoPgtoExt"
        Me.txtcomplem_InfoPgtoExt.Size = New System.Drawing.Size(160, 20)
        Me.txtcomplem_InfoPgtoExt.TabIndex = 87
        Me.grpInfoPgtoExt.Controls.Add(Me.txtcomplem_InfoPgtoExt)
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(526, 62)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Indicativo do NIF"
        Me.grpInfoPgtoExt.Controls.Add(Me.Label38)
        Me.cmbindNIF_InfoPgtoExt.Location = New System.Drawing.Point(526, 78)
        Me.cmbindNIF_InfoPgtoExt.Name = "cmbindNIF_InfoPgtoExt"
        Me.cmbindNIF_InfoPgtoExt.Size = New System.Drawing.Size(300, 20)
        Me.cmbindNIF_InfoPgtoExt.TabIndex = 88
        Me.cmbindNIF_InfoPgtoExt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpInfoPgtoExt.Controls.Add(Me.cmbindNIF_InfoPgtoExt)
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(10, 106)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Forma de tributação"
        Me.grpInfoPgtoExt.Controls.Add(Me.Label37)
        Me.cmbfrmTribut_InfoPgtoExt.Location = New System.Drawing.Point(10, 122)
        Me.cmbfrmTribut_InfoPgtoExt.Name = "cmbfrmTribut_InfoPgtoExt"
        Me.cmbfrmTribut_InfoPgtoExt.Size = New System.Drawing.Size(300, 20)
        Me.cmbfrmTribut_InfoPgtoExt.TabIndex = 89
        Me.cmbfrmTribut_InfoPgtoExt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpInfoPgtoExt.Controls.Add(Me.cmbfrmTribut_InfoPgtoExt)
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(322, 106)
        Me.Label89.Name = "Label89"
        Me.Label89.Text = "Telefone"
        Me.grpInfoPgtoExt.Controls.Add(Me.Label89)
        Me.txttelef_InfoPgtoExt.Location = New System.Drawing.Point(322, 122)
        Me.txttelef_InfoPgtoExt.Name = "txttelef_InfoPgtoExt"
        Me.txttelef_InfoPgtoExt.Size = New System.Drawing.Size(160, 20)
        Me.txttelef_InfoPgtoExt.TabIndex = 90
        Me.grpInfoPgtoExt.Controls.Add(Me.txttelef_InfoPgtoExt)
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(494, 106)
        Me.Label88.Name = "Label88"
        Me.Label88.Text = "Código postal"
        Me.grpInfoPgtoExt.Controls.Add(Me.Label88)
        Me.txtcodPostal_InfoPgtoExt.Location = New System.Drawing.Point(494, 122)
        Me.txtcodPostal_InfoPgtoExt.Name = "txtcodPostal_InfoPgtoExt"
        Me.txtcodPostal_InfoPgtoExt.Size = New System.Drawing.Size(160, 20)
        Me.txtcodPostal_InfoPgtoExt.TabIndex = 91
        Me.grpInfoPgtoExt.Controls.Add(Me.txtcodPostal_InfoPgtoExt)
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(666, 106)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Relação fonte pagadora/beneficiário"
        Me.grpInfoPgtoExt.Controls.Add(Me.Label31)
        Me.cmbrelFontPg_InfoPgtoExt.Location = New System.Drawing.Point(666, 122)
        Me.cmbrelFontPg_InfoPgtoExt.Name = "cmbrelFontPg_InfoPgtoExt"
        Me.cmbrelFontPg_InfoPgtoExt.Size = New System.Drawing.Size(300, 20)
        Me.cmbrelFontPg_InfoPgtoExt.TabIndex = 92
        Me.cmbrelFontPg_InfoPgtoExt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpInfoPgtoExt.Controls.Add(Me.cmbrelFontPg_InfoPgtoExt)
        Me.btnSalvarInfoPgtoExt.Location = New System.Drawing.Point(10, 150)
        Me.btnSalvarInfoPgtoExt.Name = "btnSalvarInfoPgtoExt"
        Me.btnSalvarInfoPgtoExt.Size = New System.Drawing.Size(80, 25)
        Me.btnSalvarInfoPgtoExt.TabIndex = 93
        Me.btnSalvarInfoPgtoExt.Text = "Salvar"
        Me.btnSalvarInfoPgtoExt.UseVisualStyleBackColor = True
        Me.grpInfoPgtoExt.Controls.Add(Me.btnSalvarInfoPgtoExt)
        Me.btnExcluirInfoPgtoExt.Location = New System.Drawing.Point(96, 150)
        Me.btnExcluirInfoPgtoExt.Name = "btnExcluirInfoPgtoExt"
        Me.btnExcluirInfoPgtoExt.Size = New System.Drawing.Size(80, 25)
        Me.btnExcluirInfoPgtoExt.TabIndex = 94
        Me.btnExcluirInfoPgtoExt.Text = "Excluir"
        Me.btnExcluirInfoPgtoExt.UseVisualStyleBackColor = True
        Me.grpInfoPgtoExt.Controls.Add(Me.btnExcluirInfoPgtoExt)
        Me.grpInfoPgtoExt.Name = "grpInfoPgtoExt"
        Me.grpInfoPgtoExt.Size = New System.Drawing.Size(1135, 186)
        Me.grpInfoPgtoExt.TabStop = False
        Me.grpInfoPgtoExt.Text = "Informações complementares relativas a pagamentos no Exterior"
        Me.grpInfoPgtoExt.Location = New System.Drawing.Point(8, 6)
        Me.TabPage13.Controls.Add(Me.grpInfoPgtoExt)
        Me.TabPage13.AutoScroll = True
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Text = "Pagamento no exterior"
        Me.TabPage13.UseVisualStyleBackColor = True
        Me.TabControlInfoPgto.Controls.Add(Me.TabPage13)
        Me.TabPageInfoPgto.Controls.Add(Me.TabControlInfoPgto)
        Me.TabPageInfoPgto.AutoScroll = True
        Me.TabPageInfoPgto.Name = "TabPageInfoPgto"
        Me.TabPageInfoPgto.Text = "Detalhes do pagamento"
        Me.TabPageInfoPgto.UseVisualStyleBackColor = True
        Me.TabControlIdePgto.Controls.Add(Me.TabPageInfoPgto)
        Me.TabPage4.Controls.Add(Me.TabControlIdePgto)
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "Pagamentos"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.lblnmBenef.AutoSize = True
        Me.lblnmBenef.Location = New System.Drawing.Point(500, 38)
        Me.lblnmBenef.Name = "lblnmBenef"
        Me.grpIdeBenef.Controls.Add(Me.lblnmBenef)
        Me.Label35.Name = "Label35"
        Me.Label35.Visible = False
        Me.Label36.Name = "Label36"
        Me.Label36.Visible = False
        Me.Controls.Add(Me.dtpGeracao)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DataGridEventosPagamentos)
        Me.Controls.Add(Me.ToolStrip1)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1211, 783)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "R4020"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "R-4020 - Pagamentos/créditos a beneficiário pessoa jurídica"
        CType(Me.DataGridIdePgto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIdePgto.ResumeLayout(False)
        Me.grpIdePgto.PerformLayout()
        Me.TabPageInfoPgto.ResumeLayout(False)
        Me.TabPageInfoPgto.PerformLayout()
        CType(Me.DataGridInfoPgto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInfoPgto.ResumeLayout(False)
        Me.grpInfoPgto.PerformLayout()
        Me.TabPageIdePgto.ResumeLayout(False)
        Me.TabPageIdePgto.PerformLayout()
        Me.TabControlIdePgto.ResumeLayout(False)
        CType(Me.DataGridIdeAdv_InfoProcJud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIdeAdv_InfoProcJud.ResumeLayout(False)
        Me.grpIdeAdv_InfoProcJud.PerformLayout()
        Me.grpInfoPgtoExt.ResumeLayout(False)
        Me.grpInfoPgtoExt.PerformLayout()
        Me.grpInfoProcJud.ResumeLayout(False)
        Me.grpInfoProcJud.PerformLayout()
        CType(Me.DataGridInfoProcRet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInfoProcRet.ResumeLayout(False)
        Me.grpInfoProcRet.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.grpRetencoes.ResumeLayout(False)
        Me.grpRetencoes.PerformLayout()
        Me.TabPageRetencoes.ResumeLayout(False)
        Me.TabPageRetencoes.PerformLayout()
        Me.TabControlInfoPgto.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.grpIdeBenef.ResumeLayout(False)
        Me.grpIdeBenef.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DataGridEventosPagamentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpInfoContrib.ResumeLayout(False)
        Me.grpInfoContrib.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
