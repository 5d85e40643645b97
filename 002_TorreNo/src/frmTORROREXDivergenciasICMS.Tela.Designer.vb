Partial Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dtg = New System.Windows.Forms.DataGridView()
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbTipoDocumento = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.txtNroNF = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnGerarEstornoE113 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEmissaoPropria = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSomenteDivergenciaEstorno = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptDataDeEmissaoEstorno = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptDataDeEntradaEstorno = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNecessitamNotaComplementar = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptDataDeEmissaoComplemento = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptDataDeEntradaComplemento = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDivergenciaECF = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMapaResumo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMapaResumoNovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRelAuxFaturamentoSAT_Novo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRelAuxFaturamentoSAT_Novo_Totais = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnICMSSTEstadual = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnICMSSTInterEstadual = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnICMSSTEstadual_InterEstadual = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptICMSSTEstadualInterEmissao = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptICMSSTEstadualInterEntrada = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnFEEF = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTipoItem278 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInterestaduaisUso3_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInterestaduaisUso3_4_7_A = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDevolucao = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDevolucao_ST = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDevolucao_ProdutosComST = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEstornoICMSProprio = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnComplementarCIAP = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCreditoSimplesNacional = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDevolucaoSimplesNacional = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAnaliseICMSProprio = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptAnaliseICMSProprioEmissao = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptAnaliseICMSProprioEntrada = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNFsRecebidasdoGrupoDormenia = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRelFCPRJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNFsVendasCarne = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptNFsVendasCarneEmissao = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptNFsVendasCarneEntrada = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNFsLimiteCredito = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptNFsLimiteCreditoEmissao = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptNFsLimiteCreditoEntrada = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGFE_ICMSSTvsXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVeiculosUsados = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTipoItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDifal_872015 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpDifal_872015Emissao = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpDifal_872015Entrada = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotasVendaPJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNfEventosRecusa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNFsDivergICMSSTInter = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGFE_ICMSSTNaoCalculados = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGFE_NFeEntrValidadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGFE_ValEntSimpl = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGFE_ValEntCompl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGFE_NFeSaidaValidadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGFE_NFeSaiSimpl = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGFE_NFeSaiCompl = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnConsultaNFEEventosSaidas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRelGnre = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNotasEmitidasSaidas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNFSaidasMateriaPrima = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSomenteDivergenciaEstornoXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptDataDeEmissaoEstornoXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptDataDeEntradaEstornoXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRelFOTRJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDivergFatorConvxFatorXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNFEEntradasInsumoCreditosICMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNfeDevolucaoICMSST_EmissaoPropria = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptICMSST_DataEmissao_EmissaoPropria = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptICMSST_DataEntrada_EmissaoPropria = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSAT_EscrituracaoVsCadastro = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSAT_EmissaoPropria = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSAT = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNFC_EscrituracaoVsCadastro = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNFC_EmissaoPropria = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNFCInutilizadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGIAInconsistenciasCFOP = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDivergNFESaidaST_ProdutosProtocoSeguimento = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDivergNFESaidaST_ProtocoSeguimentoSomenteTotais = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdicionalFECP = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn_AdicionalFECP = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn_AdicionalFECPTotais = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNFeEntradaPermissaoCredito = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRelAjustesCombustivel = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNfeDevolucaoICMSST_RegE210_E220 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptICMSSTDataEmissaoPropriaRegE210_E220 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptICMSSTDataEntradaPropriaRegE210_E220 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRelAjustesDiferimento = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGerarPlanilhaExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFiltros = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnNaoInterUF = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCodigosDaSituacaoTributaria = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCOD_SITValidadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCOD_SITCanceladas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCOD_SITInutilizadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCOD_SITDenegadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnComQuebras = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSomenteQuebras = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuStatusSATs = New System.Windows.Forms.ToolStripMenuItem()
        Me.optSATImportado = New System.Windows.Forms.ToolStripMenuItem()
        Me.optSATNaoImportado = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSituacaoDoSATs = New System.Windows.Forms.ToolStripMenuItem()
        Me.optSATXMLDeCancelamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.optSATRegular = New System.Windows.Forms.ToolStripMenuItem()
        Me.optSATCancelado = New System.Windows.Forms.ToolStripMenuItem()
        Me.optSATQuebraDeSequencial = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnQuebraSeqSPED = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnChaveAcessoNFC = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtChaveAcessoNFC = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSerieNFC = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtSerieNFC = New System.Windows.Forms.ToolStripTextBox()
        Me.MnuStatusNFCs = New System.Windows.Forms.ToolStripMenuItem()
        Me.optNCFImportado = New System.Windows.Forms.ToolStripMenuItem()
        Me.optNFCNaoImportado = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSituacaoDoNFCs = New System.Windows.Forms.ToolStripMenuItem()
        Me.optNFCRegular = New System.Windows.Forms.ToolStripMenuItem()
        Me.optNFCXMLCancelamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.optNFCCancelado = New System.Windows.Forms.ToolStripMenuItem()
        Me.optNFCQuebraSeq = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCFOP = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCFOP = New System.Windows.Forms.ToolStripTextBox()
        Me.btnCFOPNao = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCFOPNao = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCSTXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCSTXML = New System.Windows.Forms.ToolStripTextBox()
        Me.btnCSTCAD = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCSTCAD = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAliqICMSXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtAliqICMSXML = New System.Windows.Forms.ToolStripTextBox()
        Me.btnAliqICMSCAD = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtAliqICMSCAD = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDiferencasIgnorar = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtDiferencasIgnorar = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnReducXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtReducXML = New System.Windows.Forms.ToolStripTextBox()
        Me.btnReducCAD = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtReducCAD = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnProdutoFiltro = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtProdutoFiltro = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFiltroUF = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtFiltroUF = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuFiltrosSATs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLimparFiltros = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.txtAte = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuCreditoOutorgado = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnImprimirCreditoOutorgado = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImprimirDivergenciaCreditoOutorgado = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton()
        Me.btnExcel = New System.Windows.Forms.ToolStripButton()
        Me.btnReprocessarTicket = New System.Windows.Forms.ToolStripButton()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.btnFECP_CFOP = New System.Windows.Forms.ToolStripButton()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.btnProdutosAtalho = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtDe = New System.Windows.Forms.TextBox()
        Me.dtg2 = New System.Windows.Forms.DataGridView()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.lstFiltrosSATs = New System.Windows.Forms.ListBox()
        Me.btnNFsRemessaDemonstracaoEntrada = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolBar1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dtg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.AllowUserToOrderColumns = True
        Me.dtg.AllowUserToResizeColumns = False
        Me.dtg.AllowUserToResizeRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtg.DefaultCellStyle = DataGridViewCellStyle6
        Me.dtg.Location = New System.Drawing.Point(1, 26)
        Me.dtg.Name = "dtg"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtg.Size = New System.Drawing.Size(1229, 551)
        Me.dtg.TabIndex = 139
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.ToolStripSeparator4, Me.cmbTipoDocumento, Me.ToolStripSeparator9, Me.ToolStripLabel4, Me.txtNroNF, Me.ToolStripSeparator6, Me.btnRefresh, Me.ToolStripSeparator5, Me.btnOpcoes, Me.ToolStripSeparator3, Me.btnFiltros, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripLabel3, Me.ToolStripLabel5, Me.txtAte, Me.ToolStripSeparator19, Me.MnuCreditoOutorgado, Me.btnImprimir, Me.btnExcel, Me.btnReprocessarTicket, Me.btnHelp, Me.btnFECP_CFOP})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(1224, 25)
        Me.ToolBar1.TabIndex = 128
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
        Me.ToolStripLabel2.Size = New System.Drawing.Size(68, 22)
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
        Me.cmbTipoDocumento.Size = New System.Drawing.Size(200, 25)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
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
        Me.txtNroNF.Size = New System.Drawing.Size(100, 25)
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
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGerarEstornoE113, Me.ToolStripSeparator12, Me.btnEmissaoPropria, Me.ToolStripSeparator7, Me.btnSomenteDivergenciaEstorno, Me.btnNecessitamNotaComplementar, Me.ToolStripMenuItem6, Me.btnDivergenciaECF, Me.btnMapaResumo, Me.btnMapaResumoNovo, Me.ToolStripSeparator8, Me.btnICMSSTEstadual, Me.btnICMSSTInterEstadual, Me.btnICMSSTEstadual_InterEstadual, Me.btnFEEF, Me.btnTipoItem278, Me.btnInterestaduaisUso3_4, Me.btnInterestaduaisUso3_4_7_A, Me.btnDevolucao, Me.btnDevolucao_ST, Me.btnDevolucao_ProdutosComST, Me.btnEstornoICMSProprio, Me.btnComplementarCIAP, Me.btnCreditoSimplesNacional, Me.btnDevolucaoSimplesNacional, Me.btnAnaliseICMSProprio, Me.btnNFsRecebidasdoGrupoDormenia, Me.btnRelFCPRJ, Me.btnNFsVendasCarne, Me.btnNFsLimiteCredito, Me.btnGFE_ICMSSTvsXML, Me.mnuVeiculosUsados, Me.mnuTipoItem, Me.mnuDifal_872015, Me.mnuNotasVendaPJ, Me.btnNfEventosRecusa, Me.mnuNFsDivergICMSSTInter, Me.ToolStripSeparator13, Me.btnGFE_ICMSSTNaoCalculados, Me.mnuGFE_NFeEntrValidadas, Me.mnuGFE_NFeSaidaValidadas, Me.btnConsultaNFEEventosSaidas, Me.btnRelGnre, Me.btnNotasEmitidasSaidas, Me.btnNFSaidasMateriaPrima, Me.btnSomenteDivergenciaEstornoXML, Me.btnRelFOTRJ, Me.btnDivergFatorConvxFatorXML, Me.btnNFEEntradasInsumoCreditosICMS, Me.btnNfeDevolucaoICMSST_EmissaoPropria, Me.ToolStripSeparator18, Me.btnSAT_EscrituracaoVsCadastro, Me.btnSAT_EmissaoPropria, Me.tsSAT, Me.btnNFC_EscrituracaoVsCadastro, Me.btnNFC_EmissaoPropria, Me.mnuNFCInutilizadas, Me.ToolStripSeparator17, Me.btnGIAInconsistenciasCFOP, Me.MnuDivergNFESaidaST_ProdutosProtocoSeguimento, Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento, Me.btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida, Me.mnuAdicionalFECP, Me.btnNFeEntradaPermissaoCredito, Me.btnRelAjustesCombustivel, Me.btnNfeDevolucaoICMSST_RegE210_E220, Me.btnNFsRemessaDemonstracaoEntrada, Me.btnRelAjustesDiferimento, Me.ToolStripSeparator16, Me.btnGerarPlanilhaExcel})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        '
        'btnGerarEstornoE113
        '
        Me.btnGerarEstornoE113.Image = My.Resources.Resources.saveHS
        Me.btnGerarEstornoE113.Name = "btnGerarEstornoE113"
        Me.btnGerarEstornoE113.Size = New System.Drawing.Size(753, 22)
        Me.btnGerarEstornoE113.Text = "Gerar Estornos de Crédito (E113)"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(750, 6)
        '
        'btnEmissaoPropria
        '
        Me.btnEmissaoPropria.CheckOnClick = True
        Me.btnEmissaoPropria.Name = "btnEmissaoPropria"
        Me.btnEmissaoPropria.Size = New System.Drawing.Size(753, 22)
        Me.btnEmissaoPropria.Text = "1 - NFs Emissão Própria"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(750, 6)
        '
        'btnSomenteDivergenciaEstorno
        '
        Me.btnSomenteDivergenciaEstorno.CheckOnClick = True
        Me.btnSomenteDivergenciaEstorno.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptDataDeEmissaoEstorno, Me.OptDataDeEntradaEstorno})
        Me.btnSomenteDivergenciaEstorno.Name = "btnSomenteDivergenciaEstorno"
        Me.btnSomenteDivergenciaEstorno.Size = New System.Drawing.Size(753, 22)
        Me.btnSomenteDivergenciaEstorno.Text = "2 - NFs Divergência para Estorno - Origem Tela 21/22"
        '
        'OptDataDeEmissaoEstorno
        '
        Me.OptDataDeEmissaoEstorno.CheckOnClick = True
        Me.OptDataDeEmissaoEstorno.Name = "OptDataDeEmissaoEstorno"
        Me.OptDataDeEmissaoEstorno.Size = New System.Drawing.Size(283, 22)
        Me.OptDataDeEmissaoEstorno.Text = "Buscar impostos pela Data de Emissão "
        '
        'OptDataDeEntradaEstorno
        '
        Me.OptDataDeEntradaEstorno.CheckOnClick = True
        Me.OptDataDeEntradaEstorno.Name = "OptDataDeEntradaEstorno"
        Me.OptDataDeEntradaEstorno.Size = New System.Drawing.Size(283, 22)
        Me.OptDataDeEntradaEstorno.Text = "Buscar impostos pela Data de Apuração"
        '
        'btnNecessitamNotaComplementar
        '
        Me.btnNecessitamNotaComplementar.CheckOnClick = True
        Me.btnNecessitamNotaComplementar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptDataDeEmissaoComplemento, Me.OptDataDeEntradaComplemento})
        Me.btnNecessitamNotaComplementar.Name = "btnNecessitamNotaComplementar"
        Me.btnNecessitamNotaComplementar.Size = New System.Drawing.Size(753, 22)
        Me.btnNecessitamNotaComplementar.Text = "3 - NFs Necessitam Nota Complementar - Origem Tela 21/22"
        '
        'OptDataDeEmissaoComplemento
        '
        Me.OptDataDeEmissaoComplemento.CheckOnClick = True
        Me.OptDataDeEmissaoComplemento.Name = "OptDataDeEmissaoComplemento"
        Me.OptDataDeEmissaoComplemento.Size = New System.Drawing.Size(283, 22)
        Me.OptDataDeEmissaoComplemento.Text = "Buscar impostos pela Data de Emissão"
        '
        'OptDataDeEntradaComplemento
        '
        Me.OptDataDeEntradaComplemento.CheckOnClick = True
        Me.OptDataDeEntradaComplemento.Name = "OptDataDeEntradaComplemento"
        Me.OptDataDeEntradaComplemento.Size = New System.Drawing.Size(283, 22)
        Me.OptDataDeEntradaComplemento.Text = "Buscar impostos pela Data de Apuração"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(750, 6)
        '
        'btnDivergenciaECF
        '
        Me.btnDivergenciaECF.CheckOnClick = True
        Me.btnDivergenciaECF.Name = "btnDivergenciaECF"
        Me.btnDivergenciaECF.Size = New System.Drawing.Size(753, 22)
        Me.btnDivergenciaECF.Text = "1 - Divergência ECF Escrituração x Cadastro"
        '
        'btnMapaResumo
        '
        Me.btnMapaResumo.CheckOnClick = True
        Me.btnMapaResumo.Name = "btnMapaResumo"
        Me.btnMapaResumo.Size = New System.Drawing.Size(753, 22)
        Me.btnMapaResumo.Text = "2 - Mapa Resumo"
        '
        'btnMapaResumoNovo
        '
        Me.btnMapaResumoNovo.CheckOnClick = True
        Me.btnMapaResumoNovo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRelAuxFaturamentoSAT_Novo, Me.ToolStripMenuItem10, Me.btnRelAuxFaturamentoSAT_Novo_Totais})
        Me.btnMapaResumoNovo.Name = "btnMapaResumoNovo"
        Me.btnMapaResumoNovo.Size = New System.Drawing.Size(753, 22)
        Me.btnMapaResumoNovo.Text = "2 - Mapa Resumo Novo"
        '
        'btnRelAuxFaturamentoSAT_Novo
        '
        Me.btnRelAuxFaturamentoSAT_Novo.CheckOnClick = True
        Me.btnRelAuxFaturamentoSAT_Novo.Name = "btnRelAuxFaturamentoSAT_Novo"
        Me.btnRelAuxFaturamentoSAT_Novo.Size = New System.Drawing.Size(154, 22)
        Me.btnRelAuxFaturamentoSAT_Novo.Text = "Completo"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(151, 6)
        '
        'btnRelAuxFaturamentoSAT_Novo_Totais
        '
        Me.btnRelAuxFaturamentoSAT_Novo_Totais.CheckOnClick = True
        Me.btnRelAuxFaturamentoSAT_Novo_Totais.Name = "btnRelAuxFaturamentoSAT_Novo_Totais"
        Me.btnRelAuxFaturamentoSAT_Novo_Totais.Size = New System.Drawing.Size(154, 22)
        Me.btnRelAuxFaturamentoSAT_Novo_Totais.Text = "Somente Totais"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(750, 6)
        '
        'btnICMSSTEstadual
        '
        Me.btnICMSSTEstadual.CheckOnClick = True
        Me.btnICMSSTEstadual.Name = "btnICMSSTEstadual"
        Me.btnICMSSTEstadual.Size = New System.Drawing.Size(753, 22)
        Me.btnICMSSTEstadual.Text = "4 - NFs Divergências ICMS ST Estadual/Interestadual"
        '
        'btnICMSSTInterEstadual
        '
        Me.btnICMSSTInterEstadual.CheckOnClick = True
        Me.btnICMSSTInterEstadual.Name = "btnICMSSTInterEstadual"
        Me.btnICMSSTInterEstadual.Size = New System.Drawing.Size(753, 22)
        Me.btnICMSSTInterEstadual.Text = "NFs Divergências ICMS ST InterEstadual"
        '
        'btnICMSSTEstadual_InterEstadual
        '
        Me.btnICMSSTEstadual_InterEstadual.CheckOnClick = True
        Me.btnICMSSTEstadual_InterEstadual.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptICMSSTEstadualInterEmissao, Me.OptICMSSTEstadualInterEntrada})
        Me.btnICMSSTEstadual_InterEstadual.Name = "btnICMSSTEstadual_InterEstadual"
        Me.btnICMSSTEstadual_InterEstadual.Size = New System.Drawing.Size(753, 22)
        Me.btnICMSSTEstadual_InterEstadual.Text = "3 - NFs Divergências ICMS ST Estadual / InterEstadual"
        '
        'OptICMSSTEstadualInterEmissao
        '
        Me.OptICMSSTEstadualInterEmissao.CheckOnClick = True
        Me.OptICMSSTEstadualInterEmissao.Name = "OptICMSSTEstadualInterEmissao"
        Me.OptICMSSTEstadualInterEmissao.Size = New System.Drawing.Size(283, 22)
        Me.OptICMSSTEstadualInterEmissao.Text = "Buscar impostos pela Data de Emissão "
        '
        'OptICMSSTEstadualInterEntrada
        '
        Me.OptICMSSTEstadualInterEntrada.CheckOnClick = True
        Me.OptICMSSTEstadualInterEntrada.Name = "OptICMSSTEstadualInterEntrada"
        Me.OptICMSSTEstadualInterEntrada.Size = New System.Drawing.Size(283, 22)
        Me.OptICMSSTEstadualInterEntrada.Text = "Buscar impostos pela Data de Apuração"
        '
        'btnFEEF
        '
        Me.btnFEEF.CheckOnClick = True
        Me.btnFEEF.Name = "btnFEEF"
        Me.btnFEEF.Size = New System.Drawing.Size(753, 22)
        Me.btnFEEF.Text = "NFs do Fundo Estadual de Equilíbrio Fiscal - FEEF"
        '
        'btnTipoItem278
        '
        Me.btnTipoItem278.CheckOnClick = True
        Me.btnTipoItem278.Name = "btnTipoItem278"
        Me.btnTipoItem278.Size = New System.Drawing.Size(753, 22)
        Me.btnTipoItem278.Text = "5 - Relatório de Itens das Notas existentes no cadastro com Tipo item 7 e 8 ( Cr" & _
            "édito Extemporâneo)"
        '
        'btnInterestaduaisUso3_4
        '
        Me.btnInterestaduaisUso3_4.CheckOnClick = True
        Me.btnInterestaduaisUso3_4.Name = "btnInterestaduaisUso3_4"
        Me.btnInterestaduaisUso3_4.Size = New System.Drawing.Size(753, 22)
        Me.btnInterestaduaisUso3_4.Text = "4 - Itens das Notas Interestaduais com Diferencial de Alíquota Uso 3, 4 e 7 - Ori" & _
            "gem Tela 15/16"
        '
        'btnInterestaduaisUso3_4_7_A
        '
        Me.btnInterestaduaisUso3_4_7_A.Name = "btnInterestaduaisUso3_4_7_A"
        Me.btnInterestaduaisUso3_4_7_A.Size = New System.Drawing.Size(753, 22)
        Me.btnInterestaduaisUso3_4_7_A.Text = "4 - Itens das Notas Interestaduais com Diferencial de Alíquota Uso 3, 4 e 7 e FCP" & _
            " - Origem Tela 52, 53 e 54"
        '
        'btnDevolucao
        '
        Me.btnDevolucao.CheckOnClick = True
        Me.btnDevolucao.Name = "btnDevolucao"
        Me.btnDevolucao.Size = New System.Drawing.Size(753, 22)
        Me.btnDevolucao.Text = "6 - NFs Itens de Devolução XML x Cadastro - Origem Tela 23"
        '
        'btnDevolucao_ST
        '
        Me.btnDevolucao_ST.CheckOnClick = True
        Me.btnDevolucao_ST.Name = "btnDevolucao_ST"
        Me.btnDevolucao_ST.Size = New System.Drawing.Size(753, 22)
        Me.btnDevolucao_ST.Text = "7 - NFs Itens de Devolução ICMS Próprio XML ( Com ST no Cadastro) "
        '
        'btnDevolucao_ProdutosComST
        '
        Me.btnDevolucao_ProdutosComST.CheckOnClick = True
        Me.btnDevolucao_ProdutosComST.Name = "btnDevolucao_ProdutosComST"
        Me.btnDevolucao_ProdutosComST.Size = New System.Drawing.Size(753, 22)
        Me.btnDevolucao_ProdutosComST.Text = "8 - NFs Itens de Devolução XML ( Produtos com ST ) - Origem Tela 11"
        '
        'btnEstornoICMSProprio
        '
        Me.btnEstornoICMSProprio.Name = "btnEstornoICMSProprio"
        Me.btnEstornoICMSProprio.Size = New System.Drawing.Size(753, 22)
        Me.btnEstornoICMSProprio.Text = "NFs Estorno de ICMS Próprio ( Operações Interestaduais )"
        '
        'btnComplementarCIAP
        '
        Me.btnComplementarCIAP.CheckOnClick = True
        Me.btnComplementarCIAP.Name = "btnComplementarCIAP"
        Me.btnComplementarCIAP.Size = New System.Drawing.Size(753, 22)
        Me.btnComplementarCIAP.Text = "5 - NFs Complementar e CIAP"
        '
        'btnCreditoSimplesNacional
        '
        Me.btnCreditoSimplesNacional.CheckOnClick = True
        Me.btnCreditoSimplesNacional.Name = "btnCreditoSimplesNacional"
        Me.btnCreditoSimplesNacional.Size = New System.Drawing.Size(753, 22)
        Me.btnCreditoSimplesNacional.Text = "6 - NFs Crédito Simples Nacional (Entradas) - Origem Tela 13"
        '
        'btnDevolucaoSimplesNacional
        '
        Me.btnDevolucaoSimplesNacional.CheckOnClick = True
        Me.btnDevolucaoSimplesNacional.Name = "btnDevolucaoSimplesNacional"
        Me.btnDevolucaoSimplesNacional.Size = New System.Drawing.Size(753, 22)
        Me.btnDevolucaoSimplesNacional.Text = "10 - NFs Devolução Simples Nacional (Saídas)"
        '
        'btnAnaliseICMSProprio
        '
        Me.btnAnaliseICMSProprio.CheckOnClick = True
        Me.btnAnaliseICMSProprio.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptAnaliseICMSProprioEmissao, Me.OptAnaliseICMSProprioEntrada})
        Me.btnAnaliseICMSProprio.Name = "btnAnaliseICMSProprio"
        Me.btnAnaliseICMSProprio.Size = New System.Drawing.Size(753, 22)
        Me.btnAnaliseICMSProprio.Text = "7 - NFs com ICMS ST para Análise do ICMS Próprio vs Cadastro"
        '
        'OptAnaliseICMSProprioEmissao
        '
        Me.OptAnaliseICMSProprioEmissao.CheckOnClick = True
        Me.OptAnaliseICMSProprioEmissao.Name = "OptAnaliseICMSProprioEmissao"
        Me.OptAnaliseICMSProprioEmissao.Size = New System.Drawing.Size(283, 22)
        Me.OptAnaliseICMSProprioEmissao.Text = "Buscar impostos pela Data de Emissão "
        '
        'OptAnaliseICMSProprioEntrada
        '
        Me.OptAnaliseICMSProprioEntrada.CheckOnClick = True
        Me.OptAnaliseICMSProprioEntrada.Name = "OptAnaliseICMSProprioEntrada"
        Me.OptAnaliseICMSProprioEntrada.Size = New System.Drawing.Size(283, 22)
        Me.OptAnaliseICMSProprioEntrada.Text = "Buscar impostos pela Data de Apuração"
        '
        'btnNFsRecebidasdoGrupoDormenia
        '
        Me.btnNFsRecebidasdoGrupoDormenia.CheckOnClick = True
        Me.btnNFsRecebidasdoGrupoDormenia.Name = "btnNFsRecebidasdoGrupoDormenia"
        Me.btnNFsRecebidasdoGrupoDormenia.Size = New System.Drawing.Size(753, 22)
        Me.btnNFsRecebidasdoGrupoDormenia.Text = "8 - NFs Fiscais Recebidas do Grupo"
        Me.btnNFsRecebidasdoGrupoDormenia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRelFCPRJ
        '
        Me.btnRelFCPRJ.CheckOnClick = True
        Me.btnRelFCPRJ.Name = "btnRelFCPRJ"
        Me.btnRelFCPRJ.Size = New System.Drawing.Size(753, 22)
        Me.btnRelFCPRJ.Text = "19 - Relatório de FCP - RJ"
        Me.btnRelFCPRJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnNFsVendasCarne
        '
        Me.btnNFsVendasCarne.CheckOnClick = True
        Me.btnNFsVendasCarne.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptNFsVendasCarneEmissao, Me.OptNFsVendasCarneEntrada})
        Me.btnNFsVendasCarne.Name = "btnNFsVendasCarne"
        Me.btnNFsVendasCarne.Size = New System.Drawing.Size(753, 22)
        Me.btnNFsVendasCarne.Text = "11 - Relatório de vendas x Cadastro (Carne) - Origem Tela 22"
        Me.btnNFsVendasCarne.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OptNFsVendasCarneEmissao
        '
        Me.OptNFsVendasCarneEmissao.CheckOnClick = True
        Me.OptNFsVendasCarneEmissao.Name = "OptNFsVendasCarneEmissao"
        Me.OptNFsVendasCarneEmissao.Size = New System.Drawing.Size(283, 22)
        Me.OptNFsVendasCarneEmissao.Text = "Buscar impostos pela Data de Emissão "
        '
        'OptNFsVendasCarneEntrada
        '
        Me.OptNFsVendasCarneEntrada.CheckOnClick = True
        Me.OptNFsVendasCarneEntrada.Name = "OptNFsVendasCarneEntrada"
        Me.OptNFsVendasCarneEntrada.Size = New System.Drawing.Size(283, 22)
        Me.OptNFsVendasCarneEntrada.Text = "Buscar impostos pela Data de Apuração"
        '
        'btnNFsLimiteCredito
        '
        Me.btnNFsLimiteCredito.CheckOnClick = True
        Me.btnNFsLimiteCredito.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptNFsLimiteCreditoEmissao, Me.OptNFsLimiteCreditoEntrada})
        Me.btnNFsLimiteCredito.Name = "btnNFsLimiteCredito"
        Me.btnNFsLimiteCredito.Size = New System.Drawing.Size(753, 22)
        Me.btnNFsLimiteCredito.Text = "10 - NFs com limite de crédito"
        '
        'OptNFsLimiteCreditoEmissao
        '
        Me.OptNFsLimiteCreditoEmissao.CheckOnClick = True
        Me.OptNFsLimiteCreditoEmissao.Name = "OptNFsLimiteCreditoEmissao"
        Me.OptNFsLimiteCreditoEmissao.Size = New System.Drawing.Size(283, 22)
        Me.OptNFsLimiteCreditoEmissao.Text = "Buscar impostos pela Data de Emissão "
        '
        'OptNFsLimiteCreditoEntrada
        '
        Me.OptNFsLimiteCreditoEntrada.CheckOnClick = True
        Me.OptNFsLimiteCreditoEntrada.Name = "OptNFsLimiteCreditoEntrada"
        Me.OptNFsLimiteCreditoEntrada.Size = New System.Drawing.Size(283, 22)
        Me.OptNFsLimiteCreditoEntrada.Text = "Buscar impostos pela Data de Apuração"
        '
        'btnGFE_ICMSSTvsXML
        '
        Me.btnGFE_ICMSSTvsXML.CheckOnClick = True
        Me.btnGFE_ICMSSTvsXML.Name = "btnGFE_ICMSSTvsXML"
        Me.btnGFE_ICMSSTvsXML.Size = New System.Drawing.Size(753, 22)
        Me.btnGFE_ICMSSTvsXML.Text = "11 - Valores do ICMS ST (C112) versus Documentos Arrecadação (DA)"
        Me.btnGFE_ICMSSTvsXML.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuVeiculosUsados
        '
        Me.mnuVeiculosUsados.CheckOnClick = True
        Me.mnuVeiculosUsados.Name = "mnuVeiculosUsados"
        Me.mnuVeiculosUsados.Size = New System.Drawing.Size(753, 22)
        Me.mnuVeiculosUsados.Text = "12 - Relatório de Divergências - Veículos Usados"
        '
        'mnuTipoItem
        '
        Me.mnuTipoItem.CheckOnClick = True
        Me.mnuTipoItem.Name = "mnuTipoItem"
        Me.mnuTipoItem.Size = New System.Drawing.Size(753, 22)
        Me.mnuTipoItem.Text = "12 - Entradas - Divergência Tipo Item"
        '
        'mnuDifal_872015
        '
        Me.mnuDifal_872015.CheckOnClick = True
        Me.mnuDifal_872015.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpDifal_872015Emissao, Me.OpDifal_872015Entrada})
        Me.mnuDifal_872015.Name = "mnuDifal_872015"
        Me.mnuDifal_872015.Size = New System.Drawing.Size(753, 22)
        Me.mnuDifal_872015.Text = "13 - NFs DIFAL EC 87/2015"
        '
        'OpDifal_872015Emissao
        '
        Me.OpDifal_872015Emissao.CheckOnClick = True
        Me.OpDifal_872015Emissao.Name = "OpDifal_872015Emissao"
        Me.OpDifal_872015Emissao.Size = New System.Drawing.Size(283, 22)
        Me.OpDifal_872015Emissao.Text = "Buscar impostos pela Data de Emissão"
        '
        'OpDifal_872015Entrada
        '
        Me.OpDifal_872015Entrada.CheckOnClick = True
        Me.OpDifal_872015Entrada.Name = "OpDifal_872015Entrada"
        Me.OpDifal_872015Entrada.Size = New System.Drawing.Size(283, 22)
        Me.OpDifal_872015Entrada.Text = "Buscar impostos pela Data de Apuração"
        '
        'mnuNotasVendaPJ
        '
        Me.mnuNotasVendaPJ.CheckOnClick = True
        Me.mnuNotasVendaPJ.Name = "mnuNotasVendaPJ"
        Me.mnuNotasVendaPJ.Size = New System.Drawing.Size(753, 22)
        Me.mnuNotasVendaPJ.Text = "13 - Saídas - Notas de venda emitidas para PJ"
        '
        'btnNfEventosRecusa
        '
        Me.btnNfEventosRecusa.CheckOnClick = True
        Me.btnNfEventosRecusa.Name = "btnNfEventosRecusa"
        Me.btnNfEventosRecusa.Size = New System.Drawing.Size(753, 22)
        Me.btnNfEventosRecusa.Text = "NFs Evento de Recusa"
        Me.btnNfEventosRecusa.Visible = False
        '
        'mnuNFsDivergICMSSTInter
        '
        Me.mnuNFsDivergICMSSTInter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.ToolStripSeparator20, Me.ToolStripMenuItem9})
        Me.mnuNFsDivergICMSSTInter.Name = "mnuNFsDivergICMSSTInter"
        Me.mnuNFsDivergICMSSTInter.Size = New System.Drawing.Size(753, 22)
        Me.mnuNFsDivergICMSSTInter.Text = "14 - NFs Divergencias ICMS ST Interestadual"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.CheckOnClick = True
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripMenuItem8.Text = "Modelo Simples"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(168, 6)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.CheckOnClick = True
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripMenuItem9.Text = "Modelo Completo"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(750, 6)
        '
        'btnGFE_ICMSSTNaoCalculados
        '
        Me.btnGFE_ICMSSTNaoCalculados.CheckOnClick = True
        Me.btnGFE_ICMSSTNaoCalculados.Name = "btnGFE_ICMSSTNaoCalculados"
        Me.btnGFE_ICMSSTNaoCalculados.Size = New System.Drawing.Size(753, 22)
        Me.btnGFE_ICMSSTNaoCalculados.Text = "14 - E-malote - Itens com ICMS ST e D.A. Não Calculados na Validação"
        '
        'mnuGFE_NFeEntrValidadas
        '
        Me.mnuGFE_NFeEntrValidadas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGFE_ValEntSimpl, Me.ToolStripSeparator10, Me.btnGFE_ValEntCompl})
        Me.mnuGFE_NFeEntrValidadas.Name = "mnuGFE_NFeEntrValidadas"
        Me.mnuGFE_NFeEntrValidadas.Size = New System.Drawing.Size(753, 22)
        Me.mnuGFE_NFeEntrValidadas.Text = "15 - E-malote - NFe Entrada Validadas"
        '
        'btnGFE_ValEntSimpl
        '
        Me.btnGFE_ValEntSimpl.CheckOnClick = True
        Me.btnGFE_ValEntSimpl.Name = "btnGFE_ValEntSimpl"
        Me.btnGFE_ValEntSimpl.Size = New System.Drawing.Size(171, 22)
        Me.btnGFE_ValEntSimpl.Text = "Modelo Simples"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(168, 6)
        '
        'btnGFE_ValEntCompl
        '
        Me.btnGFE_ValEntCompl.CheckOnClick = True
        Me.btnGFE_ValEntCompl.Name = "btnGFE_ValEntCompl"
        Me.btnGFE_ValEntCompl.Size = New System.Drawing.Size(171, 22)
        Me.btnGFE_ValEntCompl.Text = "Modelo Completo"
        '
        'mnuGFE_NFeSaidaValidadas
        '
        Me.mnuGFE_NFeSaidaValidadas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGFE_NFeSaiSimpl, Me.ToolStripSeparator11, Me.btnGFE_NFeSaiCompl})
        Me.mnuGFE_NFeSaidaValidadas.Name = "mnuGFE_NFeSaidaValidadas"
        Me.mnuGFE_NFeSaidaValidadas.Size = New System.Drawing.Size(753, 22)
        Me.mnuGFE_NFeSaidaValidadas.Text = "15 - E-malote - NFe Saída"
        '
        'btnGFE_NFeSaiSimpl
        '
        Me.btnGFE_NFeSaiSimpl.CheckOnClick = True
        Me.btnGFE_NFeSaiSimpl.Name = "btnGFE_NFeSaiSimpl"
        Me.btnGFE_NFeSaiSimpl.Size = New System.Drawing.Size(171, 22)
        Me.btnGFE_NFeSaiSimpl.Text = "Modelo Simples"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(168, 6)
        '
        'btnGFE_NFeSaiCompl
        '
        Me.btnGFE_NFeSaiCompl.CheckOnClick = True
        Me.btnGFE_NFeSaiCompl.Name = "btnGFE_NFeSaiCompl"
        Me.btnGFE_NFeSaiCompl.Size = New System.Drawing.Size(171, 22)
        Me.btnGFE_NFeSaiCompl.Text = "Modelo Completo"
        '
        'btnConsultaNFEEventosSaidas
        '
        Me.btnConsultaNFEEventosSaidas.Name = "btnConsultaNFEEventosSaidas"
        Me.btnConsultaNFEEventosSaidas.Size = New System.Drawing.Size(753, 22)
        Me.btnConsultaNFEEventosSaidas.Text = "16 - E-malote - Gestão de eventos manifestação NFE Saídas"
        '
        'btnRelGnre
        '
        Me.btnRelGnre.Name = "btnRelGnre"
        Me.btnRelGnre.Size = New System.Drawing.Size(753, 22)
        Me.btnRelGnre.Text = "16 - E-malote - Notas sem Lançamento GNRE"
        '
        'btnNotasEmitidasSaidas
        '
        Me.btnNotasEmitidasSaidas.CheckOnClick = True
        Me.btnNotasEmitidasSaidas.Name = "btnNotasEmitidasSaidas"
        Me.btnNotasEmitidasSaidas.Size = New System.Drawing.Size(753, 22)
        Me.btnNotasEmitidasSaidas.Text = "18 -  Relatório de Notas Emitidas Saídas - Recusada Pelo Destinatário"
        '
        'btnNFSaidasMateriaPrima
        '
        Me.btnNFSaidasMateriaPrima.CheckOnClick = True
        Me.btnNFSaidasMateriaPrima.Name = "btnNFSaidasMateriaPrima"
        Me.btnNFSaidasMateriaPrima.Size = New System.Drawing.Size(753, 22)
        Me.btnNFSaidasMateriaPrima.Text = "19 - Relatório de Saída Itens Matéria Prima"
        '
        'btnSomenteDivergenciaEstornoXML
        '
        Me.btnSomenteDivergenciaEstornoXML.CheckOnClick = True
        Me.btnSomenteDivergenciaEstornoXML.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptDataDeEmissaoEstornoXML, Me.OptDataDeEntradaEstornoXML})
        Me.btnSomenteDivergenciaEstornoXML.Name = "btnSomenteDivergenciaEstornoXML"
        Me.btnSomenteDivergenciaEstornoXML.Size = New System.Drawing.Size(753, 22)
        Me.btnSomenteDivergenciaEstornoXML.Text = "19 - NFs Divergência para Estorno XML x Cadastro"
        '
        'OptDataDeEmissaoEstornoXML
        '
        Me.OptDataDeEmissaoEstornoXML.CheckOnClick = True
        Me.OptDataDeEmissaoEstornoXML.Name = "OptDataDeEmissaoEstornoXML"
        Me.OptDataDeEmissaoEstornoXML.Size = New System.Drawing.Size(283, 22)
        Me.OptDataDeEmissaoEstornoXML.Text = "Buscar impostos pela Data de Emissão "
        '
        'OptDataDeEntradaEstornoXML
        '
        Me.OptDataDeEntradaEstornoXML.CheckOnClick = True
        Me.OptDataDeEntradaEstornoXML.Name = "OptDataDeEntradaEstornoXML"
        Me.OptDataDeEntradaEstornoXML.Size = New System.Drawing.Size(283, 22)
        Me.OptDataDeEntradaEstornoXML.Text = "Buscar impostos pela Data de Apuração"
        '
        'btnRelFOTRJ
        '
        Me.btnRelFOTRJ.Name = "btnRelFOTRJ"
        Me.btnRelFOTRJ.Size = New System.Drawing.Size(753, 22)
        Me.btnRelFOTRJ.Text = "20 - Relatório do Fundo Orçamentário Temporário FOT - (Débitos Especiais) - Orige" & _
            "m Tela 57"
        '
        'btnDivergFatorConvxFatorXML
        '
        Me.btnDivergFatorConvxFatorXML.CheckOnClick = True
        Me.btnDivergFatorConvxFatorXML.Name = "btnDivergFatorConvxFatorXML"
        Me.btnDivergFatorConvxFatorXML.Size = New System.Drawing.Size(753, 22)
        Me.btnDivergFatorConvxFatorXML.Text = "20 - NFs Divergência Fator de Conversão Escrituração x Fator XML"
        '
        'btnNFEEntradasInsumoCreditosICMS
        '
        Me.btnNFEEntradasInsumoCreditosICMS.CheckOnClick = True
        Me.btnNFEEntradasInsumoCreditosICMS.Name = "btnNFEEntradasInsumoCreditosICMS"
        Me.btnNFEEntradasInsumoCreditosICMS.Size = New System.Drawing.Size(753, 22)
        Me.btnNFEEntradasInsumoCreditosICMS.Text = "21- Notas Fiscais de Entradas - Insumo/Consumo com Crédito ICMS"
        '
        'btnNfeDevolucaoICMSST_EmissaoPropria
        '
        Me.btnNfeDevolucaoICMSST_EmissaoPropria.CheckOnClick = True
        Me.btnNfeDevolucaoICMSST_EmissaoPropria.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptICMSST_DataEmissao_EmissaoPropria, Me.OptICMSST_DataEntrada_EmissaoPropria})
        Me.btnNfeDevolucaoICMSST_EmissaoPropria.Name = "btnNfeDevolucaoICMSST_EmissaoPropria"
        Me.btnNfeDevolucaoICMSST_EmissaoPropria.Size = New System.Drawing.Size(753, 22)
        Me.btnNfeDevolucaoICMSST_EmissaoPropria.Text = "22 - NFs de Devolução com ICMS-ST Emissão Própria ( Recusa de Mercadoria) "
        '
        'OptICMSST_DataEmissao_EmissaoPropria
        '
        Me.OptICMSST_DataEmissao_EmissaoPropria.CheckOnClick = True
        Me.OptICMSST_DataEmissao_EmissaoPropria.Name = "OptICMSST_DataEmissao_EmissaoPropria"
        Me.OptICMSST_DataEmissao_EmissaoPropria.Size = New System.Drawing.Size(283, 22)
        Me.OptICMSST_DataEmissao_EmissaoPropria.Text = "Buscar impostos pela Data de Emissão "
        '
        'OptICMSST_DataEntrada_EmissaoPropria
        '
        Me.OptICMSST_DataEntrada_EmissaoPropria.CheckOnClick = True
        Me.OptICMSST_DataEntrada_EmissaoPropria.Name = "OptICMSST_DataEntrada_EmissaoPropria"
        Me.OptICMSST_DataEntrada_EmissaoPropria.Size = New System.Drawing.Size(283, 22)
        Me.OptICMSST_DataEntrada_EmissaoPropria.Text = "Buscar impostos pela Data de Apuração"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(750, 6)
        '
        'btnSAT_EscrituracaoVsCadastro
        '
        Me.btnSAT_EscrituracaoVsCadastro.Name = "btnSAT_EscrituracaoVsCadastro"
        Me.btnSAT_EscrituracaoVsCadastro.Size = New System.Drawing.Size(753, 22)
        Me.btnSAT_EscrituracaoVsCadastro.Text = "2 - SAT - Escrituração x Cadastro"
        '
        'btnSAT_EmissaoPropria
        '
        Me.btnSAT_EmissaoPropria.Name = "btnSAT_EmissaoPropria"
        Me.btnSAT_EmissaoPropria.Size = New System.Drawing.Size(753, 22)
        Me.btnSAT_EmissaoPropria.Text = "3 - SAT - Emissão Própria"
        '
        'tsSAT
        '
        Me.tsSAT.Name = "tsSAT"
        Me.tsSAT.Size = New System.Drawing.Size(750, 6)
        '
        'btnNFC_EscrituracaoVsCadastro
        '
        Me.btnNFC_EscrituracaoVsCadastro.Name = "btnNFC_EscrituracaoVsCadastro"
        Me.btnNFC_EscrituracaoVsCadastro.Size = New System.Drawing.Size(753, 22)
        Me.btnNFC_EscrituracaoVsCadastro.Text = "2 - NFC - Escrituração x Cadastro"
        '
        'btnNFC_EmissaoPropria
        '
        Me.btnNFC_EmissaoPropria.Name = "btnNFC_EmissaoPropria"
        Me.btnNFC_EmissaoPropria.Size = New System.Drawing.Size(753, 22)
        Me.btnNFC_EmissaoPropria.Text = "3 - NFC -Emissão Própria"
        '
        'mnuNFCInutilizadas
        '
        Me.mnuNFCInutilizadas.CheckOnClick = True
        Me.mnuNFCInutilizadas.Name = "mnuNFCInutilizadas"
        Me.mnuNFCInutilizadas.Size = New System.Drawing.Size(753, 22)
        Me.mnuNFCInutilizadas.Text = "4 - NFC - Inutilizadas"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(750, 6)
        '
        'btnGIAInconsistenciasCFOP
        '
        Me.btnGIAInconsistenciasCFOP.CheckOnClick = True
        Me.btnGIAInconsistenciasCFOP.Name = "btnGIAInconsistenciasCFOP"
        Me.btnGIAInconsistenciasCFOP.Size = New System.Drawing.Size(753, 22)
        Me.btnGIAInconsistenciasCFOP.Text = "23 - GIA - Relatório de Inconsistências (Lançamentos de CFOPs)"
        '
        'MnuDivergNFESaidaST_ProdutosProtocoSeguimento
        '
        Me.MnuDivergNFESaidaST_ProdutosProtocoSeguimento.CheckOnClick = True
        Me.MnuDivergNFESaidaST_ProdutosProtocoSeguimento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento1, Me.btnDivergNFESaidaST_ProtocoSeguimentoSomenteTotais})
        Me.MnuDivergNFESaidaST_ProdutosProtocoSeguimento.Name = "MnuDivergNFESaidaST_ProdutosProtocoSeguimento"
        Me.MnuDivergNFESaidaST_ProdutosProtocoSeguimento.Size = New System.Drawing.Size(753, 22)
        Me.MnuDivergNFESaidaST_ProdutosProtocoSeguimento.Text = "24 - Apuração de ICMS ST - Produtos com Protocolo de acordo com o seguimento"
        '
        'btnDivergNFESaidaST_ProdutosProtocoSeguimento1
        '
        Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento1.CheckOnClick = True
        Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento1.Name = "btnDivergNFESaidaST_ProdutosProtocoSeguimento1"
        Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento1.Size = New System.Drawing.Size(186, 22)
        Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento1.Text = "24.1 - Completo"
        '
        'btnDivergNFESaidaST_ProtocoSeguimentoSomenteTotais
        '
        Me.btnDivergNFESaidaST_ProtocoSeguimentoSomenteTotais.CheckOnClick = True
        Me.btnDivergNFESaidaST_ProtocoSeguimentoSomenteTotais.Name = "btnDivergNFESaidaST_ProtocoSeguimentoSomenteTotais"
        Me.btnDivergNFESaidaST_ProtocoSeguimentoSomenteTotais.Size = New System.Drawing.Size(186, 22)
        Me.btnDivergNFESaidaST_ProtocoSeguimentoSomenteTotais.Text = "24.2 - Somente Totais"
        '
        'btnDivergNFESaidaST_ProdutosProtocoSeguimento
        '
        Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento.CheckOnClick = True
        Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento.Name = "btnDivergNFESaidaST_ProdutosProtocoSeguimento"
        Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento.Size = New System.Drawing.Size(753, 22)
        Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento.Text = "24 - Apuração de ICMS ST - Produtos com Protocolo de acordo com o seguimento"
        '
        'btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida
        '
        Me.btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.CheckOnClick = True
        Me.btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Name = "btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida"
        Me.btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Size = New System.Drawing.Size(753, 22)
        Me.btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Text = "24 - Analise XMLs emitidos com as Tags de Retenções de ICMS-ST não Preenchidas"
        '
        'mnuAdicionalFECP
        '
        Me.mnuAdicionalFECP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_AdicionalFECP, Me.btn_AdicionalFECPTotais})
        Me.mnuAdicionalFECP.Name = "mnuAdicionalFECP"
        Me.mnuAdicionalFECP.Size = New System.Drawing.Size(753, 22)
        Me.mnuAdicionalFECP.Text = "25 - Relatório Adicional relativo ao FECP (Fundo Estadual de Combate à Pobreza e à" & _
            "s Desigualdades Sociais) - Origem Tela 55 e 56"
        '
        'btn_AdicionalFECP
        '
        Me.btn_AdicionalFECP.CheckOnClick = True
        Me.btn_AdicionalFECP.Name = "btn_AdicionalFECP"
        Me.btn_AdicionalFECP.Size = New System.Drawing.Size(186, 22)
        Me.btn_AdicionalFECP.Text = "25.1 - Completo"
        '
        'btn_AdicionalFECPTotais
        '
        Me.btn_AdicionalFECPTotais.CheckOnClick = True
        Me.btn_AdicionalFECPTotais.Name = "btn_AdicionalFECPTotais"
        Me.btn_AdicionalFECPTotais.Size = New System.Drawing.Size(186, 22)
        Me.btn_AdicionalFECPTotais.Text = "25.2 - Somente Totais"
        '
        'btnNFeEntradaPermissaoCredito
        '
        Me.btnNFeEntradaPermissaoCredito.CheckOnClick = True
        Me.btnNFeEntradaPermissaoCredito.Name = "btnNFeEntradaPermissaoCredito"
        Me.btnNFeEntradaPermissaoCredito.Size = New System.Drawing.Size(753, 22)
        Me.btnNFeEntradaPermissaoCredito.Text = "26 - Relatório com Permissão de Crédito (Entradas)"
        '
        'btnRelAjustesCombustivel
        '
        Me.btnRelAjustesCombustivel.CheckOnClick = True
        Me.btnRelAjustesCombustivel.Name = "btnRelAjustesCombustivel"
        Me.btnRelAjustesCombustivel.Size = New System.Drawing.Size(753, 22)
        Me.btnRelAjustesCombustivel.Text = "27- Relatório Crédito de Combustível Monofásico"
        '
        'btnNfeDevolucaoICMSST_RegE210_E220
        '
        Me.btnNfeDevolucaoICMSST_RegE210_E220.CheckOnClick = True
        Me.btnNfeDevolucaoICMSST_RegE210_E220.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptICMSSTDataEmissaoPropriaRegE210_E220, Me.OptICMSSTDataEntradaPropriaRegE210_E220})
        Me.btnNfeDevolucaoICMSST_RegE210_E220.Name = "btnNfeDevolucaoICMSST_RegE210_E220"
        Me.btnNfeDevolucaoICMSST_RegE210_E220.Size = New System.Drawing.Size(753, 22)
        Me.btnNfeDevolucaoICMSST_RegE210_E220.Text = "28 - NFs de Devolução ICMS-ST Registro E210/E220"
        '
        'OptICMSSTDataEmissaoPropriaRegE210_E220
        '
        Me.OptICMSSTDataEmissaoPropriaRegE210_E220.Name = "OptICMSSTDataEmissaoPropriaRegE210_E220"
        Me.OptICMSSTDataEmissaoPropriaRegE210_E220.Size = New System.Drawing.Size(283, 22)
        Me.OptICMSSTDataEmissaoPropriaRegE210_E220.Text = "Buscar impostos pela Data de Emissão "
        '
        'OptICMSSTDataEntradaPropriaRegE210_E220
        '
        Me.OptICMSSTDataEntradaPropriaRegE210_E220.Name = "OptICMSSTDataEntradaPropriaRegE210_E220"
        Me.OptICMSSTDataEntradaPropriaRegE210_E220.Size = New System.Drawing.Size(283, 22)
        Me.OptICMSSTDataEntradaPropriaRegE210_E220.Text = "Buscar impostos pela Data de Apuração"
        '
        'btnRelAjustesDiferimento
        '
        Me.btnRelAjustesDiferimento.CheckOnClick = True
        Me.btnRelAjustesDiferimento.Name = "btnRelAjustesDiferimento"
        Me.btnRelAjustesDiferimento.Size = New System.Drawing.Size(753, 22)
        Me.btnRelAjustesDiferimento.Text = "28- Relatório de Diferimento (Saídas) - Origem Tela 112"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(750, 6)
        '
        'btnGerarPlanilhaExcel
        '
        Me.btnGerarPlanilhaExcel.Image = My.Resources.Resources.excel
        Me.btnGerarPlanilhaExcel.Name = "btnGerarPlanilhaExcel"
        Me.btnGerarPlanilhaExcel.Size = New System.Drawing.Size(753, 22)
        Me.btnGerarPlanilhaExcel.Text = "Exportar Conteúdo da Grid para a Planilha Excel"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnFiltros
        '
        Me.btnFiltros.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFiltros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNaoInterUF, Me.ToolStripSeparator14, Me.mnuCodigosDaSituacaoTributaria, Me.MnuStatusSATs, Me.MnuSituacaoDoSATs, Me.ToolStripMenuItem2, Me.btnChaveAcessoNFC, Me.btnSerieNFC, Me.MnuStatusNFCs, Me.MnuSituacaoDoNFCs, Me.ToolStripMenuItem1, Me.btnCFOP, Me.btnCFOPNao, Me.ToolStripMenuItem13, Me.btnCSTXML, Me.btnCSTCAD, Me.ToolStripMenuItem4, Me.btnAliqICMSXML, Me.btnAliqICMSCAD, Me.ToolStripMenuItem5, Me.btnDiferencasIgnorar, Me.ToolStripMenuItem7, Me.btnReducXML, Me.btnReducCAD, Me.ToolStripMenuItem16, Me.btnProdutoFiltro, Me.ToolStripSeparator22, Me.btnFiltroUF, Me.ToolStripSeparator21, Me.MnuFiltrosSATs, Me.ToolStripSeparator15, Me.btnLimparFiltros})
        Me.btnFiltros.Image = My.Resources.Resources.Filter2HS
        Me.btnFiltros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFiltros.Name = "btnFiltros"
        Me.btnFiltros.Size = New System.Drawing.Size(29, 22)
        '
        'btnNaoInterUF
        '
        Me.btnNaoInterUF.CheckOnClick = True
        Me.btnNaoInterUF.Name = "btnNaoInterUF"
        Me.btnNaoInterUF.Size = New System.Drawing.Size(435, 22)
        Me.btnNaoInterUF.Text = "Não Incluir Operações Interestaduais"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(432, 6)
        '
        'mnuCodigosDaSituacaoTributaria
        '
        Me.mnuCodigosDaSituacaoTributaria.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCOD_SITValidadas, Me.btnCOD_SITCanceladas, Me.btnCOD_SITInutilizadas, Me.btnCOD_SITDenegadas, Me.btnComQuebras, Me.btnSomenteQuebras})
        Me.mnuCodigosDaSituacaoTributaria.Name = "mnuCodigosDaSituacaoTributaria"
        Me.mnuCodigosDaSituacaoTributaria.Size = New System.Drawing.Size(435, 22)
        Me.mnuCodigosDaSituacaoTributaria.Text = "Códigos da Situação do Documento (Emissão Própria)"
        '
        'btnCOD_SITValidadas
        '
        Me.btnCOD_SITValidadas.CheckOnClick = True
        Me.btnCOD_SITValidadas.Name = "btnCOD_SITValidadas"
        Me.btnCOD_SITValidadas.Size = New System.Drawing.Size(351, 22)
        Me.btnCOD_SITValidadas.Text = "Validadas (00, 01, 06, 07 e 08)"
        '
        'btnCOD_SITCanceladas
        '
        Me.btnCOD_SITCanceladas.CheckOnClick = True
        Me.btnCOD_SITCanceladas.Name = "btnCOD_SITCanceladas"
        Me.btnCOD_SITCanceladas.Size = New System.Drawing.Size(351, 22)
        Me.btnCOD_SITCanceladas.Text = "Canceladas (02, 03)"
        '
        'btnCOD_SITInutilizadas
        '
        Me.btnCOD_SITInutilizadas.CheckOnClick = True
        Me.btnCOD_SITInutilizadas.Name = "btnCOD_SITInutilizadas"
        Me.btnCOD_SITInutilizadas.Size = New System.Drawing.Size(351, 22)
        Me.btnCOD_SITInutilizadas.Text = "Inutilizadas (05)"
        '
        'btnCOD_SITDenegadas
        '
        Me.btnCOD_SITDenegadas.CheckOnClick = True
        Me.btnCOD_SITDenegadas.Name = "btnCOD_SITDenegadas"
        Me.btnCOD_SITDenegadas.Size = New System.Drawing.Size(351, 22)
        Me.btnCOD_SITDenegadas.Text = "Denegadas (04)"
        '
        'btnComQuebras
        '
        Me.btnComQuebras.CheckOnClick = True
        Me.btnComQuebras.Name = "btnComQuebras"
        Me.btnComQuebras.Size = New System.Drawing.Size(351, 22)
        Me.btnComQuebras.Text = "Incluir Quebras de Sequencial"
        '
        'btnSomenteQuebras
        '
        Me.btnSomenteQuebras.CheckOnClick = True
        Me.btnSomenteQuebras.Name = "btnSomenteQuebras"
        Me.btnSomenteQuebras.Size = New System.Drawing.Size(351, 22)
        Me.btnSomenteQuebras.Text = "Somente as Quebras de Sequencial dos Documentos"
        '
        'MnuStatusSATs
        '
        Me.MnuStatusSATs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optSATImportado, Me.optSATNaoImportado})
        Me.MnuStatusSATs.Name = "MnuStatusSATs"
        Me.MnuStatusSATs.Size = New System.Drawing.Size(435, 22)
        Me.MnuStatusSATs.Text = "Status SAT SPED"
        '
        'optSATImportado
        '
        Me.optSATImportado.Checked = True
        Me.optSATImportado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optSATImportado.Name = "optSATImportado"
        Me.optSATImportado.Size = New System.Drawing.Size(160, 22)
        Me.optSATImportado.Text = "Importados"
        '
        'optSATNaoImportado
        '
        Me.optSATNaoImportado.Checked = True
        Me.optSATNaoImportado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optSATNaoImportado.Name = "optSATNaoImportado"
        Me.optSATNaoImportado.Size = New System.Drawing.Size(160, 22)
        Me.optSATNaoImportado.Text = "Não Importados"
        '
        'MnuSituacaoDoSATs
        '
        Me.MnuSituacaoDoSATs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optSATXMLDeCancelamento, Me.optSATRegular, Me.optSATCancelado, Me.optSATQuebraDeSequencial, Me.btnQuebraSeqSPED})
        Me.MnuSituacaoDoSATs.Name = "MnuSituacaoDoSATs"
        Me.MnuSituacaoDoSATs.Size = New System.Drawing.Size(435, 22)
        Me.MnuSituacaoDoSATs.Text = "Situação do SATs"
        '
        'optSATXMLDeCancelamento
        '
        Me.optSATXMLDeCancelamento.Name = "optSATXMLDeCancelamento"
        Me.optSATXMLDeCancelamento.Size = New System.Drawing.Size(244, 22)
        Me.optSATXMLDeCancelamento.Text = "3 - XML de Cancelamento"
        '
        'optSATRegular
        '
        Me.optSATRegular.Name = "optSATRegular"
        Me.optSATRegular.Size = New System.Drawing.Size(244, 22)
        Me.optSATRegular.Text = "3 - Regular"
        '
        'optSATCancelado
        '
        Me.optSATCancelado.Name = "optSATCancelado"
        Me.optSATCancelado.Size = New System.Drawing.Size(244, 22)
        Me.optSATCancelado.Text = "3 - Cancelado"
        '
        'optSATQuebraDeSequencial
        '
        Me.optSATQuebraDeSequencial.Name = "optSATQuebraDeSequencial"
        Me.optSATQuebraDeSequencial.Size = New System.Drawing.Size(244, 22)
        Me.optSATQuebraDeSequencial.Text = "Quebra de Sequencial"
        Me.optSATQuebraDeSequencial.Visible = False
        '
        'btnQuebraSeqSPED
        '
        Me.btnQuebraSeqSPED.CheckOnClick = True
        Me.btnQuebraSeqSPED.Name = "btnQuebraSeqSPED"
        Me.btnQuebraSeqSPED.Size = New System.Drawing.Size(244, 22)
        Me.btnQuebraSeqSPED.Text = "4 - Quebra de Sequencial (SPED)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(432, 6)
        '
        'btnChaveAcessoNFC
        '
        Me.btnChaveAcessoNFC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtChaveAcessoNFC})
        Me.btnChaveAcessoNFC.Name = "btnChaveAcessoNFC"
        Me.btnChaveAcessoNFC.Size = New System.Drawing.Size(435, 22)
        Me.btnChaveAcessoNFC.Text = "Chave Acresso NFE"
        '
        'txtChaveAcessoNFC
        '
        Me.txtChaveAcessoNFC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChaveAcessoNFC.MaxLength = 44
        Me.txtChaveAcessoNFC.Name = "txtChaveAcessoNFC"
        Me.txtChaveAcessoNFC.Size = New System.Drawing.Size(40, 23)
        '
        'btnSerieNFC
        '
        Me.btnSerieNFC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtSerieNFC})
        Me.btnSerieNFC.Name = "btnSerieNFC"
        Me.btnSerieNFC.Size = New System.Drawing.Size(435, 22)
        Me.btnSerieNFC.Text = "Série NFC"
        '
        'txtSerieNFC
        '
        Me.txtSerieNFC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerieNFC.MaxLength = 3
        Me.txtSerieNFC.Name = "txtSerieNFC"
        Me.txtSerieNFC.Size = New System.Drawing.Size(40, 23)
        '
        'MnuStatusNFCs
        '
        Me.MnuStatusNFCs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optNCFImportado, Me.optNFCNaoImportado})
        Me.MnuStatusNFCs.Name = "MnuStatusNFCs"
        Me.MnuStatusNFCs.Size = New System.Drawing.Size(435, 22)
        Me.MnuStatusNFCs.Text = "Status NFC SPED"
        '
        'optNCFImportado
        '
        Me.optNCFImportado.Checked = True
        Me.optNCFImportado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optNCFImportado.Name = "optNCFImportado"
        Me.optNCFImportado.Size = New System.Drawing.Size(160, 22)
        Me.optNCFImportado.Text = "Importados"
        '
        'optNFCNaoImportado
        '
        Me.optNFCNaoImportado.Checked = True
        Me.optNFCNaoImportado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optNFCNaoImportado.Name = "optNFCNaoImportado"
        Me.optNFCNaoImportado.Size = New System.Drawing.Size(160, 22)
        Me.optNFCNaoImportado.Text = "Não Importados"
        '
        'MnuSituacaoDoNFCs
        '
        Me.MnuSituacaoDoNFCs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optNFCRegular, Me.optNFCXMLCancelamento, Me.optNFCCancelado, Me.optNFCQuebraSeq})
        Me.MnuSituacaoDoNFCs.Name = "MnuSituacaoDoNFCs"
        Me.MnuSituacaoDoNFCs.Size = New System.Drawing.Size(435, 22)
        Me.MnuSituacaoDoNFCs.Text = "Situação das NFCs"
        '
        'optNFCRegular
        '
        Me.optNFCRegular.Name = "optNFCRegular"
        Me.optNFCRegular.Size = New System.Drawing.Size(211, 22)
        Me.optNFCRegular.Text = "3 - Regular"
        '
        'optNFCXMLCancelamento
        '
        Me.optNFCXMLCancelamento.Name = "optNFCXMLCancelamento"
        Me.optNFCXMLCancelamento.Size = New System.Drawing.Size(211, 22)
        Me.optNFCXMLCancelamento.Text = "3 - XML de Cancelamento"
        '
        'optNFCCancelado
        '
        Me.optNFCCancelado.Name = "optNFCCancelado"
        Me.optNFCCancelado.Size = New System.Drawing.Size(211, 22)
        Me.optNFCCancelado.Text = "3 - Cancelado"
        '
        'optNFCQuebraSeq
        '
        Me.optNFCQuebraSeq.Name = "optNFCQuebraSeq"
        Me.optNFCQuebraSeq.Size = New System.Drawing.Size(211, 22)
        Me.optNFCQuebraSeq.Text = "6 - Quebra de Sequencial"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(432, 6)
        '
        'btnCFOP
        '
        Me.btnCFOP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCFOP})
        Me.btnCFOP.Name = "btnCFOP"
        Me.btnCFOP.Size = New System.Drawing.Size(435, 22)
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
        Me.btnCFOPNao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCFOPNao})
        Me.btnCFOPNao.Name = "btnCFOPNao"
        Me.btnCFOPNao.Size = New System.Drawing.Size(435, 22)
        Me.btnCFOPNao.Text = "Ignorar CFOP ( digite separado por vírgula - Exemplo: 5102, 6202, ... )"
        '
        'txtCFOPNao
        '
        Me.txtCFOPNao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCFOPNao.MaxLength = 0
        Me.txtCFOPNao.Name = "txtCFOPNao"
        Me.txtCFOPNao.Size = New System.Drawing.Size(135, 23)
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(432, 6)
        '
        'btnCSTXML
        '
        Me.btnCSTXML.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCSTXML})
        Me.btnCSTXML.Name = "btnCSTXML"
        Me.btnCSTXML.Size = New System.Drawing.Size(435, 22)
        Me.btnCSTXML.Text = "XMLCST_ICMS ( Escriturado )"
        '
        'txtCSTXML
        '
        Me.txtCSTXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSTXML.MaxLength = 3
        Me.txtCSTXML.Name = "txtCSTXML"
        Me.txtCSTXML.Size = New System.Drawing.Size(40, 23)
        '
        'btnCSTCAD
        '
        Me.btnCSTCAD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCSTCAD})
        Me.btnCSTCAD.Name = "btnCSTCAD"
        Me.btnCSTCAD.Size = New System.Drawing.Size(435, 22)
        Me.btnCSTCAD.Text = "CST (CADASTRO)"
        '
        'txtCSTCAD
        '
        Me.txtCSTCAD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSTCAD.MaxLength = 3
        Me.txtCSTCAD.Name = "txtCSTCAD"
        Me.txtCSTCAD.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(432, 6)
        '
        'btnAliqICMSXML
        '
        Me.btnAliqICMSXML.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtAliqICMSXML})
        Me.btnAliqICMSXML.Name = "btnAliqICMSXML"
        Me.btnAliqICMSXML.Size = New System.Drawing.Size(435, 22)
        Me.btnAliqICMSXML.Text = "% ICMS XML"
        '
        'txtAliqICMSXML
        '
        Me.txtAliqICMSXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAliqICMSXML.MaxLength = 7
        Me.txtAliqICMSXML.Name = "txtAliqICMSXML"
        Me.txtAliqICMSXML.Size = New System.Drawing.Size(40, 23)
        '
        'btnAliqICMSCAD
        '
        Me.btnAliqICMSCAD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtAliqICMSCAD})
        Me.btnAliqICMSCAD.Name = "btnAliqICMSCAD"
        Me.btnAliqICMSCAD.Size = New System.Drawing.Size(435, 22)
        Me.btnAliqICMSCAD.Text = "% ICMS CADASTRO"
        '
        'txtAliqICMSCAD
        '
        Me.txtAliqICMSCAD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAliqICMSCAD.MaxLength = 7
        Me.txtAliqICMSCAD.Name = "txtAliqICMSCAD"
        Me.txtAliqICMSCAD.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(432, 6)
        '
        'btnDiferencasIgnorar
        '
        Me.btnDiferencasIgnorar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtDiferencasIgnorar})
        Me.btnDiferencasIgnorar.Name = "btnDiferencasIgnorar"
        Me.btnDiferencasIgnorar.Size = New System.Drawing.Size(435, 22)
        Me.btnDiferencasIgnorar.Text = "Ignorar Valores Compreendidos entre (-x) e (+x) ..."
        '
        'txtDiferencasIgnorar
        '
        Me.txtDiferencasIgnorar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiferencasIgnorar.Name = "txtDiferencasIgnorar"
        Me.txtDiferencasIgnorar.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(432, 6)
        '
        'btnReducXML
        '
        Me.btnReducXML.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtReducXML})
        Me.btnReducXML.Name = "btnReducXML"
        Me.btnReducXML.Size = New System.Drawing.Size(435, 22)
        Me.btnReducXML.Text = "Redução ICMS (XML)"
        '
        'txtReducXML
        '
        Me.txtReducXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReducXML.MaxLength = 7
        Me.txtReducXML.Name = "txtReducXML"
        Me.txtReducXML.Size = New System.Drawing.Size(40, 23)
        '
        'btnReducCAD
        '
        Me.btnReducCAD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtReducCAD})
        Me.btnReducCAD.Name = "btnReducCAD"
        Me.btnReducCAD.Size = New System.Drawing.Size(435, 22)
        Me.btnReducCAD.Text = "Redução ICMS (CADASTRO)"
        '
        'txtReducCAD
        '
        Me.txtReducCAD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReducCAD.MaxLength = 7
        Me.txtReducCAD.Name = "txtReducCAD"
        Me.txtReducCAD.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(432, 6)
        '
        'btnProdutoFiltro
        '
        Me.btnProdutoFiltro.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtProdutoFiltro})
        Me.btnProdutoFiltro.Name = "btnProdutoFiltro"
        Me.btnProdutoFiltro.Size = New System.Drawing.Size(435, 22)
        Me.btnProdutoFiltro.Text = "Produto Específico"
        '
        'txtProdutoFiltro
        '
        Me.txtProdutoFiltro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProdutoFiltro.MaxLength = 0
        Me.txtProdutoFiltro.Name = "txtProdutoFiltro"
        Me.txtProdutoFiltro.Size = New System.Drawing.Size(135, 23)
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(432, 6)
        '
        'btnFiltroUF
        '
        Me.btnFiltroUF.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtFiltroUF})
        Me.btnFiltroUF.Name = "btnFiltroUF"
        Me.btnFiltroUF.Size = New System.Drawing.Size(435, 22)
        Me.btnFiltroUF.Text = "UF"
        '
        'txtFiltroUF
        '
        Me.txtFiltroUF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltroUF.MaxLength = 0
        Me.txtFiltroUF.Name = "txtFiltroUF"
        Me.txtFiltroUF.Size = New System.Drawing.Size(135, 23)
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(432, 6)
        '
        'MnuFiltrosSATs
        '
        Me.MnuFiltrosSATs.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.MnuFiltrosSATs.Name = "MnuFiltrosSATs"
        Me.MnuFiltrosSATs.Size = New System.Drawing.Size(435, 22)
        Me.MnuFiltrosSATs.Text = "Filtrar Série SAT"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(432, 6)
        '
        'btnLimparFiltros
        '
        Me.btnLimparFiltros.Name = "btnLimparFiltros"
        Me.btnLimparFiltros.Size = New System.Drawing.Size(435, 22)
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
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.AutoSize = False
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(50, 22)
        Me.ToolStripLabel3.Text = "Dia:"
        Me.ToolStripLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripLabel5.Text = "Dia Final (opcional):"
        '
        'txtAte
        '
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(23, 25)
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'MnuCreditoOutorgado
        '
        Me.MnuCreditoOutorgado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MnuCreditoOutorgado.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImprimirCreditoOutorgado, Me.btnImprimirDivergenciaCreditoOutorgado})
        Me.MnuCreditoOutorgado.Image = My.Resources.Resources.PrintHS
        Me.MnuCreditoOutorgado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MnuCreditoOutorgado.Name = "MnuCreditoOutorgado"
        Me.MnuCreditoOutorgado.Size = New System.Drawing.Size(32, 22)
        Me.MnuCreditoOutorgado.Text = "Imprimir"
        '
        'btnImprimirCreditoOutorgado
        '
        Me.btnImprimirCreditoOutorgado.Name = "btnImprimirCreditoOutorgado"
        Me.btnImprimirCreditoOutorgado.Size = New System.Drawing.Size(267, 22)
        Me.btnImprimirCreditoOutorgado.Text = "1 - Relatório Credito Outorgado"
        '
        'btnImprimirDivergenciaCreditoOutorgado
        '
        Me.btnImprimirDivergenciaCreditoOutorgado.Name = "btnImprimirDivergenciaCreditoOutorgado"
        Me.btnImprimirDivergenciaCreditoOutorgado.Size = New System.Drawing.Size(267, 22)
        Me.btnImprimirDivergenciaCreditoOutorgado.Text = "2 - Divergência itens E113 x Cadastro"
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
        'btnExcel
        '
        Me.btnExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExcel.Text = "ToolStripButton1"
        Me.btnExcel.Visible = False
        '
        'btnReprocessarTicket
        '
        Me.btnReprocessarTicket.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnReprocessarTicket.Image = My.Resources.Resources.SychronizeListHS
        Me.btnReprocessarTicket.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReprocessarTicket.Name = "btnReprocessarTicket"
        Me.btnReprocessarTicket.Size = New System.Drawing.Size(23, 22)
        Me.btnReprocessarTicket.Text = "ToolStripButton1"
        Me.btnReprocessarTicket.ToolTipText = "Reprocessar Ticket"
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
        'btnFECP_CFOP
        '
        Me.btnFECP_CFOP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFECP_CFOP.Image = My.Resources.Resources.graphhs
        Me.btnFECP_CFOP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFECP_CFOP.Name = "btnFECP_CFOP"
        Me.btnFECP_CFOP.Size = New System.Drawing.Size(23, 22)
        Me.btnFECP_CFOP.Text = "Cadastro de CFOPs FECP "
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(687, 3)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 147
        Me.dtpCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'btnProdutosAtalho
        '
        Me.btnProdutosAtalho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProdutosAtalho.Location = New System.Drawing.Point(1086, 2)
        Me.btnProdutosAtalho.Name = "btnProdutosAtalho"
        Me.btnProdutosAtalho.Size = New System.Drawing.Size(137, 23)
        Me.btnProdutosAtalho.TabIndex = 171
        Me.btnProdutosAtalho.Text = "Atalho Cadastro Produtos"
        Me.btnProdutosAtalho.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 580)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1224, 22)
        Me.StatusStrip1.TabIndex = 173
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(175, 16)
        '
        'lblStatus
        '
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(52, 17)
        Me.lblStatus.Text = "lblStatus"
        '
        'txtDe
        '
        Me.txtDe.Location = New System.Drawing.Point(783, 2)
        Me.txtDe.MaxLength = 2
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(23, 20)
        Me.txtDe.TabIndex = 175
        Me.txtDe.Text = "01"
        '
        'dtg2
        '
        Me.dtg2.AllowUserToAddRows = False
        Me.dtg2.AllowUserToDeleteRows = False
        Me.dtg2.AllowUserToOrderColumns = True
        Me.dtg2.AllowUserToResizeColumns = False
        Me.dtg2.AllowUserToResizeRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtg2.DefaultCellStyle = DataGridViewCellStyle3
        Me.dtg2.Location = New System.Drawing.Point(1, 393)
        Me.dtg2.Name = "dtg2"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg2.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dtg2.Size = New System.Drawing.Size(1229, 185)
        Me.dtg2.TabIndex = 178
        '
        'lstFiltrosSATs
        '
        Me.lstFiltrosSATs.FormattingEnabled = True
        Me.lstFiltrosSATs.Location = New System.Drawing.Point(902, 28)
        Me.lstFiltrosSATs.Name = "lstFiltrosSATs"
        Me.lstFiltrosSATs.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFiltrosSATs.Size = New System.Drawing.Size(256, 394)
        Me.lstFiltrosSATs.TabIndex = 179
        Me.lstFiltrosSATs.Visible = False
        '
        'btnNFsRemessaDemonstracaoEntrada
        '
        Me.btnNFsRemessaDemonstracaoEntrada.CheckOnClick = True
        Me.btnNFsRemessaDemonstracaoEntrada.Name = "btnNFsRemessaDemonstracaoEntrada"
        Me.btnNFsRemessaDemonstracaoEntrada.Size = New System.Drawing.Size(753, 22)
        Me.btnNFsRemessaDemonstracaoEntrada.Text = "29 - Notas Fiscais de Remessa Demonstração"
        '
        'frmTORROREXDivergenciasICMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1224, 602)
        Me.Controls.Add(Me.lstFiltrosSATs)
        Me.Controls.Add(Me.dtg2)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnProdutosAtalho)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.dtg)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmTORROREXDivergenciasICMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Divergências ICMS Entradas/Saídas"
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dtg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
