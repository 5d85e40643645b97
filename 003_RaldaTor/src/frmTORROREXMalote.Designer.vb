Partial Class frmTORROREXMalote
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCaixaEntrada = New System.Windows.Forms.Label()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.tabDocumentosExigidos = New System.Windows.Forms.TabPage()
        Me.txtDetalhamentoNFComS = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoNFComS = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorNFComS = New System.Windows.Forms.ComboBox()
        Me.lblNFComS = New System.Windows.Forms.Label()
        Me.txtDetalhamentoNFComE = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoNFComE = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorNFComE = New System.Windows.Forms.ComboBox()
        Me.lblNFComE = New System.Windows.Forms.Label()
        Me.txtDetalhamentoNF3eE = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoNF3eE = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorNF3eE = New System.Windows.Forms.ComboBox()
        Me.lblNF3eE = New System.Windows.Forms.Label()
        Me.txtDetalhamentoNF3eS = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoNF3eS = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorNF3eS = New System.Windows.Forms.ComboBox()
        Me.lblNF3eS = New System.Windows.Forms.Label()
        Me.txtDetalhamentoCTEEOS = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoCTEEOS = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorCTEEOS = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.BtnSalvarDocumentosExigidos = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDetalhamentoINV = New System.Windows.Forms.TextBox()
        Me.txtDiaLimiteDocumentosExigidos = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoCDC = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoLMC = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoNFSS = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoNFC = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoECF = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoSAT = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoCTES = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoNFES = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoNFSE = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoDOC = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoCTEE = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoNFEE = New System.Windows.Forms.TextBox()
        Me.lblDetalhamento = New System.Windows.Forms.Label()
        Me.cmbOrigemInformacaoINV = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorINV = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoCDC = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorCDC = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoLMC = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorLMC = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoNFSS = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorNFSS = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoNFC = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorNFC = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoECF = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorECF = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoSAT = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorSAT = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoCTES = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorCTES = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoNFES = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorNFES = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoNFSE = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorNFSE = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoDOC = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorDOC = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoCTEE = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorCTEE = New System.Windows.Forms.ComboBox()
        Me.lblOrigemInformacao = New System.Windows.Forms.Label()
        Me.lblExecutor = New System.Windows.Forms.Label()
        Me.cmbOrigemInformacaoNFEE = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorNFEE = New System.Windows.Forms.ComboBox()
        Me.lblINV = New System.Windows.Forms.Label()
        Me.lblCDC = New System.Windows.Forms.Label()
        Me.lblLMC = New System.Windows.Forms.Label()
        Me.lblNFSS = New System.Windows.Forms.Label()
        Me.lblNFC = New System.Windows.Forms.Label()
        Me.lblECF = New System.Windows.Forms.Label()
        Me.lblSAT = New System.Windows.Forms.Label()
        Me.lblCTES = New System.Windows.Forms.Label()
        Me.lblNFES = New System.Windows.Forms.Label()
        Me.lblNFSE = New System.Windows.Forms.Label()
        Me.lblDOC = New System.Windows.Forms.Label()
        Me.lblCTEE = New System.Windows.Forms.Label()
        Me.lblNFEE = New System.Windows.Forms.Label()
        Me.lblTipoDocumento = New System.Windows.Forms.Label()
        Me.tabProcessos = New System.Windows.Forms.TabPage()
        Me.btnSalvaProcessos = New System.Windows.Forms.Button()
        Me.txtDetalhamentoCIAP = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoCIAP = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorCIAP = New System.Windows.Forms.ComboBox()
        Me.lblCIAP = New System.Windows.Forms.Label()
        Me.txtDetalhamentoGCD = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoEMLT = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoSPK = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoRPRD = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoMFST = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoPRD = New System.Windows.Forms.TextBox()
        Me.txtDetalhamentoCAT = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDetalhamentoUSU = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDiaLimiteProcessos = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoGCD = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorGCD = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoEMLT = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorEMLT = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoSPK = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorSPK = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoMFST = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorMFST = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoRPRD = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorRPRD = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoPRD = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorPRD = New System.Windows.Forms.ComboBox()
        Me.cmbOrigemInformacaoCAT = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorCAT = New System.Windows.Forms.ComboBox()
        Me.lblGCD = New System.Windows.Forms.Label()
        Me.lblEMLT = New System.Windows.Forms.Label()
        Me.lblCAT = New System.Windows.Forms.Label()
        Me.lblSPK = New System.Windows.Forms.Label()
        Me.lblRPRD = New System.Windows.Forms.Label()
        Me.lblMFST = New System.Windows.Forms.Label()
        Me.lblPRD = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbOrigemInformacaoUSU = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorUSU = New System.Windows.Forms.ComboBox()
        Me.lblUSU = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tabEntregas = New System.Windows.Forms.TabPage()
        Me.BtnSalvarEntregas = New System.Windows.Forms.Button()
        Me.tabControlEntregas = New System.Windows.Forms.TabControl()
        Me.TabImpressoes = New System.Windows.Forms.TabPage()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtDetalhamentoLVM9 = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoLVM9 = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorLVM9 = New System.Windows.Forms.ComboBox()
        Me.lblLVM9 = New System.Windows.Forms.Label()
        Me.txtDetalhamentoLVM8 = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoLVM8 = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorLVM8 = New System.Windows.Forms.ComboBox()
        Me.lblLVM8 = New System.Windows.Forms.Label()
        Me.txtDetalhamentoLVM1 = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoLVM1 = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorLVM1 = New System.Windows.Forms.ComboBox()
        Me.lblLVM1 = New System.Windows.Forms.Label()
        Me.txtDetalhamentoLVM2 = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoLVM2 = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorLVM2 = New System.Windows.Forms.ComboBox()
        Me.lblLVM2 = New System.Windows.Forms.Label()
        Me.txtDetalhamentoDFPC = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoDFPC = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorDFPC = New System.Windows.Forms.ComboBox()
        Me.lblDFPC = New System.Windows.Forms.Label()
        Me.txtDetalhamentoDAFI = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoDAFI = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorDAFI = New System.Windows.Forms.ComboBox()
        Me.lblDAFI = New System.Windows.Forms.Label()
        Me.txtDetalhamentoGARE = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoGARE = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorGARE = New System.Windows.Forms.ComboBox()
        Me.lblGARE = New System.Windows.Forms.Label()
        Me.TabArquivos = New System.Windows.Forms.TabPage()
        Me.txtDetalhamentoISS = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoISS = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorISS = New System.Windows.Forms.ComboBox()
        Me.lblISS = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtDetalhamentoDAS = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoDAS = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorDAS = New System.Windows.Forms.ComboBox()
        Me.lblDAS = New System.Windows.Forms.Label()
        Me.txtDetalhamentoDASN = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoDASN = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorDASN = New System.Windows.Forms.ComboBox()
        Me.lblDASN = New System.Windows.Forms.Label()
        Me.txtDetalhamentoPGSN = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoPGSN = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorPGSN = New System.Windows.Forms.ComboBox()
        Me.lblPGSN = New System.Windows.Forms.Label()
        Me.txtDetalhamentoINTF = New System.Windows.Forms.TextBox()
        Me.lblINTF = New System.Windows.Forms.Label()
        Me.cmbOrigemInformacaoINTF = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorINTF = New System.Windows.Forms.ComboBox()
        Me.txtDetalhamentoGIA = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoGIA = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorGIA = New System.Windows.Forms.ComboBox()
        Me.lblGIA = New System.Windows.Forms.Label()
        Me.txtDetalhamentoSINT = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoSINT = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorSINT = New System.Windows.Forms.ComboBox()
        Me.lblSINT = New System.Windows.Forms.Label()
        Me.txtDetalhamentoBLCP = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoBLCP = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorBLCP = New System.Windows.Forms.ComboBox()
        Me.lblBLCP = New System.Windows.Forms.Label()
        Me.txtDetalhamentoLRPS = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoLRPS = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorLRPS = New System.Windows.Forms.ComboBox()
        Me.lblLRPS = New System.Windows.Forms.Label()
        Me.txtDetalhamentoEFDI = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoEFDI = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorEFDI = New System.Windows.Forms.ComboBox()
        Me.lblEFDI = New System.Windows.Forms.Label()
        Me.txtDetalhamentoEFDC = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoEFDC = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorEFDC = New System.Windows.Forms.ComboBox()
        Me.lblEFDC = New System.Windows.Forms.Label()
        Me.txtDetalhamentoINTC = New System.Windows.Forms.TextBox()
        Me.cmbOrigemInformacaoINTC = New System.Windows.Forms.ComboBox()
        Me.cmbExecutorINTC = New System.Windows.Forms.ComboBox()
        Me.lblINTC = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDiaLimiteEntregas = New System.Windows.Forms.TextBox()
        Me.tabAssinatura = New System.Windows.Forms.TabPage()
        Me.grpAssinatura = New System.Windows.Forms.GroupBox()
        Me.btnAssinar = New System.Windows.Forms.Button()
        Me.txtUsuarioAdmin = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtSenhaAdmin = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtLogAssinatura = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolTipBtnSalvarDocumentosExigidos = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipBtnSalvarProcessos = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipBtnSalvarEntregas = New System.Windows.Forms.ToolTip(Me.components)
        Me.ts.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.tabDocumentosExigidos.SuspendLayout()
        Me.tabProcessos.SuspendLayout()
        Me.tabEntregas.SuspendLayout()
        Me.tabControlEntregas.SuspendLayout()
        Me.TabImpressoes.SuspendLayout()
        Me.TabArquivos.SuspendLayout()
        Me.tabAssinatura.SuspendLayout()
        Me.grpAssinatura.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator3, Me.btnRefresh, Me.ToolStripSeparator2})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(805, 25)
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
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Refresh dos Dados"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "Caixa de Entrada:"
        '
        'lblCaixaEntrada
        '
        Me.lblCaixaEntrada.AutoSize = True
        Me.lblCaixaEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaixaEntrada.Location = New System.Drawing.Point(108, 29)
        Me.lblCaixaEntrada.Name = "lblCaixaEntrada"
        Me.lblCaixaEntrada.Size = New System.Drawing.Size(95, 13)
        Me.lblCaixaEntrada.TabIndex = 105
        Me.lblCaixaEntrada.Text = "lblCaixaEntrada"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.tabDocumentosExigidos)
        Me.TabControl.Controls.Add(Me.tabProcessos)
        Me.TabControl.Controls.Add(Me.tabEntregas)
        Me.TabControl.Controls.Add(Me.tabAssinatura)
        Me.TabControl.Location = New System.Drawing.Point(14, 50)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(781, 686)
        Me.TabControl.TabIndex = 107
        '
        'tabDocumentosExigidos
        '
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoNFComS)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoNFComS)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorNFComS)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblNFComS)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoNFComE)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoNFComE)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorNFComE)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblNFComE)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoNF3eE)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoNF3eE)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorNF3eE)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblNF3eE)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoNF3eS)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoNF3eS)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorNF3eS)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblNF3eS)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoCTEEOS)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoCTEEOS)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorCTEEOS)
        Me.tabDocumentosExigidos.Controls.Add(Me.Label28)
        Me.tabDocumentosExigidos.Controls.Add(Me.BtnSalvarDocumentosExigidos)
        Me.tabDocumentosExigidos.Controls.Add(Me.Label9)
        Me.tabDocumentosExigidos.Controls.Add(Me.Label8)
        Me.tabDocumentosExigidos.Controls.Add(Me.Label6)
        Me.tabDocumentosExigidos.Controls.Add(Me.Label7)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoINV)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDiaLimiteDocumentosExigidos)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoCDC)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoLMC)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoNFSS)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoNFC)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoECF)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoSAT)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoCTES)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoNFES)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoNFSE)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoDOC)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoCTEE)
        Me.tabDocumentosExigidos.Controls.Add(Me.txtDetalhamentoNFEE)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblDetalhamento)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoINV)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorINV)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoCDC)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorCDC)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoLMC)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorLMC)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoNFSS)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorNFSS)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoNFC)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorNFC)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoECF)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorECF)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoSAT)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorSAT)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoCTES)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorCTES)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoNFES)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorNFES)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoNFSE)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorNFSE)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoDOC)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorDOC)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoCTEE)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorCTEE)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblOrigemInformacao)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblExecutor)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbOrigemInformacaoNFEE)
        Me.tabDocumentosExigidos.Controls.Add(Me.cmbExecutorNFEE)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblINV)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblCDC)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblLMC)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblNFSS)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblNFC)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblECF)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblSAT)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblCTES)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblNFES)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblNFSE)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblDOC)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblCTEE)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblNFEE)
        Me.tabDocumentosExigidos.Controls.Add(Me.lblTipoDocumento)
        Me.tabDocumentosExigidos.Location = New System.Drawing.Point(4, 22)
        Me.tabDocumentosExigidos.Name = "tabDocumentosExigidos"
        Me.tabDocumentosExigidos.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDocumentosExigidos.Size = New System.Drawing.Size(773, 660)
        Me.tabDocumentosExigidos.TabIndex = 0
        Me.tabDocumentosExigidos.Text = "Documentos Exigidos"
        Me.tabDocumentosExigidos.UseVisualStyleBackColor = True
        '
        'txtDetalhamentoNFComS
        '
        Me.txtDetalhamentoNFComS.Location = New System.Drawing.Point(536, 468)
        Me.txtDetalhamentoNFComS.Name = "txtDetalhamentoNFComS"
        Me.txtDetalhamentoNFComS.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoNFComS.TabIndex = 45
        '
        'cmbOrigemInformacaoNFComS
        '
        Me.cmbOrigemInformacaoNFComS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoNFComS.Location = New System.Drawing.Point(347, 467)
        Me.cmbOrigemInformacaoNFComS.Name = "cmbOrigemInformacaoNFComS"
        Me.cmbOrigemInformacaoNFComS.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoNFComS.TabIndex = 44
        '
        'cmbExecutorNFComS
        '
        Me.cmbExecutorNFComS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorNFComS.Location = New System.Drawing.Point(200, 467)
        Me.cmbExecutorNFComS.Name = "cmbExecutorNFComS"
        Me.cmbExecutorNFComS.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorNFComS.TabIndex = 43
        '
        'lblNFComS
        '
        Me.lblNFComS.AutoSize = True
        Me.lblNFComS.Location = New System.Drawing.Point(14, 470)
        Me.lblNFComS.Name = "lblNFComS"
        Me.lblNFComS.Size = New System.Drawing.Size(142, 13)
        Me.lblNFComS.TabIndex = 179
        Me.lblNFComS.Text = "NFCom (Modelo 62) - Saidas"
        '
        'txtDetalhamentoNFComE
        '
        Me.txtDetalhamentoNFComE.Location = New System.Drawing.Point(537, 225)
        Me.txtDetalhamentoNFComE.Name = "txtDetalhamentoNFComE"
        Me.txtDetalhamentoNFComE.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoNFComE.TabIndex = 21
        '
        'cmbOrigemInformacaoNFComE
        '
        Me.cmbOrigemInformacaoNFComE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoNFComE.Location = New System.Drawing.Point(348, 224)
        Me.cmbOrigemInformacaoNFComE.Name = "cmbOrigemInformacaoNFComE"
        Me.cmbOrigemInformacaoNFComE.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoNFComE.TabIndex = 20
        '
        'cmbExecutorNFComE
        '
        Me.cmbExecutorNFComE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorNFComE.Location = New System.Drawing.Point(201, 224)
        Me.cmbExecutorNFComE.Name = "cmbExecutorNFComE"
        Me.cmbExecutorNFComE.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorNFComE.TabIndex = 19
        '
        'lblNFComE
        '
        Me.lblNFComE.AutoSize = True
        Me.lblNFComE.Location = New System.Drawing.Point(15, 228)
        Me.lblNFComE.Name = "lblNFComE"
        Me.lblNFComE.Size = New System.Drawing.Size(152, 13)
        Me.lblNFComE.TabIndex = 175
        Me.lblNFComE.Text = "NFCom (Modelo 62) - Entradas"
        '
        'txtDetalhamentoNF3eE
        '
        Me.txtDetalhamentoNF3eE.Location = New System.Drawing.Point(537, 198)
        Me.txtDetalhamentoNF3eE.Name = "txtDetalhamentoNF3eE"
        Me.txtDetalhamentoNF3eE.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoNF3eE.TabIndex = 18
        '
        'cmbOrigemInformacaoNF3eE
        '
        Me.cmbOrigemInformacaoNF3eE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoNF3eE.Location = New System.Drawing.Point(348, 197)
        Me.cmbOrigemInformacaoNF3eE.Name = "cmbOrigemInformacaoNF3eE"
        Me.cmbOrigemInformacaoNF3eE.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoNF3eE.TabIndex = 17
        '
        'cmbExecutorNF3eE
        '
        Me.cmbExecutorNF3eE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorNF3eE.Location = New System.Drawing.Point(201, 197)
        Me.cmbExecutorNF3eE.Name = "cmbExecutorNF3eE"
        Me.cmbExecutorNF3eE.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorNF3eE.TabIndex = 16
        '
        'lblNF3eE
        '
        Me.lblNF3eE.AutoSize = True
        Me.lblNF3eE.Location = New System.Drawing.Point(15, 201)
        Me.lblNF3eE.Name = "lblNF3eE"
        Me.lblNF3eE.Size = New System.Drawing.Size(146, 13)
        Me.lblNF3eE.TabIndex = 171
        Me.lblNF3eE.Text = "NF3-e (Modelo 66) - Entradas"
        '
        'txtDetalhamentoNF3eS
        '
        Me.txtDetalhamentoNF3eS.Location = New System.Drawing.Point(537, 441)
        Me.txtDetalhamentoNF3eS.Name = "txtDetalhamentoNF3eS"
        Me.txtDetalhamentoNF3eS.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoNF3eS.TabIndex = 42
        '
        'cmbOrigemInformacaoNF3eS
        '
        Me.cmbOrigemInformacaoNF3eS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoNF3eS.Location = New System.Drawing.Point(348, 440)
        Me.cmbOrigemInformacaoNF3eS.Name = "cmbOrigemInformacaoNF3eS"
        Me.cmbOrigemInformacaoNF3eS.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoNF3eS.TabIndex = 41
        '
        'cmbExecutorNF3eS
        '
        Me.cmbExecutorNF3eS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorNF3eS.Location = New System.Drawing.Point(201, 440)
        Me.cmbExecutorNF3eS.Name = "cmbExecutorNF3eS"
        Me.cmbExecutorNF3eS.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorNF3eS.TabIndex = 40
        '
        'lblNF3eS
        '
        Me.lblNF3eS.AutoSize = True
        Me.lblNF3eS.Location = New System.Drawing.Point(15, 443)
        Me.lblNF3eS.Name = "lblNF3eS"
        Me.lblNF3eS.Size = New System.Drawing.Size(136, 13)
        Me.lblNF3eS.TabIndex = 167
        Me.lblNF3eS.Text = "NF3-e (Modelo 66) - Saidas"
        '
        'txtDetalhamentoCTEEOS
        '
        Me.txtDetalhamentoCTEEOS.Location = New System.Drawing.Point(537, 117)
        Me.txtDetalhamentoCTEEOS.Name = "txtDetalhamentoCTEEOS"
        Me.txtDetalhamentoCTEEOS.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoCTEEOS.TabIndex = 166
        '
        'cmbOrigemInformacaoCTEEOS
        '
        Me.cmbOrigemInformacaoCTEEOS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoCTEEOS.Location = New System.Drawing.Point(348, 116)
        Me.cmbOrigemInformacaoCTEEOS.Name = "cmbOrigemInformacaoCTEEOS"
        Me.cmbOrigemInformacaoCTEEOS.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoCTEEOS.TabIndex = 165
        '
        'cmbExecutorCTEEOS
        '
        Me.cmbExecutorCTEEOS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorCTEEOS.Location = New System.Drawing.Point(201, 116)
        Me.cmbExecutorCTEEOS.Name = "cmbExecutorCTEEOS"
        Me.cmbExecutorCTEEOS.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorCTEEOS.TabIndex = 164
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(15, 119)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(158, 13)
        Me.Label28.TabIndex = 163
        Me.Label28.Text = "CT-e OS (Modelo 67) - Entradas"
        '
        'BtnSalvarDocumentosExigidos
        '
        Me.BtnSalvarDocumentosExigidos.Image = My.Resources.Resources.saveHS
        Me.BtnSalvarDocumentosExigidos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSalvarDocumentosExigidos.Location = New System.Drawing.Point(200, 616)
        Me.BtnSalvarDocumentosExigidos.Name = "BtnSalvarDocumentosExigidos"
        Me.BtnSalvarDocumentosExigidos.Size = New System.Drawing.Size(65, 23)
        Me.BtnSalvarDocumentosExigidos.TabIndex = 162
        Me.BtnSalvarDocumentosExigidos.Text = "Salvar"
        Me.BtnSalvarDocumentosExigidos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSalvarDocumentosExigidos.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 620)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 19)
        Me.Label9.TabIndex = 161
        Me.Label9.Text = "Dia Limite :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 499)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(760, 19)
        Me.Label8.TabIndex = 160
        Me.Label8.Text = "OUTRAS INFORMAÇÕES"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 253)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(760, 19)
        Me.Label6.TabIndex = 159
        Me.Label6.Text = "DOCUMENTOS DE SAÍDA"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(760, 19)
        Me.Label7.TabIndex = 158
        Me.Label7.Text = "DOCUMENTOS DE ENTRADA"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDetalhamentoINV
        '
        Me.txtDetalhamentoINV.Location = New System.Drawing.Point(536, 580)
        Me.txtDetalhamentoINV.Name = "txtDetalhamentoINV"
        Me.txtDetalhamentoINV.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoINV.TabIndex = 52
        '
        'txtDiaLimiteDocumentosExigidos
        '
        Me.txtDiaLimiteDocumentosExigidos.Location = New System.Drawing.Point(89, 619)
        Me.txtDiaLimiteDocumentosExigidos.Name = "txtDiaLimiteDocumentosExigidos"
        Me.txtDiaLimiteDocumentosExigidos.Size = New System.Drawing.Size(101, 20)
        Me.txtDiaLimiteDocumentosExigidos.TabIndex = 3
        '
        'txtDetalhamentoCDC
        '
        Me.txtDetalhamentoCDC.Location = New System.Drawing.Point(536, 553)
        Me.txtDetalhamentoCDC.Name = "txtDetalhamentoCDC"
        Me.txtDetalhamentoCDC.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoCDC.TabIndex = 48
        '
        'txtDetalhamentoLMC
        '
        Me.txtDetalhamentoLMC.Location = New System.Drawing.Point(536, 526)
        Me.txtDetalhamentoLMC.Name = "txtDetalhamentoLMC"
        Me.txtDetalhamentoLMC.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoLMC.TabIndex = 44
        '
        'txtDetalhamentoNFSS
        '
        Me.txtDetalhamentoNFSS.Location = New System.Drawing.Point(537, 414)
        Me.txtDetalhamentoNFSS.Name = "txtDetalhamentoNFSS"
        Me.txtDetalhamentoNFSS.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoNFSS.TabIndex = 39
        '
        'txtDetalhamentoNFC
        '
        Me.txtDetalhamentoNFC.Location = New System.Drawing.Point(537, 386)
        Me.txtDetalhamentoNFC.Name = "txtDetalhamentoNFC"
        Me.txtDetalhamentoNFC.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoNFC.TabIndex = 36
        '
        'txtDetalhamentoECF
        '
        Me.txtDetalhamentoECF.Location = New System.Drawing.Point(537, 359)
        Me.txtDetalhamentoECF.Name = "txtDetalhamentoECF"
        Me.txtDetalhamentoECF.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoECF.TabIndex = 32
        '
        'txtDetalhamentoSAT
        '
        Me.txtDetalhamentoSAT.Location = New System.Drawing.Point(537, 332)
        Me.txtDetalhamentoSAT.Name = "txtDetalhamentoSAT"
        Me.txtDetalhamentoSAT.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoSAT.TabIndex = 28
        '
        'txtDetalhamentoCTES
        '
        Me.txtDetalhamentoCTES.Location = New System.Drawing.Point(537, 305)
        Me.txtDetalhamentoCTES.Name = "txtDetalhamentoCTES"
        Me.txtDetalhamentoCTES.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoCTES.TabIndex = 24
        '
        'txtDetalhamentoNFES
        '
        Me.txtDetalhamentoNFES.Location = New System.Drawing.Point(537, 279)
        Me.txtDetalhamentoNFES.Name = "txtDetalhamentoNFES"
        Me.txtDetalhamentoNFES.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoNFES.TabIndex = 20
        '
        'txtDetalhamentoNFSE
        '
        Me.txtDetalhamentoNFSE.Location = New System.Drawing.Point(537, 171)
        Me.txtDetalhamentoNFSE.Name = "txtDetalhamentoNFSE"
        Me.txtDetalhamentoNFSE.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoNFSE.TabIndex = 15
        '
        'txtDetalhamentoDOC
        '
        Me.txtDetalhamentoDOC.Location = New System.Drawing.Point(537, 144)
        Me.txtDetalhamentoDOC.Name = "txtDetalhamentoDOC"
        Me.txtDetalhamentoDOC.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoDOC.TabIndex = 12
        '
        'txtDetalhamentoCTEE
        '
        Me.txtDetalhamentoCTEE.Location = New System.Drawing.Point(537, 90)
        Me.txtDetalhamentoCTEE.Name = "txtDetalhamentoCTEE"
        Me.txtDetalhamentoCTEE.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoCTEE.TabIndex = 8
        '
        'txtDetalhamentoNFEE
        '
        Me.txtDetalhamentoNFEE.Location = New System.Drawing.Point(537, 62)
        Me.txtDetalhamentoNFEE.Name = "txtDetalhamentoNFEE"
        Me.txtDetalhamentoNFEE.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoNFEE.TabIndex = 4
        '
        'lblDetalhamento
        '
        Me.lblDetalhamento.AutoSize = True
        Me.lblDetalhamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetalhamento.Location = New System.Drawing.Point(534, 11)
        Me.lblDetalhamento.Name = "lblDetalhamento"
        Me.lblDetalhamento.Size = New System.Drawing.Size(97, 15)
        Me.lblDetalhamento.TabIndex = 147
        Me.lblDetalhamento.Text = "Detalhamento"
        '
        'cmbOrigemInformacaoINV
        '
        Me.cmbOrigemInformacaoINV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoINV.Location = New System.Drawing.Point(347, 579)
        Me.cmbOrigemInformacaoINV.Name = "cmbOrigemInformacaoINV"
        Me.cmbOrigemInformacaoINV.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoINV.TabIndex = 50
        '
        'cmbExecutorINV
        '
        Me.cmbExecutorINV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorINV.Location = New System.Drawing.Point(200, 579)
        Me.cmbExecutorINV.Name = "cmbExecutorINV"
        Me.cmbExecutorINV.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorINV.TabIndex = 49
        '
        'cmbOrigemInformacaoCDC
        '
        Me.cmbOrigemInformacaoCDC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoCDC.Location = New System.Drawing.Point(347, 552)
        Me.cmbOrigemInformacaoCDC.Name = "cmbOrigemInformacaoCDC"
        Me.cmbOrigemInformacaoCDC.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoCDC.TabIndex = 46
        '
        'cmbExecutorCDC
        '
        Me.cmbExecutorCDC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorCDC.Location = New System.Drawing.Point(200, 552)
        Me.cmbExecutorCDC.Name = "cmbExecutorCDC"
        Me.cmbExecutorCDC.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorCDC.TabIndex = 45
        '
        'cmbOrigemInformacaoLMC
        '
        Me.cmbOrigemInformacaoLMC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoLMC.Location = New System.Drawing.Point(347, 525)
        Me.cmbOrigemInformacaoLMC.Name = "cmbOrigemInformacaoLMC"
        Me.cmbOrigemInformacaoLMC.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoLMC.TabIndex = 42
        '
        'cmbExecutorLMC
        '
        Me.cmbExecutorLMC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorLMC.Location = New System.Drawing.Point(200, 525)
        Me.cmbExecutorLMC.Name = "cmbExecutorLMC"
        Me.cmbExecutorLMC.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorLMC.TabIndex = 41
        '
        'cmbOrigemInformacaoNFSS
        '
        Me.cmbOrigemInformacaoNFSS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoNFSS.Location = New System.Drawing.Point(348, 413)
        Me.cmbOrigemInformacaoNFSS.Name = "cmbOrigemInformacaoNFSS"
        Me.cmbOrigemInformacaoNFSS.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoNFSS.TabIndex = 38
        '
        'cmbExecutorNFSS
        '
        Me.cmbExecutorNFSS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorNFSS.Location = New System.Drawing.Point(201, 413)
        Me.cmbExecutorNFSS.Name = "cmbExecutorNFSS"
        Me.cmbExecutorNFSS.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorNFSS.TabIndex = 37
        '
        'cmbOrigemInformacaoNFC
        '
        Me.cmbOrigemInformacaoNFC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoNFC.Location = New System.Drawing.Point(348, 386)
        Me.cmbOrigemInformacaoNFC.Name = "cmbOrigemInformacaoNFC"
        Me.cmbOrigemInformacaoNFC.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoNFC.TabIndex = 34
        '
        'cmbExecutorNFC
        '
        Me.cmbExecutorNFC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorNFC.Location = New System.Drawing.Point(201, 386)
        Me.cmbExecutorNFC.Name = "cmbExecutorNFC"
        Me.cmbExecutorNFC.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorNFC.TabIndex = 33
        '
        'cmbOrigemInformacaoECF
        '
        Me.cmbOrigemInformacaoECF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoECF.Location = New System.Drawing.Point(348, 359)
        Me.cmbOrigemInformacaoECF.Name = "cmbOrigemInformacaoECF"
        Me.cmbOrigemInformacaoECF.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoECF.TabIndex = 30
        '
        'cmbExecutorECF
        '
        Me.cmbExecutorECF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorECF.Location = New System.Drawing.Point(201, 359)
        Me.cmbExecutorECF.Name = "cmbExecutorECF"
        Me.cmbExecutorECF.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorECF.TabIndex = 29
        '
        'cmbOrigemInformacaoSAT
        '
        Me.cmbOrigemInformacaoSAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoSAT.Location = New System.Drawing.Point(348, 332)
        Me.cmbOrigemInformacaoSAT.Name = "cmbOrigemInformacaoSAT"
        Me.cmbOrigemInformacaoSAT.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoSAT.TabIndex = 26
        '
        'cmbExecutorSAT
        '
        Me.cmbExecutorSAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorSAT.Location = New System.Drawing.Point(201, 332)
        Me.cmbExecutorSAT.Name = "cmbExecutorSAT"
        Me.cmbExecutorSAT.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorSAT.TabIndex = 25
        '
        'cmbOrigemInformacaoCTES
        '
        Me.cmbOrigemInformacaoCTES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoCTES.Location = New System.Drawing.Point(348, 305)
        Me.cmbOrigemInformacaoCTES.Name = "cmbOrigemInformacaoCTES"
        Me.cmbOrigemInformacaoCTES.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoCTES.TabIndex = 22
        '
        'cmbExecutorCTES
        '
        Me.cmbExecutorCTES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorCTES.Location = New System.Drawing.Point(201, 305)
        Me.cmbExecutorCTES.Name = "cmbExecutorCTES"
        Me.cmbExecutorCTES.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorCTES.TabIndex = 21
        '
        'cmbOrigemInformacaoNFES
        '
        Me.cmbOrigemInformacaoNFES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoNFES.Location = New System.Drawing.Point(348, 278)
        Me.cmbOrigemInformacaoNFES.Name = "cmbOrigemInformacaoNFES"
        Me.cmbOrigemInformacaoNFES.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoNFES.TabIndex = 18
        '
        'cmbExecutorNFES
        '
        Me.cmbExecutorNFES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorNFES.Location = New System.Drawing.Point(201, 278)
        Me.cmbExecutorNFES.Name = "cmbExecutorNFES"
        Me.cmbExecutorNFES.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorNFES.TabIndex = 17
        '
        'cmbOrigemInformacaoNFSE
        '
        Me.cmbOrigemInformacaoNFSE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoNFSE.Location = New System.Drawing.Point(348, 170)
        Me.cmbOrigemInformacaoNFSE.Name = "cmbOrigemInformacaoNFSE"
        Me.cmbOrigemInformacaoNFSE.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoNFSE.TabIndex = 14
        '
        'cmbExecutorNFSE
        '
        Me.cmbExecutorNFSE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorNFSE.Location = New System.Drawing.Point(201, 170)
        Me.cmbExecutorNFSE.Name = "cmbExecutorNFSE"
        Me.cmbExecutorNFSE.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorNFSE.TabIndex = 13
        '
        'cmbOrigemInformacaoDOC
        '
        Me.cmbOrigemInformacaoDOC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoDOC.Location = New System.Drawing.Point(348, 143)
        Me.cmbOrigemInformacaoDOC.Name = "cmbOrigemInformacaoDOC"
        Me.cmbOrigemInformacaoDOC.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoDOC.TabIndex = 10
        '
        'cmbExecutorDOC
        '
        Me.cmbExecutorDOC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorDOC.Location = New System.Drawing.Point(201, 143)
        Me.cmbExecutorDOC.Name = "cmbExecutorDOC"
        Me.cmbExecutorDOC.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorDOC.TabIndex = 9
        '
        'cmbOrigemInformacaoCTEE
        '
        Me.cmbOrigemInformacaoCTEE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoCTEE.Location = New System.Drawing.Point(348, 89)
        Me.cmbOrigemInformacaoCTEE.Name = "cmbOrigemInformacaoCTEE"
        Me.cmbOrigemInformacaoCTEE.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoCTEE.TabIndex = 6
        '
        'cmbExecutorCTEE
        '
        Me.cmbExecutorCTEE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorCTEE.Location = New System.Drawing.Point(201, 89)
        Me.cmbExecutorCTEE.Name = "cmbExecutorCTEE"
        Me.cmbExecutorCTEE.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorCTEE.TabIndex = 5
        '
        'lblOrigemInformacao
        '
        Me.lblOrigemInformacao.AutoSize = True
        Me.lblOrigemInformacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrigemInformacao.Location = New System.Drawing.Point(345, 11)
        Me.lblOrigemInformacao.Name = "lblOrigemInformacao"
        Me.lblOrigemInformacao.Size = New System.Drawing.Size(130, 15)
        Me.lblOrigemInformacao.TabIndex = 9
        Me.lblOrigemInformacao.Text = "Origem Informação"
        '
        'lblExecutor
        '
        Me.lblExecutor.AutoSize = True
        Me.lblExecutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExecutor.Location = New System.Drawing.Point(198, 11)
        Me.lblExecutor.Name = "lblExecutor"
        Me.lblExecutor.Size = New System.Drawing.Size(63, 15)
        Me.lblExecutor.TabIndex = 8
        Me.lblExecutor.Text = "Executor"
        '
        'cmbOrigemInformacaoNFEE
        '
        Me.cmbOrigemInformacaoNFEE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoNFEE.Location = New System.Drawing.Point(348, 62)
        Me.cmbOrigemInformacaoNFEE.Name = "cmbOrigemInformacaoNFEE"
        Me.cmbOrigemInformacaoNFEE.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoNFEE.TabIndex = 2
        '
        'cmbExecutorNFEE
        '
        Me.cmbExecutorNFEE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorNFEE.Location = New System.Drawing.Point(201, 62)
        Me.cmbExecutorNFEE.Name = "cmbExecutorNFEE"
        Me.cmbExecutorNFEE.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorNFEE.TabIndex = 1
        '
        'lblINV
        '
        Me.lblINV.AutoSize = True
        Me.lblINV.Location = New System.Drawing.Point(14, 582)
        Me.lblINV.Name = "lblINV"
        Me.lblINV.Size = New System.Drawing.Size(173, 13)
        Me.lblINV.TabIndex = 5
        Me.lblINV.Text = "INV – Inventario nas Competências"
        '
        'lblCDC
        '
        Me.lblCDC.AutoSize = True
        Me.lblCDC.Location = New System.Drawing.Point(14, 556)
        Me.lblCDC.Name = "lblCDC"
        Me.lblCDC.Size = New System.Drawing.Size(172, 13)
        Me.lblCDC.TabIndex = 5
        Me.lblCDC.Text = "CDC – Mov Cartões Debito/Credito"
        '
        'lblLMC
        '
        Me.lblLMC.AutoSize = True
        Me.lblLMC.Location = New System.Drawing.Point(14, 529)
        Me.lblLMC.Name = "lblLMC"
        Me.lblLMC.Size = New System.Drawing.Size(159, 13)
        Me.lblLMC.TabIndex = 5
        Me.lblLMC.Text = "LMC – Movimento Combustíveis"
        '
        'lblNFSS
        '
        Me.lblNFSS.AutoSize = True
        Me.lblNFSS.Location = New System.Drawing.Point(15, 416)
        Me.lblNFSS.Name = "lblNFSS"
        Me.lblNFSS.Size = New System.Drawing.Size(151, 13)
        Me.lblNFSS.TabIndex = 5
        Me.lblNFSS.Text = "NF Serviço Prestados - Saidas"
        '
        'lblNFC
        '
        Me.lblNFC.AutoSize = True
        Me.lblNFC.Location = New System.Drawing.Point(15, 389)
        Me.lblNFC.Name = "lblNFC"
        Me.lblNFC.Size = New System.Drawing.Size(96, 13)
        Me.lblNFC.TabIndex = 5
        Me.lblNFC.Text = "NFC-e (Modelo 65)"
        '
        'lblECF
        '
        Me.lblECF.AutoSize = True
        Me.lblECF.Location = New System.Drawing.Point(15, 362)
        Me.lblECF.Name = "lblECF"
        Me.lblECF.Size = New System.Drawing.Size(88, 13)
        Me.lblECF.TabIndex = 5
        Me.lblECF.Text = "ECF (Modelo 2D)"
        '
        'lblSAT
        '
        Me.lblSAT.AutoSize = True
        Me.lblSAT.Location = New System.Drawing.Point(13, 335)
        Me.lblSAT.Name = "lblSAT"
        Me.lblSAT.Size = New System.Drawing.Size(87, 13)
        Me.lblSAT.TabIndex = 5
        Me.lblSAT.Text = "SAT (Modelo 59)"
        '
        'lblCTES
        '
        Me.lblCTES.AutoSize = True
        Me.lblCTES.Location = New System.Drawing.Point(15, 308)
        Me.lblCTES.Name = "lblCTES"
        Me.lblCTES.Size = New System.Drawing.Size(130, 13)
        Me.lblCTES.TabIndex = 5
        Me.lblCTES.Text = "CT-e (Modelo 57) - Saidas"
        '
        'lblNFES
        '
        Me.lblNFES.AutoSize = True
        Me.lblNFES.Location = New System.Drawing.Point(15, 281)
        Me.lblNFES.Name = "lblNFES"
        Me.lblNFES.Size = New System.Drawing.Size(130, 13)
        Me.lblNFES.TabIndex = 5
        Me.lblNFES.Text = "NF-e (Modelo 55) - Saidas"
        '
        'lblNFSE
        '
        Me.lblNFSE.AutoSize = True
        Me.lblNFSE.Location = New System.Drawing.Point(15, 174)
        Me.lblNFSE.Name = "lblNFSE"
        Me.lblNFSE.Size = New System.Drawing.Size(176, 13)
        Me.lblNFSE.TabIndex = 4
        Me.lblNFSE.Text = "NF Serviços Contratados - Entradas"
        '
        'lblDOC
        '
        Me.lblDOC.AutoSize = True
        Me.lblDOC.Location = New System.Drawing.Point(13, 146)
        Me.lblDOC.Name = "lblDOC"
        Me.lblDOC.Size = New System.Drawing.Size(166, 13)
        Me.lblDOC.TabIndex = 3
        Me.lblDOC.Text = "DOC Manuais (Diversos Modelos)"
        '
        'lblCTEE
        '
        Me.lblCTEE.AutoSize = True
        Me.lblCTEE.Location = New System.Drawing.Point(15, 92)
        Me.lblCTEE.Name = "lblCTEE"
        Me.lblCTEE.Size = New System.Drawing.Size(140, 13)
        Me.lblCTEE.TabIndex = 2
        Me.lblCTEE.Text = "CT-e (Modelo 57) - Entradas"
        '
        'lblNFEE
        '
        Me.lblNFEE.AutoSize = True
        Me.lblNFEE.Location = New System.Drawing.Point(15, 65)
        Me.lblNFEE.Name = "lblNFEE"
        Me.lblNFEE.Size = New System.Drawing.Size(140, 13)
        Me.lblNFEE.TabIndex = 1
        Me.lblNFEE.Text = "NF-e (Modelo 55) - Entradas"
        '
        'lblTipoDocumento
        '
        Me.lblTipoDocumento.AutoSize = True
        Me.lblTipoDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoDocumento.Location = New System.Drawing.Point(15, 11)
        Me.lblTipoDocumento.Name = "lblTipoDocumento"
        Me.lblTipoDocumento.Size = New System.Drawing.Size(116, 15)
        Me.lblTipoDocumento.TabIndex = 0
        Me.lblTipoDocumento.Text = "Tipo Documento "
        '
        'tabProcessos
        '
        Me.tabProcessos.Controls.Add(Me.btnSalvaProcessos)
        Me.tabProcessos.Controls.Add(Me.txtDetalhamentoCIAP)
        Me.tabProcessos.Controls.Add(Me.cmbOrigemInformacaoCIAP)
        Me.tabProcessos.Controls.Add(Me.cmbExecutorCIAP)
        Me.tabProcessos.Controls.Add(Me.lblCIAP)
        Me.tabProcessos.Controls.Add(Me.txtDetalhamentoGCD)
        Me.tabProcessos.Controls.Add(Me.txtDetalhamentoEMLT)
        Me.tabProcessos.Controls.Add(Me.txtDetalhamentoSPK)
        Me.tabProcessos.Controls.Add(Me.txtDetalhamentoRPRD)
        Me.tabProcessos.Controls.Add(Me.txtDetalhamentoMFST)
        Me.tabProcessos.Controls.Add(Me.txtDetalhamentoPRD)
        Me.tabProcessos.Controls.Add(Me.txtDetalhamentoCAT)
        Me.tabProcessos.Controls.Add(Me.Label14)
        Me.tabProcessos.Controls.Add(Me.txtDetalhamentoUSU)
        Me.tabProcessos.Controls.Add(Me.Label11)
        Me.tabProcessos.Controls.Add(Me.txtDiaLimiteProcessos)
        Me.tabProcessos.Controls.Add(Me.cmbOrigemInformacaoGCD)
        Me.tabProcessos.Controls.Add(Me.cmbExecutorGCD)
        Me.tabProcessos.Controls.Add(Me.cmbOrigemInformacaoEMLT)
        Me.tabProcessos.Controls.Add(Me.cmbExecutorEMLT)
        Me.tabProcessos.Controls.Add(Me.cmbOrigemInformacaoSPK)
        Me.tabProcessos.Controls.Add(Me.cmbExecutorSPK)
        Me.tabProcessos.Controls.Add(Me.cmbOrigemInformacaoMFST)
        Me.tabProcessos.Controls.Add(Me.cmbExecutorMFST)
        Me.tabProcessos.Controls.Add(Me.cmbOrigemInformacaoRPRD)
        Me.tabProcessos.Controls.Add(Me.cmbExecutorRPRD)
        Me.tabProcessos.Controls.Add(Me.cmbOrigemInformacaoPRD)
        Me.tabProcessos.Controls.Add(Me.cmbExecutorPRD)
        Me.tabProcessos.Controls.Add(Me.cmbOrigemInformacaoCAT)
        Me.tabProcessos.Controls.Add(Me.cmbExecutorCAT)
        Me.tabProcessos.Controls.Add(Me.lblGCD)
        Me.tabProcessos.Controls.Add(Me.lblEMLT)
        Me.tabProcessos.Controls.Add(Me.lblCAT)
        Me.tabProcessos.Controls.Add(Me.lblSPK)
        Me.tabProcessos.Controls.Add(Me.lblRPRD)
        Me.tabProcessos.Controls.Add(Me.lblMFST)
        Me.tabProcessos.Controls.Add(Me.lblPRD)
        Me.tabProcessos.Controls.Add(Me.Label10)
        Me.tabProcessos.Controls.Add(Me.Label12)
        Me.tabProcessos.Controls.Add(Me.Label13)
        Me.tabProcessos.Controls.Add(Me.cmbOrigemInformacaoUSU)
        Me.tabProcessos.Controls.Add(Me.cmbExecutorUSU)
        Me.tabProcessos.Controls.Add(Me.lblUSU)
        Me.tabProcessos.Controls.Add(Me.Label15)
        Me.tabProcessos.Location = New System.Drawing.Point(4, 22)
        Me.tabProcessos.Name = "tabProcessos"
        Me.tabProcessos.Padding = New System.Windows.Forms.Padding(3)
        Me.tabProcessos.Size = New System.Drawing.Size(773, 660)
        Me.tabProcessos.TabIndex = 1
        Me.tabProcessos.Text = "Processos"
        Me.tabProcessos.UseVisualStyleBackColor = True
        '
        'btnSalvaProcessos
        '
        Me.btnSalvaProcessos.Image = My.Resources.Resources.saveHS
        Me.btnSalvaProcessos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalvaProcessos.Location = New System.Drawing.Point(201, 461)
        Me.btnSalvaProcessos.Name = "btnSalvaProcessos"
        Me.btnSalvaProcessos.Size = New System.Drawing.Size(65, 23)
        Me.btnSalvaProcessos.TabIndex = 304
        Me.btnSalvaProcessos.Text = "Salvar"
        Me.btnSalvaProcessos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalvaProcessos.UseVisualStyleBackColor = True
        '
        'txtDetalhamentoCIAP
        '
        Me.txtDetalhamentoCIAP.Location = New System.Drawing.Point(537, 301)
        Me.txtDetalhamentoCIAP.Name = "txtDetalhamentoCIAP"
        Me.txtDetalhamentoCIAP.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoCIAP.TabIndex = 303
        '
        'cmbOrigemInformacaoCIAP
        '
        Me.cmbOrigemInformacaoCIAP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoCIAP.Location = New System.Drawing.Point(348, 301)
        Me.cmbOrigemInformacaoCIAP.Name = "cmbOrigemInformacaoCIAP"
        Me.cmbOrigemInformacaoCIAP.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoCIAP.TabIndex = 302
        '
        'cmbExecutorCIAP
        '
        Me.cmbExecutorCIAP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorCIAP.Location = New System.Drawing.Point(201, 301)
        Me.cmbExecutorCIAP.Name = "cmbExecutorCIAP"
        Me.cmbExecutorCIAP.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorCIAP.TabIndex = 300
        '
        'lblCIAP
        '
        Me.lblCIAP.AutoSize = True
        Me.lblCIAP.Location = New System.Drawing.Point(15, 304)
        Me.lblCIAP.Name = "lblCIAP"
        Me.lblCIAP.Size = New System.Drawing.Size(34, 13)
        Me.lblCIAP.TabIndex = 301
        Me.lblCIAP.Text = "CIAP "
        '
        'txtDetalhamentoGCD
        '
        Me.txtDetalhamentoGCD.Location = New System.Drawing.Point(537, 277)
        Me.txtDetalhamentoGCD.Name = "txtDetalhamentoGCD"
        Me.txtDetalhamentoGCD.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoGCD.TabIndex = 193
        '
        'txtDetalhamentoEMLT
        '
        Me.txtDetalhamentoEMLT.Location = New System.Drawing.Point(537, 248)
        Me.txtDetalhamentoEMLT.Name = "txtDetalhamentoEMLT"
        Me.txtDetalhamentoEMLT.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoEMLT.TabIndex = 192
        '
        'txtDetalhamentoSPK
        '
        Me.txtDetalhamentoSPK.Location = New System.Drawing.Point(537, 218)
        Me.txtDetalhamentoSPK.Name = "txtDetalhamentoSPK"
        Me.txtDetalhamentoSPK.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoSPK.TabIndex = 191
        '
        'txtDetalhamentoRPRD
        '
        Me.txtDetalhamentoRPRD.Location = New System.Drawing.Point(537, 159)
        Me.txtDetalhamentoRPRD.Name = "txtDetalhamentoRPRD"
        Me.txtDetalhamentoRPRD.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoRPRD.TabIndex = 190
        '
        'txtDetalhamentoMFST
        '
        Me.txtDetalhamentoMFST.Location = New System.Drawing.Point(537, 188)
        Me.txtDetalhamentoMFST.Name = "txtDetalhamentoMFST"
        Me.txtDetalhamentoMFST.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoMFST.TabIndex = 189
        '
        'txtDetalhamentoPRD
        '
        Me.txtDetalhamentoPRD.Location = New System.Drawing.Point(537, 132)
        Me.txtDetalhamentoPRD.Name = "txtDetalhamentoPRD"
        Me.txtDetalhamentoPRD.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoPRD.TabIndex = 188
        '
        'txtDetalhamentoCAT
        '
        Me.txtDetalhamentoCAT.Location = New System.Drawing.Point(537, 103)
        Me.txtDetalhamentoCAT.Name = "txtDetalhamentoCAT"
        Me.txtDetalhamentoCAT.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoCAT.TabIndex = 187
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(534, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 15)
        Me.Label14.TabIndex = 186
        Me.Label14.Text = "Detalhamento"
        '
        'txtDetalhamentoUSU
        '
        Me.txtDetalhamentoUSU.Location = New System.Drawing.Point(537, 74)
        Me.txtDetalhamentoUSU.Name = "txtDetalhamentoUSU"
        Me.txtDetalhamentoUSU.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoUSU.TabIndex = 185
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 465)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 19)
        Me.Label11.TabIndex = 184
        Me.Label11.Text = "Dia Limite :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDiaLimiteProcessos
        '
        Me.txtDiaLimiteProcessos.Location = New System.Drawing.Point(90, 464)
        Me.txtDiaLimiteProcessos.Name = "txtDiaLimiteProcessos"
        Me.txtDiaLimiteProcessos.Size = New System.Drawing.Size(101, 20)
        Me.txtDiaLimiteProcessos.TabIndex = 183
        '
        'cmbOrigemInformacaoGCD
        '
        Me.cmbOrigemInformacaoGCD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoGCD.Location = New System.Drawing.Point(348, 274)
        Me.cmbOrigemInformacaoGCD.Name = "cmbOrigemInformacaoGCD"
        Me.cmbOrigemInformacaoGCD.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoGCD.TabIndex = 182
        '
        'cmbExecutorGCD
        '
        Me.cmbExecutorGCD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorGCD.Location = New System.Drawing.Point(201, 274)
        Me.cmbExecutorGCD.Name = "cmbExecutorGCD"
        Me.cmbExecutorGCD.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorGCD.TabIndex = 181
        '
        'cmbOrigemInformacaoEMLT
        '
        Me.cmbOrigemInformacaoEMLT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoEMLT.Location = New System.Drawing.Point(348, 245)
        Me.cmbOrigemInformacaoEMLT.Name = "cmbOrigemInformacaoEMLT"
        Me.cmbOrigemInformacaoEMLT.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoEMLT.TabIndex = 180
        '
        'cmbExecutorEMLT
        '
        Me.cmbExecutorEMLT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorEMLT.Location = New System.Drawing.Point(201, 245)
        Me.cmbExecutorEMLT.Name = "cmbExecutorEMLT"
        Me.cmbExecutorEMLT.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorEMLT.TabIndex = 179
        '
        'cmbOrigemInformacaoSPK
        '
        Me.cmbOrigemInformacaoSPK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoSPK.Location = New System.Drawing.Point(348, 215)
        Me.cmbOrigemInformacaoSPK.Name = "cmbOrigemInformacaoSPK"
        Me.cmbOrigemInformacaoSPK.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoSPK.TabIndex = 178
        '
        'cmbExecutorSPK
        '
        Me.cmbExecutorSPK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorSPK.Location = New System.Drawing.Point(201, 215)
        Me.cmbExecutorSPK.Name = "cmbExecutorSPK"
        Me.cmbExecutorSPK.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorSPK.TabIndex = 177
        '
        'cmbOrigemInformacaoMFST
        '
        Me.cmbOrigemInformacaoMFST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoMFST.Location = New System.Drawing.Point(348, 185)
        Me.cmbOrigemInformacaoMFST.Name = "cmbOrigemInformacaoMFST"
        Me.cmbOrigemInformacaoMFST.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoMFST.TabIndex = 176
        '
        'cmbExecutorMFST
        '
        Me.cmbExecutorMFST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorMFST.Location = New System.Drawing.Point(201, 185)
        Me.cmbExecutorMFST.Name = "cmbExecutorMFST"
        Me.cmbExecutorMFST.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorMFST.TabIndex = 175
        '
        'cmbOrigemInformacaoRPRD
        '
        Me.cmbOrigemInformacaoRPRD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoRPRD.Location = New System.Drawing.Point(348, 156)
        Me.cmbOrigemInformacaoRPRD.Name = "cmbOrigemInformacaoRPRD"
        Me.cmbOrigemInformacaoRPRD.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoRPRD.TabIndex = 174
        '
        'cmbExecutorRPRD
        '
        Me.cmbExecutorRPRD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorRPRD.Location = New System.Drawing.Point(201, 156)
        Me.cmbExecutorRPRD.Name = "cmbExecutorRPRD"
        Me.cmbExecutorRPRD.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorRPRD.TabIndex = 173
        '
        'cmbOrigemInformacaoPRD
        '
        Me.cmbOrigemInformacaoPRD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoPRD.Location = New System.Drawing.Point(348, 129)
        Me.cmbOrigemInformacaoPRD.Name = "cmbOrigemInformacaoPRD"
        Me.cmbOrigemInformacaoPRD.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoPRD.TabIndex = 172
        '
        'cmbExecutorPRD
        '
        Me.cmbExecutorPRD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorPRD.Location = New System.Drawing.Point(201, 129)
        Me.cmbExecutorPRD.Name = "cmbExecutorPRD"
        Me.cmbExecutorPRD.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorPRD.TabIndex = 171
        '
        'cmbOrigemInformacaoCAT
        '
        Me.cmbOrigemInformacaoCAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoCAT.Location = New System.Drawing.Point(348, 100)
        Me.cmbOrigemInformacaoCAT.Name = "cmbOrigemInformacaoCAT"
        Me.cmbOrigemInformacaoCAT.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoCAT.TabIndex = 170
        '
        'cmbExecutorCAT
        '
        Me.cmbExecutorCAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorCAT.Location = New System.Drawing.Point(201, 100)
        Me.cmbExecutorCAT.Name = "cmbExecutorCAT"
        Me.cmbExecutorCAT.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorCAT.TabIndex = 169
        '
        'lblGCD
        '
        Me.lblGCD.AutoSize = True
        Me.lblGCD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGCD.Location = New System.Drawing.Point(15, 277)
        Me.lblGCD.Name = "lblGCD"
        Me.lblGCD.Size = New System.Drawing.Size(151, 13)
        Me.lblGCD.TabIndex = 168
        Me.lblGCD.Text = "Gestão de Certificados Digitais"
        '
        'lblEMLT
        '
        Me.lblEMLT.AutoSize = True
        Me.lblEMLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEMLT.Location = New System.Drawing.Point(15, 248)
        Me.lblEMLT.Name = "lblEMLT"
        Me.lblEMLT.Size = New System.Drawing.Size(125, 13)
        Me.lblEMLT.TabIndex = 168
        Me.lblEMLT.Text = "Fechamento do E-malote"
        '
        'lblCAT
        '
        Me.lblCAT.AutoSize = True
        Me.lblCAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCAT.Location = New System.Drawing.Point(15, 103)
        Me.lblCAT.Name = "lblCAT"
        Me.lblCAT.Size = New System.Drawing.Size(171, 13)
        Me.lblCAT.TabIndex = 168
        Me.lblCAT.Text = "Geração do Cad. Produto (Startup)"
        '
        'lblSPK
        '
        Me.lblSPK.AutoSize = True
        Me.lblSPK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSPK.Location = New System.Drawing.Point(15, 218)
        Me.lblSPK.Name = "lblSPK"
        Me.lblSPK.Size = New System.Drawing.Size(73, 13)
        Me.lblSPK.TabIndex = 168
        Me.lblSPK.Text = "Security Pack"
        '
        'lblRPRD
        '
        Me.lblRPRD.AutoSize = True
        Me.lblRPRD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRPRD.Location = New System.Drawing.Point(15, 159)
        Me.lblRPRD.Name = "lblRPRD"
        Me.lblRPRD.Size = New System.Drawing.Size(144, 13)
        Me.lblRPRD.TabIndex = 168
        Me.lblRPRD.Text = "Relacionamento de Produtos"
        '
        'lblMFST
        '
        Me.lblMFST.AutoSize = True
        Me.lblMFST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMFST.Location = New System.Drawing.Point(15, 188)
        Me.lblMFST.Name = "lblMFST"
        Me.lblMFST.Size = New System.Drawing.Size(145, 13)
        Me.lblMFST.TabIndex = 168
        Me.lblMFST.Text = "Manifestação de Destinatario"
        '
        'lblPRD
        '
        Me.lblPRD.AutoSize = True
        Me.lblPRD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPRD.Location = New System.Drawing.Point(15, 132)
        Me.lblPRD.Name = "lblPRD"
        Me.lblPRD.Size = New System.Drawing.Size(114, 13)
        Me.lblPRD.TabIndex = 168
        Me.lblPRD.Text = "Incluir Novos Produtos"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(760, 19)
        Me.Label10.TabIndex = 167
        Me.Label10.Text = "PROCESSOS"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(345, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 15)
        Me.Label12.TabIndex = 165
        Me.Label12.Text = "Origem Informação"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(198, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 15)
        Me.Label13.TabIndex = 164
        Me.Label13.Text = "Executor"
        '
        'cmbOrigemInformacaoUSU
        '
        Me.cmbOrigemInformacaoUSU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoUSU.Location = New System.Drawing.Point(348, 71)
        Me.cmbOrigemInformacaoUSU.Name = "cmbOrigemInformacaoUSU"
        Me.cmbOrigemInformacaoUSU.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoUSU.TabIndex = 162
        '
        'cmbExecutorUSU
        '
        Me.cmbExecutorUSU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorUSU.Location = New System.Drawing.Point(201, 71)
        Me.cmbExecutorUSU.Name = "cmbExecutorUSU"
        Me.cmbExecutorUSU.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorUSU.TabIndex = 160
        '
        'lblUSU
        '
        Me.lblUSU.AutoSize = True
        Me.lblUSU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUSU.Location = New System.Drawing.Point(15, 74)
        Me.lblUSU.Name = "lblUSU"
        Me.lblUSU.Size = New System.Drawing.Size(100, 13)
        Me.lblUSU.TabIndex = 161
        Me.lblUSU.Text = "Gestão de Usuários"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(15, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 15)
        Me.Label15.TabIndex = 159
        Me.Label15.Text = "Processo"
        '
        'tabEntregas
        '
        Me.tabEntregas.Controls.Add(Me.BtnSalvarEntregas)
        Me.tabEntregas.Controls.Add(Me.tabControlEntregas)
        Me.tabEntregas.Controls.Add(Me.Label17)
        Me.tabEntregas.Controls.Add(Me.Label18)
        Me.tabEntregas.Controls.Add(Me.Label19)
        Me.tabEntregas.Controls.Add(Me.Label20)
        Me.tabEntregas.Controls.Add(Me.Label21)
        Me.tabEntregas.Controls.Add(Me.Label16)
        Me.tabEntregas.Controls.Add(Me.txtDiaLimiteEntregas)
        Me.tabEntregas.Location = New System.Drawing.Point(4, 22)
        Me.tabEntregas.Name = "tabEntregas"
        Me.tabEntregas.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEntregas.Size = New System.Drawing.Size(773, 660)
        Me.tabEntregas.TabIndex = 2
        Me.tabEntregas.Text = "Entregas"
        Me.tabEntregas.UseVisualStyleBackColor = True
        '
        'BtnSalvarEntregas
        '
        Me.BtnSalvarEntregas.Image = My.Resources.Resources.saveHS
        Me.BtnSalvarEntregas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSalvarEntregas.Location = New System.Drawing.Point(201, 461)
        Me.BtnSalvarEntregas.Name = "BtnSalvarEntregas"
        Me.BtnSalvarEntregas.Size = New System.Drawing.Size(65, 23)
        Me.BtnSalvarEntregas.TabIndex = 305
        Me.BtnSalvarEntregas.Text = "Salvar"
        Me.BtnSalvarEntregas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSalvarEntregas.UseVisualStyleBackColor = True
        '
        'tabControlEntregas
        '
        Me.tabControlEntregas.Controls.Add(Me.TabImpressoes)
        Me.tabControlEntregas.Controls.Add(Me.TabArquivos)
        Me.tabControlEntregas.Location = New System.Drawing.Point(10, 70)
        Me.tabControlEntregas.Name = "tabControlEntregas"
        Me.tabControlEntregas.SelectedIndex = 0
        Me.tabControlEntregas.Size = New System.Drawing.Size(757, 392)
        Me.tabControlEntregas.TabIndex = 192
        '
        'TabImpressoes
        '
        Me.TabImpressoes.Controls.Add(Me.Label23)
        Me.TabImpressoes.Controls.Add(Me.Label22)
        Me.TabImpressoes.Controls.Add(Me.txtDetalhamentoLVM9)
        Me.TabImpressoes.Controls.Add(Me.cmbOrigemInformacaoLVM9)
        Me.TabImpressoes.Controls.Add(Me.cmbExecutorLVM9)
        Me.TabImpressoes.Controls.Add(Me.lblLVM9)
        Me.TabImpressoes.Controls.Add(Me.txtDetalhamentoLVM8)
        Me.TabImpressoes.Controls.Add(Me.cmbOrigemInformacaoLVM8)
        Me.TabImpressoes.Controls.Add(Me.cmbExecutorLVM8)
        Me.TabImpressoes.Controls.Add(Me.lblLVM8)
        Me.TabImpressoes.Controls.Add(Me.txtDetalhamentoLVM1)
        Me.TabImpressoes.Controls.Add(Me.cmbOrigemInformacaoLVM1)
        Me.TabImpressoes.Controls.Add(Me.cmbExecutorLVM1)
        Me.TabImpressoes.Controls.Add(Me.lblLVM1)
        Me.TabImpressoes.Controls.Add(Me.txtDetalhamentoLVM2)
        Me.TabImpressoes.Controls.Add(Me.cmbOrigemInformacaoLVM2)
        Me.TabImpressoes.Controls.Add(Me.cmbExecutorLVM2)
        Me.TabImpressoes.Controls.Add(Me.lblLVM2)
        Me.TabImpressoes.Controls.Add(Me.txtDetalhamentoDFPC)
        Me.TabImpressoes.Controls.Add(Me.cmbOrigemInformacaoDFPC)
        Me.TabImpressoes.Controls.Add(Me.cmbExecutorDFPC)
        Me.TabImpressoes.Controls.Add(Me.lblDFPC)
        Me.TabImpressoes.Controls.Add(Me.txtDetalhamentoDAFI)
        Me.TabImpressoes.Controls.Add(Me.cmbOrigemInformacaoDAFI)
        Me.TabImpressoes.Controls.Add(Me.cmbExecutorDAFI)
        Me.TabImpressoes.Controls.Add(Me.lblDAFI)
        Me.TabImpressoes.Controls.Add(Me.txtDetalhamentoGARE)
        Me.TabImpressoes.Controls.Add(Me.cmbOrigemInformacaoGARE)
        Me.TabImpressoes.Controls.Add(Me.cmbExecutorGARE)
        Me.TabImpressoes.Controls.Add(Me.lblGARE)
        Me.TabImpressoes.Location = New System.Drawing.Point(4, 22)
        Me.TabImpressoes.Name = "TabImpressoes"
        Me.TabImpressoes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabImpressoes.Size = New System.Drawing.Size(749, 366)
        Me.TabImpressoes.TabIndex = 0
        Me.TabImpressoes.Text = "Impressões"
        Me.TabImpressoes.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(-4, 120)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(753, 19)
        Me.Label23.TabIndex = 280
        Me.Label23.Text = "LIVROS"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(1, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(753, 19)
        Me.Label22.TabIndex = 193
        Me.Label22.Text = "GUIAS"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDetalhamentoLVM9
        '
        Me.txtDetalhamentoLVM9.Location = New System.Drawing.Point(523, 228)
        Me.txtDetalhamentoLVM9.Name = "txtDetalhamentoLVM9"
        Me.txtDetalhamentoLVM9.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoLVM9.TabIndex = 279
        '
        'cmbOrigemInformacaoLVM9
        '
        Me.cmbOrigemInformacaoLVM9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoLVM9.Location = New System.Drawing.Point(334, 228)
        Me.cmbOrigemInformacaoLVM9.Name = "cmbOrigemInformacaoLVM9"
        Me.cmbOrigemInformacaoLVM9.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoLVM9.TabIndex = 278
        '
        'cmbExecutorLVM9
        '
        Me.cmbExecutorLVM9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorLVM9.Location = New System.Drawing.Point(187, 228)
        Me.cmbExecutorLVM9.Name = "cmbExecutorLVM9"
        Me.cmbExecutorLVM9.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorLVM9.TabIndex = 276
        '
        'lblLVM9
        '
        Me.lblLVM9.AutoSize = True
        Me.lblLVM9.Location = New System.Drawing.Point(1, 231)
        Me.lblLVM9.Name = "lblLVM9"
        Me.lblLVM9.Size = New System.Drawing.Size(101, 13)
        Me.lblLVM9.TabIndex = 277
        Me.lblLVM9.Text = "Livro Registro ICMS"
        '
        'txtDetalhamentoLVM8
        '
        Me.txtDetalhamentoLVM8.Location = New System.Drawing.Point(523, 201)
        Me.txtDetalhamentoLVM8.Name = "txtDetalhamentoLVM8"
        Me.txtDetalhamentoLVM8.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoLVM8.TabIndex = 275
        '
        'cmbOrigemInformacaoLVM8
        '
        Me.cmbOrigemInformacaoLVM8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoLVM8.Location = New System.Drawing.Point(334, 201)
        Me.cmbOrigemInformacaoLVM8.Name = "cmbOrigemInformacaoLVM8"
        Me.cmbOrigemInformacaoLVM8.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoLVM8.TabIndex = 274
        '
        'cmbExecutorLVM8
        '
        Me.cmbExecutorLVM8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorLVM8.Location = New System.Drawing.Point(187, 201)
        Me.cmbExecutorLVM8.Name = "cmbExecutorLVM8"
        Me.cmbExecutorLVM8.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorLVM8.TabIndex = 272
        '
        'lblLVM8
        '
        Me.lblLVM8.AutoSize = True
        Me.lblLVM8.Location = New System.Drawing.Point(1, 204)
        Me.lblLVM8.Name = "lblLVM8"
        Me.lblLVM8.Size = New System.Drawing.Size(88, 13)
        Me.lblLVM8.TabIndex = 273
        Me.lblLVM8.Text = "Livro Registro IPI"
        '
        'txtDetalhamentoLVM1
        '
        Me.txtDetalhamentoLVM1.Location = New System.Drawing.Point(523, 174)
        Me.txtDetalhamentoLVM1.Name = "txtDetalhamentoLVM1"
        Me.txtDetalhamentoLVM1.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoLVM1.TabIndex = 271
        '
        'cmbOrigemInformacaoLVM1
        '
        Me.cmbOrigemInformacaoLVM1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoLVM1.Location = New System.Drawing.Point(334, 174)
        Me.cmbOrigemInformacaoLVM1.Name = "cmbOrigemInformacaoLVM1"
        Me.cmbOrigemInformacaoLVM1.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoLVM1.TabIndex = 270
        '
        'cmbExecutorLVM1
        '
        Me.cmbExecutorLVM1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorLVM1.Location = New System.Drawing.Point(187, 173)
        Me.cmbExecutorLVM1.Name = "cmbExecutorLVM1"
        Me.cmbExecutorLVM1.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorLVM1.TabIndex = 268
        '
        'lblLVM1
        '
        Me.lblLVM1.AutoSize = True
        Me.lblLVM1.Location = New System.Drawing.Point(1, 177)
        Me.lblLVM1.Name = "lblLVM1"
        Me.lblLVM1.Size = New System.Drawing.Size(117, 13)
        Me.lblLVM1.TabIndex = 269
        Me.lblLVM1.Text = "Livro Registro Entradas"
        '
        'txtDetalhamentoLVM2
        '
        Me.txtDetalhamentoLVM2.Location = New System.Drawing.Point(523, 146)
        Me.txtDetalhamentoLVM2.Name = "txtDetalhamentoLVM2"
        Me.txtDetalhamentoLVM2.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoLVM2.TabIndex = 267
        '
        'cmbOrigemInformacaoLVM2
        '
        Me.cmbOrigemInformacaoLVM2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoLVM2.Location = New System.Drawing.Point(334, 146)
        Me.cmbOrigemInformacaoLVM2.Name = "cmbOrigemInformacaoLVM2"
        Me.cmbOrigemInformacaoLVM2.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoLVM2.TabIndex = 266
        '
        'cmbExecutorLVM2
        '
        Me.cmbExecutorLVM2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorLVM2.Location = New System.Drawing.Point(187, 146)
        Me.cmbExecutorLVM2.Name = "cmbExecutorLVM2"
        Me.cmbExecutorLVM2.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorLVM2.TabIndex = 264
        '
        'lblLVM2
        '
        Me.lblLVM2.AutoSize = True
        Me.lblLVM2.Location = New System.Drawing.Point(1, 149)
        Me.lblLVM2.Name = "lblLVM2"
        Me.lblLVM2.Size = New System.Drawing.Size(122, 13)
        Me.lblLVM2.TabIndex = 265
        Me.lblLVM2.Text = "Livro Registro de Saidas"
        '
        'txtDetalhamentoDFPC
        '
        Me.txtDetalhamentoDFPC.Location = New System.Drawing.Point(523, 90)
        Me.txtDetalhamentoDFPC.Name = "txtDetalhamentoDFPC"
        Me.txtDetalhamentoDFPC.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoDFPC.TabIndex = 259
        '
        'cmbOrigemInformacaoDFPC
        '
        Me.cmbOrigemInformacaoDFPC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoDFPC.Location = New System.Drawing.Point(334, 90)
        Me.cmbOrigemInformacaoDFPC.Name = "cmbOrigemInformacaoDFPC"
        Me.cmbOrigemInformacaoDFPC.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoDFPC.TabIndex = 258
        '
        'cmbExecutorDFPC
        '
        Me.cmbExecutorDFPC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorDFPC.Location = New System.Drawing.Point(187, 90)
        Me.cmbExecutorDFPC.Name = "cmbExecutorDFPC"
        Me.cmbExecutorDFPC.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorDFPC.TabIndex = 256
        '
        'lblDFPC
        '
        Me.lblDFPC.AutoSize = True
        Me.lblDFPC.Location = New System.Drawing.Point(1, 93)
        Me.lblDFPC.Name = "lblDFPC"
        Me.lblDFPC.Size = New System.Drawing.Size(105, 13)
        Me.lblDFPC.TabIndex = 257
        Me.lblDFPC.Text = "DARFs PIS/COFINS"
        '
        'txtDetalhamentoDAFI
        '
        Me.txtDetalhamentoDAFI.Location = New System.Drawing.Point(523, 63)
        Me.txtDetalhamentoDAFI.Name = "txtDetalhamentoDAFI"
        Me.txtDetalhamentoDAFI.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoDAFI.TabIndex = 255
        '
        'cmbOrigemInformacaoDAFI
        '
        Me.cmbOrigemInformacaoDAFI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoDAFI.Location = New System.Drawing.Point(334, 63)
        Me.cmbOrigemInformacaoDAFI.Name = "cmbOrigemInformacaoDAFI"
        Me.cmbOrigemInformacaoDAFI.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoDAFI.TabIndex = 254
        '
        'cmbExecutorDAFI
        '
        Me.cmbExecutorDAFI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorDAFI.Location = New System.Drawing.Point(187, 63)
        Me.cmbExecutorDAFI.Name = "cmbExecutorDAFI"
        Me.cmbExecutorDAFI.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorDAFI.TabIndex = 252
        '
        'lblDAFI
        '
        Me.lblDAFI.AutoSize = True
        Me.lblDAFI.Location = New System.Drawing.Point(1, 66)
        Me.lblDAFI.Name = "lblDAFI"
        Me.lblDAFI.Size = New System.Drawing.Size(48, 13)
        Me.lblDAFI.TabIndex = 253
        Me.lblDAFI.Text = "Darfs IPI"
        '
        'txtDetalhamentoGARE
        '
        Me.txtDetalhamentoGARE.Location = New System.Drawing.Point(523, 36)
        Me.txtDetalhamentoGARE.Name = "txtDetalhamentoGARE"
        Me.txtDetalhamentoGARE.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoGARE.TabIndex = 251
        '
        'cmbOrigemInformacaoGARE
        '
        Me.cmbOrigemInformacaoGARE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoGARE.Location = New System.Drawing.Point(334, 36)
        Me.cmbOrigemInformacaoGARE.Name = "cmbOrigemInformacaoGARE"
        Me.cmbOrigemInformacaoGARE.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoGARE.TabIndex = 250
        '
        'cmbExecutorGARE
        '
        Me.cmbExecutorGARE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorGARE.Location = New System.Drawing.Point(187, 36)
        Me.cmbExecutorGARE.Name = "cmbExecutorGARE"
        Me.cmbExecutorGARE.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorGARE.TabIndex = 248
        '
        'lblGARE
        '
        Me.lblGARE.AutoSize = True
        Me.lblGARE.Location = New System.Drawing.Point(1, 39)
        Me.lblGARE.Name = "lblGARE"
        Me.lblGARE.Size = New System.Drawing.Size(62, 13)
        Me.lblGARE.TabIndex = 249
        Me.lblGARE.Text = "Gare ICMS "
        '
        'TabArquivos
        '
        Me.TabArquivos.Controls.Add(Me.txtDetalhamentoISS)
        Me.TabArquivos.Controls.Add(Me.cmbOrigemInformacaoISS)
        Me.TabArquivos.Controls.Add(Me.cmbExecutorISS)
        Me.TabArquivos.Controls.Add(Me.lblISS)
        Me.TabArquivos.Controls.Add(Me.Label24)
        Me.TabArquivos.Controls.Add(Me.txtDetalhamentoDAS)
        Me.TabArquivos.Controls.Add(Me.cmbOrigemInformacaoDAS)
        Me.TabArquivos.Controls.Add(Me.cmbExecutorDAS)
        Me.TabArquivos.Controls.Add(Me.lblDAS)
        Me.TabArquivos.Controls.Add(Me.txtDetalhamentoDASN)
        Me.TabArquivos.Controls.Add(Me.cmbOrigemInformacaoDASN)
        Me.TabArquivos.Controls.Add(Me.cmbExecutorDASN)
        Me.TabArquivos.Controls.Add(Me.lblDASN)
        Me.TabArquivos.Controls.Add(Me.txtDetalhamentoPGSN)
        Me.TabArquivos.Controls.Add(Me.cmbOrigemInformacaoPGSN)
        Me.TabArquivos.Controls.Add(Me.cmbExecutorPGSN)
        Me.TabArquivos.Controls.Add(Me.lblPGSN)
        Me.TabArquivos.Controls.Add(Me.txtDetalhamentoINTF)
        Me.TabArquivos.Controls.Add(Me.lblINTF)
        Me.TabArquivos.Controls.Add(Me.cmbOrigemInformacaoINTF)
        Me.TabArquivos.Controls.Add(Me.cmbExecutorINTF)
        Me.TabArquivos.Controls.Add(Me.txtDetalhamentoGIA)
        Me.TabArquivos.Controls.Add(Me.cmbOrigemInformacaoGIA)
        Me.TabArquivos.Controls.Add(Me.cmbExecutorGIA)
        Me.TabArquivos.Controls.Add(Me.lblGIA)
        Me.TabArquivos.Controls.Add(Me.txtDetalhamentoSINT)
        Me.TabArquivos.Controls.Add(Me.cmbOrigemInformacaoSINT)
        Me.TabArquivos.Controls.Add(Me.cmbExecutorSINT)
        Me.TabArquivos.Controls.Add(Me.lblSINT)
        Me.TabArquivos.Controls.Add(Me.txtDetalhamentoBLCP)
        Me.TabArquivos.Controls.Add(Me.cmbOrigemInformacaoBLCP)
        Me.TabArquivos.Controls.Add(Me.cmbExecutorBLCP)
        Me.TabArquivos.Controls.Add(Me.lblBLCP)
        Me.TabArquivos.Controls.Add(Me.txtDetalhamentoLRPS)
        Me.TabArquivos.Controls.Add(Me.cmbOrigemInformacaoLRPS)
        Me.TabArquivos.Controls.Add(Me.cmbExecutorLRPS)
        Me.TabArquivos.Controls.Add(Me.lblLRPS)
        Me.TabArquivos.Controls.Add(Me.txtDetalhamentoEFDI)
        Me.TabArquivos.Controls.Add(Me.cmbOrigemInformacaoEFDI)
        Me.TabArquivos.Controls.Add(Me.cmbExecutorEFDI)
        Me.TabArquivos.Controls.Add(Me.lblEFDI)
        Me.TabArquivos.Controls.Add(Me.txtDetalhamentoEFDC)
        Me.TabArquivos.Controls.Add(Me.cmbOrigemInformacaoEFDC)
        Me.TabArquivos.Controls.Add(Me.cmbExecutorEFDC)
        Me.TabArquivos.Controls.Add(Me.lblEFDC)
        Me.TabArquivos.Controls.Add(Me.txtDetalhamentoINTC)
        Me.TabArquivos.Controls.Add(Me.cmbOrigemInformacaoINTC)
        Me.TabArquivos.Controls.Add(Me.cmbExecutorINTC)
        Me.TabArquivos.Controls.Add(Me.lblINTC)
        Me.TabArquivos.Location = New System.Drawing.Point(4, 22)
        Me.TabArquivos.Name = "TabArquivos"
        Me.TabArquivos.Size = New System.Drawing.Size(749, 366)
        Me.TabArquivos.TabIndex = 2
        Me.TabArquivos.Text = "Arquivos"
        Me.TabArquivos.UseVisualStyleBackColor = True
        '
        'txtDetalhamentoISS
        '
        Me.txtDetalhamentoISS.Location = New System.Drawing.Point(523, 251)
        Me.txtDetalhamentoISS.Name = "txtDetalhamentoISS"
        Me.txtDetalhamentoISS.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoISS.TabIndex = 340
        '
        'cmbOrigemInformacaoISS
        '
        Me.cmbOrigemInformacaoISS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoISS.Location = New System.Drawing.Point(334, 251)
        Me.cmbOrigemInformacaoISS.Name = "cmbOrigemInformacaoISS"
        Me.cmbOrigemInformacaoISS.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoISS.TabIndex = 339
        '
        'cmbExecutorISS
        '
        Me.cmbExecutorISS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorISS.Location = New System.Drawing.Point(187, 251)
        Me.cmbExecutorISS.Name = "cmbExecutorISS"
        Me.cmbExecutorISS.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorISS.TabIndex = 337
        '
        'lblISS
        '
        Me.lblISS.AutoSize = True
        Me.lblISS.Location = New System.Drawing.Point(1, 254)
        Me.lblISS.Name = "lblISS"
        Me.lblISS.Size = New System.Drawing.Size(49, 13)
        Me.lblISS.TabIndex = 338
        Me.lblISS.Text = "Guia ISS"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(1, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(753, 19)
        Me.Label24.TabIndex = 332
        Me.Label24.Text = "ARQUIVOS"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDetalhamentoDAS
        '
        Me.txtDetalhamentoDAS.Location = New System.Drawing.Point(523, 36)
        Me.txtDetalhamentoDAS.Name = "txtDetalhamentoDAS"
        Me.txtDetalhamentoDAS.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoDAS.TabIndex = 331
        '
        'cmbOrigemInformacaoDAS
        '
        Me.cmbOrigemInformacaoDAS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoDAS.Location = New System.Drawing.Point(334, 36)
        Me.cmbOrigemInformacaoDAS.Name = "cmbOrigemInformacaoDAS"
        Me.cmbOrigemInformacaoDAS.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoDAS.TabIndex = 330
        '
        'cmbExecutorDAS
        '
        Me.cmbExecutorDAS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorDAS.Location = New System.Drawing.Point(187, 35)
        Me.cmbExecutorDAS.Name = "cmbExecutorDAS"
        Me.cmbExecutorDAS.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorDAS.TabIndex = 328
        '
        'lblDAS
        '
        Me.lblDAS.AutoSize = True
        Me.lblDAS.Location = New System.Drawing.Point(1, 39)
        Me.lblDAS.Name = "lblDAS"
        Me.lblDAS.Size = New System.Drawing.Size(32, 13)
        Me.lblDAS.TabIndex = 329
        Me.lblDAS.Text = "DAS "
        '
        'txtDetalhamentoDASN
        '
        Me.txtDetalhamentoDASN.Location = New System.Drawing.Point(523, 89)
        Me.txtDetalhamentoDASN.Name = "txtDetalhamentoDASN"
        Me.txtDetalhamentoDASN.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoDASN.TabIndex = 327
        '
        'cmbOrigemInformacaoDASN
        '
        Me.cmbOrigemInformacaoDASN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoDASN.Location = New System.Drawing.Point(334, 89)
        Me.cmbOrigemInformacaoDASN.Name = "cmbOrigemInformacaoDASN"
        Me.cmbOrigemInformacaoDASN.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoDASN.TabIndex = 326
        '
        'cmbExecutorDASN
        '
        Me.cmbExecutorDASN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorDASN.Location = New System.Drawing.Point(187, 89)
        Me.cmbExecutorDASN.Name = "cmbExecutorDASN"
        Me.cmbExecutorDASN.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorDASN.TabIndex = 324
        '
        'lblDASN
        '
        Me.lblDASN.AutoSize = True
        Me.lblDASN.Location = New System.Drawing.Point(1, 92)
        Me.lblDASN.Name = "lblDASN"
        Me.lblDASN.Size = New System.Drawing.Size(174, 13)
        Me.lblDASN.TabIndex = 325
        Me.lblDASN.Text = "DeSTDA ( Declaração do Simples) "
        '
        'txtDetalhamentoPGSN
        '
        Me.txtDetalhamentoPGSN.Location = New System.Drawing.Point(523, 62)
        Me.txtDetalhamentoPGSN.Name = "txtDetalhamentoPGSN"
        Me.txtDetalhamentoPGSN.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoPGSN.TabIndex = 323
        '
        'cmbOrigemInformacaoPGSN
        '
        Me.cmbOrigemInformacaoPGSN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoPGSN.Location = New System.Drawing.Point(334, 62)
        Me.cmbOrigemInformacaoPGSN.Name = "cmbOrigemInformacaoPGSN"
        Me.cmbOrigemInformacaoPGSN.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoPGSN.TabIndex = 322
        '
        'cmbExecutorPGSN
        '
        Me.cmbExecutorPGSN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorPGSN.Location = New System.Drawing.Point(187, 62)
        Me.cmbExecutorPGSN.Name = "cmbExecutorPGSN"
        Me.cmbExecutorPGSN.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorPGSN.TabIndex = 320
        '
        'lblPGSN
        '
        Me.lblPGSN.AutoSize = True
        Me.lblPGSN.Location = New System.Drawing.Point(1, 65)
        Me.lblPGSN.Name = "lblPGSN"
        Me.lblPGSN.Size = New System.Drawing.Size(168, 13)
        Me.lblPGSN.TabIndex = 321
        Me.lblPGSN.Text = "PGDAS ( Declaração do Simples) "
        '
        'txtDetalhamentoINTF
        '
        Me.txtDetalhamentoINTF.Location = New System.Drawing.Point(523, 305)
        Me.txtDetalhamentoINTF.Name = "txtDetalhamentoINTF"
        Me.txtDetalhamentoINTF.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoINTF.TabIndex = 319
        '
        'lblINTF
        '
        Me.lblINTF.AutoSize = True
        Me.lblINTF.Location = New System.Drawing.Point(1, 308)
        Me.lblINTF.Name = "lblINTF"
        Me.lblINTF.Size = New System.Drawing.Size(88, 13)
        Me.lblINTF.TabIndex = 317
        Me.lblINTF.Text = "Integração Fiscal"
        '
        'cmbOrigemInformacaoINTF
        '
        Me.cmbOrigemInformacaoINTF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoINTF.Location = New System.Drawing.Point(334, 305)
        Me.cmbOrigemInformacaoINTF.Name = "cmbOrigemInformacaoINTF"
        Me.cmbOrigemInformacaoINTF.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoINTF.TabIndex = 318
        '
        'cmbExecutorINTF
        '
        Me.cmbExecutorINTF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorINTF.Location = New System.Drawing.Point(187, 305)
        Me.cmbExecutorINTF.Name = "cmbExecutorINTF"
        Me.cmbExecutorINTF.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorINTF.TabIndex = 316
        '
        'txtDetalhamentoGIA
        '
        Me.txtDetalhamentoGIA.Location = New System.Drawing.Point(523, 224)
        Me.txtDetalhamentoGIA.Name = "txtDetalhamentoGIA"
        Me.txtDetalhamentoGIA.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoGIA.TabIndex = 311
        '
        'cmbOrigemInformacaoGIA
        '
        Me.cmbOrigemInformacaoGIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoGIA.Location = New System.Drawing.Point(334, 224)
        Me.cmbOrigemInformacaoGIA.Name = "cmbOrigemInformacaoGIA"
        Me.cmbOrigemInformacaoGIA.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoGIA.TabIndex = 310
        '
        'cmbExecutorGIA
        '
        Me.cmbExecutorGIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorGIA.Location = New System.Drawing.Point(187, 224)
        Me.cmbExecutorGIA.Name = "cmbExecutorGIA"
        Me.cmbExecutorGIA.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorGIA.TabIndex = 308
        '
        'lblGIA
        '
        Me.lblGIA.AutoSize = True
        Me.lblGIA.Location = New System.Drawing.Point(1, 227)
        Me.lblGIA.Name = "lblGIA"
        Me.lblGIA.Size = New System.Drawing.Size(59, 13)
        Me.lblGIA.TabIndex = 309
        Me.lblGIA.Text = "Gia / Dapi "
        '
        'txtDetalhamentoSINT
        '
        Me.txtDetalhamentoSINT.Location = New System.Drawing.Point(523, 332)
        Me.txtDetalhamentoSINT.Name = "txtDetalhamentoSINT"
        Me.txtDetalhamentoSINT.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoSINT.TabIndex = 307
        '
        'cmbOrigemInformacaoSINT
        '
        Me.cmbOrigemInformacaoSINT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoSINT.Location = New System.Drawing.Point(334, 332)
        Me.cmbOrigemInformacaoSINT.Name = "cmbOrigemInformacaoSINT"
        Me.cmbOrigemInformacaoSINT.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoSINT.TabIndex = 306
        '
        'cmbExecutorSINT
        '
        Me.cmbExecutorSINT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorSINT.Location = New System.Drawing.Point(187, 332)
        Me.cmbExecutorSINT.Name = "cmbExecutorSINT"
        Me.cmbExecutorSINT.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorSINT.TabIndex = 304
        '
        'lblSINT
        '
        Me.lblSINT.AutoSize = True
        Me.lblSINT.Location = New System.Drawing.Point(1, 335)
        Me.lblSINT.Name = "lblSINT"
        Me.lblSINT.Size = New System.Drawing.Size(49, 13)
        Me.lblSINT.TabIndex = 305
        Me.lblSINT.Text = "Sintegra "
        '
        'txtDetalhamentoBLCP
        '
        Me.txtDetalhamentoBLCP.Location = New System.Drawing.Point(523, 116)
        Me.txtDetalhamentoBLCP.Name = "txtDetalhamentoBLCP"
        Me.txtDetalhamentoBLCP.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoBLCP.TabIndex = 303
        '
        'cmbOrigemInformacaoBLCP
        '
        Me.cmbOrigemInformacaoBLCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoBLCP.Location = New System.Drawing.Point(334, 116)
        Me.cmbOrigemInformacaoBLCP.Name = "cmbOrigemInformacaoBLCP"
        Me.cmbOrigemInformacaoBLCP.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoBLCP.TabIndex = 302
        '
        'cmbExecutorBLCP
        '
        Me.cmbExecutorBLCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorBLCP.Location = New System.Drawing.Point(187, 116)
        Me.cmbExecutorBLCP.Name = "cmbExecutorBLCP"
        Me.cmbExecutorBLCP.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorBLCP.TabIndex = 300
        '
        'lblBLCP
        '
        Me.lblBLCP.AutoSize = True
        Me.lblBLCP.Location = New System.Drawing.Point(1, 119)
        Me.lblBLCP.Name = "lblBLCP"
        Me.lblBLCP.Size = New System.Drawing.Size(47, 13)
        Me.lblBLCP.TabIndex = 301
        Me.lblBLCP.Text = "Bloco P "
        '
        'txtDetalhamentoLRPS
        '
        Me.txtDetalhamentoLRPS.Location = New System.Drawing.Point(523, 197)
        Me.txtDetalhamentoLRPS.Name = "txtDetalhamentoLRPS"
        Me.txtDetalhamentoLRPS.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoLRPS.TabIndex = 295
        '
        'cmbOrigemInformacaoLRPS
        '
        Me.cmbOrigemInformacaoLRPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoLRPS.Location = New System.Drawing.Point(334, 197)
        Me.cmbOrigemInformacaoLRPS.Name = "cmbOrigemInformacaoLRPS"
        Me.cmbOrigemInformacaoLRPS.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoLRPS.TabIndex = 294
        '
        'cmbExecutorLRPS
        '
        Me.cmbExecutorLRPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorLRPS.Location = New System.Drawing.Point(187, 196)
        Me.cmbExecutorLRPS.Name = "cmbExecutorLRPS"
        Me.cmbExecutorLRPS.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorLRPS.TabIndex = 292
        '
        'lblLRPS
        '
        Me.lblLRPS.AutoSize = True
        Me.lblLRPS.Location = New System.Drawing.Point(1, 200)
        Me.lblLRPS.Name = "lblLRPS"
        Me.lblLRPS.Size = New System.Drawing.Size(140, 13)
        Me.lblLRPS.TabIndex = 293
        Me.lblLRPS.Text = "Gerar arquivo RPS em Lote "
        '
        'txtDetalhamentoEFDI
        '
        Me.txtDetalhamentoEFDI.Location = New System.Drawing.Point(523, 170)
        Me.txtDetalhamentoEFDI.Name = "txtDetalhamentoEFDI"
        Me.txtDetalhamentoEFDI.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoEFDI.TabIndex = 291
        '
        'cmbOrigemInformacaoEFDI
        '
        Me.cmbOrigemInformacaoEFDI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoEFDI.Location = New System.Drawing.Point(334, 170)
        Me.cmbOrigemInformacaoEFDI.Name = "cmbOrigemInformacaoEFDI"
        Me.cmbOrigemInformacaoEFDI.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoEFDI.TabIndex = 290
        '
        'cmbExecutorEFDI
        '
        Me.cmbExecutorEFDI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorEFDI.Location = New System.Drawing.Point(187, 170)
        Me.cmbExecutorEFDI.Name = "cmbExecutorEFDI"
        Me.cmbExecutorEFDI.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorEFDI.TabIndex = 288
        '
        'lblEFDI
        '
        Me.lblEFDI.AutoSize = True
        Me.lblEFDI.Location = New System.Drawing.Point(1, 173)
        Me.lblEFDI.Name = "lblEFDI"
        Me.lblEFDI.Size = New System.Drawing.Size(60, 13)
        Me.lblEFDI.TabIndex = 289
        Me.lblEFDI.Text = "EFD ICMS "
        '
        'txtDetalhamentoEFDC
        '
        Me.txtDetalhamentoEFDC.Location = New System.Drawing.Point(523, 143)
        Me.txtDetalhamentoEFDC.Name = "txtDetalhamentoEFDC"
        Me.txtDetalhamentoEFDC.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoEFDC.TabIndex = 287
        '
        'cmbOrigemInformacaoEFDC
        '
        Me.cmbOrigemInformacaoEFDC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoEFDC.Location = New System.Drawing.Point(334, 143)
        Me.cmbOrigemInformacaoEFDC.Name = "cmbOrigemInformacaoEFDC"
        Me.cmbOrigemInformacaoEFDC.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoEFDC.TabIndex = 286
        '
        'cmbExecutorEFDC
        '
        Me.cmbExecutorEFDC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorEFDC.Location = New System.Drawing.Point(187, 143)
        Me.cmbExecutorEFDC.Name = "cmbExecutorEFDC"
        Me.cmbExecutorEFDC.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorEFDC.TabIndex = 284
        '
        'lblEFDC
        '
        Me.lblEFDC.AutoSize = True
        Me.lblEFDC.Location = New System.Drawing.Point(1, 146)
        Me.lblEFDC.Name = "lblEFDC"
        Me.lblEFDC.Size = New System.Drawing.Size(98, 13)
        Me.lblEFDC.TabIndex = 285
        Me.lblEFDC.Text = "EFD Contribuições "
        '
        'txtDetalhamentoINTC
        '
        Me.txtDetalhamentoINTC.Location = New System.Drawing.Point(523, 279)
        Me.txtDetalhamentoINTC.Name = "txtDetalhamentoINTC"
        Me.txtDetalhamentoINTC.Size = New System.Drawing.Size(208, 20)
        Me.txtDetalhamentoINTC.TabIndex = 275
        '
        'cmbOrigemInformacaoINTC
        '
        Me.cmbOrigemInformacaoINTC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigemInformacaoINTC.Location = New System.Drawing.Point(334, 279)
        Me.cmbOrigemInformacaoINTC.Name = "cmbOrigemInformacaoINTC"
        Me.cmbOrigemInformacaoINTC.Size = New System.Drawing.Size(169, 21)
        Me.cmbOrigemInformacaoINTC.TabIndex = 274
        '
        'cmbExecutorINTC
        '
        Me.cmbExecutorINTC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExecutorINTC.Location = New System.Drawing.Point(187, 278)
        Me.cmbExecutorINTC.Name = "cmbExecutorINTC"
        Me.cmbExecutorINTC.Size = New System.Drawing.Size(130, 21)
        Me.cmbExecutorINTC.TabIndex = 272
        '
        'lblINTC
        '
        Me.lblINTC.AutoSize = True
        Me.lblINTC.Location = New System.Drawing.Point(1, 282)
        Me.lblINTC.Name = "lblINTC"
        Me.lblINTC.Size = New System.Drawing.Size(99, 13)
        Me.lblINTC.TabIndex = 273
        Me.lblINTC.Text = "Integração Contábil"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(534, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 15)
        Me.Label17.TabIndex = 191
        Me.Label17.Text = "Detalhamento"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 37)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(760, 19)
        Me.Label18.TabIndex = 190
        Me.Label18.Text = "ENTREGAS"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(345, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(130, 15)
        Me.Label19.TabIndex = 189
        Me.Label19.Text = "Origem Informação"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(198, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(63, 15)
        Me.Label20.TabIndex = 188
        Me.Label20.Text = "Executor"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(15, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 15)
        Me.Label21.TabIndex = 187
        Me.Label21.Text = "Processo"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 465)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 19)
        Me.Label16.TabIndex = 185
        Me.Label16.Text = "Dia Limite :"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDiaLimiteEntregas
        '
        Me.txtDiaLimiteEntregas.Location = New System.Drawing.Point(90, 464)
        Me.txtDiaLimiteEntregas.Name = "txtDiaLimiteEntregas"
        Me.txtDiaLimiteEntregas.Size = New System.Drawing.Size(100, 20)
        Me.txtDiaLimiteEntregas.TabIndex = 0
        '
        'tabAssinatura
        '
        Me.tabAssinatura.Controls.Add(Me.grpAssinatura)
        Me.tabAssinatura.Controls.Add(Me.txtLogAssinatura)
        Me.tabAssinatura.Controls.Add(Me.Label25)
        Me.tabAssinatura.Location = New System.Drawing.Point(4, 22)
        Me.tabAssinatura.Name = "tabAssinatura"
        Me.tabAssinatura.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAssinatura.Size = New System.Drawing.Size(773, 660)
        Me.tabAssinatura.TabIndex = 3
        Me.tabAssinatura.Text = "Assinaturas"
        Me.tabAssinatura.UseVisualStyleBackColor = True
        '
        'grpAssinatura
        '
        Me.grpAssinatura.Controls.Add(Me.btnAssinar)
        Me.grpAssinatura.Controls.Add(Me.txtUsuarioAdmin)
        Me.grpAssinatura.Controls.Add(Me.Label27)
        Me.grpAssinatura.Controls.Add(Me.txtSenhaAdmin)
        Me.grpAssinatura.Controls.Add(Me.Label26)
        Me.grpAssinatura.Location = New System.Drawing.Point(24, 246)
        Me.grpAssinatura.Name = "grpAssinatura"
        Me.grpAssinatura.Size = New System.Drawing.Size(691, 105)
        Me.grpAssinatura.TabIndex = 7
        Me.grpAssinatura.TabStop = False
        Me.grpAssinatura.Text = "Assinatura:"
        '
        'btnAssinar
        '
        Me.btnAssinar.Location = New System.Drawing.Point(555, 64)
        Me.btnAssinar.Name = "btnAssinar"
        Me.btnAssinar.Size = New System.Drawing.Size(120, 31)
        Me.btnAssinar.TabIndex = 12
        Me.btnAssinar.Text = "Assinar"
        Me.btnAssinar.UseVisualStyleBackColor = True
        '
        'txtUsuarioAdmin
        '
        Me.txtUsuarioAdmin.BackColor = System.Drawing.SystemColors.Window
        Me.txtUsuarioAdmin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUsuarioAdmin.Location = New System.Drawing.Point(176, 33)
        Me.txtUsuarioAdmin.MaxLength = 11
        Me.txtUsuarioAdmin.Name = "txtUsuarioAdmin"
        Me.txtUsuarioAdmin.Size = New System.Drawing.Size(153, 20)
        Me.txtUsuarioAdmin.TabIndex = 10
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(16, 64)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(145, 15)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "Senha Administrador:"
        '
        'txtSenhaAdmin
        '
        Me.txtSenhaAdmin.BackColor = System.Drawing.SystemColors.Window
        Me.txtSenhaAdmin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSenhaAdmin.Location = New System.Drawing.Point(176, 64)
        Me.txtSenhaAdmin.MaxLength = 10
        Me.txtSenhaAdmin.Name = "txtSenhaAdmin"
        Me.txtSenhaAdmin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenhaAdmin.Size = New System.Drawing.Size(153, 20)
        Me.txtSenhaAdmin.TabIndex = 11
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(16, 33)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(154, 15)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Usuário Administrador:"
        '
        'txtLogAssinatura
        '
        Me.txtLogAssinatura.Location = New System.Drawing.Point(24, 52)
        Me.txtLogAssinatura.Multiline = True
        Me.txtLogAssinatura.Name = "txtLogAssinatura"
        Me.txtLogAssinatura.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLogAssinatura.Size = New System.Drawing.Size(691, 163)
        Me.txtLogAssinatura.TabIndex = 5
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(21, 34)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 15)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Histórico:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "DOC"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "CTEE"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "NFEE"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Tipo Documento "
        '
        'frmTORROREXMalote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(805, 748)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.lblCaixaEntrada)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTORROREXMalote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro da Ficha Técnica Operacional de Cliente"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.tabDocumentosExigidos.ResumeLayout(False)
        Me.tabDocumentosExigidos.PerformLayout()
        Me.tabProcessos.ResumeLayout(False)
        Me.tabProcessos.PerformLayout()
        Me.tabEntregas.ResumeLayout(False)
        Me.tabEntregas.PerformLayout()
        Me.tabControlEntregas.ResumeLayout(False)
        Me.TabImpressoes.ResumeLayout(False)
        Me.TabImpressoes.PerformLayout()
        Me.TabArquivos.ResumeLayout(False)
        Me.TabArquivos.PerformLayout()
        Me.tabAssinatura.ResumeLayout(False)
        Me.tabAssinatura.PerformLayout()
        Me.grpAssinatura.ResumeLayout(False)
        Me.grpAssinatura.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
