Partial Class frm08
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm08))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnConsultar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.brnOpcoes = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnImprimirMapaContabil = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirRelatorioAuxiliar = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirOperacoesNaoFiscais = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.btnRelAuxFaturamentoSAT_Novo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRelAuxFaturamentoSAT_Novo_Totais = New System.Windows.Forms.ToolStripMenuItem
        Me.btnRelAuxFaturamentoSAT = New System.Windows.Forms.ToolStripMenuItem
        Me.btnRelAuxFaturamentoNFCe = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImprimirCTe_Entr_Val = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirCTe_Entr_Val_Simpl = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImprimirCTe_Entr_Val_Compl = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirNFe_Entr_Val = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirNFe_Entr_Val_Simpl = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImprimirNFe_Entr_Val_Compl = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNFeCTe_Val = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirNFe_Saida = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirNFe_Saida_Val_Simpl = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImprimirNFe_Saida_Val_Compl = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.btnInterestaduaisUso3_4 = New System.Windows.Forms.ToolStripMenuItem
        Me.btnAnaliseICMSProprio = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDevolucaoChaveReferenciada = New System.Windows.Forms.ToolStripMenuItem
        Me.btnNotasChaveReferenciada = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRelReferenciadaEmitente = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.btnConsultarRegrasConversao = New System.Windows.Forms.ToolStripMenuItem
        Me.btnConsultarRegrasConversaoICMS = New System.Windows.Forms.ToolStripMenuItem
        Me.btnConsultarRegrasConversaoICMSSN = New System.Windows.Forms.ToolStripMenuItem
        Me.btnConsultarRegrasConversaoIPI = New System.Windows.Forms.ToolStripMenuItem
        Me.btnConsultarRegrasConversaoPISCOFINS = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.bntPreviaNFEntrada = New System.Windows.Forms.ToolStripMenuItem
        Me.sepRelSPED = New System.Windows.Forms.ToolStripSeparator
        Me.btnGFE_ICMSSTvsXML = New System.Windows.Forms.ToolStripMenuItem
        Me.btnGFE_ICMSSTNaoCalculados = New System.Windows.Forms.ToolStripMenuItem
        Me.btnRelGnre = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImprimirSubsExterna = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.bEmissaoPropria = New System.Windows.Forms.ToolStripMenuItem
        Me.btnNotasManuais = New System.Windows.Forms.ToolStripMenuItem
        Me.btnNFCInutilizadas = New System.Windows.Forms.ToolStripMenuItem
        Me.btnRelGruposPagamentos = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGrupoPgtoCompleto = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGrupoPgtoDivergencias = New System.Windows.Forms.ToolStripMenuItem
        Me.btnNotasEmitidasSaidas = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem
        Me.btnNfeDevolucaoICMSST_EmissaoPropria = New System.Windows.Forms.ToolStripMenuItem
        Me.OptICMSST_DataEmissao_EmissaoPropria = New System.Windows.Forms.ToolStripMenuItem
        Me.OptICMSST_DataEntrada_EmissaoPropria = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirRelatorioSimplificadoCreditosApropriarCIAP = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExecutar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.cmbModelo = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Label111 = New System.Windows.Forms.ToolStripLabel
        Me.cmbTipoMovimento = New System.Windows.Forms.ToolStripComboBox
        Me.btnStatus = New System.Windows.Forms.ToolStripSplitButton
        Me.mnuStatus4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStatus7 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStatusE = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStatusW = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExtracaoGeral = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDenegadas = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.optFiltroNFEValidadas = New System.Windows.Forms.ToolStripMenuItem
        Me.optFiltroNFENaoValidadas = New System.Windows.Forms.ToolStripMenuItem
        Me.optFiltroNFETudoCertoSPED = New System.Windows.Forms.ToolStripMenuItem
        Me.tsSeparadorManifestacao = New System.Windows.Forms.ToolStripSeparator
        Me.optFiltroManifestacaoConfirmacao = New System.Windows.Forms.ToolStripMenuItem
        Me.optFiltroManifestacaoCiencia = New System.Windows.Forms.ToolStripMenuItem
        Me.optFiltroManifestacaoDesconhecimento = New System.Windows.Forms.ToolStripMenuItem
        Me.optFiltroManifestacaoNaoRealizada = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.optFiltroDiversos = New System.Windows.Forms.ToolStripMenuItem
        Me.FiltrarCNPJCPFEmitenteopcionalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txtFiltroCNPJCPFEmitente = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.txtFiltroRazaoSocialEmitente = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.txtFiltroNumeroNFE = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.txtFiltroCFOP = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.txtFiltroFinalPrestacaoCidade = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator
        Me.btnLimparFiltros = New System.Windows.Forms.ToolStripMenuItem
        Me.optFiltrarXMLAindaNaoIntegrados = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuFiltrosSATs = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFiltrarPorDataDeEmissao = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFiltrarPorDataDeSaida = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator
        Me.FiltrarUsoConsumoAtivo = New System.Windows.Forms.ToolStripMenuItem
        Me.cmbFiltroUsoItem = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.cmbSistema = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.txtAte = New System.Windows.Forms.DateTimePicker
        Me.txtDe = New System.Windows.Forms.DateTimePicker
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblNomeRegraConversaoICMS = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblNomeRegraConversaoPISCOFINS = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblNomeRegraConversaoIPI = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblStatusProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.txtFiltroAteDataValidacao = New System.Windows.Forms.DateTimePicker
        Me.txtFiltroDeDataValidacao = New System.Windows.Forms.DateTimePicker
        Me.pnlFiltroValidacao = New System.Windows.Forms.Panel
        Me.ChkIncluirTodosMod_NFe_Entr_Val = New System.Windows.Forms.CheckBox
        Me.chkIncluirEmissaoPropria = New System.Windows.Forms.CheckBox
        Me.chkAplicarFiltroDataValidados = New System.Windows.Forms.CheckBox
        Me.GridNFE = New System.Windows.Forms.DataGridView
        Me.chkUsaDataEmissao = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DataGridFaturas = New System.Windows.Forms.DataGridView
        Me.lstFiltrosSATs = New System.Windows.Forms.ListBox
        Me.btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlFiltroValidacao.SuspendLayout()
        CType(Me.GridNFE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridFaturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1286, 470)
        Me.DataGridView1.TabIndex = 6
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnConsultar, Me.ToolStripSeparator4, Me.brnOpcoes, Me.ToolStripSeparator7, Me.btnExecutar, Me.ToolStripSeparator6, Me.ToolStripLabel3, Me.cmbModelo, Me.ToolStripSeparator2, Me.Label111, Me.cmbTipoMovimento, Me.btnStatus, Me.ToolStripSeparator3, Me.ToolStripLabel4, Me.cmbSistema, Me.ToolStripSeparator11, Me.ToolStripLabel2})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1286, 25)
        Me.ToolStrip.TabIndex = 7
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnConsultar
        '
        Me.btnConsultar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConsultar.Image = CType(resources.GetObject("btnConsultar.Image"), System.Drawing.Image)
        Me.btnConsultar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(23, 22)
        Me.btnConsultar.Text = "ToolStripButton1"
        Me.btnConsultar.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'brnOpcoes
        '
        Me.brnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.brnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImprimirMapaContabil, Me.btnImprimirRelatorioAuxiliar, Me.btnImprimirOperacoesNaoFiscais, Me.ToolStripSeparator12, Me.ToolStripMenuItem12, Me.btnRelAuxFaturamentoSAT, Me.btnRelAuxFaturamentoNFCe, Me.ToolStripSeparator9, Me.btnImprimirCTe_Entr_Val, Me.btnImprimirNFe_Entr_Val, Me.mnuNFeCTe_Val, Me.btnImprimirNFe_Saida, Me.ToolStripSeparator14, Me.btnInterestaduaisUso3_4, Me.btnAnaliseICMSProprio, Me.btnDevolucaoChaveReferenciada, Me.btnNotasChaveReferenciada, Me.mnuRelReferenciadaEmitente, Me.ToolStripMenuItem2, Me.btnExcel, Me.btnConsultarRegrasConversao, Me.ToolStripMenuItem7, Me.bntPreviaNFEntrada, Me.sepRelSPED, Me.btnGFE_ICMSSTvsXML, Me.btnGFE_ICMSSTNaoCalculados, Me.btnRelGnre, Me.ToolStripSeparator15, Me.btnImprimirSubsExterna, Me.ToolStripSeparator10, Me.bEmissaoPropria, Me.btnNotasManuais, Me.btnNFCInutilizadas, Me.btnRelGruposPagamentos, Me.btnNotasEmitidasSaidas, Me.ToolStripMenuItem16, Me.btnNfeDevolucaoICMSST_EmissaoPropria, Me.btnImprimirRelatorioSimplificadoCreditosApropriarCIAP, Me.btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas})
        Me.brnOpcoes.Image = CType(resources.GetObject("brnOpcoes.Image"), System.Drawing.Image)
        Me.brnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.brnOpcoes.Name = "brnOpcoes"
        Me.brnOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.brnOpcoes.Text = "OT"
        Me.brnOpcoes.ToolTipText = "Opções..."
        '
        'btnImprimirMapaContabil
        '
        Me.btnImprimirMapaContabil.Image = CType(resources.GetObject("btnImprimirMapaContabil.Image"), System.Drawing.Image)
        Me.btnImprimirMapaContabil.Name = "btnImprimirMapaContabil"
        Me.btnImprimirMapaContabil.Size = New System.Drawing.Size(513, 22)
        Me.btnImprimirMapaContabil.Text = "1 - Mapa Contábil das ECFs"
        Me.btnImprimirMapaContabil.ToolTipText = "Mapa Contábil das ECFs"
        '
        'btnImprimirRelatorioAuxiliar
        '
        Me.btnImprimirRelatorioAuxiliar.Image = CType(resources.GetObject("btnImprimirRelatorioAuxiliar.Image"), System.Drawing.Image)
        Me.btnImprimirRelatorioAuxiliar.Name = "btnImprimirRelatorioAuxiliar"
        Me.btnImprimirRelatorioAuxiliar.Size = New System.Drawing.Size(513, 22)
        Me.btnImprimirRelatorioAuxiliar.Text = "2 - Relatório Auxiliar de Faturamento de ECFs"
        '
        'btnImprimirOperacoesNaoFiscais
        '
        Me.btnImprimirOperacoesNaoFiscais.Image = CType(resources.GetObject("btnImprimirOperacoesNaoFiscais.Image"), System.Drawing.Image)
        Me.btnImprimirOperacoesNaoFiscais.Name = "btnImprimirOperacoesNaoFiscais"
        Me.btnImprimirOperacoesNaoFiscais.Size = New System.Drawing.Size(513, 22)
        Me.btnImprimirOperacoesNaoFiscais.Text = "3 - Relatório de Operações Não Fiscais das ECFs"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(510, 6)
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRelAuxFaturamentoSAT_Novo, Me.ToolStripSeparator8, Me.btnRelAuxFaturamentoSAT_Novo_Totais})
        Me.ToolStripMenuItem12.Image = My.Resources.Resources.PrintHS
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(513, 22)
        Me.ToolStripMenuItem12.Text = "4 - Relatório Auxiliar de Faturamento de SAT's Novo"
        '
        'btnRelAuxFaturamentoSAT_Novo
        '
        Me.btnRelAuxFaturamentoSAT_Novo.Name = "btnRelAuxFaturamentoSAT_Novo"
        Me.btnRelAuxFaturamentoSAT_Novo.Size = New System.Drawing.Size(156, 22)
        Me.btnRelAuxFaturamentoSAT_Novo.Text = "Completo"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(153, 6)
        '
        'btnRelAuxFaturamentoSAT_Novo_Totais
        '
        Me.btnRelAuxFaturamentoSAT_Novo_Totais.Name = "btnRelAuxFaturamentoSAT_Novo_Totais"
        Me.btnRelAuxFaturamentoSAT_Novo_Totais.Size = New System.Drawing.Size(156, 22)
        Me.btnRelAuxFaturamentoSAT_Novo_Totais.Text = "Somente Totais"
        '
        'btnRelAuxFaturamentoSAT
        '
        Me.btnRelAuxFaturamentoSAT.Image = CType(resources.GetObject("btnRelAuxFaturamentoSAT.Image"), System.Drawing.Image)
        Me.btnRelAuxFaturamentoSAT.Name = "btnRelAuxFaturamentoSAT"
        Me.btnRelAuxFaturamentoSAT.Size = New System.Drawing.Size(513, 22)
        Me.btnRelAuxFaturamentoSAT.Text = "Relatório Auxiliar de Faturamento de SAT's"
        '
        'btnRelAuxFaturamentoNFCe
        '
        Me.btnRelAuxFaturamentoNFCe.Image = My.Resources.Resources.PrintHS
        Me.btnRelAuxFaturamentoNFCe.Name = "btnRelAuxFaturamentoNFCe"
        Me.btnRelAuxFaturamentoNFCe.Size = New System.Drawing.Size(513, 22)
        Me.btnRelAuxFaturamentoNFCe.Text = "5 - Relatório Auxiliar de Faturamento de NFC-e's"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(510, 6)
        '
        'btnImprimirCTe_Entr_Val
        '
        Me.btnImprimirCTe_Entr_Val.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImprimirCTe_Entr_Val_Simpl, Me.ToolStripMenuItem5, Me.btnImprimirCTe_Entr_Val_Compl})
        Me.btnImprimirCTe_Entr_Val.Image = My.Resources.Resources.PrintHS
        Me.btnImprimirCTe_Entr_Val.Name = "btnImprimirCTe_Entr_Val"
        Me.btnImprimirCTe_Entr_Val.Size = New System.Drawing.Size(513, 22)
        Me.btnImprimirCTe_Entr_Val.Text = "6 - CTE-s Entradas Validadas"
        '
        'btnImprimirCTe_Entr_Val_Simpl
        '
        Me.btnImprimirCTe_Entr_Val_Simpl.Name = "btnImprimirCTe_Entr_Val_Simpl"
        Me.btnImprimirCTe_Entr_Val_Simpl.Size = New System.Drawing.Size(171, 22)
        Me.btnImprimirCTe_Entr_Val_Simpl.Text = "Modelo Simples"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(168, 6)
        '
        'btnImprimirCTe_Entr_Val_Compl
        '
        Me.btnImprimirCTe_Entr_Val_Compl.Name = "btnImprimirCTe_Entr_Val_Compl"
        Me.btnImprimirCTe_Entr_Val_Compl.Size = New System.Drawing.Size(171, 22)
        Me.btnImprimirCTe_Entr_Val_Compl.Text = "Modelo Completo"
        '
        'btnImprimirNFe_Entr_Val
        '
        Me.btnImprimirNFe_Entr_Val.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImprimirNFe_Entr_Val_Simpl, Me.ToolStripMenuItem4, Me.btnImprimirNFe_Entr_Val_Compl})
        Me.btnImprimirNFe_Entr_Val.Image = CType(resources.GetObject("btnImprimirNFe_Entr_Val.Image"), System.Drawing.Image)
        Me.btnImprimirNFe_Entr_Val.Name = "btnImprimirNFe_Entr_Val"
        Me.btnImprimirNFe_Entr_Val.Size = New System.Drawing.Size(513, 22)
        Me.btnImprimirNFe_Entr_Val.Text = "7 - NFE-s Entrada Validadas"
        '
        'btnImprimirNFe_Entr_Val_Simpl
        '
        Me.btnImprimirNFe_Entr_Val_Simpl.Name = "btnImprimirNFe_Entr_Val_Simpl"
        Me.btnImprimirNFe_Entr_Val_Simpl.Size = New System.Drawing.Size(171, 22)
        Me.btnImprimirNFe_Entr_Val_Simpl.Text = "Modelo Simples"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(168, 6)
        '
        'btnImprimirNFe_Entr_Val_Compl
        '
        Me.btnImprimirNFe_Entr_Val_Compl.Name = "btnImprimirNFe_Entr_Val_Compl"
        Me.btnImprimirNFe_Entr_Val_Compl.Size = New System.Drawing.Size(171, 22)
        Me.btnImprimirNFe_Entr_Val_Compl.Text = "Modelo Completo"
        '
        'mnuNFeCTe_Val
        '
        Me.mnuNFeCTe_Val.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem13})
        Me.mnuNFeCTe_Val.Image = CType(resources.GetObject("mnuNFeCTe_Val.Image"), System.Drawing.Image)
        Me.mnuNFeCTe_Val.Name = "mnuNFeCTe_Val"
        Me.mnuNFeCTe_Val.Size = New System.Drawing.Size(513, 22)
        Me.mnuNFeCTe_Val.Text = "8 - NFE-s + CTE-s Entrada Validadas"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem13.Text = "Modelo Simples"
        '
        'btnImprimirNFe_Saida
        '
        Me.btnImprimirNFe_Saida.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImprimirNFe_Saida_Val_Simpl, Me.ToolStripSeparator5, Me.btnImprimirNFe_Saida_Val_Compl})
        Me.btnImprimirNFe_Saida.Image = CType(resources.GetObject("btnImprimirNFe_Saida.Image"), System.Drawing.Image)
        Me.btnImprimirNFe_Saida.Name = "btnImprimirNFe_Saida"
        Me.btnImprimirNFe_Saida.Size = New System.Drawing.Size(513, 22)
        Me.btnImprimirNFe_Saida.Text = "9 - NFE-s Saída"
        '
        'btnImprimirNFe_Saida_Val_Simpl
        '
        Me.btnImprimirNFe_Saida_Val_Simpl.Name = "btnImprimirNFe_Saida_Val_Simpl"
        Me.btnImprimirNFe_Saida_Val_Simpl.Size = New System.Drawing.Size(171, 22)
        Me.btnImprimirNFe_Saida_Val_Simpl.Text = "Modelo Simples"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(168, 6)
        '
        'btnImprimirNFe_Saida_Val_Compl
        '
        Me.btnImprimirNFe_Saida_Val_Compl.Name = "btnImprimirNFe_Saida_Val_Compl"
        Me.btnImprimirNFe_Saida_Val_Compl.Size = New System.Drawing.Size(171, 22)
        Me.btnImprimirNFe_Saida_Val_Compl.Text = "Modelo Completo"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(510, 6)
        '
        'btnInterestaduaisUso3_4
        '
        Me.btnInterestaduaisUso3_4.CheckOnClick = True
        Me.btnInterestaduaisUso3_4.Image = CType(resources.GetObject("btnInterestaduaisUso3_4.Image"), System.Drawing.Image)
        Me.btnInterestaduaisUso3_4.Name = "btnInterestaduaisUso3_4"
        Me.btnInterestaduaisUso3_4.Size = New System.Drawing.Size(513, 22)
        Me.btnInterestaduaisUso3_4.Text = "10 - NFs Interestaduais com Diferencial de Alíquota Uso 3 e 4"
        '
        'btnAnaliseICMSProprio
        '
        Me.btnAnaliseICMSProprio.CheckOnClick = True
        Me.btnAnaliseICMSProprio.Image = CType(resources.GetObject("btnAnaliseICMSProprio.Image"), System.Drawing.Image)
        Me.btnAnaliseICMSProprio.Name = "btnAnaliseICMSProprio"
        Me.btnAnaliseICMSProprio.Size = New System.Drawing.Size(513, 22)
        Me.btnAnaliseICMSProprio.Text = "11 - NFs com CFOP 1403 e 2403 para Análise ICMS Próprio "
        '
        'btnDevolucaoChaveReferenciada
        '
        Me.btnDevolucaoChaveReferenciada.Image = CType(resources.GetObject("btnDevolucaoChaveReferenciada.Image"), System.Drawing.Image)
        Me.btnDevolucaoChaveReferenciada.Name = "btnDevolucaoChaveReferenciada"
        Me.btnDevolucaoChaveReferenciada.Size = New System.Drawing.Size(513, 22)
        Me.btnDevolucaoChaveReferenciada.Text = "12 - NFs com Chave Referenciada - Produtos inexistentes e inconsistências"
        '
        'btnNotasChaveReferenciada
        '
        Me.btnNotasChaveReferenciada.Image = CType(resources.GetObject("btnNotasChaveReferenciada.Image"), System.Drawing.Image)
        Me.btnNotasChaveReferenciada.Name = "btnNotasChaveReferenciada"
        Me.btnNotasChaveReferenciada.Size = New System.Drawing.Size(513, 22)
        Me.btnNotasChaveReferenciada.Text = "13 - NFs com Chave Referenciada"
        '
        'mnuRelReferenciadaEmitente
        '
        Me.mnuRelReferenciadaEmitente.Name = "mnuRelReferenciadaEmitente"
        Me.mnuRelReferenciadaEmitente.Size = New System.Drawing.Size(513, 22)
        Me.mnuRelReferenciadaEmitente.Text = "13 - NFs com Chave Referenciada - Divergência de Chave de Acesso"
        Me.mnuRelReferenciadaEmitente.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(510, 6)
        '
        'btnExcel
        '
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(513, 22)
        Me.btnExcel.Text = "Exportar GRID para o Excel"
        '
        'btnConsultarRegrasConversao
        '
        Me.btnConsultarRegrasConversao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConsultarRegrasConversaoICMS, Me.btnConsultarRegrasConversaoICMSSN, Me.btnConsultarRegrasConversaoIPI, Me.btnConsultarRegrasConversaoPISCOFINS})
        Me.btnConsultarRegrasConversao.Name = "btnConsultarRegrasConversao"
        Me.btnConsultarRegrasConversao.Size = New System.Drawing.Size(513, 22)
        Me.btnConsultarRegrasConversao.Text = "Verificar Regras de Conversão Ausentes"
        '
        'btnConsultarRegrasConversaoICMS
        '
        Me.btnConsultarRegrasConversaoICMS.Name = "btnConsultarRegrasConversaoICMS"
        Me.btnConsultarRegrasConversaoICMS.Size = New System.Drawing.Size(136, 22)
        Me.btnConsultarRegrasConversaoICMS.Text = "ICMS"
        '
        'btnConsultarRegrasConversaoICMSSN
        '
        Me.btnConsultarRegrasConversaoICMSSN.Name = "btnConsultarRegrasConversaoICMSSN"
        Me.btnConsultarRegrasConversaoICMSSN.Size = New System.Drawing.Size(136, 22)
        Me.btnConsultarRegrasConversaoICMSSN.Text = "ICMS-SN"
        '
        'btnConsultarRegrasConversaoIPI
        '
        Me.btnConsultarRegrasConversaoIPI.Name = "btnConsultarRegrasConversaoIPI"
        Me.btnConsultarRegrasConversaoIPI.Size = New System.Drawing.Size(136, 22)
        Me.btnConsultarRegrasConversaoIPI.Text = "IPI"
        '
        'btnConsultarRegrasConversaoPISCOFINS
        '
        Me.btnConsultarRegrasConversaoPISCOFINS.Name = "btnConsultarRegrasConversaoPISCOFINS"
        Me.btnConsultarRegrasConversaoPISCOFINS.Size = New System.Drawing.Size(136, 22)
        Me.btnConsultarRegrasConversaoPISCOFINS.Text = "PIS/COFINS"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(510, 6)
        '
        'bntPreviaNFEntrada
        '
        Me.bntPreviaNFEntrada.Name = "bntPreviaNFEntrada"
        Me.bntPreviaNFEntrada.Size = New System.Drawing.Size(513, 22)
        Me.bntPreviaNFEntrada.Text = "Visualizar Previa Integração NF Entradas"
        '
        'sepRelSPED
        '
        Me.sepRelSPED.Name = "sepRelSPED"
        Me.sepRelSPED.Size = New System.Drawing.Size(510, 6)
        '
        'btnGFE_ICMSSTvsXML
        '
        Me.btnGFE_ICMSSTvsXML.Name = "btnGFE_ICMSSTvsXML"
        Me.btnGFE_ICMSSTvsXML.Size = New System.Drawing.Size(513, 22)
        Me.btnGFE_ICMSSTvsXML.Text = "Valores do ICMS ST versus Documentos Arrecadação (DA) (invisivel)"
        '
        'btnGFE_ICMSSTNaoCalculados
        '
        Me.btnGFE_ICMSSTNaoCalculados.Name = "btnGFE_ICMSSTNaoCalculados"
        Me.btnGFE_ICMSSTNaoCalculados.Size = New System.Drawing.Size(513, 22)
        Me.btnGFE_ICMSSTNaoCalculados.Text = "Itens com ICMS ST e D.A. Não Calculados na Validação (invisivel)"
        '
        'btnRelGnre
        '
        Me.btnRelGnre.Name = "btnRelGnre"
        Me.btnRelGnre.Size = New System.Drawing.Size(513, 22)
        Me.btnRelGnre.Text = "Notas sem Lançamento de GNRE (invisivel)"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(510, 6)
        '
        'btnImprimirSubsExterna
        '
        Me.btnImprimirSubsExterna.Image = CType(resources.GetObject("btnImprimirSubsExterna.Image"), System.Drawing.Image)
        Me.btnImprimirSubsExterna.Name = "btnImprimirSubsExterna"
        Me.btnImprimirSubsExterna.Size = New System.Drawing.Size(513, 22)
        Me.btnImprimirSubsExterna.Text = "14  - Relatório Substituição Externa"
        Me.btnImprimirSubsExterna.ToolTipText = "Relatório Substituição Externa"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(510, 6)
        '
        'bEmissaoPropria
        '
        Me.bEmissaoPropria.Image = My.Resources.Resources.PrintHS
        Me.bEmissaoPropria.Name = "bEmissaoPropria"
        Me.bEmissaoPropria.Size = New System.Drawing.Size(513, 22)
        Me.bEmissaoPropria.Text = "1 - NFe Emissão Própria -  E-MALOTE / TURBOSPED "
        '
        'btnNotasManuais
        '
        Me.btnNotasManuais.Image = My.Resources.Resources.PrintHS
        Me.btnNotasManuais.Name = "btnNotasManuais"
        Me.btnNotasManuais.Size = New System.Drawing.Size(513, 22)
        Me.btnNotasManuais.Text = "15 - NF - Notas Manuais"
        '
        'btnNFCInutilizadas
        '
        Me.btnNFCInutilizadas.Name = "btnNFCInutilizadas"
        Me.btnNFCInutilizadas.Size = New System.Drawing.Size(513, 22)
        Me.btnNFCInutilizadas.Text = "16 - NFC-e - Notas Inutilizadas"
        '
        'btnRelGruposPagamentos
        '
        Me.btnRelGruposPagamentos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGrupoPgtoCompleto, Me.mnuGrupoPgtoDivergencias})
        Me.btnRelGruposPagamentos.Name = "btnRelGruposPagamentos"
        Me.btnRelGruposPagamentos.Size = New System.Drawing.Size(513, 22)
        Me.btnRelGruposPagamentos.Text = "17 - NF-e - Relatório de Grupo de Pagamentos "
        Me.btnRelGruposPagamentos.Visible = False
        '
        'mnuGrupoPgtoCompleto
        '
        Me.mnuGrupoPgtoCompleto.Name = "mnuGrupoPgtoCompleto"
        Me.mnuGrupoPgtoCompleto.Size = New System.Drawing.Size(191, 22)
        Me.mnuGrupoPgtoCompleto.Text = "Completo"
        '
        'mnuGrupoPgtoDivergencias
        '
        Me.mnuGrupoPgtoDivergencias.Name = "mnuGrupoPgtoDivergencias"
        Me.mnuGrupoPgtoDivergencias.Size = New System.Drawing.Size(191, 22)
        Me.mnuGrupoPgtoDivergencias.Text = "Somente Divergências"
        '
        'btnNotasEmitidasSaidas
        '
        Me.btnNotasEmitidasSaidas.CheckOnClick = True
        Me.btnNotasEmitidasSaidas.Name = "btnNotasEmitidasSaidas"
        Me.btnNotasEmitidasSaidas.Size = New System.Drawing.Size(513, 22)
        Me.btnNotasEmitidasSaidas.Text = "18 -  Relatório de Notas Emitidas Saídas - Recusada Pelo Destinatário"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(513, 22)
        Me.ToolStripMenuItem16.Text = "18 - Analise XMLs emitidos com as Tags de Retenções de ICMS-ST não Preenchidas"
        '
        'btnNfeDevolucaoICMSST_EmissaoPropria
        '
        Me.btnNfeDevolucaoICMSST_EmissaoPropria.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptICMSST_DataEmissao_EmissaoPropria, Me.OptICMSST_DataEntrada_EmissaoPropria})
        Me.btnNfeDevolucaoICMSST_EmissaoPropria.Name = "btnNfeDevolucaoICMSST_EmissaoPropria"
        Me.btnNfeDevolucaoICMSST_EmissaoPropria.Size = New System.Drawing.Size(513, 22)
        Me.btnNfeDevolucaoICMSST_EmissaoPropria.Text = "22 - NFs de Devolução com ICMS-ST Emissão Própria ( Recusa de Mercadoria) "
        '
        'OptICMSST_DataEmissao_EmissaoPropria
        '
        Me.OptICMSST_DataEmissao_EmissaoPropria.CheckOnClick = True
        Me.OptICMSST_DataEmissao_EmissaoPropria.Name = "OptICMSST_DataEmissao_EmissaoPropria"
        Me.OptICMSST_DataEmissao_EmissaoPropria.Size = New System.Drawing.Size(283, 22)
        Me.OptICMSST_DataEmissao_EmissaoPropria.Text = "Buscar impostos pela Data de Emissão"
        '
        'OptICMSST_DataEntrada_EmissaoPropria
        '
        Me.OptICMSST_DataEntrada_EmissaoPropria.CheckOnClick = True
        Me.OptICMSST_DataEntrada_EmissaoPropria.Name = "OptICMSST_DataEntrada_EmissaoPropria"
        Me.OptICMSST_DataEntrada_EmissaoPropria.Size = New System.Drawing.Size(283, 22)
        Me.OptICMSST_DataEntrada_EmissaoPropria.Text = "Buscar impostos pela Data de Apuração"
        '
        'btnImprimirRelatorioSimplificadoCreditosApropriarCIAP
        '
        Me.btnImprimirRelatorioSimplificadoCreditosApropriarCIAP.Name = "btnImprimirRelatorioSimplificadoCreditosApropriarCIAP"
        Me.btnImprimirRelatorioSimplificadoCreditosApropriarCIAP.Size = New System.Drawing.Size(513, 22)
        Me.btnImprimirRelatorioSimplificadoCreditosApropriarCIAP.Text = "Relatório Simplificado de Créditos a Apropriar no Período (CIAP)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnExecutar
        '
        Me.btnExecutar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExecutar.Image = CType(resources.GetObject("btnExecutar.Image"), System.Drawing.Image)
        Me.btnExecutar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExecutar.Name = "btnExecutar"
        Me.btnExecutar.Size = New System.Drawing.Size(23, 22)
        Me.btnExecutar.Text = "ToolStripButton1"
        Me.btnExecutar.ToolTipText = "Gerar o Arquivo de Integração com o Sistema Fiscal"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripLabel3.Text = "Tipo do Arquivo:"
        '
        'cmbModelo
        '
        Me.cmbModelo.AutoSize = False
        Me.cmbModelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModelo.Name = "cmbModelo"
        Me.cmbModelo.Size = New System.Drawing.Size(105, 23)
        Me.cmbModelo.ToolTipText = "Filtrar por Nro. de Fabricação da ECF"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'Label111
        '
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(96, 22)
        Me.Label111.Text = "Tipo Movimento"
        '
        'cmbTipoMovimento
        '
        Me.cmbTipoMovimento.AutoSize = False
        Me.cmbTipoMovimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoMovimento.Name = "cmbTipoMovimento"
        Me.cmbTipoMovimento.Size = New System.Drawing.Size(65, 23)
        Me.cmbTipoMovimento.ToolTipText = "Filtrar por Tipo de Movimento (Entrada/Sáida)"
        '
        'btnStatus
        '
        Me.btnStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnStatus.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStatus4, Me.mnuStatus7, Me.mnuStatusE, Me.mnuStatusW, Me.mnuExtracaoGeral, Me.mnuDenegadas, Me.ToolStripMenuItem6, Me.optFiltroNFEValidadas, Me.optFiltroNFENaoValidadas, Me.optFiltroNFETudoCertoSPED, Me.tsSeparadorManifestacao, Me.optFiltroManifestacaoConfirmacao, Me.optFiltroManifestacaoCiencia, Me.optFiltroManifestacaoDesconhecimento, Me.optFiltroManifestacaoNaoRealizada, Me.ToolStripSeparator13, Me.optFiltroDiversos, Me.optFiltrarXMLAindaNaoIntegrados, Me.MnuFiltrosSATs, Me.ToolStripMenuItem14, Me.mnuFiltrarPorDataDeEmissao, Me.mnuFiltrarPorDataDeSaida, Me.ToolStripMenuItem15, Me.FiltrarUsoConsumoAtivo})
        Me.btnStatus.Image = My.Resources.Resources.Filter2HS
        Me.btnStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnStatus.Name = "btnStatus"
        Me.btnStatus.Size = New System.Drawing.Size(32, 22)
        Me.btnStatus.Text = "ToolStripSplitButton1"
        Me.btnStatus.ToolTipText = "Selecionar Status da NF-e"
        '
        'mnuStatus4
        '
        Me.mnuStatus4.CheckOnClick = True
        Me.mnuStatus4.Name = "mnuStatus4"
        Me.mnuStatus4.Size = New System.Drawing.Size(360, 22)
        Me.mnuStatus4.Text = "4-Processadas pela SEFAZ"
        '
        'mnuStatus7
        '
        Me.mnuStatus7.CheckOnClick = True
        Me.mnuStatus7.Name = "mnuStatus7"
        Me.mnuStatus7.Size = New System.Drawing.Size(360, 22)
        Me.mnuStatus7.Text = "7-Canceladas Import. Portal Sefaz"
        '
        'mnuStatusE
        '
        Me.mnuStatusE.CheckOnClick = True
        Me.mnuStatusE.Name = "mnuStatusE"
        Me.mnuStatusE.Size = New System.Drawing.Size(360, 22)
        Me.mnuStatusE.Text = "E-Canceladas via Evento"
        '
        'mnuStatusW
        '
        Me.mnuStatusW.CheckOnClick = True
        Me.mnuStatusW.Name = "mnuStatusW"
        Me.mnuStatusW.Size = New System.Drawing.Size(360, 22)
        Me.mnuStatusW.Text = "W-Importado Portal Web Sefaz"
        '
        'mnuExtracaoGeral
        '
        Me.mnuExtracaoGeral.CheckOnClick = True
        Me.mnuExtracaoGeral.Name = "mnuExtracaoGeral"
        Me.mnuExtracaoGeral.Size = New System.Drawing.Size(360, 22)
        Me.mnuExtracaoGeral.Text = "T-Extração Geral"
        Me.mnuExtracaoGeral.Visible = False
        '
        'mnuDenegadas
        '
        Me.mnuDenegadas.CheckOnClick = True
        Me.mnuDenegadas.Name = "mnuDenegadas"
        Me.mnuDenegadas.Size = New System.Drawing.Size(360, 22)
        Me.mnuDenegadas.Text = "5-Denegadas"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(357, 6)
        '
        'optFiltroNFEValidadas
        '
        Me.optFiltroNFEValidadas.Checked = True
        Me.optFiltroNFEValidadas.CheckOnClick = True
        Me.optFiltroNFEValidadas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optFiltroNFEValidadas.Name = "optFiltroNFEValidadas"
        Me.optFiltroNFEValidadas.Size = New System.Drawing.Size(360, 22)
        Me.optFiltroNFEValidadas.Text = "Filtrar NFe-s Validadas"
        '
        'optFiltroNFENaoValidadas
        '
        Me.optFiltroNFENaoValidadas.Checked = True
        Me.optFiltroNFENaoValidadas.CheckOnClick = True
        Me.optFiltroNFENaoValidadas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optFiltroNFENaoValidadas.Name = "optFiltroNFENaoValidadas"
        Me.optFiltroNFENaoValidadas.Size = New System.Drawing.Size(360, 22)
        Me.optFiltroNFENaoValidadas.Text = "Filtrar NFe-s Não Validadas"
        '
        'optFiltroNFETudoCertoSPED
        '
        Me.optFiltroNFETudoCertoSPED.Checked = True
        Me.optFiltroNFETudoCertoSPED.CheckOnClick = True
        Me.optFiltroNFETudoCertoSPED.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optFiltroNFETudoCertoSPED.Name = "optFiltroNFETudoCertoSPED"
        Me.optFiltroNFETudoCertoSPED.Size = New System.Drawing.Size(360, 22)
        Me.optFiltroNFETudoCertoSPED.Text = "Filtrar NFe-s Validas para SPED (exclusivo)"
        '
        'tsSeparadorManifestacao
        '
        Me.tsSeparadorManifestacao.Name = "tsSeparadorManifestacao"
        Me.tsSeparadorManifestacao.Size = New System.Drawing.Size(357, 6)
        '
        'optFiltroManifestacaoConfirmacao
        '
        Me.optFiltroManifestacaoConfirmacao.CheckOnClick = True
        Me.optFiltroManifestacaoConfirmacao.Name = "optFiltroManifestacaoConfirmacao"
        Me.optFiltroManifestacaoConfirmacao.Size = New System.Drawing.Size(360, 22)
        Me.optFiltroManifestacaoConfirmacao.Text = "Filtrar as que Tiveram Manifestação Confirmação"
        '
        'optFiltroManifestacaoCiencia
        '
        Me.optFiltroManifestacaoCiencia.CheckOnClick = True
        Me.optFiltroManifestacaoCiencia.Name = "optFiltroManifestacaoCiencia"
        Me.optFiltroManifestacaoCiencia.Size = New System.Drawing.Size(360, 22)
        Me.optFiltroManifestacaoCiencia.Text = "Filtrar as que Tiveram Manifestação Ciência"
        '
        'optFiltroManifestacaoDesconhecimento
        '
        Me.optFiltroManifestacaoDesconhecimento.CheckOnClick = True
        Me.optFiltroManifestacaoDesconhecimento.Name = "optFiltroManifestacaoDesconhecimento"
        Me.optFiltroManifestacaoDesconhecimento.Size = New System.Drawing.Size(360, 22)
        Me.optFiltroManifestacaoDesconhecimento.Text = "Filtrar as que Tiveram Manifestação Desconhecimento"
        '
        'optFiltroManifestacaoNaoRealizada
        '
        Me.optFiltroManifestacaoNaoRealizada.CheckOnClick = True
        Me.optFiltroManifestacaoNaoRealizada.Name = "optFiltroManifestacaoNaoRealizada"
        Me.optFiltroManifestacaoNaoRealizada.Size = New System.Drawing.Size(360, 22)
        Me.optFiltroManifestacaoNaoRealizada.Text = "Filtrar as que Tiveram Manifestação Não Realizada"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(357, 6)
        '
        'optFiltroDiversos
        '
        Me.optFiltroDiversos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltrarCNPJCPFEmitenteopcionalToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem1, Me.ToolStripMenuItem11, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.btnLimparFiltros})
        Me.optFiltroDiversos.Name = "optFiltroDiversos"
        Me.optFiltroDiversos.Size = New System.Drawing.Size(360, 22)
        Me.optFiltroDiversos.Text = "Filtrar Campos Diversos (opcional)"
        '
        'FiltrarCNPJCPFEmitenteopcionalToolStripMenuItem
        '
        Me.FiltrarCNPJCPFEmitenteopcionalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtFiltroCNPJCPFEmitente})
        Me.FiltrarCNPJCPFEmitenteopcionalToolStripMenuItem.Name = "FiltrarCNPJCPFEmitenteopcionalToolStripMenuItem"
        Me.FiltrarCNPJCPFEmitenteopcionalToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.FiltrarCNPJCPFEmitenteopcionalToolStripMenuItem.Text = "CNPJ/CPF Emitente"
        '
        'txtFiltroCNPJCPFEmitente
        '
        Me.txtFiltroCNPJCPFEmitente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltroCNPJCPFEmitente.MaxLength = 14
        Me.txtFiltroCNPJCPFEmitente.Name = "txtFiltroCNPJCPFEmitente"
        Me.txtFiltroCNPJCPFEmitente.Size = New System.Drawing.Size(160, 23)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtFiltroRazaoSocialEmitente})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(244, 22)
        Me.ToolStripMenuItem3.Text = "Razão Social Emitente"
        '
        'txtFiltroRazaoSocialEmitente
        '
        Me.txtFiltroRazaoSocialEmitente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltroRazaoSocialEmitente.MaxLength = 32767
        Me.txtFiltroRazaoSocialEmitente.Name = "txtFiltroRazaoSocialEmitente"
        Me.txtFiltroRazaoSocialEmitente.Size = New System.Drawing.Size(160, 23)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtFiltroNumeroNFE})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(244, 22)
        Me.ToolStripMenuItem1.Text = "Nro. NFE/CTE"
        '
        'txtFiltroNumeroNFE
        '
        Me.txtFiltroNumeroNFE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltroNumeroNFE.MaxLength = 14
        Me.txtFiltroNumeroNFE.Name = "txtFiltroNumeroNFE"
        Me.txtFiltroNumeroNFE.Size = New System.Drawing.Size(160, 23)
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtFiltroCFOP})
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(244, 22)
        Me.ToolStripMenuItem11.Text = "CFOP"
        '
        'txtFiltroCFOP
        '
        Me.txtFiltroCFOP.Name = "txtFiltroCFOP"
        Me.txtFiltroCFOP.Size = New System.Drawing.Size(100, 23)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(241, 6)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtFiltroFinalPrestacaoCidade})
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(244, 22)
        Me.ToolStripMenuItem9.Text = "Cidade Final da Prestacao  (CTE)"
        '
        'txtFiltroFinalPrestacaoCidade
        '
        Me.txtFiltroFinalPrestacaoCidade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltroFinalPrestacaoCidade.MaxLength = 32767
        Me.txtFiltroFinalPrestacaoCidade.Name = "txtFiltroFinalPrestacaoCidade"
        Me.txtFiltroFinalPrestacaoCidade.Size = New System.Drawing.Size(160, 23)
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(241, 6)
        '
        'btnLimparFiltros
        '
        Me.btnLimparFiltros.Name = "btnLimparFiltros"
        Me.btnLimparFiltros.Size = New System.Drawing.Size(244, 22)
        Me.btnLimparFiltros.Text = "Limpar Filtros"
        '
        'optFiltrarXMLAindaNaoIntegrados
        '
        Me.optFiltrarXMLAindaNaoIntegrados.CheckOnClick = True
        Me.optFiltrarXMLAindaNaoIntegrados.Name = "optFiltrarXMLAindaNaoIntegrados"
        Me.optFiltrarXMLAindaNaoIntegrados.Size = New System.Drawing.Size(360, 22)
        Me.optFiltrarXMLAindaNaoIntegrados.Text = "Filtrar XML(s) ainda não integrados"
        '
        'MnuFiltrosSATs
        '
        Me.MnuFiltrosSATs.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.MnuFiltrosSATs.Name = "MnuFiltrosSATs"
        Me.MnuFiltrosSATs.Size = New System.Drawing.Size(360, 22)
        Me.MnuFiltrosSATs.Text = "Filtrar Série SAT"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(357, 6)
        '
        'mnuFiltrarPorDataDeEmissao
        '
        Me.mnuFiltrarPorDataDeEmissao.Checked = True
        Me.mnuFiltrarPorDataDeEmissao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuFiltrarPorDataDeEmissao.Name = "mnuFiltrarPorDataDeEmissao"
        Me.mnuFiltrarPorDataDeEmissao.Size = New System.Drawing.Size(360, 22)
        Me.mnuFiltrarPorDataDeEmissao.Text = "Filtrar por Data de Emissão"
        '
        'mnuFiltrarPorDataDeSaida
        '
        Me.mnuFiltrarPorDataDeSaida.Name = "mnuFiltrarPorDataDeSaida"
        Me.mnuFiltrarPorDataDeSaida.Size = New System.Drawing.Size(360, 22)
        Me.mnuFiltrarPorDataDeSaida.Text = "Filtrar por Data de Saída"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(357, 6)
        '
        'FiltrarUsoConsumoAtivo
        '
        Me.FiltrarUsoConsumoAtivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmbFiltroUsoItem})
        Me.FiltrarUsoConsumoAtivo.Name = "FiltrarUsoConsumoAtivo"
        Me.FiltrarUsoConsumoAtivo.Size = New System.Drawing.Size(360, 22)
        Me.FiltrarUsoConsumoAtivo.Text = "Filtrar por Uso do Item"
        '
        'cmbFiltroUsoItem
        '
        Me.cmbFiltroUsoItem.Name = "cmbFiltroUsoItem"
        Me.cmbFiltroUsoItem.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripLabel4.Text = "Gerar no Formato:"
        '
        'cmbSistema
        '
        Me.cmbSistema.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSistema.Name = "cmbSistema"
        Me.cmbSistema.Size = New System.Drawing.Size(175, 25)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel2.Text = "Período:"
        '
        'txtAte
        '
        Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAte.Location = New System.Drawing.Point(967, 2)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(80, 20)
        Me.txtAte.TabIndex = 9
        Me.txtAte.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtDe
        '
        Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDe.Location = New System.Drawing.Point(876, 2)
        Me.txtDe.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(79, 20)
        Me.txtDe.TabIndex = 8
        Me.txtDe.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblNomeRegraConversaoICMS, Me.lblNomeRegraConversaoPISCOFINS, Me.lblNomeRegraConversaoIPI, Me.lblStatusProgressBar, Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 537)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1286, 22)
        Me.StatusStrip1.TabIndex = 47
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblNomeRegraConversaoICMS
        '
        Me.lblNomeRegraConversaoICMS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblNomeRegraConversaoICMS.Name = "lblNomeRegraConversaoICMS"
        Me.lblNomeRegraConversaoICMS.Size = New System.Drawing.Size(154, 17)
        Me.lblNomeRegraConversaoICMS.Text = "NomeRegraConversaoICMS"
        '
        'lblNomeRegraConversaoPISCOFINS
        '
        Me.lblNomeRegraConversaoPISCOFINS.Name = "lblNomeRegraConversaoPISCOFINS"
        Me.lblNomeRegraConversaoPISCOFINS.Size = New System.Drawing.Size(183, 17)
        Me.lblNomeRegraConversaoPISCOFINS.Text = "NomeRegraConversaoPISCOFINS"
        '
        'lblNomeRegraConversaoIPI
        '
        Me.lblNomeRegraConversaoIPI.Name = "lblNomeRegraConversaoIPI"
        Me.lblNomeRegraConversaoIPI.Size = New System.Drawing.Size(139, 17)
        Me.lblNomeRegraConversaoIPI.Text = "NomeRegraConversaoIPI"
        '
        'lblStatusProgressBar
        '
        Me.lblStatusProgressBar.Name = "lblStatusProgressBar"
        Me.lblStatusProgressBar.Size = New System.Drawing.Size(350, 16)
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(52, 17)
        Me.lblStatus.Text = "lblStatus"
        '
        'txtFiltroAteDataValidacao
        '
        Me.txtFiltroAteDataValidacao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtFiltroAteDataValidacao.Location = New System.Drawing.Point(394, 7)
        Me.txtFiltroAteDataValidacao.Name = "txtFiltroAteDataValidacao"
        Me.txtFiltroAteDataValidacao.Size = New System.Drawing.Size(80, 20)
        Me.txtFiltroAteDataValidacao.TabIndex = 49
        Me.txtFiltroAteDataValidacao.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtFiltroDeDataValidacao
        '
        Me.txtFiltroDeDataValidacao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtFiltroDeDataValidacao.Location = New System.Drawing.Point(311, 7)
        Me.txtFiltroDeDataValidacao.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.txtFiltroDeDataValidacao.Name = "txtFiltroDeDataValidacao"
        Me.txtFiltroDeDataValidacao.Size = New System.Drawing.Size(79, 20)
        Me.txtFiltroDeDataValidacao.TabIndex = 48
        Me.txtFiltroDeDataValidacao.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'pnlFiltroValidacao
        '
        Me.pnlFiltroValidacao.Controls.Add(Me.ChkIncluirTodosMod_NFe_Entr_Val)
        Me.pnlFiltroValidacao.Controls.Add(Me.chkIncluirEmissaoPropria)
        Me.pnlFiltroValidacao.Controls.Add(Me.chkAplicarFiltroDataValidados)
        Me.pnlFiltroValidacao.Controls.Add(Me.txtFiltroAteDataValidacao)
        Me.pnlFiltroValidacao.Controls.Add(Me.txtFiltroDeDataValidacao)
        Me.pnlFiltroValidacao.Location = New System.Drawing.Point(0, 500)
        Me.pnlFiltroValidacao.Name = "pnlFiltroValidacao"
        Me.pnlFiltroValidacao.Size = New System.Drawing.Size(1077, 34)
        Me.pnlFiltroValidacao.TabIndex = 50
        '
        'ChkIncluirTodosMod_NFe_Entr_Val
        '
        Me.ChkIncluirTodosMod_NFe_Entr_Val.AutoSize = True
        Me.ChkIncluirTodosMod_NFe_Entr_Val.Location = New System.Drawing.Point(751, 10)
        Me.ChkIncluirTodosMod_NFe_Entr_Val.Name = "ChkIncluirTodosMod_NFe_Entr_Val"
        Me.ChkIncluirTodosMod_NFe_Entr_Val.Size = New System.Drawing.Size(294, 17)
        Me.ChkIncluirTodosMod_NFe_Entr_Val.TabIndex = 53
        Me.ChkIncluirTodosMod_NFe_Entr_Val.Text = "Incluir Todos os Modelos de Doc. no Rel. NFe Validadas"
        Me.ChkIncluirTodosMod_NFe_Entr_Val.UseVisualStyleBackColor = True
        '
        'chkIncluirEmissaoPropria
        '
        Me.chkIncluirEmissaoPropria.AutoSize = True
        Me.chkIncluirEmissaoPropria.Location = New System.Drawing.Point(504, 10)
        Me.chkIncluirEmissaoPropria.Name = "chkIncluirEmissaoPropria"
        Me.chkIncluirEmissaoPropria.Size = New System.Drawing.Size(231, 17)
        Me.chkIncluirEmissaoPropria.TabIndex = 52
        Me.chkIncluirEmissaoPropria.Text = "Incluir Compulsoriamente Emissões Próprias"
        Me.chkIncluirEmissaoPropria.UseVisualStyleBackColor = True
        '
        'chkAplicarFiltroDataValidados
        '
        Me.chkAplicarFiltroDataValidados.AutoSize = True
        Me.chkAplicarFiltroDataValidados.Location = New System.Drawing.Point(16, 10)
        Me.chkAplicarFiltroDataValidados.Name = "chkAplicarFiltroDataValidados"
        Me.chkAplicarFiltroDataValidados.Size = New System.Drawing.Size(291, 17)
        Me.chkAplicarFiltroDataValidados.TabIndex = 51
        Me.chkAplicarFiltroDataValidados.Text = "Filtrar nos Validados Documentos Validados no Período:"
        Me.chkAplicarFiltroDataValidados.UseVisualStyleBackColor = True
        '
        'GridNFE
        '
        Me.GridNFE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridNFE.Location = New System.Drawing.Point(1112, 507)
        Me.GridNFE.Name = "GridNFE"
        Me.GridNFE.Size = New System.Drawing.Size(35, 20)
        Me.GridNFE.TabIndex = 51
        Me.GridNFE.Visible = False
        '
        'chkUsaDataEmissao
        '
        Me.chkUsaDataEmissao.AutoSize = True
        Me.chkUsaDataEmissao.Location = New System.Drawing.Point(1053, 2)
        Me.chkUsaDataEmissao.Name = "chkUsaDataEmissao"
        Me.chkUsaDataEmissao.Size = New System.Drawing.Size(178, 17)
        Me.chkUsaDataEmissao.TabIndex = 52
        Me.chkUsaDataEmissao.Text = "Pesquisar pela Data de Emissão"
        Me.chkUsaDataEmissao.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridFaturas)
        Me.GroupBox1.Location = New System.Drawing.Point(926, 77)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 127)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Grid Faturas, Invisivel e usada apenas para Exportar DANFE"
        Me.GroupBox1.Visible = False
        '
        'DataGridFaturas
        '
        Me.DataGridFaturas.AllowUserToAddRows = False
        Me.DataGridFaturas.AllowUserToDeleteRows = False
        Me.DataGridFaturas.AllowUserToOrderColumns = True
        Me.DataGridFaturas.AllowUserToResizeColumns = False
        Me.DataGridFaturas.AllowUserToResizeRows = False
        Me.DataGridFaturas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridFaturas.Location = New System.Drawing.Point(6, 19)
        Me.DataGridFaturas.Name = "DataGridFaturas"
        Me.DataGridFaturas.Size = New System.Drawing.Size(378, 96)
        Me.DataGridFaturas.TabIndex = 115
        '
        'lstFiltrosSATs
        '
        Me.lstFiltrosSATs.FormattingEnabled = True
        Me.lstFiltrosSATs.Location = New System.Drawing.Point(613, 39)
        Me.lstFiltrosSATs.Name = "lstFiltrosSATs"
        Me.lstFiltrosSATs.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFiltrosSATs.Size = New System.Drawing.Size(256, 394)
        Me.lstFiltrosSATs.TabIndex = 54
        Me.lstFiltrosSATs.Visible = False
        '
        'btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas
        '
        Me.btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas.Name = "btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas"
        Me.btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas.Size = New System.Drawing.Size(513, 22)
        Me.btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas.Text = "23 - Analise XMLs emitidos com as Tags de Retenções de ICMS-ST não Preenchidas"
        '
        'frm08
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1286, 559)
        Me.Controls.Add(Me.lstFiltrosSATs)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkUsaDataEmissao)
        Me.Controls.Add(Me.GridNFE)
        Me.Controls.Add(Me.pnlFiltroValidacao)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtAte)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm08"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(08) - Integração Sistema Fiscal"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlFiltroValidacao.ResumeLayout(False)
        Me.pnlFiltroValidacao.PerformLayout()
        CType(Me.GridNFE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridFaturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
