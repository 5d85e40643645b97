Partial Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbTipoDocumento = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbStatus = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnConsultarRegrasConversao = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnConsultarRegrasConversaoICMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConsultarRegrasConversaoICMSSN = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConsultarRegrasConversaoIPI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBuscarNFEsInutilizadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRevalidar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnStatusTipoDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ManutençõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnVerificarCancelados = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAssumirPLUCodigoProduto = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSalvarProdutosInexistentesNoCadastro = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluirSAT = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnReenviarSATIntervencao = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMarcarSATReimportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluirEcfSPED = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSelecionarECFParaReimportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluirDocSPED = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnReenviar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMarcarReimportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCopiarNCM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConsultarCodPart = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNFEsDenegadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnQtde1Qtde0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnIgnorarUFParticipanteCTE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem38 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTrocarCODSIT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEditaC113 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCriaCIAP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAssumirDifCanT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAssumirDifTotSomaItens = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIgnorarIntervencaoCSTICMS20_70 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIgnorarIntervencaoC113 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlsIgnoraIntervencao = New System.Windows.Forms.ToolStripSeparator()
        Me.btnIgnoraIntervencao = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem39 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBasePISCOFINSDesconto = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBasePISCOFINSDescontoTirar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBasePISCOFINSDescontoDevolver = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRecalcularPISCofins = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAjustarECF = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAjustarECFSEFAZ = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnZerarSimplesFaturamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExclusaoICMS_BasePisCofins = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIgnorarIntervencaoCNPJDestinatario = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprLogBuffer = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConsultaLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRelatorioAlteracoesEscrituracao = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblTop = New System.Windows.Forms.ToolStripLabel()
        Me.txtTopLinhas = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.txtFiltroDesc = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.txtNroNF = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem115 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCOD_SIT = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtUsoNFEntradaFiltro = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtNR_SAT = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem41 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCHV_DOC = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtNroFabricacao = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtSER_NFC = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCFOP = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCFOPNao = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCSTPisCofins = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtNatBCCred = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCodCred = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtNatRecFiltro = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtAliqPIS = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtAliqCOFINS = New System.Windows.Forms.ToolStripTextBox()
        Me.CodigoContribuiçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCodContribuicao = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem47 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtAliqFCP = New System.Windows.Forms.ToolStripTextBox()
        Me.dddd = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtAliqFCPST = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.XMLCST_ICMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtXMLCST_ICMS = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator()
        Me.CSTICMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCSTIcms = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem46 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtAliqICMS = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem43 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCSTIPI = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem44 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtAliqIPI = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem42 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtNCM = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCADPROD_SaidaCST = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCodItem = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem45 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCOD_CTA = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem48 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCOD_PART = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem49 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtUF_Part = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCodAtivEcon = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripSeparator()
        Me.optFiltroNFEValidadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.optFiltroNFENaoValidadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.optSemTicketAberto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.Label99 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbDepartamento = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLimparFiltros = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.btnVisualizarMarcarDesmarcar = New System.Windows.Forms.Button()
        Me.chkVisualizaCOFINS = New System.Windows.Forms.CheckBox()
        Me.chkVisualizaPIS = New System.Windows.Forms.CheckBox()
        Me.chkVisualizaIPI = New System.Windows.Forms.CheckBox()
        Me.chkVisualizaICMS = New System.Windows.Forms.CheckBox()
        Me.btnAplicarFiltroErros = New System.Windows.Forms.Button()
        Me.cmbFiltroErros = New System.Windows.Forms.ComboBox()
        Me.txtCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlBarra = New System.Windows.Forms.Panel()
        Me.ckbVisualizaCadastro = New System.Windows.Forms.CheckBox()
        Me.btnParticipante = New System.Windows.Forms.Button()
        Me.btnCadProd = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.chkVisualizaGERAIS = New System.Windows.Forms.CheckBox()
        Me.txtAte = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDe = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pnlErros = New System.Windows.Forms.Panel()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPopup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEntrarDados = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCopiarBaseICMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCopiarBase = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCopiarProdutoParaProvavelPLU = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCopiarValorIPI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem40 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolCopiarValorDoICMSST = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnVerCartaCorrecao = New System.Windows.Forms.Button()
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolBar1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlBarra.SuspendLayout()
        Me.pnlErros.SuspendLayout()
        Me.mnuPopup.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(0, 61)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Size = New System.Drawing.Size(1256, 528)
        Me.DataGridView1.TabIndex = 139
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.ToolStripSeparator4, Me.cmbTipoDocumento, Me.ToolStripLabel3, Me.cmbStatus, Me.ToolStripSeparator9, Me.ToolStripSeparator8, Me.btnOpcoes, Me.ToolStripSeparator6, Me.ToolStripSeparator12, Me.lblTop, Me.txtTopLinhas, Me.ToolStripSeparator13, Me.ToolStripLabel5, Me.txtFiltroDesc, Me.ToolStripSeparator5, Me.ToolStripLabel4, Me.txtNroNF, Me.ToolStripSeparator2, Me.ToolStripDropDownButton1, Me.ToolStripSeparator10, Me.ToolStripSeparator11, Me.btnRefresh, Me.ToolStripSeparator3, Me.ToolStripSeparator7, Me.ToolStripLabel1})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(1256, 25)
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
        Me.cmbTipoDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDocumento.Name = "cmbTipoDocumento"
        Me.cmbTipoDocumento.Size = New System.Drawing.Size(220, 23)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel3.Text = "Status:"
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(125, 23)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConsultarRegrasConversao, Me.ToolStripMenuItem3, Me.btnImportar, Me.btnBuscarNFEsInutilizadas, Me.ToolStripMenuItem1, Me.btnRevalidar, Me.ToolStripMenuItem2, Me.btnStatusTipoDocumento, Me.ToolStripMenuItem4, Me.btnExcel, Me.ToolStripMenuItem5, Me.ManutençõesToolStripMenuItem, Me.sprLogBuffer, Me.btnConsultaLog, Me.btnRelatorioAlteracoesEscrituracao})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.btnOpcoes.Text = "ToolStripDropDownButton1"
        '
        'btnConsultarRegrasConversao
        '
        Me.btnConsultarRegrasConversao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConsultarRegrasConversaoICMS, Me.ToolStripSeparator26, Me.btnConsultarRegrasConversaoICMSSN, Me.ToolStripMenuItem7, Me.btnConsultarRegrasConversaoIPI})
        Me.btnConsultarRegrasConversao.Image = My.Resources.Resources.Help
        Me.btnConsultarRegrasConversao.Name = "btnConsultarRegrasConversao"
        Me.btnConsultarRegrasConversao.Size = New System.Drawing.Size(378, 22)
        Me.btnConsultarRegrasConversao.Text = "Verificar Regras de Conversão Ausentes"
        '
        'btnConsultarRegrasConversaoICMS
        '
        Me.btnConsultarRegrasConversaoICMS.Name = "btnConsultarRegrasConversaoICMS"
        Me.btnConsultarRegrasConversaoICMS.Size = New System.Drawing.Size(122, 22)
        Me.btnConsultarRegrasConversaoICMS.Text = "ICMS"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(119, 6)
        '
        'btnConsultarRegrasConversaoICMSSN
        '
        Me.btnConsultarRegrasConversaoICMSSN.Name = "btnConsultarRegrasConversaoICMSSN"
        Me.btnConsultarRegrasConversaoICMSSN.Size = New System.Drawing.Size(122, 22)
        Me.btnConsultarRegrasConversaoICMSSN.Text = "ICMS-SN"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(119, 6)
        '
        'btnConsultarRegrasConversaoIPI
        '
        Me.btnConsultarRegrasConversaoIPI.Name = "btnConsultarRegrasConversaoIPI"
        Me.btnConsultarRegrasConversaoIPI.Size = New System.Drawing.Size(122, 22)
        Me.btnConsultarRegrasConversaoIPI.Text = "IPI"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(375, 6)
        '
        'btnImportar
        '
        Me.btnImportar.Image = My.Resources.Resources.MoveToFolderHS
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.Size = New System.Drawing.Size(378, 22)
        Me.btnImportar.Text = "Importar Movimento do TORROREXMonitor (ZALSALIX)"
        '
        'btnBuscarNFEsInutilizadas
        '
        Me.btnBuscarNFEsInutilizadas.Name = "btnBuscarNFEsInutilizadas"
        Me.btnBuscarNFEsInutilizadas.Size = New System.Drawing.Size(378, 22)
        Me.btnBuscarNFEsInutilizadas.Text = "Buscar NFEs Inutilizadas no Portal NFE"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(375, 6)
        '
        'btnRevalidar
        '
        Me.btnRevalidar.Image = My.Resources.Resources.Edit_UndoHS
        Me.btnRevalidar.Name = "btnRevalidar"
        Me.btnRevalidar.Size = New System.Drawing.Size(378, 22)
        Me.btnRevalidar.Text = "Reclassificar/Revalidar Todos os Registros em Intervenção"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(375, 6)
        '
        'btnStatusTipoDocumento
        '
        Me.btnStatusTipoDocumento.Image = My.Resources.Resources.List_NumberedRTLHS
        Me.btnStatusTipoDocumento.Name = "btnStatusTipoDocumento"
        Me.btnStatusTipoDocumento.Size = New System.Drawing.Size(378, 22)
        Me.btnStatusTipoDocumento.Text = "Estatística dos Status do Tipo Documento Selecionado"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(375, 6)
        '
        'btnExcel
        '
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(378, 22)
        Me.btnExcel.Text = "Exportar Excel"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(375, 6)
        '
        'ManutençõesToolStripMenuItem
        '
        Me.ManutençõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnVerificarCancelados, Me.ToolStripSeparator15, Me.btnAssumirPLUCodigoProduto, Me.btnSalvarProdutosInexistentesNoCadastro, Me.ToolStripMenuItem6, Me.btnExcluirSAT, Me.btnReenviarSATIntervencao, Me.btnMarcarSATReimportar, Me.ToolStripSeparator17, Me.btnExcluirEcfSPED, Me.btnSelecionarECFParaReimportar, Me.ToolStripMenuItem10, Me.btnExcluirDocSPED, Me.btnReenviar, Me.btnMarcarReimportar, Me.ToolStripMenuItem33, Me.btnCopiarNCM, Me.ToolStripMenuItem34, Me.btnConsultarCodPart, Me.btnNFEsDenegadas, Me.ToolStripMenuItem37, Me.btnQtde1Qtde0, Me.ToolStripSeparator29, Me.btnIgnorarUFParticipanteCTE, Me.ToolStripMenuItem38, Me.btnTrocarCODSIT, Me.ToolStripSeparator18, Me.btnEditaC113, Me.btnCriaCIAP, Me.ToolStripSeparator28, Me.btnAssumirDifCanT, Me.ToolStripSeparator25, Me.btnAssumirDifTotSomaItens, Me.btnIgnorarIntervencaoCSTICMS20_70, Me.btnIgnorarIntervencaoC113, Me.tlsIgnoraIntervencao, Me.btnIgnoraIntervencao, Me.ToolStripMenuItem39, Me.btnBasePISCOFINSDesconto, Me.btnAjustarECF, Me.btnAjustarECFSEFAZ, Me.SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem, Me.btnZerarSimplesFaturamento, Me.ToolStripSeparator30, Me.btnExclusaoICMS_BasePisCofins, Me.btnIgnorarIntervencaoCNPJDestinatario})
        Me.ManutençõesToolStripMenuItem.Name = "ManutençõesToolStripMenuItem"
        Me.ManutençõesToolStripMenuItem.Size = New System.Drawing.Size(378, 22)
        Me.ManutençõesToolStripMenuItem.Text = "Manutenções"
        '
        'btnVerificarCancelados
        '
        Me.btnVerificarCancelados.Image = My.Resources.Resources.CheckSpellingHS
        Me.btnVerificarCancelados.Name = "btnVerificarCancelados"
        Me.btnVerificarCancelados.Size = New System.Drawing.Size(633, 22)
        Me.btnVerificarCancelados.Text = "Verificar se XMLs Presentes no SPED estão Cancelados no GFE"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(630, 6)
        '
        'btnAssumirPLUCodigoProduto
        '
        Me.btnAssumirPLUCodigoProduto.Name = "btnAssumirPLUCodigoProduto"
        Me.btnAssumirPLUCodigoProduto.Size = New System.Drawing.Size(633, 22)
        Me.btnAssumirPLUCodigoProduto.Text = "Assumir CNPJ+PLU como Código do Produto"
        '
        'btnSalvarProdutosInexistentesNoCadastro
        '
        Me.btnSalvarProdutosInexistentesNoCadastro.Image = My.Resources.Resources.saveHS
        Me.btnSalvarProdutosInexistentesNoCadastro.Name = "btnSalvarProdutosInexistentesNoCadastro"
        Me.btnSalvarProdutosInexistentesNoCadastro.Size = New System.Drawing.Size(633, 22)
        Me.btnSalvarProdutosInexistentesNoCadastro.Text = "Efetivar Relacionamento Item Emitente x PLU"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(630, 6)
        '
        'btnExcluirSAT
        '
        Me.btnExcluirSAT.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirSAT.Name = "btnExcluirSAT"
        Me.btnExcluirSAT.Size = New System.Drawing.Size(633, 22)
        Me.btnExcluirSAT.Text = "Excluir SATs dos Registros do SPED"
        '
        'btnReenviarSATIntervencao
        '
        Me.btnReenviarSATIntervencao.Image = My.Resources.Resources.Edit_UndoHS
        Me.btnReenviarSATIntervencao.Name = "btnReenviarSATIntervencao"
        Me.btnReenviarSATIntervencao.Size = New System.Drawing.Size(633, 22)
        Me.btnReenviarSATIntervencao.Text = "Reenviar Registros SAT para Status 'Intervenção'"
        '
        'btnMarcarSATReimportar
        '
        Me.btnMarcarSATReimportar.Name = "btnMarcarSATReimportar"
        Me.btnMarcarSATReimportar.Size = New System.Drawing.Size(633, 22)
        Me.btnMarcarSATReimportar.Text = "Selecionar SATs das Chaves de Acesso Selecionadas para Re-importar"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(630, 6)
        '
        'btnExcluirEcfSPED
        '
        Me.btnExcluirEcfSPED.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirEcfSPED.Name = "btnExcluirEcfSPED"
        Me.btnExcluirEcfSPED.Size = New System.Drawing.Size(633, 22)
        Me.btnExcluirEcfSPED.Text = "Excluir ECFs dos Registros do SPED"
        '
        'btnSelecionarECFParaReimportar
        '
        Me.btnSelecionarECFParaReimportar.Name = "btnSelecionarECFParaReimportar"
        Me.btnSelecionarECFParaReimportar.Size = New System.Drawing.Size(633, 22)
        Me.btnSelecionarECFParaReimportar.Text = "Selecionar ECF para Re-importar"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(630, 6)
        '
        'btnExcluirDocSPED
        '
        Me.btnExcluirDocSPED.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirDocSPED.Name = "btnExcluirDocSPED"
        Me.btnExcluirDocSPED.Size = New System.Drawing.Size(633, 22)
        Me.btnExcluirDocSPED.Text = "Excluir Documento dos Registros do SPED"
        '
        'btnReenviar
        '
        Me.btnReenviar.Image = My.Resources.Resources.Edit_UndoHS
        Me.btnReenviar.Name = "btnReenviar"
        Me.btnReenviar.Size = New System.Drawing.Size(633, 22)
        Me.btnReenviar.Text = "Reenviar Registros Selecionados para Status 'Intervenção'"
        '
        'btnMarcarReimportar
        '
        Me.btnMarcarReimportar.Name = "btnMarcarReimportar"
        Me.btnMarcarReimportar.Size = New System.Drawing.Size(633, 22)
        Me.btnMarcarReimportar.Text = "Selecionar NFEs das Chaves de Acesso Selecionadas para Re-importar"
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(630, 6)
        '
        'btnCopiarNCM
        '
        Me.btnCopiarNCM.Name = "btnCopiarNCM"
        Me.btnCopiarNCM.Size = New System.Drawing.Size(633, 22)
        Me.btnCopiarNCM.Text = "Copiar NCM do Cadastro de Produtos para a Escrituração"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(630, 6)
        '
        'btnConsultarCodPart
        '
        Me.btnConsultarCodPart.Name = "btnConsultarCodPart"
        Me.btnConsultarCodPart.Size = New System.Drawing.Size(633, 22)
        Me.btnConsultarCodPart.Text = "Consultar COD_PART em Outros Documentos"
        '
        'btnNFEsDenegadas
        '
        Me.btnNFEsDenegadas.Name = "btnNFEsDenegadas"
        Me.btnNFEsDenegadas.Size = New System.Drawing.Size(633, 22)
        Me.btnNFEsDenegadas.Text = "Digitação NFEs Denegadas && Números Inutilizados"
        '
        'ToolStripMenuItem37
        '
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        Me.ToolStripMenuItem37.Size = New System.Drawing.Size(630, 6)
        '
        'btnQtde1Qtde0
        '
        Me.btnQtde1Qtde0.Name = "btnQtde1Qtde0"
        Me.btnQtde1Qtde0.Size = New System.Drawing.Size(633, 22)
        Me.btnQtde1Qtde0.Text = "Colocar Qtde = 1 para Qtde = 0 ( Apenas para COD_SIT = 6 ou 7 )"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(630, 6)
        '
        'btnIgnorarUFParticipanteCTE
        '
        Me.btnIgnorarUFParticipanteCTE.Name = "btnIgnorarUFParticipanteCTE"
        Me.btnIgnorarUFParticipanteCTE.Size = New System.Drawing.Size(633, 22)
        Me.btnIgnorarUFParticipanteCTE.Text = "Ignorar Intervenção de CFOP Inválido para a UF"
        '
        'ToolStripMenuItem38
        '
        Me.ToolStripMenuItem38.Name = "ToolStripMenuItem38"
        Me.ToolStripMenuItem38.Size = New System.Drawing.Size(630, 6)
        '
        'btnTrocarCODSIT
        '
        Me.btnTrocarCODSIT.Name = "btnTrocarCODSIT"
        Me.btnTrocarCODSIT.Size = New System.Drawing.Size(633, 22)
        Me.btnTrocarCODSIT.Text = "Trocar COD_SIT para Complementar do Documento Selecionado"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(630, 6)
        '
        'btnEditaC113
        '
        Me.btnEditaC113.Name = "btnEditaC113"
        Me.btnEditaC113.Size = New System.Drawing.Size(633, 22)
        Me.btnEditaC113.Text = "Registro C113/C116 - Informações Referente Chave Referenciada"
        '
        'btnCriaCIAP
        '
        Me.btnCriaCIAP.Name = "btnCriaCIAP"
        Me.btnCriaCIAP.Size = New System.Drawing.Size(633, 22)
        Me.btnCriaCIAP.Text = "Registro 0300/Bloco G (CIAP)"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(630, 6)
        '
        'btnAssumirDifCanT
        '
        Me.btnAssumirDifCanT.Name = "btnAssumirDifCanT"
        Me.btnAssumirDifCanT.Size = New System.Drawing.Size(633, 22)
        Me.btnAssumirDifCanT.Text = "Assumir Diferença Totalizadores do E15 x E12 como Can-T"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(630, 6)
        '
        'btnAssumirDifTotSomaItens
        '
        Me.btnAssumirDifTotSomaItens.Name = "btnAssumirDifTotSomaItens"
        Me.btnAssumirDifTotSomaItens.Size = New System.Drawing.Size(633, 22)
        Me.btnAssumirDifTotSomaItens.Text = "Ignorar Intervenção de Somatoria do Valor da Oper. dos Itens diferente do Valor d" & _
            "o Doc. (Ind Tot)"
        '
        'btnIgnorarIntervencaoCSTICMS20_70
        '
        Me.btnIgnorarIntervencaoCSTICMS20_70.Name = "btnIgnorarIntervencaoCSTICMS20_70"
        Me.btnIgnorarIntervencaoCSTICMS20_70.Size = New System.Drawing.Size(633, 22)
        Me.btnIgnorarIntervencaoCSTICMS20_70.Text = "Ignorar Intervenção de CST ICMS diferente de 20 ou 70"
        '
        'btnIgnorarIntervencaoC113
        '
        Me.btnIgnorarIntervencaoC113.Name = "btnIgnorarIntervencaoC113"
        Me.btnIgnorarIntervencaoC113.Size = New System.Drawing.Size(633, 22)
        Me.btnIgnorarIntervencaoC113.Text = "Ignorar Intervenção de C113 (Diferença CNPJCPF, Valor do Item, Valor da Base de C" & _
            "alculo e Valor de ICMS)"
        Me.btnIgnorarIntervencaoC113.Visible = False
        '
        'tlsIgnoraIntervencao
        '
        Me.tlsIgnoraIntervencao.Name = "tlsIgnoraIntervencao"
        Me.tlsIgnoraIntervencao.Size = New System.Drawing.Size(630, 6)
        '
        'btnIgnoraIntervencao
        '
        Me.btnIgnoraIntervencao.Name = "btnIgnoraIntervencao"
        Me.btnIgnoraIntervencao.Size = New System.Drawing.Size(633, 22)
        Me.btnIgnoraIntervencao.Text = "Ignorar Intervenção salvando a Nota/Item para o Status de corretos"
        '
        'ToolStripMenuItem39
        '
        Me.ToolStripMenuItem39.Name = "ToolStripMenuItem39"
        Me.ToolStripMenuItem39.Size = New System.Drawing.Size(630, 6)
        '
        'btnBasePISCOFINSDesconto
        '
        Me.btnBasePISCOFINSDesconto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBasePISCOFINSDescontoTirar, Me.btnBasePISCOFINSDescontoDevolver, Me.btnRecalcularPISCofins})
        Me.btnBasePISCOFINSDesconto.Name = "btnBasePISCOFINSDesconto"
        Me.btnBasePISCOFINSDesconto.Size = New System.Drawing.Size(633, 22)
        Me.btnBasePISCOFINSDesconto.Text = "Ajustar Base de Calculo PIS/COFINS x Desconto"
        '
        'btnBasePISCOFINSDescontoTirar
        '
        Me.btnBasePISCOFINSDescontoTirar.Name = "btnBasePISCOFINSDescontoTirar"
        Me.btnBasePISCOFINSDescontoTirar.Size = New System.Drawing.Size(322, 22)
        Me.btnBasePISCOFINSDescontoTirar.Text = "Tirar da Base de Cálculo o Desconto do Item"
        '
        'btnBasePISCOFINSDescontoDevolver
        '
        Me.btnBasePISCOFINSDescontoDevolver.Name = "btnBasePISCOFINSDescontoDevolver"
        Me.btnBasePISCOFINSDescontoDevolver.Size = New System.Drawing.Size(322, 22)
        Me.btnBasePISCOFINSDescontoDevolver.Text = "Devolver a Base de Cálculo o Desconto do Item"
        '
        'btnRecalcularPISCofins
        '
        Me.btnRecalcularPISCofins.Name = "btnRecalcularPISCofins"
        Me.btnRecalcularPISCofins.Size = New System.Drawing.Size(322, 22)
        Me.btnRecalcularPISCofins.Text = "Recompor Base de Cálculo do PIS/COFINS"
        '
        'btnAjustarECF
        '
        Me.btnAjustarECF.Name = "btnAjustarECF"
        Me.btnAjustarECF.Size = New System.Drawing.Size(633, 22)
        Me.btnAjustarECF.Text = "Reclassificação Manual de CST PIS/COFINS"
        '
        'btnAjustarECFSEFAZ
        '
        Me.btnAjustarECFSEFAZ.Name = "btnAjustarECFSEFAZ"
        Me.btnAjustarECFSEFAZ.Size = New System.Drawing.Size(633, 22)
        Me.btnAjustarECFSEFAZ.Text = "Reclassificação Manual de CST SEFAZ"
        '
        'SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem
        '
        Me.SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem.Name = "SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem"
        Me.SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem.Size = New System.Drawing.Size(633, 22)
        Me.SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem.Text = "Substituir Código Produto por Novo Código de Produto Relacionado"
        '
        'btnZerarSimplesFaturamento
        '
        Me.btnZerarSimplesFaturamento.Name = "btnZerarSimplesFaturamento"
        Me.btnZerarSimplesFaturamento.Size = New System.Drawing.Size(633, 22)
        Me.btnZerarSimplesFaturamento.Text = "Zerar Todos os Valores de Nota de SIMPLES FATURAMENTO"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(630, 6)
        '
        'btnExclusaoICMS_BasePisCofins
        '
        Me.btnExclusaoICMS_BasePisCofins.Name = "btnExclusaoICMS_BasePisCofins"
        Me.btnExclusaoICMS_BasePisCofins.Size = New System.Drawing.Size(633, 22)
        Me.btnExclusaoICMS_BasePisCofins.Text = "Exclusão do ICMS da Base de Cálculo do PIS/COFINS"
        '
        'btnIgnorarIntervencaoCNPJDestinatario
        '
        Me.btnIgnorarIntervencaoCNPJDestinatario.Name = "btnIgnorarIntervencaoCNPJDestinatario"
        Me.btnIgnorarIntervencaoCNPJDestinatario.Size = New System.Drawing.Size(633, 22)
        Me.btnIgnorarIntervencaoCNPJDestinatario.Text = "Ignorar Intervenção CNPJ do Destinatário divergente da Caixa de Entrada"
        '
        'sprLogBuffer
        '
        Me.sprLogBuffer.Name = "sprLogBuffer"
        Me.sprLogBuffer.Size = New System.Drawing.Size(375, 6)
        '
        'btnConsultaLog
        '
        Me.btnConsultaLog.Image = My.Resources.Resources.PropertiesHS
        Me.btnConsultaLog.Name = "btnConsultaLog"
        Me.btnConsultaLog.Size = New System.Drawing.Size(378, 22)
        Me.btnConsultaLog.Text = "Central de LOGs de Alteração da Escrituração"
        '
        'btnRelatorioAlteracoesEscrituracao
        '
        Me.btnRelatorioAlteracoesEscrituracao.Image = My.Resources.Resources.PrintHS
        Me.btnRelatorioAlteracoesEscrituracao.Name = "btnRelatorioAlteracoesEscrituracao"
        Me.btnRelatorioAlteracoesEscrituracao.Size = New System.Drawing.Size(378, 22)
        Me.btnRelatorioAlteracoesEscrituracao.Text = "1 - Relatório das Últimas Alterações na Escrituração"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'lblTop
        '
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Size = New System.Drawing.Size(65, 22)
        Me.lblTop.Text = "(Top Docs)"
        '
        'txtTopLinhas
        '
        Me.txtTopLinhas.Name = "txtTopLinhas"
        Me.txtTopLinhas.Size = New System.Drawing.Size(30, 25)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(66, 22)
        Me.ToolStripLabel5.Text = "(Descrição)"
        '
        'txtFiltroDesc
        '
        Me.txtFiltroDesc.Name = "txtFiltroDesc"
        Me.txtFiltroDesc.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripLabel4.Text = "NF Nro(s):"
        '
        'txtNroNF
        '
        Me.txtNroNF.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtNroNF.ForeColor = System.Drawing.Color.Blue
        Me.txtNroNF.Name = "txtNroNF"
        Me.txtNroNF.Size = New System.Drawing.Size(115, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem115, Me.ToolStripSeparator20, Me.ToolStripMenuItem21, Me.ToolStripSeparator14, Me.ToolStripMenuItem12, Me.ToolStripSeparator23, Me.ToolStripMenuItem41, Me.ToolStripSeparator24, Me.ToolStripMenuItem13, Me.ToolStripSeparator27, Me.ToolStripMenuItem22, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem27, Me.ToolStripMenuItem19, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripMenuItem28, Me.ToolStripMenuItem25, Me.ToolStripMenuItem29, Me.CodigoContribuiçãoToolStripMenuItem, Me.ToolStripMenuItem47, Me.dddd, Me.ToolStripSeparator21, Me.XMLCST_ICMS, Me.ToolStripMenuItem20, Me.CSTICMSToolStripMenuItem, Me.ToolStripMenuItem46, Me.ToolStripMenuItem23, Me.ToolStripMenuItem43, Me.ToolStripMenuItem44, Me.ToolStripMenuItem42, Me.ToolStripMenuItem24, Me.ToolStripMenuItem11, Me.ToolStripMenuItem26, Me.ToolStripMenuItem45, Me.ToolStripMenuItem48, Me.ToolStripMenuItem49, Me.ToolStripMenuItem30, Me.ToolStripMenuItem36, Me.ToolStripMenuItem35, Me.optFiltroNFEValidadas, Me.optFiltroNFENaoValidadas, Me.ToolStripSeparator22, Me.optSemTicketAberto, Me.ToolStripSeparator19, Me.Label99, Me.ToolStripSeparator16, Me.btnLimparFiltros})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.Filter2HS
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        '
        'ToolStripMenuItem115
        '
        Me.ToolStripMenuItem115.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCOD_SIT})
        Me.ToolStripMenuItem115.Name = "ToolStripMenuItem115"
        Me.ToolStripMenuItem115.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem115.Text = "COD_SIT"
        '
        'txtCOD_SIT
        '
        Me.txtCOD_SIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCOD_SIT.MaxLength = 2
        Me.txtCOD_SIT.Name = "txtCOD_SIT"
        Me.txtCOD_SIT.Size = New System.Drawing.Size(30, 23)
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(313, 6)
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtUsoNFEntradaFiltro})
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem21.Text = "UsoNFEntrada"
        '
        'txtUsoNFEntradaFiltro
        '
        Me.txtUsoNFEntradaFiltro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUsoNFEntradaFiltro.MaxLength = 1
        Me.txtUsoNFEntradaFiltro.Name = "txtUsoNFEntradaFiltro"
        Me.txtUsoNFEntradaFiltro.Size = New System.Drawing.Size(20, 23)
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(313, 6)
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtNR_SAT})
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem12.Text = "Nro Série SAT"
        '
        'txtNR_SAT
        '
        Me.txtNR_SAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNR_SAT.MaxLength = 20
        Me.txtNR_SAT.Name = "txtNR_SAT"
        Me.txtNR_SAT.Size = New System.Drawing.Size(140, 23)
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(313, 6)
        '
        'ToolStripMenuItem41
        '
        Me.ToolStripMenuItem41.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCHV_DOC})
        Me.ToolStripMenuItem41.Name = "ToolStripMenuItem41"
        Me.ToolStripMenuItem41.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem41.Text = "Chave de Acesso SAT"
        '
        'txtCHV_DOC
        '
        Me.txtCHV_DOC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCHV_DOC.MaxLength = 0
        Me.txtCHV_DOC.Name = "txtCHV_DOC"
        Me.txtCHV_DOC.Size = New System.Drawing.Size(270, 23)
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(313, 6)
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtNroFabricacao})
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem13.Text = "Nro Fabricação da ECF"
        '
        'txtNroFabricacao
        '
        Me.txtNroFabricacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNroFabricacao.MaxLength = 20
        Me.txtNroFabricacao.Name = "txtNroFabricacao"
        Me.txtNroFabricacao.Size = New System.Drawing.Size(140, 23)
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(313, 6)
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtSER_NFC})
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem22.Text = "Nro Série NFC"
        '
        'txtSER_NFC
        '
        Me.txtSER_NFC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSER_NFC.MaxLength = 3
        Me.txtSER_NFC.Name = "txtSER_NFC"
        Me.txtSER_NFC.Size = New System.Drawing.Size(30, 23)
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(313, 6)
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
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCFOPNao})
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem27.Text = "Ignorar CFOP (p/ lista entre separado com "","")"
        '
        'txtCFOPNao
        '
        Me.txtCFOPNao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCFOPNao.MaxLength = 0
        Me.txtCFOPNao.Name = "txtCFOPNao"
        Me.txtCFOPNao.Size = New System.Drawing.Size(135, 23)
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
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtNatBCCred})
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem17.Text = "NatBCCred"
        '
        'txtNatBCCred
        '
        Me.txtNatBCCred.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNatBCCred.MaxLength = 2
        Me.txtNatBCCred.Name = "txtNatBCCred"
        Me.txtNatBCCred.Size = New System.Drawing.Size(30, 23)
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCodCred})
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem18.Text = "Cod. Credito"
        '
        'txtCodCred
        '
        Me.txtCodCred.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodCred.MaxLength = 3
        Me.txtCodCred.Name = "txtCodCred"
        Me.txtCodCred.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtNatRecFiltro})
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem28.Text = "NAT_REC"
        '
        'txtNatRecFiltro
        '
        Me.txtNatRecFiltro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNatRecFiltro.MaxLength = 3
        Me.txtNatRecFiltro.Name = "txtNatRecFiltro"
        Me.txtNatRecFiltro.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtAliqPIS})
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem25.Text = "% PIS"
        '
        'txtAliqPIS
        '
        Me.txtAliqPIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAliqPIS.MaxLength = 7
        Me.txtAliqPIS.Name = "txtAliqPIS"
        Me.txtAliqPIS.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtAliqCOFINS})
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem29.Text = "% COFINS"
        '
        'txtAliqCOFINS
        '
        Me.txtAliqCOFINS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAliqCOFINS.MaxLength = 7
        Me.txtAliqCOFINS.Name = "txtAliqCOFINS"
        Me.txtAliqCOFINS.Size = New System.Drawing.Size(40, 23)
        '
        'CodigoContribuiçãoToolStripMenuItem
        '
        Me.CodigoContribuiçãoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCodContribuicao})
        Me.CodigoContribuiçãoToolStripMenuItem.Name = "CodigoContribuiçãoToolStripMenuItem"
        Me.CodigoContribuiçãoToolStripMenuItem.Size = New System.Drawing.Size(316, 22)
        Me.CodigoContribuiçãoToolStripMenuItem.Text = "Cod. Contribuição"
        '
        'txtCodContribuicao
        '
        Me.txtCodContribuicao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodContribuicao.MaxLength = 2
        Me.txtCodContribuicao.Name = "txtCodContribuicao"
        Me.txtCodContribuicao.Size = New System.Drawing.Size(30, 23)
        '
        'ToolStripMenuItem47
        '
        Me.ToolStripMenuItem47.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtAliqFCP})
        Me.ToolStripMenuItem47.Name = "ToolStripMenuItem47"
        Me.ToolStripMenuItem47.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem47.Text = "% FCP "
        '
        'txtAliqFCP
        '
        Me.txtAliqFCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAliqFCP.Name = "txtAliqFCP"
        Me.txtAliqFCP.Size = New System.Drawing.Size(30, 23)
        '
        'dddd
        '
        Me.dddd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtAliqFCPST})
        Me.dddd.Name = "dddd"
        Me.dddd.Size = New System.Drawing.Size(316, 22)
        Me.dddd.Text = "% FCP ST"
        '
        'txtAliqFCPST
        '
        Me.txtAliqFCPST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAliqFCPST.Name = "txtAliqFCPST"
        Me.txtAliqFCPST.Size = New System.Drawing.Size(30, 23)
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(313, 6)
        '
        'XMLCST_ICMS
        '
        Me.XMLCST_ICMS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtXMLCST_ICMS})
        Me.XMLCST_ICMS.Name = "XMLCST_ICMS"
        Me.XMLCST_ICMS.Size = New System.Drawing.Size(316, 22)
        Me.XMLCST_ICMS.Text = "XMLCST_ICMS"
        '
        'txtXMLCST_ICMS
        '
        Me.txtXMLCST_ICMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXMLCST_ICMS.MaxLength = 3
        Me.txtXMLCST_ICMS.Name = "txtXMLCST_ICMS"
        Me.txtXMLCST_ICMS.Size = New System.Drawing.Size(40, 23)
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
        Me.txtCSTIcms.MaxLength = 3
        Me.txtCSTIcms.Name = "txtCSTIcms"
        Me.txtCSTIcms.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem46
        '
        Me.ToolStripMenuItem46.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtAliqICMS})
        Me.ToolStripMenuItem46.Name = "ToolStripMenuItem46"
        Me.ToolStripMenuItem46.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem46.Text = "% ICMS"
        '
        'txtAliqICMS
        '
        Me.txtAliqICMS.Name = "txtAliqICMS"
        Me.txtAliqICMS.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(313, 6)
        '
        'ToolStripMenuItem43
        '
        Me.ToolStripMenuItem43.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCSTIPI})
        Me.ToolStripMenuItem43.Name = "ToolStripMenuItem43"
        Me.ToolStripMenuItem43.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem43.Text = "CST (IPI)"
        '
        'txtCSTIPI
        '
        Me.txtCSTIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSTIPI.MaxLength = 3
        Me.txtCSTIPI.Name = "txtCSTIPI"
        Me.txtCSTIPI.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem44
        '
        Me.ToolStripMenuItem44.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtAliqIPI})
        Me.ToolStripMenuItem44.Name = "ToolStripMenuItem44"
        Me.ToolStripMenuItem44.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem44.Text = "% IPI"
        '
        'txtAliqIPI
        '
        Me.txtAliqIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAliqIPI.MaxLength = 7
        Me.txtAliqIPI.Name = "txtAliqIPI"
        Me.txtAliqIPI.Size = New System.Drawing.Size(40, 23)
        '
        'ToolStripMenuItem42
        '
        Me.ToolStripMenuItem42.Name = "ToolStripMenuItem42"
        Me.ToolStripMenuItem42.Size = New System.Drawing.Size(313, 6)
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtNCM})
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem24.Text = "NCM"
        '
        'txtNCM
        '
        Me.txtNCM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNCM.MaxLength = 8
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(60, 23)
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCADPROD_SaidaCST})
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem11.Text = "CADPROD_SaidaCST"
        '
        'txtCADPROD_SaidaCST
        '
        Me.txtCADPROD_SaidaCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCADPROD_SaidaCST.MaxLength = 0
        Me.txtCADPROD_SaidaCST.Name = "txtCADPROD_SaidaCST"
        Me.txtCADPROD_SaidaCST.Size = New System.Drawing.Size(160, 23)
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
        'ToolStripMenuItem45
        '
        Me.ToolStripMenuItem45.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCOD_CTA})
        Me.ToolStripMenuItem45.Name = "ToolStripMenuItem45"
        Me.ToolStripMenuItem45.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem45.Text = "Conta Contábil"
        '
        'txtCOD_CTA
        '
        Me.txtCOD_CTA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCOD_CTA.MaxLength = 255
        Me.txtCOD_CTA.Name = "txtCOD_CTA"
        Me.txtCOD_CTA.Size = New System.Drawing.Size(160, 23)
        '
        'ToolStripMenuItem48
        '
        Me.ToolStripMenuItem48.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCOD_PART})
        Me.ToolStripMenuItem48.Name = "ToolStripMenuItem48"
        Me.ToolStripMenuItem48.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem48.Text = "Codigo do participante"
        '
        'txtCOD_PART
        '
        Me.txtCOD_PART.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCOD_PART.MaxLength = 255
        Me.txtCOD_PART.Name = "txtCOD_PART"
        Me.txtCOD_PART.Size = New System.Drawing.Size(160, 23)
        '
        'ToolStripMenuItem49
        '
        Me.ToolStripMenuItem49.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtUF_Part})
        Me.ToolStripMenuItem49.Name = "ToolStripMenuItem49"
        Me.ToolStripMenuItem49.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem49.Text = "UF Fornecedor / Cliente"
        '
        'txtUF_Part
        '
        Me.txtUF_Part.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUF_Part.MaxLength = 2
        Me.txtUF_Part.Name = "txtUF_Part"
        Me.txtUF_Part.Size = New System.Drawing.Size(160, 23)
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(313, 6)
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCodAtivEcon})
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        Me.ToolStripMenuItem36.Size = New System.Drawing.Size(316, 22)
        Me.ToolStripMenuItem36.Text = "Cód. Ativ. Econ. CPrev"
        '
        'txtCodAtivEcon
        '
        Me.txtCodAtivEcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodAtivEcon.MaxLength = 8
        Me.txtCodAtivEcon.Name = "txtCodAtivEcon"
        Me.txtCodAtivEcon.Size = New System.Drawing.Size(60, 23)
        '
        'ToolStripMenuItem35
        '
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        Me.ToolStripMenuItem35.Size = New System.Drawing.Size(313, 6)
        '
        'optFiltroNFEValidadas
        '
        Me.optFiltroNFEValidadas.Checked = True
        Me.optFiltroNFEValidadas.CheckOnClick = True
        Me.optFiltroNFEValidadas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optFiltroNFEValidadas.Name = "optFiltroNFEValidadas"
        Me.optFiltroNFEValidadas.Size = New System.Drawing.Size(316, 22)
        Me.optFiltroNFEValidadas.Text = "Filtrar NFe-s Validadas"
        '
        'optFiltroNFENaoValidadas
        '
        Me.optFiltroNFENaoValidadas.Checked = True
        Me.optFiltroNFENaoValidadas.CheckOnClick = True
        Me.optFiltroNFENaoValidadas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optFiltroNFENaoValidadas.Name = "optFiltroNFENaoValidadas"
        Me.optFiltroNFENaoValidadas.Size = New System.Drawing.Size(316, 22)
        Me.optFiltroNFENaoValidadas.Text = "Filtrar NFe-s Não Validadas"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(313, 6)
        '
        'optSemTicketAberto
        '
        Me.optSemTicketAberto.CheckOnClick = True
        Me.optSemTicketAberto.Name = "optSemTicketAberto"
        Me.optSemTicketAberto.Size = New System.Drawing.Size(316, 22)
        Me.optSemTicketAberto.Text = "Filtrar Sem Tickets Abertos"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(313, 6)
        '
        'Label99
        '
        Me.Label99.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmbDepartamento})
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(316, 22)
        Me.Label99.Text = "Departamento"
        '
        'cmbDepartamento
        '
        Me.cmbDepartamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbDepartamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDepartamento.Name = "cmbDepartamento"
        Me.cmbDepartamento.Size = New System.Drawing.Size(200, 23)
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(313, 6)
        '
        'btnLimparFiltros
        '
        Me.btnLimparFiltros.Name = "btnLimparFiltros"
        Me.btnLimparFiltros.Size = New System.Drawing.Size(316, 22)
        Me.btnLimparFiltros.Text = "Limpar Filtros"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnRefresh.ToolTipText = "Visualizar Movimento Filtrado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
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
        'btnVisualizarMarcarDesmarcar
        '
        Me.btnVisualizarMarcarDesmarcar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisualizarMarcarDesmarcar.Location = New System.Drawing.Point(0, 4)
        Me.btnVisualizarMarcarDesmarcar.Name = "btnVisualizarMarcarDesmarcar"
        Me.btnVisualizarMarcarDesmarcar.Size = New System.Drawing.Size(150, 22)
        Me.btnVisualizarMarcarDesmarcar.TabIndex = 158
        Me.btnVisualizarMarcarDesmarcar.Text = "Marcar/Desmarcar Todas ->"
        Me.btnVisualizarMarcarDesmarcar.UseVisualStyleBackColor = True
        '
        'chkVisualizaCOFINS
        '
        Me.chkVisualizaCOFINS.AutoSize = True
        Me.chkVisualizaCOFINS.Checked = True
        Me.chkVisualizaCOFINS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVisualizaCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisualizaCOFINS.Location = New System.Drawing.Point(439, 8)
        Me.chkVisualizaCOFINS.Name = "chkVisualizaCOFINS"
        Me.chkVisualizaCOFINS.Size = New System.Drawing.Size(106, 17)
        Me.chkVisualizaCOFINS.TabIndex = 157
        Me.chkVisualizaCOFINS.Text = "Colunas COFINS"
        Me.chkVisualizaCOFINS.UseVisualStyleBackColor = True
        '
        'chkVisualizaPIS
        '
        Me.chkVisualizaPIS.AutoSize = True
        Me.chkVisualizaPIS.Checked = True
        Me.chkVisualizaPIS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVisualizaPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisualizaPIS.Location = New System.Drawing.Point(348, 8)
        Me.chkVisualizaPIS.Name = "chkVisualizaPIS"
        Me.chkVisualizaPIS.Size = New System.Drawing.Size(84, 17)
        Me.chkVisualizaPIS.TabIndex = 156
        Me.chkVisualizaPIS.Text = "Colunas PIS"
        Me.chkVisualizaPIS.UseVisualStyleBackColor = True
        '
        'chkVisualizaIPI
        '
        Me.chkVisualizaIPI.AutoSize = True
        Me.chkVisualizaIPI.Checked = True
        Me.chkVisualizaIPI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVisualizaIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisualizaIPI.Location = New System.Drawing.Point(261, 8)
        Me.chkVisualizaIPI.Name = "chkVisualizaIPI"
        Me.chkVisualizaIPI.Size = New System.Drawing.Size(80, 17)
        Me.chkVisualizaIPI.TabIndex = 155
        Me.chkVisualizaIPI.Text = "Colunas IPI"
        Me.chkVisualizaIPI.UseVisualStyleBackColor = True
        '
        'chkVisualizaICMS
        '
        Me.chkVisualizaICMS.AutoSize = True
        Me.chkVisualizaICMS.Checked = True
        Me.chkVisualizaICMS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVisualizaICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisualizaICMS.Location = New System.Drawing.Point(161, 8)
        Me.chkVisualizaICMS.Name = "chkVisualizaICMS"
        Me.chkVisualizaICMS.Size = New System.Drawing.Size(93, 17)
        Me.chkVisualizaICMS.TabIndex = 154
        Me.chkVisualizaICMS.Text = "Colunas ICMS"
        Me.chkVisualizaICMS.UseVisualStyleBackColor = True
        '
        'btnAplicarFiltroErros
        '
        Me.btnAplicarFiltroErros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAplicarFiltroErros.Location = New System.Drawing.Point(1063, 3)
        Me.btnAplicarFiltroErros.Name = "btnAplicarFiltroErros"
        Me.btnAplicarFiltroErros.Size = New System.Drawing.Size(83, 22)
        Me.btnAplicarFiltroErros.TabIndex = 152
        Me.btnAplicarFiltroErros.Text = "Filtrar"
        Me.btnAplicarFiltroErros.UseVisualStyleBackColor = True
        '
        'cmbFiltroErros
        '
        Me.cmbFiltroErros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroErros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltroErros.FormattingEnabled = True
        Me.cmbFiltroErros.Location = New System.Drawing.Point(58, 3)
        Me.cmbFiltroErros.Name = "cmbFiltroErros"
        Me.cmbFiltroErros.Size = New System.Drawing.Size(999, 21)
        Me.cmbFiltroErros.TabIndex = 151
        '
        'txtCompetencia
        '
        Me.txtCompetencia.CustomFormat = "MM/yyyy"
        Me.txtCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCompetencia.Location = New System.Drawing.Point(1157, 3)
        Me.txtCompetencia.Name = "txtCompetencia"
        Me.txtCompetencia.ShowUpDown = True
        Me.txtCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.txtCompetencia.TabIndex = 147
        Me.txtCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 656)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1256, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 148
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
        Me.lblStatus.Size = New System.Drawing.Size(121, 17)
        Me.lblStatus.Text = "ToolStripStatusLabel1"
        '
        'pnlBarra
        '
        Me.pnlBarra.Controls.Add(Me.ckbVisualizaCadastro)
        Me.pnlBarra.Controls.Add(Me.btnParticipante)
        Me.pnlBarra.Controls.Add(Me.btnCadProd)
        Me.pnlBarra.Controls.Add(Me.btnHelp)
        Me.pnlBarra.Controls.Add(Me.chkVisualizaGERAIS)
        Me.pnlBarra.Controls.Add(Me.txtAte)
        Me.pnlBarra.Controls.Add(Me.Label2)
        Me.pnlBarra.Controls.Add(Me.txtDe)
        Me.pnlBarra.Controls.Add(Me.Label1)
        Me.pnlBarra.Controls.Add(Me.btnVisualizarMarcarDesmarcar)
        Me.pnlBarra.Controls.Add(Me.chkVisualizaCOFINS)
        Me.pnlBarra.Controls.Add(Me.chkVisualizaPIS)
        Me.pnlBarra.Controls.Add(Me.chkVisualizaIPI)
        Me.pnlBarra.Controls.Add(Me.chkVisualizaICMS)
        Me.pnlBarra.Location = New System.Drawing.Point(3, 29)
        Me.pnlBarra.Name = "pnlBarra"
        Me.pnlBarra.Size = New System.Drawing.Size(1253, 30)
        Me.pnlBarra.TabIndex = 150
        '
        'ckbVisualizaCadastro
        '
        Me.ckbVisualizaCadastro.AutoSize = True
        Me.ckbVisualizaCadastro.Checked = True
        Me.ckbVisualizaCadastro.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbVisualizaCadastro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbVisualizaCadastro.Location = New System.Drawing.Point(666, 8)
        Me.ckbVisualizaCadastro.Name = "ckbVisualizaCadastro"
        Me.ckbVisualizaCadastro.Size = New System.Drawing.Size(126, 17)
        Me.ckbVisualizaCadastro.TabIndex = 169
        Me.ckbVisualizaCadastro.Text = "Colunas CADASTRO"
        Me.ckbVisualizaCadastro.UseVisualStyleBackColor = True
        '
        'btnParticipante
        '
        Me.btnParticipante.Image = My.Resources.Resources.CheckSpellingHS
        Me.btnParticipante.Location = New System.Drawing.Point(1007, 2)
        Me.btnParticipante.Name = "btnParticipante"
        Me.btnParticipante.Size = New System.Drawing.Size(29, 26)
        Me.btnParticipante.TabIndex = 168
        Me.btnParticipante.TabStop = False
        Me.btnParticipante.UseVisualStyleBackColor = True
        '
        'btnCadProd
        '
        Me.btnCadProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCadProd.Image = My.Resources.Resources.GotoShortcutsHS
        Me.btnCadProd.Location = New System.Drawing.Point(891, 2)
        Me.btnCadProd.Name = "btnCadProd"
        Me.btnCadProd.Size = New System.Drawing.Size(115, 26)
        Me.btnCadProd.TabIndex = 167
        Me.btnCadProd.Text = "Cadastro Produto"
        Me.btnCadProd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCadProd.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Image = My.Resources.Resources.Help
        Me.btnHelp.Location = New System.Drawing.Point(1037, 2)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(29, 26)
        Me.btnHelp.TabIndex = 166
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'chkVisualizaGERAIS
        '
        Me.chkVisualizaGERAIS.AutoSize = True
        Me.chkVisualizaGERAIS.Checked = True
        Me.chkVisualizaGERAIS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVisualizaGERAIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisualizaGERAIS.Location = New System.Drawing.Point(552, 8)
        Me.chkVisualizaGERAIS.Name = "chkVisualizaGERAIS"
        Me.chkVisualizaGERAIS.Size = New System.Drawing.Size(107, 17)
        Me.chkVisualizaGERAIS.TabIndex = 164
        Me.chkVisualizaGERAIS.Text = "Colunas GERAIS"
        Me.chkVisualizaGERAIS.UseVisualStyleBackColor = True
        '
        'txtAte
        '
        Me.txtAte.Location = New System.Drawing.Point(1225, 4)
        Me.txtAte.MaxLength = 2
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(23, 20)
        Me.txtAte.TabIndex = 163
        Me.txtAte.Text = "99"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1126, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "Dia Final (opcional):"
        '
        'txtDe
        '
        Me.txtDe.Location = New System.Drawing.Point(1097, 4)
        Me.txtDe.MaxLength = 2
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(23, 20)
        Me.txtDe.TabIndex = 161
        Me.txtDe.Text = "99"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1071, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 160
        Me.Label1.Text = "Dia:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(12, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 13)
        Me.Label21.TabIndex = 159
        Me.Label21.Text = "Erros:"
        '
        'pnlErros
        '
        Me.pnlErros.Controls.Add(Me.btnEditar)
        Me.pnlErros.Controls.Add(Me.btnSalvar)
        Me.pnlErros.Controls.Add(Me.Label21)
        Me.pnlErros.Controls.Add(Me.cmbFiltroErros)
        Me.pnlErros.Controls.Add(Me.btnAplicarFiltroErros)
        Me.pnlErros.Location = New System.Drawing.Point(3, 623)
        Me.pnlErros.Name = "pnlErros"
        Me.pnlErros.Size = New System.Drawing.Size(1227, 30)
        Me.pnlErros.TabIndex = 160
        '
        'btnEditar
        '
        Me.btnEditar.Image = My.Resources.Resources.EditInformationHS
        Me.btnEditar.Location = New System.Drawing.Point(1154, -1)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(29, 26)
        Me.btnEditar.TabIndex = 161
        Me.btnEditar.TabStop = False
        Me.btnEditar.UseVisualStyleBackColor = True
        '
        'btnSalvar
        '
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.Location = New System.Drawing.Point(1189, -1)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(29, 26)
        Me.btnSalvar.TabIndex = 160
        Me.btnSalvar.TabStop = False
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(32, 19)
        '
        'mnuPopup
        '
        Me.mnuPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEntrarDados, Me.ToolStripMenuItem31, Me.btnCopiarBaseICMS, Me.btnCopiarBase, Me.ToolStripMenuItem32, Me.btnCopiarProdutoParaProvavelPLU, Me.ToolStripMenuItem9, Me.btnCopiarValorIPI, Me.ToolStripMenuItem40, Me.toolCopiarValorDoICMSST})
        Me.mnuPopup.Name = "mnuPopup"
        Me.mnuPopup.Size = New System.Drawing.Size(318, 160)
        '
        'mnuEntrarDados
        '
        Me.mnuEntrarDados.Name = "mnuEntrarDados"
        Me.mnuEntrarDados.Size = New System.Drawing.Size(317, 22)
        Me.mnuEntrarDados.Text = "Entrar Dados"
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(314, 6)
        '
        'btnCopiarBaseICMS
        '
        Me.btnCopiarBaseICMS.Name = "btnCopiarBaseICMS"
        Me.btnCopiarBaseICMS.Size = New System.Drawing.Size(317, 22)
        Me.btnCopiarBaseICMS.Text = "Copiar Valor do Item para Base de ICMS"
        '
        'btnCopiarBase
        '
        Me.btnCopiarBase.Name = "btnCopiarBase"
        Me.btnCopiarBase.Size = New System.Drawing.Size(317, 22)
        Me.btnCopiarBase.Text = "Copiar Valor do Item para Base de PIS/COFINS"
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(314, 6)
        '
        'btnCopiarProdutoParaProvavelPLU
        '
        Me.btnCopiarProdutoParaProvavelPLU.Name = "btnCopiarProdutoParaProvavelPLU"
        Me.btnCopiarProdutoParaProvavelPLU.Size = New System.Drawing.Size(317, 22)
        Me.btnCopiarProdutoParaProvavelPLU.Text = "Copiar Valor do Produto para Provável PLU"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(314, 6)
        '
        'btnCopiarValorIPI
        '
        Me.btnCopiarValorIPI.Name = "btnCopiarValorIPI"
        Me.btnCopiarValorIPI.Size = New System.Drawing.Size(317, 22)
        Me.btnCopiarValorIPI.Text = "Copiar Valor do IPI"
        '
        'ToolStripMenuItem40
        '
        Me.ToolStripMenuItem40.Name = "ToolStripMenuItem40"
        Me.ToolStripMenuItem40.Size = New System.Drawing.Size(314, 6)
        '
        'toolCopiarValorDoICMSST
        '
        Me.toolCopiarValorDoICMSST.Name = "toolCopiarValorDoICMSST"
        Me.toolCopiarValorDoICMSST.Size = New System.Drawing.Size(317, 22)
        Me.toolCopiarValorDoICMSST.Text = "Copiar Valor de IPI + ICMS-ST"
        '
        'btnVerCartaCorrecao
        '
        Me.btnVerCartaCorrecao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerCartaCorrecao.Location = New System.Drawing.Point(61, 595)
        Me.btnVerCartaCorrecao.Name = "btnVerCartaCorrecao"
        Me.btnVerCartaCorrecao.Size = New System.Drawing.Size(183, 22)
        Me.btnVerCartaCorrecao.TabIndex = 163
        Me.btnVerCartaCorrecao.Text = "Ver Texto Carta de Correção"
        Me.btnVerCartaCorrecao.UseVisualStyleBackColor = True
        '
        'frmTurboSpedImpMovDOC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1256, 678)
        Me.Controls.Add(Me.btnVerCartaCorrecao)
        Me.Controls.Add(Me.pnlBarra)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.pnlErros)
        Me.Controls.Add(Me.txtCompetencia)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.DataGridView1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmTurboSpedImpMovDOC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(T101)- Escrituração dos Documentos do e-Malote (TurboSped)"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlBarra.ResumeLayout(False)
        Me.pnlBarra.PerformLayout()
        Me.pnlErros.ResumeLayout(False)
        Me.pnlErros.PerformLayout()
        Me.mnuPopup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
