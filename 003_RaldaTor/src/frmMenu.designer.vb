Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ArquivosMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sep97 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCadastroProdutos = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepParticipante = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuParticipante = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparadorDownloadCertificado = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCertificadosGestao = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepSecurityManager = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSecurityManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSecurityManagerTemplate = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepMonitoramento = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMonitoramento = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepMonitorShadow = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMonitorShadow = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSair = New System.Windows.Forms.ToolStripMenuItem()
        Me.NFPMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu03 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu04 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAudit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuValidarECF = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NFEMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNFRecebidaNF1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepNFRecebidaNF1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNFRecebidaNFE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConsultaCadEmitente = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnListagemNFE = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnListagemExtrato = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConfrontarPlanilha = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNF1Digitar = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepNF1Digitar = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGestaoDoRoboDosXML55 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnVisualizarXMLInvalidados = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnVisualizarTrafegoEmailRobo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviarXMLAdHoc55 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem41 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviaMultiplosXML55 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviarXMLAdHoc66 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviarXMLAdHoc62 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviaMultiplosXML55_BaseARC = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuValidarNF = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnManifestacaoDest = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnConsultaNFEEventosSaida = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepNFServicos = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNFServicos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNFServico = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.POCAnalisarChaveDeAcessoEentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem43 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNF3e = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNFCom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSATNFC = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSATRecebido = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnListagemSAT = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnVisaoSituacionalSAT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCopiarXMLSatDisco = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGestaoDoRoboDosXML59 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEnviarXMLAdHoc59 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviaMultiplosXML59 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviaMultiplosXML59_BaseARC = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem45 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNFRecebidaNFC = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnVisaoSituacionalNFC = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnListagemNFCe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGestaoDoRoboDosXML65 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEnviarXMLAdHoc65 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviaMultiplosXML65 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviaMultiplosXML65_BaseARC = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTEMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnVisualizarCTE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuValidarCTE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDownloadCTE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGestaoDoRoboDosXML57 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEnviarXMLAdHoc57 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem40 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviaMultiplosXML57 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviaMultiplosXML57_BaseARC = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem42 = New System.Windows.Forms.ToolStripSeparator()
        Me.C155ListagemDeCteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestãoFiscalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu08 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnConsultarCadEmitente = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepParametros = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCodAjusteC197 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCodAjuste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuParametrosContabeisE111 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuConversaoSintegra = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegrasCST = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExtracaoXMLECF = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRessarcimento = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestaoRessarcimentoMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetalharRessarcimentoMenuItem36_Click = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem38 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSimuladorTributario = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImpExp = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepCAT42IxsaLor = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCAT42IxsaLor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuParametrosContabeis = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnParametrosCFOP = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnParametroContabilICMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnParametroContabilICMSST = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnParametroContabilC197 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnParametroContabilE111 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnParametroContabilPIS = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnParametroContabilCOFINS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnParametroContabilServicos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPostosDeCombustiveis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu1320_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu1310_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGerarLMC_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBombas_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBicos_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu1600_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR1601 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTurboSPED = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBloqueioTicketsTurboSped = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAcompanhamentoTicketTurboSPEDNFEEnt = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepConversaoSintegra = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMovtoSPED = New System.Windows.Forms.ToolStripMenuItem()
        Me.EMaloteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDashboardMalote = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDashbordEntregas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFecharMalote = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnFecharMaloteEntregas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCadastroMalote = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNotificacoes = New System.Windows.Forms.ToolStripButton()
        Me.sepAtalhos = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAtalhoNFRecebidaNFE = New System.Windows.Forms.ToolStripButton()
        Me.btnAtalhoValidarNF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCentralizador = New System.Windows.Forms.ToolStripButton()
        Me.lblCentralizador = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblCaixaEntrada = New System.Windows.Forms.ToolStripLabel()
        Me.cmbGrupoEconomico = New System.Windows.Forms.ToolStripComboBox()
        Me.cmbCaixaEntrada = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnHelpCaixasEntrada = New System.Windows.Forms.ToolStripButton()
        Me.BarraStatus = New System.Windows.Forms.StatusStrip()
        Me.lblInstancia = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatusUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblWorkstation = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblVersao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblDataHoraUltimoPacoteSetupAtualizacao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblServidorValidacao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblAmbienteLogado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblMensagemCaixaBloqueada = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.pctPoweredIT = New System.Windows.Forms.PictureBox()
        Me.TimerVerificaBaseParada = New System.Windows.Forms.Timer(Me.components)
        Me.pnlConsultaCaixaEntrada = New System.Windows.Forms.Panel()
        Me.btnFecharConsultaCaixaEntrada = New System.Windows.Forms.Button()
        Me.btnOKCaixaEntrada = New System.Windows.Forms.Button()
        Me.txtCaixaEntrada = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.pnlAlertaHomologacao = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlAlertaCertificados = New System.Windows.Forms.Panel()
        Me.btnAtalhoAlertaCertificados = New System.Windows.Forms.Button()
        Me.lblAlertaCertificados = New System.Windows.Forms.Label()
        Me.btnFecharAlertaCertificados = New System.Windows.Forms.Button()
        Me.tmrPiscarBotao = New System.Windows.Forms.Timer(Me.components)
        Me.TimerIdle = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.BarraStatus.SuspendLayout()
        CType(Me.pctPoweredIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlConsultaCaixaEntrada.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAlertaHomologacao.SuspendLayout()
        Me.pnlAlertaCertificados.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArquivosMenu, Me.NFPMenu, Me.NFEMenu, Me.mnuSATNFC, Me.CTEMenu, Me.GestãoFiscalToolStripMenuItem, Me.mnuParametrosContabeis, Me.mnuPostosDeCombustiveis, Me.mnuTurboSPED, Me.EMaloteToolStripMenuItem})
        Me.MenuStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1276, 23)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'ArquivosMenu
        '
        Me.ArquivosMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu02, Me.sep97, Me.mnu10, Me.ToolStripMenuItem21, Me.mnuCadastroProdutos, Me.sepParticipante, Me.mnuParticipante, Me.SeparadorDownloadCertificado, Me.btnCertificadosGestao, Me.sepSecurityManager, Me.mnuSecurityManager, Me.mnuSecurityManagerTemplate, Me.sepMonitoramento, Me.btnMonitoramento, Me.sepMonitorShadow, Me.btnMonitorShadow, Me.ToolStripMenuItem4, Me.mnuSair})
        Me.ArquivosMenu.Name = "ArquivosMenu"
        Me.ArquivosMenu.Size = New System.Drawing.Size(66, 19)
        Me.ArquivosMenu.Text = "&Arquivos"
        '
        'mnu02
        '
        Me.mnu02.Image = My.Resources.Resources.MoveToFolderHS
        Me.mnu02.Name = "mnu02"
        Me.mnu02.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnu02.Size = New System.Drawing.Size(367, 22)
        Me.mnu02.Text = "(C001) - Caixas de Entrada"
        Me.mnu02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'sep97
        '
        Me.sep97.Name = "sep97"
        Me.sep97.Size = New System.Drawing.Size(364, 6)
        Me.sep97.Visible = False
        '
        'mnu10
        '
        Me.mnu10.Image = My.Resources.Resources.tools
        Me.mnu10.Name = "mnu10"
        Me.mnu10.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnu10.Size = New System.Drawing.Size(367, 22)
        Me.mnu10.Text = "(C002) - &Ferramentas"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(364, 6)
        '
        'mnuCadastroProdutos
        '
        Me.mnuCadastroProdutos.Name = "mnuCadastroProdutos"
        Me.mnuCadastroProdutos.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuCadastroProdutos.Size = New System.Drawing.Size(367, 22)
        Me.mnuCadastroProdutos.Text = "(T001) - Cadastro de Produtos"
        '
        'sepParticipante
        '
        Me.sepParticipante.Name = "sepParticipante"
        Me.sepParticipante.Size = New System.Drawing.Size(364, 6)
        '
        'mnuParticipante
        '
        Me.mnuParticipante.Name = "mnuParticipante"
        Me.mnuParticipante.Size = New System.Drawing.Size(367, 22)
        Me.mnuParticipante.Text = "(T002) - Manutenção Cadastro de Fonecedores/Clientes"
        '
        'SeparadorDownloadCertificado
        '
        Me.SeparadorDownloadCertificado.Name = "SeparadorDownloadCertificado"
        Me.SeparadorDownloadCertificado.Size = New System.Drawing.Size(364, 6)
        '
        'btnCertificadosGestao
        '
        Me.btnCertificadosGestao.Image = My.Resources.Resources.certificate_new
        Me.btnCertificadosGestao.Name = "btnCertificadosGestao"
        Me.btnCertificadosGestao.Size = New System.Drawing.Size(367, 22)
        Me.btnCertificadosGestao.Text = "(C003) - Gestão de Certificados Digitais"
        '
        'sepSecurityManager
        '
        Me.sepSecurityManager.Name = "sepSecurityManager"
        Me.sepSecurityManager.Size = New System.Drawing.Size(364, 6)
        '
        'mnuSecurityManager
        '
        Me.mnuSecurityManager.Image = My.Resources.Resources.ico_users24
        Me.mnuSecurityManager.Name = "mnuSecurityManager"
        Me.mnuSecurityManager.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.mnuSecurityManager.Size = New System.Drawing.Size(367, 22)
        Me.mnuSecurityManager.Text = "(C004) - Gestão de Usuários"
        '
        'mnuSecurityManagerTemplate
        '
        Me.mnuSecurityManagerTemplate.Image = My.Resources.Resources.ico_users24
        Me.mnuSecurityManagerTemplate.Name = "mnuSecurityManagerTemplate"
        Me.mnuSecurityManagerTemplate.Size = New System.Drawing.Size(367, 22)
        Me.mnuSecurityManagerTemplate.Text = "(C005) - Gestão de Usuários Template"
        '
        'sepMonitoramento
        '
        Me.sepMonitoramento.Name = "sepMonitoramento"
        Me.sepMonitoramento.Size = New System.Drawing.Size(364, 6)
        '
        'btnMonitoramento
        '
        Me.btnMonitoramento.Image = My.Resources.Resources.WarningHS
        Me.btnMonitoramento.Name = "btnMonitoramento"
        Me.btnMonitoramento.Size = New System.Drawing.Size(367, 22)
        Me.btnMonitoramento.Text = "Monitoramento Recepção de Arquivos"
        '
        'sepMonitorShadow
        '
        Me.sepMonitorShadow.Name = "sepMonitorShadow"
        Me.sepMonitorShadow.Size = New System.Drawing.Size(364, 6)
        '
        'btnMonitorShadow
        '
        Me.btnMonitorShadow.Image = My.Resources.Resources.RelationshipsHS
        Me.btnMonitorShadow.Name = "btnMonitorShadow"
        Me.btnMonitorShadow.Size = New System.Drawing.Size(367, 22)
        Me.btnMonitorShadow.Text = "Shadow Center"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(364, 6)
        '
        'mnuSair
        '
        Me.mnuSair.Image = My.Resources.Resources.sair
        Me.mnuSair.Name = "mnuSair"
        Me.mnuSair.Size = New System.Drawing.Size(367, 22)
        Me.mnuSair.Text = "&Sair"
        '
        'NFPMenu
        '
        Me.NFPMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu03, Me.mnu04, Me.ToolStripMenuItem2, Me.mnuAudit, Me.mnuValidarECF, Me.ToolStripMenuItem15, Me.mnu11})
        Me.NFPMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.NFPMenu.Name = "NFPMenu"
        Me.NFPMenu.Size = New System.Drawing.Size(78, 19)
        Me.NFPMenu.Text = "&Gestão ECF"
        '
        'mnu03
        '
        Me.mnu03.Image = My.Resources.Resources.PrintPreviewHS
        Me.mnu03.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnu03.Name = "mnu03"
        Me.mnu03.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnu03.Size = New System.Drawing.Size(365, 22)
        Me.mnu03.Text = "(C201) - &Transmissões && Arquivos"
        '
        'mnu04
        '
        Me.mnu04.Image = My.Resources.Resources.compareversionsHS
        Me.mnu04.Name = "mnu04"
        Me.mnu04.Size = New System.Drawing.Size(365, 22)
        Me.mnu04.Text = "(C202) - &Visão Situacional das ECFs"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(362, 6)
        '
        'mnuAudit
        '
        Me.mnuAudit.Image = My.Resources.Resources.CheckGrammarHS
        Me.mnuAudit.Name = "mnuAudit"
        Me.mnuAudit.Size = New System.Drawing.Size(365, 22)
        Me.mnuAudit.Text = "(C203) - &Auditar Arquivos ECFs na Base de Dados"
        '
        'mnuValidarECF
        '
        Me.mnuValidarECF.Image = My.Resources.Resources.TextboxHS
        Me.mnuValidarECF.Name = "mnuValidarECF"
        Me.mnuValidarECF.Size = New System.Drawing.Size(365, 22)
        Me.mnuValidarECF.Text = "(C204) - Auditar Conteúdo de Arquivos Textos das ECFs"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(362, 6)
        '
        'mnu11
        '
        Me.mnu11.Image = My.Resources.Resources.SaveAllHS
        Me.mnu11.Name = "mnu11"
        Me.mnu11.Size = New System.Drawing.Size(365, 22)
        Me.mnu11.Text = "(C205) - Gerar Arquivo Lote RPS - &PMSP"
        '
        'NFEMenu
        '
        Me.NFEMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNFRecebidaNF1, Me.sepNFRecebidaNF1, Me.btnNFRecebidaNFE, Me.ToolStripMenuItem6, Me.btnConsultaCadEmitente, Me.btnListagemNFE, Me.btnListagemExtrato, Me.ToolStripMenuItem31, Me.ToolStripMenuItem19, Me.btnConfrontarPlanilha, Me.mnuNF1Digitar, Me.sepNF1Digitar, Me.mnuGestaoDoRoboDosXML55, Me.ToolStripMenuItem10, Me.mnuValidarNF, Me.ToolStripMenuItem7, Me.btnManifestacaoDest, Me.btnConsultaNFEEventosSaida, Me.sepNFServicos, Me.btnNFServicos, Me.mnuNFServico, Me.ToolStripSeparator9, Me.POCAnalisarChaveDeAcessoEentosToolStripMenuItem, Me.ToolStripMenuItem43, Me.btnNF3e, Me.ToolStripSeparator17, Me.btnNFCom})
        Me.NFEMenu.Name = "NFEMenu"
        Me.NFEMenu.Size = New System.Drawing.Size(126, 19)
        Me.NFEMenu.Text = "Gestão &Notas Fiscais"
        '
        'btnNFRecebidaNF1
        '
        Me.btnNFRecebidaNF1.Image = My.Resources.Resources.EditCodeHS
        Me.btnNFRecebidaNF1.Name = "btnNFRecebidaNF1"
        Me.btnNFRecebidaNF1.Size = New System.Drawing.Size(384, 22)
        Me.btnNFRecebidaNF1.Text = "Gestão das NFs Recebidas - Mod. 1  (invisivel-caducado)"
        '
        'sepNFRecebidaNF1
        '
        Me.sepNFRecebidaNF1.Name = "sepNFRecebidaNF1"
        Me.sepNFRecebidaNF1.Size = New System.Drawing.Size(381, 6)
        '
        'btnNFRecebidaNFE
        '
        Me.btnNFRecebidaNFE.Image = My.Resources.Resources.NF_e
        Me.btnNFRecebidaNFE.Name = "btnNFRecebidaNFE"
        Me.btnNFRecebidaNFE.Size = New System.Drawing.Size(384, 22)
        Me.btnNFRecebidaNFE.Text = "(C101) - Gestão das NFEs"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(381, 6)
        '
        'btnConsultaCadEmitente
        '
        Me.btnConsultaCadEmitente.Image = My.Resources.Resources.EditCodeHS
        Me.btnConsultaCadEmitente.Name = "btnConsultaCadEmitente"
        Me.btnConsultaCadEmitente.Size = New System.Drawing.Size(384, 22)
        Me.btnConsultaCadEmitente.Text = "(C102) - Listagem da Consulta Cadastral do Emitente"
        '
        'btnListagemNFE
        '
        Me.btnListagemNFE.Image = My.Resources.Resources.EditCodeHS
        Me.btnListagemNFE.Name = "btnListagemNFE"
        Me.btnListagemNFE.Size = New System.Drawing.Size(384, 22)
        Me.btnListagemNFE.Text = "(C103) - Listagem das NFEs"
        '
        'btnListagemExtrato
        '
        Me.btnListagemExtrato.Image = My.Resources.Resources.EditCodeHS
        Me.btnListagemExtrato.Name = "btnListagemExtrato"
        Me.btnListagemExtrato.Size = New System.Drawing.Size(384, 22)
        Me.btnListagemExtrato.Text = "(C104) - Extrato das NFEs no Database"
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(384, 22)
        Me.ToolStripMenuItem31.Text = "(C106) - Notas de Saidas Emitidas pelo Grupo"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(381, 6)
        '
        'btnConfrontarPlanilha
        '
        Me.btnConfrontarPlanilha.Image = My.Resources.Resources.CheckGrammarHS
        Me.btnConfrontarPlanilha.Name = "btnConfrontarPlanilha"
        Me.btnConfrontarPlanilha.Size = New System.Drawing.Size(384, 22)
        Me.btnConfrontarPlanilha.Text = "(T104) - Confrontar Planilha de Conferência"
        '
        'mnuNF1Digitar
        '
        Me.mnuNF1Digitar.Name = "mnuNF1Digitar"
        Me.mnuNF1Digitar.Size = New System.Drawing.Size(384, 22)
        Me.mnuNF1Digitar.Text = "(C105) - Digitar Notas Fiscais/Documentos Não Eletrônicos"
        '
        'sepNF1Digitar
        '
        Me.sepNF1Digitar.Name = "sepNF1Digitar"
        Me.sepNF1Digitar.Size = New System.Drawing.Size(381, 6)
        '
        'mnuGestaoDoRoboDosXML55
        '
        Me.mnuGestaoDoRoboDosXML55.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnVisualizarXMLInvalidados, Me.ToolStripMenuItem12, Me.btnVisualizarTrafegoEmailRobo, Me.ToolStripMenuItem13, Me.btnEnviarXMLAdHoc55, Me.ToolStripMenuItem41, Me.btnEnviaMultiplosXML55, Me.ToolStripSeparator1, Me.btnEnviarXMLAdHoc66, Me.ToolStripSeparator18, Me.btnEnviarXMLAdHoc62, Me.ToolStripSeparator11, Me.ToolStripSeparator19, Me.btnEnviaMultiplosXML55_BaseARC})
        Me.mnuGestaoDoRoboDosXML55.Name = "mnuGestaoDoRoboDosXML55"
        Me.mnuGestaoDoRoboDosXML55.Size = New System.Drawing.Size(384, 22)
        Me.mnuGestaoDoRoboDosXML55.Text = "Gestão do Robô dos XMLs de NFE"
        '
        'btnVisualizarXMLInvalidados
        '
        Me.btnVisualizarXMLInvalidados.Image = My.Resources.Resources.XMLFileHS
        Me.btnVisualizarXMLInvalidados.Name = "btnVisualizarXMLInvalidados"
        Me.btnVisualizarXMLInvalidados.Size = New System.Drawing.Size(457, 22)
        Me.btnVisualizarXMLInvalidados.Text = "(C106) - Visualizar LOG Ocorrencias de XML Invalidados pelo Robô"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(454, 6)
        '
        'btnVisualizarTrafegoEmailRobo
        '
        Me.btnVisualizarTrafegoEmailRobo.Image = My.Resources.Resources.PrintPreviewHS
        Me.btnVisualizarTrafegoEmailRobo.Name = "btnVisualizarTrafegoEmailRobo"
        Me.btnVisualizarTrafegoEmailRobo.Size = New System.Drawing.Size(457, 22)
        Me.btnVisualizarTrafegoEmailRobo.Text = "(C107) - Visualizar Trafego do Robô de Email Recepção XML"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(454, 6)
        '
        'btnEnviarXMLAdHoc55
        '
        Me.btnEnviarXMLAdHoc55.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviarXMLAdHoc55.Name = "btnEnviarXMLAdHoc55"
        Me.btnEnviarXMLAdHoc55.Size = New System.Drawing.Size(457, 22)
        Me.btnEnviarXMLAdHoc55.Text = "(C108) - Enviar XML Específico à Base do Centralizador (Ad-Hoc)"
        '
        'ToolStripMenuItem41
        '
        Me.ToolStripMenuItem41.Name = "ToolStripMenuItem41"
        Me.ToolStripMenuItem41.Size = New System.Drawing.Size(454, 6)
        '
        'btnEnviaMultiplosXML55
        '
        Me.btnEnviaMultiplosXML55.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviaMultiplosXML55.Name = "btnEnviaMultiplosXML55"
        Me.btnEnviaMultiplosXML55.Size = New System.Drawing.Size(457, 22)
        Me.btnEnviaMultiplosXML55.Text = "(C109) - Enviar Múltiplos XMLs à Base do Centralizador (Ad-Hoc)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(454, 6)
        '
        'btnEnviarXMLAdHoc66
        '
        Me.btnEnviarXMLAdHoc66.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviarXMLAdHoc66.Name = "btnEnviarXMLAdHoc66"
        Me.btnEnviarXMLAdHoc66.Size = New System.Drawing.Size(457, 22)
        Me.btnEnviarXMLAdHoc66.Text = "(C161) - Enviar XML NF3e Específico à Base do Centralizador (Ad-Hoc)"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(454, 6)
        '
        'btnEnviarXMLAdHoc62
        '
        Me.btnEnviarXMLAdHoc62.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviarXMLAdHoc62.Name = "btnEnviarXMLAdHoc62"
        Me.btnEnviarXMLAdHoc62.Size = New System.Drawing.Size(457, 22)
        Me.btnEnviarXMLAdHoc62.Text = "(C163) - Enviar XML NFCom Específico à Base do Centralizador (Ad-Hoc)"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(454, 6)
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(454, 6)
        '
        'btnEnviaMultiplosXML55_BaseARC
        '
        Me.btnEnviaMultiplosXML55_BaseARC.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviaMultiplosXML55_BaseARC.Name = "btnEnviaMultiplosXML55_BaseARC"
        Me.btnEnviaMultiplosXML55_BaseARC.Size = New System.Drawing.Size(457, 22)
        Me.btnEnviaMultiplosXML55_BaseARC.Text = "Enviar Múltiplos XMLs à Base ARC PRETO (Ad-Hoc)"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(381, 6)
        '
        'mnuValidarNF
        '
        Me.mnuValidarNF.Image = My.Resources.Resources.CheckGrammarHS
        Me.mnuValidarNF.Name = "mnuValidarNF"
        Me.mnuValidarNF.Size = New System.Drawing.Size(384, 22)
        Me.mnuValidarNF.Text = "(C110) - Validar && Autenticar DANFE Recebida"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(381, 6)
        '
        'btnManifestacaoDest
        '
        Me.btnManifestacaoDest.Image = My.Resources.Resources.NF_e
        Me.btnManifestacaoDest.Name = "btnManifestacaoDest"
        Me.btnManifestacaoDest.Size = New System.Drawing.Size(384, 22)
        Me.btnManifestacaoDest.Text = "(C111) - Gestão de XMLs Desconhecidos"
        '
        'btnConsultaNFEEventosSaida
        '
        Me.btnConsultaNFEEventosSaida.Image = My.Resources.Resources.NF_e
        Me.btnConsultaNFEEventosSaida.Name = "btnConsultaNFEEventosSaida"
        Me.btnConsultaNFEEventosSaida.Size = New System.Drawing.Size(384, 22)
        Me.btnConsultaNFEEventosSaida.Text = "(C112) - Gestão de Eventos Manifestação NFE Saídas"
        '
        'sepNFServicos
        '
        Me.sepNFServicos.Name = "sepNFServicos"
        Me.sepNFServicos.Size = New System.Drawing.Size(381, 6)
        '
        'btnNFServicos
        '
        Me.btnNFServicos.Name = "btnNFServicos"
        Me.btnNFServicos.Size = New System.Drawing.Size(384, 22)
        Me.btnNFServicos.Text = "(F102) - NFSe  ( Serviços - Série A )"
        '
        'mnuNFServico
        '
        Me.mnuNFServico.Image = CType(resources.GetObject("mnuNFServico.Image"), System.Drawing.Image)
        Me.mnuNFServico.Name = "mnuNFServico"
        Me.mnuNFServico.Size = New System.Drawing.Size(384, 22)
        Me.mnuNFServico.Text = "(T103) - Lançar NF de Serviço - (Série A)"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(381, 6)
        Me.ToolStripSeparator9.Visible = False
        '
        'POCAnalisarChaveDeAcessoEentosToolStripMenuItem
        '
        Me.POCAnalisarChaveDeAcessoEentosToolStripMenuItem.Name = "POCAnalisarChaveDeAcessoEentosToolStripMenuItem"
        Me.POCAnalisarChaveDeAcessoEentosToolStripMenuItem.Size = New System.Drawing.Size(384, 22)
        Me.POCAnalisarChaveDeAcessoEentosToolStripMenuItem.Text = "POC - Analisar Chave de Acesso Eentos"
        '
        'ToolStripMenuItem43
        '
        Me.ToolStripMenuItem43.Name = "ToolStripMenuItem43"
        Me.ToolStripMenuItem43.Size = New System.Drawing.Size(381, 6)
        '
        'btnNF3e
        '
        Me.btnNF3e.Name = "btnNF3e"
        Me.btnNF3e.Size = New System.Drawing.Size(384, 22)
        Me.btnNF3e.Text = "(C160) - Gestão NF3e - Energia Elétrica"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(381, 6)
        '
        'btnNFCom
        '
        Me.btnNFCom.Name = "btnNFCom"
        Me.btnNFCom.Size = New System.Drawing.Size(384, 22)
        Me.btnNFCom.Text = "(C162) - Gestão NFCom - Serviço de Comunicação"
        '
        'mnuSATNFC
        '
        Me.mnuSATNFC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSATRecebido, Me.ToolStripMenuItem14, Me.btnListagemSAT, Me.btnVisaoSituacionalSAT, Me.ToolStripMenuItem29, Me.btnCopiarXMLSatDisco, Me.ToolStripMenuItem8, Me.mnuGestaoDoRoboDosXML59, Me.ToolStripMenuItem45, Me.btnNFRecebidaNFC, Me.ToolStripMenuItem11, Me.btnVisaoSituacionalNFC, Me.btnListagemNFCe, Me.ToolStripSeparator12, Me.mnuGestaoDoRoboDosXML65})
        Me.mnuSATNFC.Name = "mnuSATNFC"
        Me.mnuSATNFC.Size = New System.Drawing.Size(111, 19)
        Me.mnuSATNFC.Text = "Gestão SAT/NFCe"
        '
        'btnSATRecebido
        '
        Me.btnSATRecebido.Image = My.Resources.Resources.NF_e
        Me.btnSATRecebido.Name = "btnSATRecebido"
        Me.btnSATRecebido.Size = New System.Drawing.Size(416, 22)
        Me.btnSATRecebido.Text = "(C211) - Gestão de CF-e (Cupons Fiscais Eletrônicos - SAT)"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(413, 6)
        '
        'btnListagemSAT
        '
        Me.btnListagemSAT.Image = My.Resources.Resources.EditCodeHS
        Me.btnListagemSAT.Name = "btnListagemSAT"
        Me.btnListagemSAT.Size = New System.Drawing.Size(416, 22)
        Me.btnListagemSAT.Text = "(C213) - Listagem dos SATs Recebidos"
        '
        'btnVisaoSituacionalSAT
        '
        Me.btnVisaoSituacionalSAT.Image = My.Resources.Resources.compareversionsHS
        Me.btnVisaoSituacionalSAT.Name = "btnVisaoSituacionalSAT"
        Me.btnVisaoSituacionalSAT.Size = New System.Drawing.Size(416, 22)
        Me.btnVisaoSituacionalSAT.Text = "(C212) - Visão Situacional CF-e (Cupons Fiscais Eletrônicos - SAT)"
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(413, 6)
        '
        'btnCopiarXMLSatDisco
        '
        Me.btnCopiarXMLSatDisco.Name = "btnCopiarXMLSatDisco"
        Me.btnCopiarXMLSatDisco.Size = New System.Drawing.Size(416, 22)
        Me.btnCopiarXMLSatDisco.Text = "(C214) - Copiar XML de SAT em Disco/Rede para Enviar ao ROBO"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(413, 6)
        '
        'mnuGestaoDoRoboDosXML59
        '
        Me.mnuGestaoDoRoboDosXML59.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnEnviarXMLAdHoc59, Me.ToolStripSeparator10, Me.btnEnviaMultiplosXML59, Me.ToolStripSeparator3, Me.btnEnviaMultiplosXML59_BaseARC})
        Me.mnuGestaoDoRoboDosXML59.Name = "mnuGestaoDoRoboDosXML59"
        Me.mnuGestaoDoRoboDosXML59.Size = New System.Drawing.Size(416, 22)
        Me.mnuGestaoDoRoboDosXML59.Text = "Gestão do Robô dos XMLs de SAT"
        '
        'btnEnviarXMLAdHoc59
        '
        Me.btnEnviarXMLAdHoc59.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviarXMLAdHoc59.Name = "btnEnviarXMLAdHoc59"
        Me.btnEnviarXMLAdHoc59.Size = New System.Drawing.Size(415, 22)
        Me.btnEnviarXMLAdHoc59.Text = "(C108) - Enviar XML Específico à Base do Centralizador (Ad-Hoc)"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(412, 6)
        '
        'btnEnviaMultiplosXML59
        '
        Me.btnEnviaMultiplosXML59.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviaMultiplosXML59.Name = "btnEnviaMultiplosXML59"
        Me.btnEnviaMultiplosXML59.Size = New System.Drawing.Size(415, 22)
        Me.btnEnviaMultiplosXML59.Text = "(C109) - Enviar Múltiplos XMLs à Base do Centralizador (Ad-Hoc)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(412, 6)
        '
        'btnEnviaMultiplosXML59_BaseARC
        '
        Me.btnEnviaMultiplosXML59_BaseARC.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviaMultiplosXML59_BaseARC.Name = "btnEnviaMultiplosXML59_BaseARC"
        Me.btnEnviaMultiplosXML59_BaseARC.Size = New System.Drawing.Size(415, 22)
        Me.btnEnviaMultiplosXML59_BaseARC.Text = "Enviar Múltiplos XMLs à Base ARC PRETO (Ad-Hoc)"
        '
        'ToolStripMenuItem45
        '
        Me.ToolStripMenuItem45.Name = "ToolStripMenuItem45"
        Me.ToolStripMenuItem45.Size = New System.Drawing.Size(413, 6)
        '
        'btnNFRecebidaNFC
        '
        Me.btnNFRecebidaNFC.Image = My.Resources.Resources.NF_e
        Me.btnNFRecebidaNFC.Name = "btnNFRecebidaNFC"
        Me.btnNFRecebidaNFC.Size = New System.Drawing.Size(416, 22)
        Me.btnNFRecebidaNFC.Text = "(C221) - Gestão das NFC-e Recebidas"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(413, 6)
        '
        'btnVisaoSituacionalNFC
        '
        Me.btnVisaoSituacionalNFC.Image = My.Resources.Resources.compareversionsHS
        Me.btnVisaoSituacionalNFC.Name = "btnVisaoSituacionalNFC"
        Me.btnVisaoSituacionalNFC.Size = New System.Drawing.Size(416, 22)
        Me.btnVisaoSituacionalNFC.Text = "(C222) - Visão Situacional NFC-e (Nota Fiscal de Consumidor)"
        '
        'btnListagemNFCe
        '
        Me.btnListagemNFCe.Image = My.Resources.Resources.EditCodeHS
        Me.btnListagemNFCe.Name = "btnListagemNFCe"
        Me.btnListagemNFCe.Size = New System.Drawing.Size(416, 22)
        Me.btnListagemNFCe.Text = "(C223) - Listagem das NFC-e "
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(413, 6)
        '
        'mnuGestaoDoRoboDosXML65
        '
        Me.mnuGestaoDoRoboDosXML65.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnEnviarXMLAdHoc65, Me.ToolStripSeparator15, Me.btnEnviaMultiplosXML65, Me.ToolStripSeparator4, Me.btnEnviaMultiplosXML65_BaseARC})
        Me.mnuGestaoDoRoboDosXML65.Name = "mnuGestaoDoRoboDosXML65"
        Me.mnuGestaoDoRoboDosXML65.Size = New System.Drawing.Size(416, 22)
        Me.mnuGestaoDoRoboDosXML65.Text = "Gestão do Robô dos XMLs de NFC-e"
        '
        'btnEnviarXMLAdHoc65
        '
        Me.btnEnviarXMLAdHoc65.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviarXMLAdHoc65.Name = "btnEnviarXMLAdHoc65"
        Me.btnEnviarXMLAdHoc65.Size = New System.Drawing.Size(415, 22)
        Me.btnEnviarXMLAdHoc65.Text = "(C108) - Enviar XML Específico à Base do Centralizador (Ad-Hoc)"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(412, 6)
        '
        'btnEnviaMultiplosXML65
        '
        Me.btnEnviaMultiplosXML65.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviaMultiplosXML65.Name = "btnEnviaMultiplosXML65"
        Me.btnEnviaMultiplosXML65.Size = New System.Drawing.Size(415, 22)
        Me.btnEnviaMultiplosXML65.Text = "(C109) - Enviar Múltiplos XMLs à Base do Centralizador (Ad-Hoc)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(412, 6)
        '
        'btnEnviaMultiplosXML65_BaseARC
        '
        Me.btnEnviaMultiplosXML65_BaseARC.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviaMultiplosXML65_BaseARC.Name = "btnEnviaMultiplosXML65_BaseARC"
        Me.btnEnviaMultiplosXML65_BaseARC.Size = New System.Drawing.Size(415, 22)
        Me.btnEnviaMultiplosXML65_BaseARC.Text = "Enviar Múltiplos XMLs à Base ARC PRETO (Ad-Hoc)"
        '
        'CTEMenu
        '
        Me.CTEMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnVisualizarCTE, Me.ToolStripMenuItem5, Me.mnuValidarCTE, Me.ToolStripMenuItem33, Me.mnuDownloadCTE, Me.ToolStripMenuItem20, Me.mnuGestaoDoRoboDosXML57, Me.ToolStripMenuItem42, Me.C155ListagemDeCteToolStripMenuItem})
        Me.CTEMenu.Name = "CTEMenu"
        Me.CTEMenu.Size = New System.Drawing.Size(78, 19)
        Me.CTEMenu.Text = "Gestão &CTE"
        '
        'btnVisualizarCTE
        '
        Me.btnVisualizarCTE.Image = My.Resources.Resources.NF_e
        Me.btnVisualizarCTE.Name = "btnVisualizarCTE"
        Me.btnVisualizarCTE.Size = New System.Drawing.Size(315, 22)
        Me.btnVisualizarCTE.Text = "(C151) - Gestão dos CTEs"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(312, 6)
        '
        'mnuValidarCTE
        '
        Me.mnuValidarCTE.Image = My.Resources.Resources.CheckGrammarHS
        Me.mnuValidarCTE.Name = "mnuValidarCTE"
        Me.mnuValidarCTE.Size = New System.Drawing.Size(315, 22)
        Me.mnuValidarCTE.Text = "(C152) - Validar && Autenticar DACTE Recebida"
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(312, 6)
        '
        'mnuDownloadCTE
        '
        Me.mnuDownloadCTE.Image = My.Resources.Resources.NF_e
        Me.mnuDownloadCTE.Name = "mnuDownloadCTE"
        Me.mnuDownloadCTE.Size = New System.Drawing.Size(315, 22)
        Me.mnuDownloadCTE.Text = "(C154) - Download XMLs de CTE Tomados"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(312, 6)
        '
        'mnuGestaoDoRoboDosXML57
        '
        Me.mnuGestaoDoRoboDosXML57.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnEnviarXMLAdHoc57, Me.ToolStripMenuItem40, Me.btnEnviaMultiplosXML57, Me.ToolStripSeparator6, Me.btnEnviaMultiplosXML57_BaseARC})
        Me.mnuGestaoDoRoboDosXML57.Name = "mnuGestaoDoRoboDosXML57"
        Me.mnuGestaoDoRoboDosXML57.Size = New System.Drawing.Size(315, 22)
        Me.mnuGestaoDoRoboDosXML57.Text = "Gestão do Robô dos XMLs de CTE"
        '
        'btnEnviarXMLAdHoc57
        '
        Me.btnEnviarXMLAdHoc57.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviarXMLAdHoc57.Name = "btnEnviarXMLAdHoc57"
        Me.btnEnviarXMLAdHoc57.Size = New System.Drawing.Size(415, 22)
        Me.btnEnviarXMLAdHoc57.Text = "(C108) - Enviar XML Específico à Base do Centralizador (Ad-Hoc)"
        '
        'ToolStripMenuItem40
        '
        Me.ToolStripMenuItem40.Name = "ToolStripMenuItem40"
        Me.ToolStripMenuItem40.Size = New System.Drawing.Size(412, 6)
        '
        'btnEnviaMultiplosXML57
        '
        Me.btnEnviaMultiplosXML57.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviaMultiplosXML57.Name = "btnEnviaMultiplosXML57"
        Me.btnEnviaMultiplosXML57.Size = New System.Drawing.Size(415, 22)
        Me.btnEnviaMultiplosXML57.Text = "(C109) - Enviar Múltiplos XMLs à Base do Centralizador (Ad-Hoc)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(412, 6)
        '
        'btnEnviaMultiplosXML57_BaseARC
        '
        Me.btnEnviaMultiplosXML57_BaseARC.Image = My.Resources.Resources.RepeatHS
        Me.btnEnviaMultiplosXML57_BaseARC.Name = "btnEnviaMultiplosXML57_BaseARC"
        Me.btnEnviaMultiplosXML57_BaseARC.Size = New System.Drawing.Size(415, 22)
        Me.btnEnviaMultiplosXML57_BaseARC.Text = "Enviar Múltiplos XMLs à Base ARC PRETO (Ad-Hoc)"
        '
        'ToolStripMenuItem42
        '
        Me.ToolStripMenuItem42.Name = "ToolStripMenuItem42"
        Me.ToolStripMenuItem42.Size = New System.Drawing.Size(312, 6)
        '
        'C155ListagemDeCteToolStripMenuItem
        '
        Me.C155ListagemDeCteToolStripMenuItem.Name = "C155ListagemDeCteToolStripMenuItem"
        Me.C155ListagemDeCteToolStripMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.C155ListagemDeCteToolStripMenuItem.Text = "(C155) - Listagem de CTEs"
        '
        'GestãoFiscalToolStripMenuItem
        '
        Me.GestãoFiscalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu08, Me.btnConsultarCadEmitente, Me.sepParametros, Me.mnuCodAjusteC197, Me.mnuCodAjuste, Me.mnuParametrosContabeisE111, Me.ToolStripMenuItem18, Me.mnuConversaoSintegra, Me.mnuRegrasCST, Me.ToolStripMenuItem9, Me.mnuExtracaoXMLECF, Me.ToolStripMenuItem34, Me.btnRessarcimento, Me.ToolStripMenuItem38, Me.btnSimuladorTributario, Me.ToolStripMenuItem37, Me.mnuImpExp, Me.sepCAT42IxsaLor, Me.mnuCAT42IxsaLor})
        Me.GestãoFiscalToolStripMenuItem.Name = "GestãoFiscalToolStripMenuItem"
        Me.GestãoFiscalToolStripMenuItem.Size = New System.Drawing.Size(87, 19)
        Me.GestãoFiscalToolStripMenuItem.Text = "Gestão &Fiscal"
        '
        'mnu08
        '
        Me.mnu08.Image = My.Resources.Resources.Book_StackOfReportsHS
        Me.mnu08.Name = "mnu08"
        Me.mnu08.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnu08.Size = New System.Drawing.Size(364, 22)
        Me.mnu08.Text = "(C301) - Integração com Sistema &Fiscal"
        '
        'btnConsultarCadEmitente
        '
        Me.btnConsultarCadEmitente.Image = My.Resources.Resources.CheckGrammarHS
        Me.btnConsultarCadEmitente.Name = "btnConsultarCadEmitente"
        Me.btnConsultarCadEmitente.Size = New System.Drawing.Size(364, 22)
        Me.btnConsultarCadEmitente.Text = "(C307) - Consultar Situação Emitente na SEFAZ"
        '
        'sepParametros
        '
        Me.sepParametros.Name = "sepParametros"
        Me.sepParametros.Size = New System.Drawing.Size(361, 6)
        '
        'mnuCodAjusteC197
        '
        Me.mnuCodAjusteC197.Image = My.Resources.Resources.PropertiesHS
        Me.mnuCodAjusteC197.Name = "mnuCodAjusteC197"
        Me.mnuCodAjusteC197.Size = New System.Drawing.Size(364, 22)
        Me.mnuCodAjusteC197.Text = "(C303) - Códigos de Ajuste Apuração ICMS (C197)"
        '
        'mnuCodAjuste
        '
        Me.mnuCodAjuste.Image = My.Resources.Resources.PropertiesHS
        Me.mnuCodAjuste.Name = "mnuCodAjuste"
        Me.mnuCodAjuste.Size = New System.Drawing.Size(364, 22)
        Me.mnuCodAjuste.Text = "(C304) - Códigos de Ajuste Apuração ICMS (E111/E220)"
        '
        'mnuParametrosContabeisE111
        '
        Me.mnuParametrosContabeisE111.Image = My.Resources.Resources.PropertiesHS
        Me.mnuParametrosContabeisE111.Name = "mnuParametrosContabeisE111"
        Me.mnuParametrosContabeisE111.Size = New System.Drawing.Size(364, 22)
        Me.mnuParametrosContabeisE111.Text = "(C305) - Parametros Contábeis E111 (SPED)"
        Me.mnuParametrosContabeisE111.Visible = False
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(361, 6)
        '
        'mnuConversaoSintegra
        '
        Me.mnuConversaoSintegra.Image = My.Resources.Resources.PropertiesHS
        Me.mnuConversaoSintegra.Name = "mnuConversaoSintegra"
        Me.mnuConversaoSintegra.Size = New System.Drawing.Size(364, 22)
        Me.mnuConversaoSintegra.Text = "(C306) - Regra DE/PARA CFOPs"
        '
        'mnuRegrasCST
        '
        Me.mnuRegrasCST.Image = My.Resources.Resources.PropertiesHS
        Me.mnuRegrasCST.Name = "mnuRegrasCST"
        Me.mnuRegrasCST.Size = New System.Drawing.Size(364, 22)
        Me.mnuRegrasCST.Text = "(C308) - Manutenção das Regras CST (Emissor NFE)"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(361, 6)
        '
        'mnuExtracaoXMLECF
        '
        Me.mnuExtracaoXMLECF.Image = My.Resources.Resources.FillDownHS
        Me.mnuExtracaoXMLECF.Name = "mnuExtracaoXMLECF"
        Me.mnuExtracaoXMLECF.Size = New System.Drawing.Size(364, 22)
        Me.mnuExtracaoXMLECF.Text = "(C309) - Extração XML e ECF da Base de Dados"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(361, 6)
        '
        'btnRessarcimento
        '
        Me.btnRessarcimento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GestaoRessarcimentoMenuItem36, Me.DetalharRessarcimentoMenuItem36_Click})
        Me.btnRessarcimento.Name = "btnRessarcimento"
        Me.btnRessarcimento.Size = New System.Drawing.Size(364, 22)
        Me.btnRessarcimento.Text = "Ressarcimento/Complemento ICMS"
        '
        'GestaoRessarcimentoMenuItem36
        '
        Me.GestaoRessarcimentoMenuItem36.Name = "GestaoRessarcimentoMenuItem36"
        Me.GestaoRessarcimentoMenuItem36.Size = New System.Drawing.Size(243, 22)
        Me.GestaoRessarcimentoMenuItem36.Text = "(C500) - Gestão Ressarcimento"
        '
        'DetalharRessarcimentoMenuItem36_Click
        '
        Me.DetalharRessarcimentoMenuItem36_Click.Name = "DetalharRessarcimentoMenuItem36_Click"
        Me.DetalharRessarcimentoMenuItem36_Click.Size = New System.Drawing.Size(243, 22)
        Me.DetalharRessarcimentoMenuItem36_Click.Text = "(C501) - Detalhar Ressarcimento"
        '
        'ToolStripMenuItem38
        '
        Me.ToolStripMenuItem38.Name = "ToolStripMenuItem38"
        Me.ToolStripMenuItem38.Size = New System.Drawing.Size(361, 6)
        '
        'btnSimuladorTributario
        '
        Me.btnSimuladorTributario.Name = "btnSimuladorTributario"
        Me.btnSimuladorTributario.Size = New System.Drawing.Size(364, 22)
        Me.btnSimuladorTributario.Text = "(C502) - Simulador Tributário"
        '
        'ToolStripMenuItem37
        '
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        Me.ToolStripMenuItem37.Size = New System.Drawing.Size(361, 6)
        '
        'mnuImpExp
        '
        Me.mnuImpExp.Name = "mnuImpExp"
        Me.mnuImpExp.Size = New System.Drawing.Size(364, 22)
        Me.mnuImpExp.Text = "(T004) - Importação/Exportação"
        '
        'sepCAT42IxsaLor
        '
        Me.sepCAT42IxsaLor.Name = "sepCAT42IxsaLor"
        Me.sepCAT42IxsaLor.Size = New System.Drawing.Size(361, 6)
        '
        'mnuCAT42IxsaLor
        '
        Me.mnuCAT42IxsaLor.Name = "mnuCAT42IxsaLor"
        Me.mnuCAT42IxsaLor.Size = New System.Drawing.Size(364, 22)
        Me.mnuCAT42IxsaLor.Text = "CAT42IxsaLor (Operação Restrita)"
        '
        'mnuParametrosContabeis
        '
        Me.mnuParametrosContabeis.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnParametrosCFOP, Me.btnParametroContabilICMS, Me.btnParametroContabilICMSST, Me.btnParametroContabilC197, Me.btnParametroContabilE111, Me.ToolStripMenuItem22, Me.btnParametroContabilPIS, Me.btnParametroContabilCOFINS, Me.ToolStripSeparator13, Me.btnParametroContabilServicos})
        Me.mnuParametrosContabeis.Name = "mnuParametrosContabeis"
        Me.mnuParametrosContabeis.Size = New System.Drawing.Size(135, 19)
        Me.mnuParametrosContabeis.Text = "Parâmetros Contábeis"
        '
        'btnParametrosCFOP
        '
        Me.btnParametrosCFOP.Image = My.Resources.Resources.PropertiesHS
        Me.btnParametrosCFOP.Name = "btnParametrosCFOP"
        Me.btnParametrosCFOP.Size = New System.Drawing.Size(298, 22)
        Me.btnParametrosCFOP.Text = "(C011) - Manutenção Parâmetros da CFOP"
        '
        'btnParametroContabilICMS
        '
        Me.btnParametroContabilICMS.Image = My.Resources.Resources.PropertiesHS
        Me.btnParametroContabilICMS.Name = "btnParametroContabilICMS"
        Me.btnParametroContabilICMS.Size = New System.Drawing.Size(298, 22)
        Me.btnParametroContabilICMS.Text = "(C012) - Parâmetros Contábeis ICMS/IPI"
        '
        'btnParametroContabilICMSST
        '
        Me.btnParametroContabilICMSST.Image = My.Resources.Resources.PropertiesHS
        Me.btnParametroContabilICMSST.Name = "btnParametroContabilICMSST"
        Me.btnParametroContabilICMSST.Size = New System.Drawing.Size(298, 22)
        Me.btnParametroContabilICMSST.Text = "(C018) - Parâmetros Contábeis ICMS-ST"
        '
        'btnParametroContabilC197
        '
        Me.btnParametroContabilC197.Image = My.Resources.Resources.PropertiesHS
        Me.btnParametroContabilC197.Name = "btnParametroContabilC197"
        Me.btnParametroContabilC197.Size = New System.Drawing.Size(298, 22)
        Me.btnParametroContabilC197.Text = "(C013) - Parâmetros Contábeis C197"
        '
        'btnParametroContabilE111
        '
        Me.btnParametroContabilE111.Image = My.Resources.Resources.PropertiesHS
        Me.btnParametroContabilE111.Name = "btnParametroContabilE111"
        Me.btnParametroContabilE111.Size = New System.Drawing.Size(298, 22)
        Me.btnParametroContabilE111.Text = "(C014) - Parâmetros Contábeis E111"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(295, 6)
        '
        'btnParametroContabilPIS
        '
        Me.btnParametroContabilPIS.Image = My.Resources.Resources.PropertiesHS
        Me.btnParametroContabilPIS.Name = "btnParametroContabilPIS"
        Me.btnParametroContabilPIS.Size = New System.Drawing.Size(298, 22)
        Me.btnParametroContabilPIS.Text = "(C015) - Parâmetros Contábeis PIS"
        '
        'btnParametroContabilCOFINS
        '
        Me.btnParametroContabilCOFINS.Image = My.Resources.Resources.PropertiesHS
        Me.btnParametroContabilCOFINS.Name = "btnParametroContabilCOFINS"
        Me.btnParametroContabilCOFINS.Size = New System.Drawing.Size(298, 22)
        Me.btnParametroContabilCOFINS.Text = "(C016) - Parâmetros Contábeis COFINS"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(295, 6)
        '
        'btnParametroContabilServicos
        '
        Me.btnParametroContabilServicos.Image = My.Resources.Resources.PropertiesHS
        Me.btnParametroContabilServicos.Name = "btnParametroContabilServicos"
        Me.btnParametroContabilServicos.Size = New System.Drawing.Size(298, 22)
        Me.btnParametroContabilServicos.Text = "(C017) - Parâmetros Contábeis Serviços"
        '
        'mnuPostosDeCombustiveis
        '
        Me.mnuPostosDeCombustiveis.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu1320_2, Me.mnu1310_2, Me.ToolStripSeparator8, Me.mnuGerarLMC_2, Me.ToolStripSeparator14, Me.mnuBombas_2, Me.mnuBicos_2, Me.ToolStripSeparator16, Me.mnu1600_2, Me.mnuR1601})
        Me.mnuPostosDeCombustiveis.Name = "mnuPostosDeCombustiveis"
        Me.mnuPostosDeCombustiveis.Size = New System.Drawing.Size(145, 19)
        Me.mnuPostosDeCombustiveis.Text = "Postos de Combustíveis"
        '
        'mnu1320_2
        '
        Me.mnu1320_2.Name = "mnu1320_2"
        Me.mnu1320_2.Size = New System.Drawing.Size(522, 22)
        Me.mnu1320_2.Text = "(C401) - Movimentação Diária de Vendas Combustíveis  - Encerrantes (R1320)"
        '
        'mnu1310_2
        '
        Me.mnu1310_2.Name = "mnu1310_2"
        Me.mnu1310_2.Size = New System.Drawing.Size(522, 22)
        Me.mnu1310_2.Text = "(C402) - Movimentação Diária de Combustíveis por Tanque (R1310)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(519, 6)
        '
        'mnuGerarLMC_2
        '
        Me.mnuGerarLMC_2.Name = "mnuGerarLMC_2"
        Me.mnuGerarLMC_2.Size = New System.Drawing.Size(522, 22)
        Me.mnuGerarLMC_2.Text = "(C403) - Gerar L.M.C. para o SPED ICMS/IPI"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(519, 6)
        '
        'mnuBombas_2
        '
        Me.mnuBombas_2.Name = "mnuBombas_2"
        Me.mnuBombas_2.Size = New System.Drawing.Size(522, 22)
        Me.mnuBombas_2.Text = "(C404) - Cadastro de Bombas (Implantação)"
        '
        'mnuBicos_2
        '
        Me.mnuBicos_2.Name = "mnuBicos_2"
        Me.mnuBicos_2.Size = New System.Drawing.Size(522, 22)
        Me.mnuBicos_2.Text = "(C405) - Cadastro de Bicos (Implantação)"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(519, 6)
        '
        'mnu1600_2
        '
        Me.mnu1600_2.Name = "mnu1600_2"
        Me.mnu1600_2.Size = New System.Drawing.Size(522, 22)
        Me.mnu1600_2.Text = "(C406) - Movimentação Diária das Operações com Cartões de Crédito/Débito (R1600)"
        '
        'mnuR1601
        '
        Me.mnuR1601.Name = "mnuR1601"
        Me.mnuR1601.Size = New System.Drawing.Size(522, 22)
        Me.mnuR1601.Text = "(C407) - Operações com instrumentos de pagamentos eletrônicos (R1601)"
        '
        'mnuTurboSPED
        '
        Me.mnuTurboSPED.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBloqueioTicketsTurboSped, Me.ToolStripMenuItem1, Me.btnAcompanhamentoTicketTurboSPEDNFEEnt, Me.sepConversaoSintegra, Me.btnMovtoSPED})
        Me.mnuTurboSPED.Name = "mnuTurboSPED"
        Me.mnuTurboSPED.Size = New System.Drawing.Size(76, 19)
        Me.mnuTurboSPED.Text = "TurboSped"
        '
        'btnBloqueioTicketsTurboSped
        '
        Me.btnBloqueioTicketsTurboSped.Image = My.Resources.Resources.WarningHS
        Me.btnBloqueioTicketsTurboSped.Name = "btnBloqueioTicketsTurboSped"
        Me.btnBloqueioTicketsTurboSped.Size = New System.Drawing.Size(503, 22)
        Me.btnBloqueioTicketsTurboSped.Text = "(C930) - Gestão de Bloqueio de Tickets de Importação Automática"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(500, 6)
        '
        'btnAcompanhamentoTicketTurboSPEDNFEEnt
        '
        Me.btnAcompanhamentoTicketTurboSPEDNFEEnt.Image = My.Resources.Resources.RulerHS
        Me.btnAcompanhamentoTicketTurboSPEDNFEEnt.Name = "btnAcompanhamentoTicketTurboSPEDNFEEnt"
        Me.btnAcompanhamentoTicketTurboSPEDNFEEnt.Size = New System.Drawing.Size(503, 22)
        Me.btnAcompanhamentoTicketTurboSPEDNFEEnt.Text = "(T902) - Gestão de Tickets Não Importados por Falta de Relacionamento/Cadastro"
        '
        'sepConversaoSintegra
        '
        Me.sepConversaoSintegra.Name = "sepConversaoSintegra"
        Me.sepConversaoSintegra.Size = New System.Drawing.Size(500, 6)
        '
        'btnMovtoSPED
        '
        Me.btnMovtoSPED.Image = My.Resources.Resources.EditInformationHS
        Me.btnMovtoSPED.Name = "btnMovtoSPED"
        Me.btnMovtoSPED.Size = New System.Drawing.Size(503, 22)
        Me.btnMovtoSPED.Text = "(T191) - Movimentação de Documentos Escriturados no SPED"
        '
        'EMaloteToolStripMenuItem
        '
        Me.EMaloteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDashboardMalote, Me.btnDashbordEntregas, Me.ToolStripMenuItem17, Me.btnFecharMalote, Me.btnFecharMaloteEntregas, Me.ToolStripMenuItem23, Me.btnCadastroMalote})
        Me.EMaloteToolStripMenuItem.Name = "EMaloteToolStripMenuItem"
        Me.EMaloteToolStripMenuItem.Size = New System.Drawing.Size(126, 19)
        Me.EMaloteToolStripMenuItem.Text = "Gestão de Processos"
        '
        'btnDashboardMalote
        '
        Me.btnDashboardMalote.Image = My.Resources.Resources.RulerHS
        Me.btnDashboardMalote.Name = "btnDashboardMalote"
        Me.btnDashboardMalote.Size = New System.Drawing.Size(404, 22)
        Me.btnDashboardMalote.Text = "(C910) - Monitoramento do Processo de Documentos Exigidos"
        '
        'btnDashbordEntregas
        '
        Me.btnDashbordEntregas.Image = My.Resources.Resources.RulerHS
        Me.btnDashbordEntregas.Name = "btnDashbordEntregas"
        Me.btnDashbordEntregas.Size = New System.Drawing.Size(404, 22)
        Me.btnDashbordEntregas.Text = "(C920) - Monitoramento do Processo das Entregas"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(401, 6)
        '
        'btnFecharMalote
        '
        Me.btnFecharMalote.Image = My.Resources.Resources.ProtectFormHS
        Me.btnFecharMalote.Name = "btnFecharMalote"
        Me.btnFecharMalote.Size = New System.Drawing.Size(404, 22)
        Me.btnFecharMalote.Text = "(C911) - Fechar Processo de Documentos Exigidos"
        '
        'btnFecharMaloteEntregas
        '
        Me.btnFecharMaloteEntregas.Image = My.Resources.Resources.ProtectFormHS
        Me.btnFecharMaloteEntregas.Name = "btnFecharMaloteEntregas"
        Me.btnFecharMaloteEntregas.Size = New System.Drawing.Size(404, 22)
        Me.btnFecharMaloteEntregas.Text = "(C921) - Fechar Processo das Entregas"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(401, 6)
        '
        'btnCadastroMalote
        '
        Me.btnCadastroMalote.Image = My.Resources.Resources.AddTableHS
        Me.btnCadastroMalote.Name = "btnCadastroMalote"
        Me.btnCadastroMalote.Size = New System.Drawing.Size(404, 22)
        Me.btnCadastroMalote.Text = "(C901) - Cadastro da Ficha Técnica Operacional de Cliente"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNotificacoes, Me.sepAtalhos, Me.btnAtalhoNFRecebidaNFE, Me.btnAtalhoValidarNF, Me.ToolStripSeparator2, Me.btnCentralizador, Me.lblCentralizador, Me.ToolStripSeparator5, Me.lblCaixaEntrada, Me.cmbGrupoEconomico, Me.cmbCaixaEntrada, Me.ToolStripSeparator7, Me.btnHelpCaixasEntrada})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 23)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1276, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'btnNotificacoes
        '
        Me.btnNotificacoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNotificacoes.Image = My.Resources.Resources.WarningHS
        Me.btnNotificacoes.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNotificacoes.Name = "btnNotificacoes"
        Me.btnNotificacoes.Size = New System.Drawing.Size(23, 22)
        Me.btnNotificacoes.Text = "New"
        Me.btnNotificacoes.ToolTipText = "Visualizar as Notificações"
        '
        'sepAtalhos
        '
        Me.sepAtalhos.Name = "sepAtalhos"
        Me.sepAtalhos.Size = New System.Drawing.Size(6, 25)
        '
        'btnAtalhoNFRecebidaNFE
        '
        Me.btnAtalhoNFRecebidaNFE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAtalhoNFRecebidaNFE.Image = My.Resources.Resources.NF_e
        Me.btnAtalhoNFRecebidaNFE.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnAtalhoNFRecebidaNFE.Name = "btnAtalhoNFRecebidaNFE"
        Me.btnAtalhoNFRecebidaNFE.Size = New System.Drawing.Size(23, 22)
        Me.btnAtalhoNFRecebidaNFE.Text = "New"
        Me.btnAtalhoNFRecebidaNFE.ToolTipText = "Gestão das NFs Recebidas - NF-e"
        '
        'btnAtalhoValidarNF
        '
        Me.btnAtalhoValidarNF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAtalhoValidarNF.Image = My.Resources.Resources.CheckGrammarHS
        Me.btnAtalhoValidarNF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAtalhoValidarNF.Name = "btnAtalhoValidarNF"
        Me.btnAtalhoValidarNF.Size = New System.Drawing.Size(23, 22)
        Me.btnAtalhoValidarNF.Text = "ToolStripButton1"
        Me.btnAtalhoValidarNF.ToolTipText = "Validar & Autenticar DANFE Recebida"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnCentralizador
        '
        Me.btnCentralizador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCentralizador.ForeColor = System.Drawing.Color.Blue
        Me.btnCentralizador.Image = My.Resources.Resources.GotoShortcutsHS
        Me.btnCentralizador.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCentralizador.Name = "btnCentralizador"
        Me.btnCentralizador.Size = New System.Drawing.Size(62, 22)
        Me.btnCentralizador.Text = "Trocar"
        '
        'lblCentralizador
        '
        Me.lblCentralizador.AutoSize = False
        Me.lblCentralizador.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCentralizador.Name = "lblCentralizador"
        Me.lblCentralizador.Size = New System.Drawing.Size(360, 22)
        Me.lblCentralizador.Text = "lblCentralizador"
        Me.lblCentralizador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'lblCaixaEntrada
        '
        Me.lblCaixaEntrada.AutoSize = False
        Me.lblCaixaEntrada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCaixaEntrada.Name = "lblCaixaEntrada"
        Me.lblCaixaEntrada.Size = New System.Drawing.Size(90, 22)
        Me.lblCaixaEntrada.Text = "&Caixa Entrada:"
        Me.lblCaixaEntrada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbGrupoEconomico
        '
        Me.cmbGrupoEconomico.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbGrupoEconomico.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbGrupoEconomico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrupoEconomico.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbGrupoEconomico.MaxDropDownItems = 12
        Me.cmbGrupoEconomico.Name = "cmbGrupoEconomico"
        Me.cmbGrupoEconomico.Size = New System.Drawing.Size(180, 25)
        '
        'cmbCaixaEntrada
        '
        Me.cmbCaixaEntrada.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCaixaEntrada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCaixaEntrada.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCaixaEntrada.MaxDropDownItems = 12
        Me.cmbCaixaEntrada.Name = "cmbCaixaEntrada"
        Me.cmbCaixaEntrada.Size = New System.Drawing.Size(440, 25)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnHelpCaixasEntrada
        '
        Me.btnHelpCaixasEntrada.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelpCaixasEntrada.Image = My.Resources.Resources.Help
        Me.btnHelpCaixasEntrada.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelpCaixasEntrada.Name = "btnHelpCaixasEntrada"
        Me.btnHelpCaixasEntrada.Size = New System.Drawing.Size(23, 22)
        Me.btnHelpCaixasEntrada.ToolTipText = "Consultar Caixas de Entradas/Centralizadores"
        '
        'BarraStatus
        '
        Me.BarraStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblInstancia, Me.lblStatusUsuario, Me.lblWorkstation, Me.lblVersao, Me.lblDataHoraUltimoPacoteSetupAtualizacao, Me.lblServidorValidacao, Me.lblAmbienteLogado, Me.lblMensagemCaixaBloqueada})
        Me.BarraStatus.Location = New System.Drawing.Point(0, 603)
        Me.BarraStatus.Name = "BarraStatus"
        Me.BarraStatus.Size = New System.Drawing.Size(1276, 24)
        Me.BarraStatus.TabIndex = 8
        Me.BarraStatus.Text = "StatusStrip1"
        '
        'lblInstancia
        '
        Me.lblInstancia.BackColor = System.Drawing.Color.White
        Me.lblInstancia.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblInstancia.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblInstancia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblInstancia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblInstancia.Name = "lblInstancia"
        Me.lblInstancia.Size = New System.Drawing.Size(73, 19)
        Me.lblInstancia.Text = "lblInstancia"
        '
        'lblStatusUsuario
        '
        Me.lblStatusUsuario.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblStatusUsuario.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblStatusUsuario.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblStatusUsuario.Name = "lblStatusUsuario"
        Me.lblStatusUsuario.Size = New System.Drawing.Size(96, 19)
        Me.lblStatusUsuario.Text = "lblStatusUsuario"
        '
        'lblWorkstation
        '
        Me.lblWorkstation.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblWorkstation.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblWorkstation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblWorkstation.Name = "lblWorkstation"
        Me.lblWorkstation.Size = New System.Drawing.Size(88, 19)
        Me.lblWorkstation.Text = "lblWorkstation"
        '
        'lblVersao
        '
        Me.lblVersao.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblVersao.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblVersao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(58, 19)
        Me.lblVersao.Text = "lblVersao"
        '
        'lblDataHoraUltimoPacoteSetupAtualizacao
        '
        Me.lblDataHoraUltimoPacoteSetupAtualizacao.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblDataHoraUltimoPacoteSetupAtualizacao.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblDataHoraUltimoPacoteSetupAtualizacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblDataHoraUltimoPacoteSetupAtualizacao.Name = "lblDataHoraUltimoPacoteSetupAtualizacao"
        Me.lblDataHoraUltimoPacoteSetupAtualizacao.Size = New System.Drawing.Size(237, 19)
        Me.lblDataHoraUltimoPacoteSetupAtualizacao.Text = "lblDataHoraUltimoPacoteSetupAtualizacao"
        '
        'lblServidorValidacao
        '
        Me.lblServidorValidacao.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblServidorValidacao.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblServidorValidacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblServidorValidacao.Name = "lblServidorValidacao"
        Me.lblServidorValidacao.Size = New System.Drawing.Size(117, 19)
        Me.lblServidorValidacao.Text = "lblServidorValidacao"
        '
        'lblAmbienteLogado
        '
        Me.lblAmbienteLogado.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblAmbienteLogado.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblAmbienteLogado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblAmbienteLogado.Name = "lblAmbienteLogado"
        Me.lblAmbienteLogado.Size = New System.Drawing.Size(116, 19)
        Me.lblAmbienteLogado.Text = "lblAmbienteLogado"
        '
        'lblMensagemCaixaBloqueada
        '
        Me.lblMensagemCaixaBloqueada.BackColor = System.Drawing.Color.Yellow
        Me.lblMensagemCaixaBloqueada.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblMensagemCaixaBloqueada.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblMensagemCaixaBloqueada.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblMensagemCaixaBloqueada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMensagemCaixaBloqueada.ForeColor = System.Drawing.Color.Red
        Me.lblMensagemCaixaBloqueada.Name = "lblMensagemCaixaBloqueada"
        Me.lblMensagemCaixaBloqueada.Size = New System.Drawing.Size(252, 19)
        Me.lblMensagemCaixaBloqueada.Text = "Caixa de Entrada Bloqueada/Sem Permissão"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'pctPoweredIT
        '
        Me.pctPoweredIT.BackColor = System.Drawing.Color.White
        Me.pctPoweredIT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pctPoweredIT.Image = My.Resources.Resources.prilavo_powered_fundo_branco
        Me.pctPoweredIT.Location = New System.Drawing.Point(1050, 371)
        Me.pctPoweredIT.Name = "pctPoweredIT"
        Me.pctPoweredIT.Size = New System.Drawing.Size(138, 48)
        Me.pctPoweredIT.TabIndex = 14
        Me.pctPoweredIT.TabStop = False
        '
        'TimerVerificaBaseParada
        '
        Me.TimerVerificaBaseParada.Interval = 1000
        '
        'pnlConsultaCaixaEntrada
        '
        Me.pnlConsultaCaixaEntrada.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlConsultaCaixaEntrada.Controls.Add(Me.btnFecharConsultaCaixaEntrada)
        Me.pnlConsultaCaixaEntrada.Controls.Add(Me.btnOKCaixaEntrada)
        Me.pnlConsultaCaixaEntrada.Controls.Add(Me.txtCaixaEntrada)
        Me.pnlConsultaCaixaEntrada.Controls.Add(Me.Label2)
        Me.pnlConsultaCaixaEntrada.Controls.Add(Me.DataGridView1)
        Me.pnlConsultaCaixaEntrada.Location = New System.Drawing.Point(463, 88)
        Me.pnlConsultaCaixaEntrada.Name = "pnlConsultaCaixaEntrada"
        Me.pnlConsultaCaixaEntrada.Size = New System.Drawing.Size(762, 221)
        Me.pnlConsultaCaixaEntrada.TabIndex = 24
        Me.pnlConsultaCaixaEntrada.Visible = False
        '
        'btnFecharConsultaCaixaEntrada
        '
        Me.btnFecharConsultaCaixaEntrada.Location = New System.Drawing.Point(649, 6)
        Me.btnFecharConsultaCaixaEntrada.Name = "btnFecharConsultaCaixaEntrada"
        Me.btnFecharConsultaCaixaEntrada.Size = New System.Drawing.Size(102, 26)
        Me.btnFecharConsultaCaixaEntrada.TabIndex = 106
        Me.btnFecharConsultaCaixaEntrada.Text = "Fechar"
        Me.btnFecharConsultaCaixaEntrada.UseVisualStyleBackColor = True
        '
        'btnOKCaixaEntrada
        '
        Me.btnOKCaixaEntrada.Location = New System.Drawing.Point(557, 6)
        Me.btnOKCaixaEntrada.Name = "btnOKCaixaEntrada"
        Me.btnOKCaixaEntrada.Size = New System.Drawing.Size(49, 26)
        Me.btnOKCaixaEntrada.TabIndex = 18
        Me.btnOKCaixaEntrada.Text = "OK"
        Me.btnOKCaixaEntrada.UseVisualStyleBackColor = True
        '
        'txtCaixaEntrada
        '
        Me.txtCaixaEntrada.Location = New System.Drawing.Point(85, 6)
        Me.txtCaixaEntrada.Name = "txtCaixaEntrada"
        Me.txtCaixaEntrada.Size = New System.Drawing.Size(466, 20)
        Me.txtCaixaEntrada.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Caixa Entrada:"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 42)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(745, 176)
        Me.DataGridView1.TabIndex = 105
        '
        'pnlAlertaHomologacao
        '
        Me.pnlAlertaHomologacao.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pnlAlertaHomologacao.Controls.Add(Me.Label1)
        Me.pnlAlertaHomologacao.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlAlertaHomologacao.Location = New System.Drawing.Point(0, 553)
        Me.pnlAlertaHomologacao.Name = "pnlAlertaHomologacao"
        Me.pnlAlertaHomologacao.Size = New System.Drawing.Size(1276, 50)
        Me.pnlAlertaHomologacao.TabIndex = 42
        Me.pnlAlertaHomologacao.Visible = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1276, 50)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "* * * *   H O M O L O G A Ç Ã O   * * * *"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlAlertaCertificados
        '
        Me.pnlAlertaCertificados.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlAlertaCertificados.Controls.Add(Me.btnAtalhoAlertaCertificados)
        Me.pnlAlertaCertificados.Controls.Add(Me.lblAlertaCertificados)
        Me.pnlAlertaCertificados.Controls.Add(Me.btnFecharAlertaCertificados)
        Me.pnlAlertaCertificados.Location = New System.Drawing.Point(446, 121)
        Me.pnlAlertaCertificados.Name = "pnlAlertaCertificados"
        Me.pnlAlertaCertificados.Size = New System.Drawing.Size(742, 68)
        Me.pnlAlertaCertificados.TabIndex = 46
        Me.pnlAlertaCertificados.Visible = False
        '
        'btnAtalhoAlertaCertificados
        '
        Me.btnAtalhoAlertaCertificados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAtalhoAlertaCertificados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtalhoAlertaCertificados.Location = New System.Drawing.Point(19, 37)
        Me.btnAtalhoAlertaCertificados.Name = "btnAtalhoAlertaCertificados"
        Me.btnAtalhoAlertaCertificados.Size = New System.Drawing.Size(342, 24)
        Me.btnAtalhoAlertaCertificados.TabIndex = 109
        Me.btnAtalhoAlertaCertificados.Text = "atalho para a tela de gestão de Certificados Digitais"
        Me.btnAtalhoAlertaCertificados.UseVisualStyleBackColor = True
        '
        'lblAlertaCertificados
        '
        Me.lblAlertaCertificados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlertaCertificados.ForeColor = System.Drawing.Color.Red
        Me.lblAlertaCertificados.Location = New System.Drawing.Point(3, 11)
        Me.lblAlertaCertificados.Name = "lblAlertaCertificados"
        Me.lblAlertaCertificados.Size = New System.Drawing.Size(736, 18)
        Me.lblAlertaCertificados.TabIndex = 108
        Me.lblAlertaCertificados.Text = "ATENÇÃO: Há 999 Dias que voce possui Certificado Digital Vencido, e que não não m" & _
    "ais pode ser utilizado pelo Sistema."
        Me.lblAlertaCertificados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFecharAlertaCertificados
        '
        Me.btnFecharAlertaCertificados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFecharAlertaCertificados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFecharAlertaCertificados.Location = New System.Drawing.Point(376, 37)
        Me.btnFecharAlertaCertificados.Name = "btnFecharAlertaCertificados"
        Me.btnFecharAlertaCertificados.Size = New System.Drawing.Size(342, 24)
        Me.btnFecharAlertaCertificados.TabIndex = 106
        Me.btnFecharAlertaCertificados.Text = "fechar por hora este alerta"
        Me.btnFecharAlertaCertificados.UseVisualStyleBackColor = True
        '
        'tmrPiscarBotao
        '
        Me.tmrPiscarBotao.Interval = 400
        '
        'TimerIdle
        '
        Me.TimerIdle.Interval = 5000
        '
        'frmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1276, 627)
        Me.Controls.Add(Me.pnlAlertaCertificados)
        Me.Controls.Add(Me.pnlAlertaHomologacao)
        Me.Controls.Add(Me.pnlConsultaCaixaEntrada)
        Me.Controls.Add(Me.pctPoweredIT)
        Me.Controls.Add(Me.BarraStatus)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frmMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TORROREXMonitor.NET - ZALSALIX- Gestão de Documentos Fiscais Eletrônicos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.BarraStatus.ResumeLayout(False)
        Me.BarraStatus.PerformLayout()
        CType(Me.pctPoweredIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlConsultaCaixaEntrada.ResumeLayout(False)
        Me.pnlConsultaCaixaEntrada.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAlertaHomologacao.ResumeLayout(False)
        Me.pnlAlertaCertificados.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
