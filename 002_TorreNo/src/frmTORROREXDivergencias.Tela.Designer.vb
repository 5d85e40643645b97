Partial Class frmTORROREXDivergencias
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.cmbTipoDocumento = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel
        Me.cmbTipoRelatorio = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.txtNroNF = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.optXMLEscrituracao = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.optXML_VERSUS_Escrituracao = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.optPisCofins_ECF = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.optPisCofins_SAT = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.optNFC_EscrituracaoVsCadastro = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuRelDivergenciaExclusaoICMS = New System.Windows.Forms.ToolStripMenuItem
        Me.optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr = New System.Windows.Forms.ToolStripMenuItem
        Me.optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.optRelNCM_EscrituracaoVsCadastro = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.btnGerarPlanilhaExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.MnuSituacaoDoSATs = New System.Windows.Forms.ToolStripMenuItem
        Me.optSATXMLDeCancelamento = New System.Windows.Forms.ToolStripMenuItem
        Me.optSATRegular = New System.Windows.Forms.ToolStripMenuItem
        Me.optSATCancelado = New System.Windows.Forms.ToolStripMenuItem
        Me.optSATQuebraDeSequencial = New System.Windows.Forms.ToolStripMenuItem
        Me.btnQuebraSeqSPED = New System.Windows.Forms.ToolStripMenuItem
        Me.btnCFOP = New System.Windows.Forms.ToolStripMenuItem
        Me.txtCFOP = New System.Windows.Forms.ToolStripTextBox
        Me.btnCFOPNao = New System.Windows.Forms.ToolStripMenuItem
        Me.txtCFOPNAO = New System.Windows.Forms.ToolStripTextBox
        Me.btnCSTCAD = New System.Windows.Forms.ToolStripMenuItem
        Me.txtCSTCAD = New System.Windows.Forms.ToolStripTextBox
        Me.btnCSTXML = New System.Windows.Forms.ToolStripMenuItem
        Me.txtCSTXML = New System.Windows.Forms.ToolStripTextBox
        Me.btnProdutoFiltro = New System.Windows.Forms.ToolStripMenuItem
        Me.txtProdutoFiltro = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.btnLimparFiltros = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton
        Me.btnHelp = New System.Windows.Forms.ToolStripButton
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.optNFEntradasComCreditoProdutoEssencial = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1.SuspendLayout()
        Me.ToolBar1.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 580)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1230, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 149
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(250, 16)
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 17)
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.ToolStripSeparator4, Me.cmbTipoDocumento, Me.ToolStripSeparator9, Me.ToolStripLabel6, Me.cmbTipoRelatorio, Me.ToolStripSeparator13, Me.ToolStripLabel4, Me.txtNroNF, Me.ToolStripSeparator6, Me.btnRefresh, Me.ToolStripSeparator5, Me.btnOpcoes, Me.ToolStripSeparator3, Me.ToolStripDropDownButton1, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripSeparator16, Me.btnImprimir, Me.btnHelp})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(1230, 25)
        Me.ToolBar1.TabIndex = 169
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripLabel2.Text = "Tipo Docto:"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'cmbTipoDocumento
        '
        Me.cmbTipoDocumento.AccessibleDescription = "v"
        Me.cmbTipoDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDocumento.Name = "cmbTipoDocumento"
        Me.cmbTipoDocumento.Size = New System.Drawing.Size(150, 25)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(87, 22)
        Me.ToolStripLabel6.Text = "Tipo Relatório :"
        '
        'cmbTipoRelatorio
        '
        Me.cmbTipoRelatorio.Name = "cmbTipoRelatorio"
        Me.cmbTipoRelatorio.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(79, 22)
        Me.ToolStripLabel4.Text = "NF Nro (opc):"
        '
        'txtNroNF
        '
        Me.txtNroNF.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtNroNF.ForeColor = System.Drawing.Color.Blue
        Me.txtNroNF.Name = "txtNroNF"
        Me.txtNroNF.Size = New System.Drawing.Size(120, 25)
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
        Me.btnRefresh.ToolTipText = "Visualizar Movimento Importado/Filtrado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator12, Me.optXMLEscrituracao, Me.ToolStripSeparator8, Me.optXML_VERSUS_Escrituracao, Me.optNFEntradasComCreditoProdutoEssencial, Me.ToolStripSeparator10, Me.optPisCofins_ECF, Me.ToolStripSeparator11, Me.optPisCofins_SAT, Me.ToolStripSeparator14, Me.optNFC_EscrituracaoVsCadastro, Me.ToolStripSeparator7, Me.MnuRelDivergenciaExclusaoICMS, Me.ToolStripSeparator17, Me.optRelNCM_EscrituracaoVsCadastro, Me.ToolStripSeparator18, Me.btnGerarPlanilhaExcel})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(433, 6)
        '
        'optXMLEscrituracao
        '
        Me.optXMLEscrituracao.CheckOnClick = True
        Me.optXMLEscrituracao.Name = "optXMLEscrituracao"
        Me.optXMLEscrituracao.Size = New System.Drawing.Size(436, 22)
        Me.optXMLEscrituracao.Text = "1 - CSTs Federais de Escrituração e o Cadastro"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(433, 6)
        '
        'optXML_VERSUS_Escrituracao
        '
        Me.optXML_VERSUS_Escrituracao.CheckOnClick = True
        Me.optXML_VERSUS_Escrituracao.Name = "optXML_VERSUS_Escrituracao"
        Me.optXML_VERSUS_Escrituracao.Size = New System.Drawing.Size(436, 22)
        Me.optXML_VERSUS_Escrituracao.Text = "2 - CSTs Federais dos XML e a  Escrituração"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(433, 6)
        '
        'optPisCofins_ECF
        '
        Me.optPisCofins_ECF.CheckOnClick = True
        Me.optPisCofins_ECF.Name = "optPisCofins_ECF"
        Me.optPisCofins_ECF.Size = New System.Drawing.Size(436, 22)
        Me.optPisCofins_ECF.Text = "3 - PIS/COFINS das ECFs do Cadastro e o SPED"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(433, 6)
        '
        'optPisCofins_SAT
        '
        Me.optPisCofins_SAT.CheckOnClick = True
        Me.optPisCofins_SAT.Name = "optPisCofins_SAT"
        Me.optPisCofins_SAT.Size = New System.Drawing.Size(436, 22)
        Me.optPisCofins_SAT.Text = "4 - CSTs do PIS/COFINS do XML E-Sat e o Cadastro"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(433, 6)
        '
        'optNFC_EscrituracaoVsCadastro
        '
        Me.optNFC_EscrituracaoVsCadastro.CheckOnClick = True
        Me.optNFC_EscrituracaoVsCadastro.Name = "optNFC_EscrituracaoVsCadastro"
        Me.optNFC_EscrituracaoVsCadastro.Size = New System.Drawing.Size(436, 22)
        Me.optNFC_EscrituracaoVsCadastro.Text = "5 - Escrituração Versus Cadastro"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(433, 6)
        '
        'MnuRelDivergenciaExclusaoICMS
        '
        Me.MnuRelDivergenciaExclusaoICMS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr, Me.optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr})
        Me.MnuRelDivergenciaExclusaoICMS.Name = "MnuRelDivergenciaExclusaoICMS"
        Me.MnuRelDivergenciaExclusaoICMS.Size = New System.Drawing.Size(436, 22)
        Me.MnuRelDivergenciaExclusaoICMS.Text = "6 - Divergência Exclusão do ICMS da Base de Cálculo do PIS/COFINS "
        '
        'optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr
        '
        Me.optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.CheckOnClick = True
        Me.optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Name = "optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr"
        Me.optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Size = New System.Drawing.Size(254, 22)
        Me.optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Text = "6.1 - Visão Escriturado x XML"
        '
        'optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr
        '
        Me.optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.CheckOnClick = True
        Me.optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Name = "optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr"
        Me.optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Size = New System.Drawing.Size(254, 22)
        Me.optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Text = "6.2 - Visão Calculado x Escriturado"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(433, 6)
        '
        'optRelNCM_EscrituracaoVsCadastro
        '
        Me.optRelNCM_EscrituracaoVsCadastro.CheckOnClick = True
        Me.optRelNCM_EscrituracaoVsCadastro.Name = "optRelNCM_EscrituracaoVsCadastro"
        Me.optRelNCM_EscrituracaoVsCadastro.Size = New System.Drawing.Size(436, 22)
        Me.optRelNCM_EscrituracaoVsCadastro.Text = "7 - Divergência de NCM Escriturado vs Cadastro"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(433, 6)
        '
        'btnGerarPlanilhaExcel
        '
        Me.btnGerarPlanilhaExcel.Image = My.Resources.Resources.excel
        Me.btnGerarPlanilhaExcel.Name = "btnGerarPlanilhaExcel"
        Me.btnGerarPlanilhaExcel.Size = New System.Drawing.Size(436, 22)
        Me.btnGerarPlanilhaExcel.Text = "Exportar Conteúdo da Grid para a Planilha Excel"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuSituacaoDoSATs, Me.btnCFOP, Me.btnCFOPNao, Me.btnCSTCAD, Me.btnCSTXML, Me.btnProdutoFiltro, Me.ToolStripSeparator15, Me.btnLimparFiltros})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.Filter2HS
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 22)
        '
        'MnuSituacaoDoSATs
        '
        Me.MnuSituacaoDoSATs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optSATXMLDeCancelamento, Me.optSATRegular, Me.optSATCancelado, Me.optSATQuebraDeSequencial, Me.btnQuebraSeqSPED})
        Me.MnuSituacaoDoSATs.Name = "MnuSituacaoDoSATs"
        Me.MnuSituacaoDoSATs.Size = New System.Drawing.Size(434, 22)
        Me.MnuSituacaoDoSATs.Text = "Situação do SATs"
        Me.MnuSituacaoDoSATs.Visible = False
        '
        'optSATXMLDeCancelamento
        '
        Me.optSATXMLDeCancelamento.Name = "optSATXMLDeCancelamento"
        Me.optSATXMLDeCancelamento.Size = New System.Drawing.Size(227, 22)
        Me.optSATXMLDeCancelamento.Text = "XML de Cancelamento"
        '
        'optSATRegular
        '
        Me.optSATRegular.Name = "optSATRegular"
        Me.optSATRegular.Size = New System.Drawing.Size(227, 22)
        Me.optSATRegular.Text = "Regular"
        '
        'optSATCancelado
        '
        Me.optSATCancelado.Name = "optSATCancelado"
        Me.optSATCancelado.Size = New System.Drawing.Size(227, 22)
        Me.optSATCancelado.Text = "Cancelado"
        '
        'optSATQuebraDeSequencial
        '
        Me.optSATQuebraDeSequencial.Name = "optSATQuebraDeSequencial"
        Me.optSATQuebraDeSequencial.Size = New System.Drawing.Size(227, 22)
        Me.optSATQuebraDeSequencial.Text = "Quebra de Sequencial"
        Me.optSATQuebraDeSequencial.Visible = False
        '
        'btnQuebraSeqSPED
        '
        Me.btnQuebraSeqSPED.CheckOnClick = True
        Me.btnQuebraSeqSPED.Name = "btnQuebraSeqSPED"
        Me.btnQuebraSeqSPED.Size = New System.Drawing.Size(227, 22)
        Me.btnQuebraSeqSPED.Text = "Quebra de Sequencial (SPED)"
        '
        'btnCFOP
        '
        Me.btnCFOP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCFOP})
        Me.btnCFOP.Name = "btnCFOP"
        Me.btnCFOP.Size = New System.Drawing.Size(434, 22)
        Me.btnCFOP.Text = "CFOP ( digite separado por vírgula - Exemplo: 5102, 6202, ... )"
        '
        'txtCFOP
        '
        Me.txtCFOP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCFOP.MaxLength = 0
        Me.txtCFOP.Name = "txtCFOP"
        Me.txtCFOP.Size = New System.Drawing.Size(135, 23)
        '
        'btnCFOPNao
        '
        Me.btnCFOPNao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCFOPNAO})
        Me.btnCFOPNao.Name = "btnCFOPNao"
        Me.btnCFOPNao.Size = New System.Drawing.Size(434, 22)
        Me.btnCFOPNao.Text = "Ignorar CFOP ( digite separado por vírgula - Exemplo: 5102, 6202, ... )"
        '
        'txtCFOPNAO
        '
        Me.txtCFOPNAO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCFOPNAO.MaxLength = 0
        Me.txtCFOPNAO.Name = "txtCFOPNAO"
        Me.txtCFOPNAO.Size = New System.Drawing.Size(135, 23)
        '
        'btnCSTCAD
        '
        Me.btnCSTCAD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCSTCAD})
        Me.btnCSTCAD.Name = "btnCSTCAD"
        Me.btnCSTCAD.Size = New System.Drawing.Size(434, 22)
        Me.btnCSTCAD.Text = "CST (CADASTRO)"
        '
        'txtCSTCAD
        '
        Me.txtCSTCAD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSTCAD.MaxLength = 3
        Me.txtCSTCAD.Name = "txtCSTCAD"
        Me.txtCSTCAD.Size = New System.Drawing.Size(40, 23)
        '
        'btnCSTXML
        '
        Me.btnCSTXML.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCSTXML})
        Me.btnCSTXML.Name = "btnCSTXML"
        Me.btnCSTXML.Size = New System.Drawing.Size(434, 22)
        Me.btnCSTXML.Text = "XMLCST_ICMS ( Escriturado )"
        '
        'txtCSTXML
        '
        Me.txtCSTXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSTXML.MaxLength = 3
        Me.txtCSTXML.Name = "txtCSTXML"
        Me.txtCSTXML.Size = New System.Drawing.Size(40, 23)
        '
        'btnProdutoFiltro
        '
        Me.btnProdutoFiltro.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtProdutoFiltro})
        Me.btnProdutoFiltro.Name = "btnProdutoFiltro"
        Me.btnProdutoFiltro.Size = New System.Drawing.Size(434, 22)
        Me.btnProdutoFiltro.Text = "Produto Específico"
        '
        'txtProdutoFiltro
        '
        Me.txtProdutoFiltro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProdutoFiltro.MaxLength = 0
        Me.txtProdutoFiltro.Name = "txtProdutoFiltro"
        Me.txtProdutoFiltro.Size = New System.Drawing.Size(135, 23)
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(431, 6)
        '
        'btnLimparFiltros
        '
        Me.btnLimparFiltros.Name = "btnLimparFiltros"
        Me.btnLimparFiltros.Size = New System.Drawing.Size(434, 22)
        Me.btnLimparFiltros.Text = "Limpar Filtros"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'btnImprimir
        '
        Me.btnImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnImprimir.Image = My.Resources.Resources.PrintHS
        Me.btnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(23, 22)
        Me.btnImprimir.Text = "Imprimir"
        '
        'btnHelp
        '
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelp.Image = My.Resources.Resources.Help
        Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(23, 22)
        Me.btnHelp.Text = "Regras do Relatório"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(875, 3)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 170
        Me.dtpCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.AllowUserToOrderColumns = True
        Me.dtg.AllowUserToResizeColumns = False
        Me.dtg.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dtg.Location = New System.Drawing.Point(1, 26)
        Me.dtg.Name = "dtg"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtg.Size = New System.Drawing.Size(1229, 551)
        Me.dtg.TabIndex = 180
        '
        'optNFEntradasComCreditoProdutoEssencial
        '
        Me.optNFEntradasComCreditoProdutoEssencial.CheckOnClick = True
        Me.optNFEntradasComCreditoProdutoEssencial.Name = "optNFEntradasComCreditoProdutoEssencial"
        Me.optNFEntradasComCreditoProdutoEssencial.Size = New System.Drawing.Size(436, 22)
        Me.optNFEntradasComCreditoProdutoEssencial.Text = "3 - Notas de Entradas com Crédito de Pis/Cofins ( Produto Essencial)"
        '
        'frmRFDDivergencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1230, 602)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmRFDDivergencias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Divergências PIS/COFINS"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
