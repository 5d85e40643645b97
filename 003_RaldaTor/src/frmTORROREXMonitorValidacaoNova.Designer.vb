Partial Class frmRFDMonitorValidacaoNova
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRFDMonitorValidacaoNova))
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnExecutar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.optCaptcha = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabClassificacao = New System.Windows.Forms.TabPage()
        Me.lblDataApuracao = New System.Windows.Forms.Label()
        Me.lblVermelho3 = New System.Windows.Forms.Label()
        Me.txtDataEntradaSaida = New System.Windows.Forms.MaskedTextBox()
        Me.lblDataEntradaMercadoria = New System.Windows.Forms.Label()
        Me.txtDataEntradaSaidaApuracao = New System.Windows.Forms.MaskedTextBox()
        Me.dtPicker = New System.Windows.Forms.DateTimePicker()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmbEfetivado = New System.Windows.Forms.ComboBox()
        Me.pnlStatusDownload = New System.Windows.Forms.Panel()
        Me.lblStatusDownload = New System.Windows.Forms.Label()
        Me.lblDataHoraConsultaNFe = New System.Windows.Forms.Label()
        Me.lblVermelho2 = New System.Windows.Forms.Label()
        Me.lblVermelho = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnAssumirPLUEfetivado = New System.Windows.Forms.Button()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.btnVisualizarLOGRelacionamento = New System.Windows.Forms.Button()
        Me.chkEmitenteSNac = New System.Windows.Forms.CheckBox()
        Me.grpFiltroProduto = New System.Windows.Forms.GroupBox()
        Me.chkFiltroEANTrib = New System.Windows.Forms.CheckBox()
        Me.chkFiltroDesc = New System.Windows.Forms.CheckBox()
        Me.chkFiltroNCM = New System.Windows.Forms.CheckBox()
        Me.chkFiltroEAN = New System.Windows.Forms.CheckBox()
        Me.btnPesqProduto = New System.Windows.Forms.Button()
        Me.txtFiltroDesc = New System.Windows.Forms.TextBox()
        Me.txtUltimoSequencial = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.txtSerie = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSalvaClassificacao = New System.Windows.Forms.Button()
        Me.DataGridItens = New System.Windows.Forms.DataGridView()
        Me.tabDocReferenciado = New System.Windows.Forms.TabPage()
        Me.btnCalcularGNRE = New System.Windows.Forms.Button()
        Me.txtC112_VL_JUROS_DA = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtC112_VL_MULTA_DA = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtC112_VL_TOT_DA = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtC112_COD_REC = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtC112_NUM_DA = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtC112_DT_PGTO = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtC112_DT_VCTO = New System.Windows.Forms.DateTimePicker()
        Me.txtC112_COD_AUT = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtC112_VL_DA = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cmbC112_COD_DA = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbC112_UF = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tabConsultaEmitente = New System.Windows.Forms.TabPage()
        Me.frmDadosCadastro = New System.Windows.Forms.GroupBox()
        Me.txtURLCadEmitConsultada = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmdConsultaCadastro = New System.Windows.Forms.Button()
        Me.lblAdvertencia = New System.Windows.Forms.Label()
        Me.btnVisualizarXMLCadEmitente = New System.Windows.Forms.Button()
        Me.txtSituacaoContribuinteNaSefaz = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtIndicadorCredenciamentoCTE = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtIEEmitente = New System.Windows.Forms.TextBox()
        Me.txtIndicadorCredenciamentoNFE = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUFEmitente = New System.Windows.Forms.TextBox()
        Me.txtComplementoEmitente = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtCodigoCidadeEmitente = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtCidadeEmitente = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.txtCEPEmitente = New System.Windows.Forms.TextBox()
        Me.txtBairroEmitente = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.txtNroEmitente = New System.Windows.Forms.TextBox()
        Me.txtEnderecoEmitente = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.txtRazaoSocialEmitente = New System.Windows.Forms.TextBox()
        Me.tabEventos = New System.Windows.Forms.TabPage()
        Me.DataGridEventos = New System.Windows.Forms.DataGridView()
        Me.tabFaturas = New System.Windows.Forms.TabPage()
        Me.btnExcluirFatura = New System.Windows.Forms.Button()
        Me.chkNaoPossuiDuplicatas = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.btnLimparGridFaturas = New System.Windows.Forms.Button()
        Me.txtFaturas = New System.Windows.Forms.TextBox()
        Me.DataGridFaturas = New System.Windows.Forms.DataGridView()
        Me.tabXML = New System.Windows.Forms.TabPage()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.frmResposta = New System.Windows.Forms.GroupBox()
        Me.txtIE = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtVersaoNFE = New System.Windows.Forms.TextBox()
        Me.txtURLConsultada = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblValorTotal = New System.Windows.Forms.Label()
        Me.txtMsgSefaz = New System.Windows.Forms.TextBox()
        Me.txtMensagemResposta = New System.Windows.Forms.TextBox()
        Me.txtDataHoraRecibo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtDigVal = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtCNPJCPFEmitente = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtProtocoloSefaz = New System.Windows.Forms.TextBox()
        Me.tooltrip = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblTipoDOC = New System.Windows.Forms.ToolStripLabel()
        Me.txtChaveAcessoNFE = New System.Windows.Forms.ToolStripTextBox()
        Me.btnConsultaNF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblModalidade = New System.Windows.Forms.ToolStripLabel()
        Me.cmbModalidade = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtValorTotal = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.chkSalvarXML = New System.Windows.Forms.CheckBox()
        Me.lblPathSalvarXML = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.tabClassificacao.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlStatusDownload.SuspendLayout()
        Me.grpFiltroProduto.SuspendLayout()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDocReferenciado.SuspendLayout()
        Me.tabConsultaEmitente.SuspendLayout()
        Me.frmDadosCadastro.SuspendLayout()
        Me.tabEventos.SuspendLayout()
        CType(Me.DataGridEventos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFaturas.SuspendLayout()
        CType(Me.DataGridFaturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabXML.SuspendLayout()
        Me.frmResposta.SuspendLayout()
        Me.tooltrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExecutar
        '
        Me.btnExecutar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExecutar.Image = Global.RaldaTor.My.Resources.Resources.DoubleRightArrowHS
        Me.btnExecutar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExecutar.Name = "btnExecutar"
        Me.btnExecutar.Size = New System.Drawing.Size(23, 22)
        Me.btnExecutar.Text = "ToolStripButton1"
        Me.btnExecutar.ToolTipText = "Executar a Opção Selecionada"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'optCaptcha
        '
        Me.optCaptcha.AutoSize = True
        Me.optCaptcha.Location = New System.Drawing.Point(1102, 112)
        Me.optCaptcha.Name = "optCaptcha"
        Me.optCaptcha.Size = New System.Drawing.Size(85, 17)
        Me.optCaptcha.TabIndex = 18
        Me.optCaptcha.Text = "Ler a Pagina"
        Me.optCaptcha.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(1036, 506)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(101, 17)
        Me.RadioButton1.TabIndex = 39
        Me.RadioButton1.Text = "Buscar Mquinas"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(1058, 179)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(103, 20)
        Me.TextBox1.TabIndex = 37
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(1039, 156)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton2.TabIndex = 36
        Me.RadioButton2.Text = "Informar Filial"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(1036, 473)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton3.TabIndex = 35
        Me.RadioButton3.Text = "Proxima Pagina"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(1039, 555)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(123, 20)
        Me.TextBox2.TabIndex = 34
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(1036, 410)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(73, 17)
        Me.RadioButton4.TabIndex = 33
        Me.RadioButton4.Text = "Download"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1055, 354)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Dia:"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(1058, 370)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(123, 20)
        Me.TextBox3.TabIndex = 31
        Me.TextBox3.Text = "01/07/2017"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1055, 306)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "nserieSAT (com DV):"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(1058, 322)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(123, 20)
        Me.TextBox4.TabIndex = 29
        Me.TextBox4.Text = "000123456-78"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(1055, 259)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "CNPJ:"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(1036, 239)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(140, 17)
        Me.RadioButton5.TabIndex = 27
        Me.RadioButton5.Text = "Informar Filtro & Pesquisar"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(1036, 206)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(180, 17)
        Me.RadioButton6.TabIndex = 26
        Me.RadioButton6.Text = "Abrir Pagina de Consulta de Lote"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(42, 594)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "lblStatus:"
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Location = New System.Drawing.Point(8, 30)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.Size = New System.Drawing.Size(1000, 518)
        Me.WebBrowser2.TabIndex = 23
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(1058, 275)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(123, 20)
        Me.TextBox5.TabIndex = 22
        Me.TextBox5.Text = "11222333000181"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(1039, 122)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(116, 17)
        Me.RadioButton7.TabIndex = 18
        Me.RadioButton7.Text = "Informar Certificado"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(1039, 90)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton8.TabIndex = 17
        Me.RadioButton8.Text = "Entrar Acesso"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1068, 433)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 16
        Me.Button3.Text = "Ação"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Checked = True
        Me.RadioButton9.Location = New System.Drawing.Point(1039, 56)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(101, 17)
        Me.RadioButton9.TabIndex = 15
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "Carregar Pagina"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabClassificacao)
        Me.TabControl1.Controls.Add(Me.tabDocReferenciado)
        Me.TabControl1.Controls.Add(Me.tabConsultaEmitente)
        Me.TabControl1.Controls.Add(Me.tabEventos)
        Me.TabControl1.Controls.Add(Me.tabFaturas)
        Me.TabControl1.Controls.Add(Me.tabXML)
        Me.TabControl1.Location = New System.Drawing.Point(8, 160)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(975, 411)
        Me.TabControl1.TabIndex = 153
        '
        'tabClassificacao
        '
        Me.tabClassificacao.BackColor = System.Drawing.Color.Transparent
        Me.tabClassificacao.Controls.Add(Me.lblDataApuracao)
        Me.tabClassificacao.Controls.Add(Me.lblVermelho3)
        Me.tabClassificacao.Controls.Add(Me.txtDataEntradaSaida)
        Me.tabClassificacao.Controls.Add(Me.lblDataEntradaMercadoria)
        Me.tabClassificacao.Controls.Add(Me.txtDataEntradaSaidaApuracao)
        Me.tabClassificacao.Controls.Add(Me.dtPicker)
        Me.tabClassificacao.Controls.Add(Me.Panel1)
        Me.tabClassificacao.Controls.Add(Me.Label33)
        Me.tabClassificacao.Controls.Add(Me.cmbEfetivado)
        Me.tabClassificacao.Controls.Add(Me.pnlStatusDownload)
        Me.tabClassificacao.Controls.Add(Me.lblDataHoraConsultaNFe)
        Me.tabClassificacao.Controls.Add(Me.lblVermelho2)
        Me.tabClassificacao.Controls.Add(Me.lblVermelho)
        Me.tabClassificacao.Controls.Add(Me.Label26)
        Me.tabClassificacao.Controls.Add(Me.btnAssumirPLUEfetivado)
        Me.tabClassificacao.Controls.Add(Me.txtStatus)
        Me.tabClassificacao.Controls.Add(Me.Label24)
        Me.tabClassificacao.Controls.Add(Me.btnVisualizarLOGRelacionamento)
        Me.tabClassificacao.Controls.Add(Me.chkEmitenteSNac)
        Me.tabClassificacao.Controls.Add(Me.grpFiltroProduto)
        Me.tabClassificacao.Controls.Add(Me.txtUltimoSequencial)
        Me.tabClassificacao.Controls.Add(Me.Label11)
        Me.tabClassificacao.Controls.Add(Me.Label1)
        Me.tabClassificacao.Controls.Add(Me.Label9)
        Me.tabClassificacao.Controls.Add(Me.txtNumero)
        Me.tabClassificacao.Controls.Add(Me.txtSerie)
        Me.tabClassificacao.Controls.Add(Me.Label2)
        Me.tabClassificacao.Controls.Add(Me.btnSalvaClassificacao)
        Me.tabClassificacao.Controls.Add(Me.DataGridItens)
        Me.tabClassificacao.Location = New System.Drawing.Point(4, 22)
        Me.tabClassificacao.Name = "tabClassificacao"
        Me.tabClassificacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabClassificacao.Size = New System.Drawing.Size(967, 385)
        Me.tabClassificacao.TabIndex = 1
        Me.tabClassificacao.Text = "Classificação dos Itens para Apuração Fiscal"
        Me.tabClassificacao.UseVisualStyleBackColor = True
        '
        'lblDataApuracao
        '
        Me.lblDataApuracao.AutoSize = True
        Me.lblDataApuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataApuracao.ForeColor = System.Drawing.Color.Red
        Me.lblDataApuracao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDataApuracao.Location = New System.Drawing.Point(366, 293)
        Me.lblDataApuracao.Name = "lblDataApuracao"
        Me.lblDataApuracao.Size = New System.Drawing.Size(75, 13)
        Me.lblDataApuracao.TabIndex = 183
        Me.lblDataApuracao.Text = "99/99/9999"
        '
        'lblVermelho3
        '
        Me.lblVermelho3.AutoSize = True
        Me.lblVermelho3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVermelho3.ForeColor = System.Drawing.Color.Red
        Me.lblVermelho3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVermelho3.Location = New System.Drawing.Point(243, 292)
        Me.lblVermelho3.Name = "lblVermelho3"
        Me.lblVermelho3.Size = New System.Drawing.Size(124, 13)
        Me.lblVermelho3.TabIndex = 182
        Me.lblVermelho3.Text = "Com Data Apuração:"
        '
        'txtDataEntradaSaida
        '
        Me.txtDataEntradaSaida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataEntradaSaida.Location = New System.Drawing.Point(825, 29)
        Me.txtDataEntradaSaida.Mask = "00/00/0000"
        Me.txtDataEntradaSaida.Name = "txtDataEntradaSaida"
        Me.txtDataEntradaSaida.Size = New System.Drawing.Size(71, 20)
        Me.txtDataEntradaSaida.TabIndex = 181
        Me.txtDataEntradaSaida.ValidatingType = GetType(Date)
        '
        'lblDataEntradaMercadoria
        '
        Me.lblDataEntradaMercadoria.AutoSize = True
        Me.lblDataEntradaMercadoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataEntradaMercadoria.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDataEntradaMercadoria.Location = New System.Drawing.Point(666, 29)
        Me.lblDataEntradaMercadoria.Name = "lblDataEntradaMercadoria"
        Me.lblDataEntradaMercadoria.Size = New System.Drawing.Size(153, 13)
        Me.lblDataEntradaMercadoria.TabIndex = 181
        Me.lblDataEntradaMercadoria.Text = "Data Entrada Mercadoria:"
        Me.lblDataEntradaMercadoria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDataEntradaSaidaApuracao
        '
        Me.txtDataEntradaSaidaApuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataEntradaSaidaApuracao.Location = New System.Drawing.Point(825, 6)
        Me.txtDataEntradaSaidaApuracao.Mask = "00/00/0000"
        Me.txtDataEntradaSaidaApuracao.Name = "txtDataEntradaSaidaApuracao"
        Me.txtDataEntradaSaidaApuracao.Size = New System.Drawing.Size(71, 20)
        Me.txtDataEntradaSaidaApuracao.TabIndex = 180
        Me.txtDataEntradaSaidaApuracao.ValidatingType = GetType(Date)
        '
        'dtPicker
        '
        Me.dtPicker.CustomFormat = ""
        Me.dtPicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPicker.Location = New System.Drawing.Point(898, 6)
        Me.dtPicker.Name = "dtPicker"
        Me.dtPicker.Size = New System.Drawing.Size(15, 20)
        Me.dtPicker.TabIndex = 179
        Me.dtPicker.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Location = New System.Drawing.Point(8, 357)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(956, 22)
        Me.Panel1.TabIndex = 178
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(708, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(233, 13)
        Me.Label10.TabIndex = 167
        Me.Label10.Text = "7-Uso e Consumo Sem Cred. PIS/Cofins"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(595, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(107, 13)
        Me.Label22.TabIndex = 166
        Me.Label22.Text = "6-Formulação Dir."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(175, 13)
        Me.Label12.TabIndex = 165
        Me.Label12.Text = "Comportamento p/ Aplicação:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(181, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 13)
        Me.Label14.TabIndex = 156
        Me.Label14.Text = "1-Revenda"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(534, 5)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 13)
        Me.Label16.TabIndex = 164
        Me.Label16.Text = "5-Outros"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(256, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(107, 13)
        Me.Label15.TabIndex = 160
        Me.Label15.Text = "2-Industrialização"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(481, 5)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 13)
        Me.Label34.TabIndex = 163
        Me.Label34.Text = "4-Ativo"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(369, 5)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(106, 13)
        Me.Label35.TabIndex = 162
        Me.Label35.Text = "3-Uso e Consumo"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label33.Location = New System.Drawing.Point(443, 290)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(525, 13)
        Me.Label33.TabIndex = 177
        Me.Label33.Text = "Obs: Duplo click na Célula do Fator Conversão, abre a Calculadora de Fator de Con" & _
            "versão."
        '
        'cmbEfetivado
        '
        Me.cmbEfetivado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEfetivado.FormattingEnabled = True
        Me.cmbEfetivado.Location = New System.Drawing.Point(395, 5)
        Me.cmbEfetivado.Name = "cmbEfetivado"
        Me.cmbEfetivado.Size = New System.Drawing.Size(131, 21)
        Me.cmbEfetivado.TabIndex = 176
        '
        'pnlStatusDownload
        '
        Me.pnlStatusDownload.Controls.Add(Me.lblStatusDownload)
        Me.pnlStatusDownload.Location = New System.Drawing.Point(256, 108)
        Me.pnlStatusDownload.Name = "pnlStatusDownload"
        Me.pnlStatusDownload.Size = New System.Drawing.Size(497, 43)
        Me.pnlStatusDownload.TabIndex = 175
        '
        'lblStatusDownload
        '
        Me.lblStatusDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusDownload.Location = New System.Drawing.Point(6, 11)
        Me.lblStatusDownload.Name = "lblStatusDownload"
        Me.lblStatusDownload.Size = New System.Drawing.Size(486, 23)
        Me.lblStatusDownload.TabIndex = 0
        Me.lblStatusDownload.Text = "Efetuando a Manifestação de Ciencia..."
        Me.lblStatusDownload.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDataHoraConsultaNFe
        '
        Me.lblDataHoraConsultaNFe.AutoSize = True
        Me.lblDataHoraConsultaNFe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataHoraConsultaNFe.ForeColor = System.Drawing.Color.Red
        Me.lblDataHoraConsultaNFe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDataHoraConsultaNFe.Location = New System.Drawing.Point(121, 292)
        Me.lblDataHoraConsultaNFe.Name = "lblDataHoraConsultaNFe"
        Me.lblDataHoraConsultaNFe.Size = New System.Drawing.Size(129, 13)
        Me.lblDataHoraConsultaNFe.TabIndex = 174
        Me.lblDataHoraConsultaNFe.Text = "99/99/9999 99:99:99"
        '
        'lblVermelho2
        '
        Me.lblVermelho2.AutoSize = True
        Me.lblVermelho2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVermelho2.ForeColor = System.Drawing.Color.Red
        Me.lblVermelho2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVermelho2.Location = New System.Drawing.Point(11, 291)
        Me.lblVermelho2.Name = "lblVermelho2"
        Me.lblVermelho2.Size = New System.Drawing.Size(113, 13)
        Me.lblVermelho2.TabIndex = 173
        Me.lblVermelho2.Text = "NF já validada em:"
        '
        'lblVermelho
        '
        Me.lblVermelho.AutoSize = True
        Me.lblVermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVermelho.ForeColor = System.Drawing.Color.Red
        Me.lblVermelho.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVermelho.Location = New System.Drawing.Point(10, 274)
        Me.lblVermelho.Name = "lblVermelho"
        Me.lblVermelho.Size = New System.Drawing.Size(418, 13)
        Me.lblVermelho.TabIndex = 172
        Me.lblVermelho.Text = "Produto(s) Efetivado(s) que se encontra(m) em Vermelho Já estão salvos"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.Location = New System.Drawing.Point(443, 274)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(526, 13)
        Me.Label26.TabIndex = 171
        Me.Label26.Text = "Obs: Duplo click na Célula do Produto Efetivado, abre a consulta do Cadastro de P" & _
            "rodutos."
        '
        'btnAssumirPLUEfetivado
        '
        Me.btnAssumirPLUEfetivado.AutoSize = True
        Me.btnAssumirPLUEfetivado.Location = New System.Drawing.Point(323, 4)
        Me.btnAssumirPLUEfetivado.Name = "btnAssumirPLUEfetivado"
        Me.btnAssumirPLUEfetivado.Size = New System.Drawing.Size(71, 23)
        Me.btnAssumirPLUEfetivado.TabIndex = 170
        Me.btnAssumirPLUEfetivado.Text = "Efetivado ="
        Me.btnAssumirPLUEfetivado.UseVisualStyleBackColor = True
        '
        'txtStatus
        '
        Me.txtStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(303, 6)
        Me.txtStatus.MaxLength = 9
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(14, 20)
        Me.txtStatus.TabIndex = 169
        Me.txtStatus.Text = "999999999"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.Location = New System.Drawing.Point(260, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 13)
        Me.Label24.TabIndex = 168
        Me.Label24.Text = "Status:"
        '
        'btnVisualizarLOGRelacionamento
        '
        Me.btnVisualizarLOGRelacionamento.AutoSize = True
        Me.btnVisualizarLOGRelacionamento.Location = New System.Drawing.Point(343, 29)
        Me.btnVisualizarLOGRelacionamento.Name = "btnVisualizarLOGRelacionamento"
        Me.btnVisualizarLOGRelacionamento.Size = New System.Drawing.Size(183, 23)
        Me.btnVisualizarLOGRelacionamento.TabIndex = 167
        Me.btnVisualizarLOGRelacionamento.Text = "(L001) - Central de LOG - Relacion."
        Me.btnVisualizarLOGRelacionamento.UseVisualStyleBackColor = True
        '
        'chkEmitenteSNac
        '
        Me.chkEmitenteSNac.AutoSize = True
        Me.chkEmitenteSNac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmitenteSNac.Location = New System.Drawing.Point(486, 170)
        Me.chkEmitenteSNac.Name = "chkEmitenteSNac"
        Me.chkEmitenteSNac.Size = New System.Drawing.Size(248, 17)
        Me.chkEmitenteSNac.TabIndex = 166
        Me.chkEmitenteSNac.Text = "Emitente é Simples Nacional (inivisivel)"
        Me.chkEmitenteSNac.UseVisualStyleBackColor = True
        '
        'grpFiltroProduto
        '
        Me.grpFiltroProduto.Controls.Add(Me.chkFiltroEANTrib)
        Me.grpFiltroProduto.Controls.Add(Me.chkFiltroDesc)
        Me.grpFiltroProduto.Controls.Add(Me.chkFiltroNCM)
        Me.grpFiltroProduto.Controls.Add(Me.chkFiltroEAN)
        Me.grpFiltroProduto.Controls.Add(Me.btnPesqProduto)
        Me.grpFiltroProduto.Controls.Add(Me.txtFiltroDesc)
        Me.grpFiltroProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFiltroProduto.Location = New System.Drawing.Point(6, 310)
        Me.grpFiltroProduto.Name = "grpFiltroProduto"
        Me.grpFiltroProduto.Size = New System.Drawing.Size(954, 41)
        Me.grpFiltroProduto.TabIndex = 159
        Me.grpFiltroProduto.TabStop = False
        Me.grpFiltroProduto.Text = "Localizar Produto No Cadastro Para Associar"
        '
        'chkFiltroEANTrib
        '
        Me.chkFiltroEANTrib.AutoSize = True
        Me.chkFiltroEANTrib.Location = New System.Drawing.Point(120, 18)
        Me.chkFiltroEANTrib.Name = "chkFiltroEANTrib"
        Me.chkFiltroEANTrib.Size = New System.Drawing.Size(115, 17)
        Me.chkFiltroEANTrib.TabIndex = 156
        Me.chkFiltroEANTrib.Text = "Filtrar por EAN Trib"
        Me.chkFiltroEANTrib.UseVisualStyleBackColor = True
        '
        'chkFiltroDesc
        '
        Me.chkFiltroDesc.AutoSize = True
        Me.chkFiltroDesc.Location = New System.Drawing.Point(356, 18)
        Me.chkFiltroDesc.Name = "chkFiltroDesc"
        Me.chkFiltroDesc.Size = New System.Drawing.Size(130, 17)
        Me.chkFiltroDesc.TabIndex = 155
        Me.chkFiltroDesc.Text = "Filtrar Descrição (like):"
        Me.chkFiltroDesc.UseVisualStyleBackColor = True
        '
        'chkFiltroNCM
        '
        Me.chkFiltroNCM.AutoSize = True
        Me.chkFiltroNCM.Location = New System.Drawing.Point(241, 18)
        Me.chkFiltroNCM.Name = "chkFiltroNCM"
        Me.chkFiltroNCM.Size = New System.Drawing.Size(96, 17)
        Me.chkFiltroNCM.TabIndex = 154
        Me.chkFiltroNCM.Text = "Filtrar por NCM"
        Me.chkFiltroNCM.UseVisualStyleBackColor = True
        '
        'chkFiltroEAN
        '
        Me.chkFiltroEAN.AutoSize = True
        Me.chkFiltroEAN.Location = New System.Drawing.Point(9, 18)
        Me.chkFiltroEAN.Name = "chkFiltroEAN"
        Me.chkFiltroEAN.Size = New System.Drawing.Size(94, 17)
        Me.chkFiltroEAN.TabIndex = 153
        Me.chkFiltroEAN.Text = "Filtrar por EAN"
        Me.chkFiltroEAN.UseVisualStyleBackColor = True
        '
        'btnPesqProduto
        '
        Me.btnPesqProduto.Image = Global.RaldaTor.My.Resources.Resources.FindHS
        Me.btnPesqProduto.Location = New System.Drawing.Point(726, 9)
        Me.btnPesqProduto.Name = "btnPesqProduto"
        Me.btnPesqProduto.Size = New System.Drawing.Size(29, 27)
        Me.btnPesqProduto.TabIndex = 152
        Me.btnPesqProduto.UseVisualStyleBackColor = True
        '
        'txtFiltroDesc
        '
        Me.txtFiltroDesc.BackColor = System.Drawing.Color.White
        Me.txtFiltroDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltroDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFiltroDesc.Location = New System.Drawing.Point(486, 15)
        Me.txtFiltroDesc.Name = "txtFiltroDesc"
        Me.txtFiltroDesc.Size = New System.Drawing.Size(234, 20)
        Me.txtFiltroDesc.TabIndex = 13
        '
        'txtUltimoSequencial
        '
        Me.txtUltimoSequencial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUltimoSequencial.Location = New System.Drawing.Point(225, 7)
        Me.txtUltimoSequencial.MaxLength = 9
        Me.txtUltimoSequencial.Name = "txtUltimoSequencial"
        Me.txtUltimoSequencial.ReadOnly = True
        Me.txtUltimoSequencial.Size = New System.Drawing.Size(28, 20)
        Me.txtUltimoSequencial.TabIndex = 158
        Me.txtUltimoSequencial.Text = "999999999"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(190, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 157
        Me.Label11.Text = "Seq.:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(90, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "DOC:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(6, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 154
        Me.Label9.Text = "Série:"
        '
        'txtNumero
        '
        Me.txtNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Location = New System.Drawing.Point(124, 7)
        Me.txtNumero.MaxLength = 9
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.ReadOnly = True
        Me.txtNumero.Size = New System.Drawing.Size(65, 20)
        Me.txtNumero.TabIndex = 153
        Me.txtNumero.Text = "999999999"
        '
        'txtSerie
        '
        Me.txtSerie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerie.Location = New System.Drawing.Point(43, 7)
        Me.txtSerie.MaxLength = 3
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.ReadOnly = True
        Me.txtSerie.Size = New System.Drawing.Size(40, 20)
        Me.txtSerie.TabIndex = 152
        Me.txtSerie.Text = "999"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(723, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 150
        Me.Label2.Text = "Data Apuração:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSalvaClassificacao
        '
        Me.btnSalvaClassificacao.Image = Global.RaldaTor.My.Resources.Resources.saveHS
        Me.btnSalvaClassificacao.Location = New System.Drawing.Point(930, 8)
        Me.btnSalvaClassificacao.Name = "btnSalvaClassificacao"
        Me.btnSalvaClassificacao.Size = New System.Drawing.Size(29, 27)
        Me.btnSalvaClassificacao.TabIndex = 151
        Me.btnSalvaClassificacao.UseVisualStyleBackColor = True
        '
        'DataGridItens
        '
        Me.DataGridItens.AllowUserToAddRows = False
        Me.DataGridItens.AllowUserToDeleteRows = False
        Me.DataGridItens.AllowUserToOrderColumns = True
        Me.DataGridItens.AllowUserToResizeColumns = False
        Me.DataGridItens.AllowUserToResizeRows = False
        Me.DataGridItens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridItens.Location = New System.Drawing.Point(8, 53)
        Me.DataGridItens.MultiSelect = False
        Me.DataGridItens.Name = "DataGridItens"
        Me.DataGridItens.Size = New System.Drawing.Size(956, 213)
        Me.DataGridItens.TabIndex = 148
        '
        'tabDocReferenciado
        '
        Me.tabDocReferenciado.Controls.Add(Me.btnCalcularGNRE)
        Me.tabDocReferenciado.Controls.Add(Me.txtC112_VL_JUROS_DA)
        Me.tabDocReferenciado.Controls.Add(Me.Label38)
        Me.tabDocReferenciado.Controls.Add(Me.txtC112_VL_MULTA_DA)
        Me.tabDocReferenciado.Controls.Add(Me.Label37)
        Me.tabDocReferenciado.Controls.Add(Me.txtC112_VL_TOT_DA)
        Me.tabDocReferenciado.Controls.Add(Me.Label36)
        Me.tabDocReferenciado.Controls.Add(Me.txtC112_COD_REC)
        Me.tabDocReferenciado.Controls.Add(Me.Label25)
        Me.tabDocReferenciado.Controls.Add(Me.txtC112_NUM_DA)
        Me.tabDocReferenciado.Controls.Add(Me.Label21)
        Me.tabDocReferenciado.Controls.Add(Me.Label20)
        Me.tabDocReferenciado.Controls.Add(Me.txtC112_DT_PGTO)
        Me.tabDocReferenciado.Controls.Add(Me.Label19)
        Me.tabDocReferenciado.Controls.Add(Me.txtC112_DT_VCTO)
        Me.tabDocReferenciado.Controls.Add(Me.txtC112_COD_AUT)
        Me.tabDocReferenciado.Controls.Add(Me.Label18)
        Me.tabDocReferenciado.Controls.Add(Me.txtC112_VL_DA)
        Me.tabDocReferenciado.Controls.Add(Me.Label42)
        Me.tabDocReferenciado.Controls.Add(Me.cmbC112_COD_DA)
        Me.tabDocReferenciado.Controls.Add(Me.Label17)
        Me.tabDocReferenciado.Controls.Add(Me.cmbC112_UF)
        Me.tabDocReferenciado.Controls.Add(Me.Label13)
        Me.tabDocReferenciado.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDocReferenciado.Location = New System.Drawing.Point(4, 22)
        Me.tabDocReferenciado.Name = "tabDocReferenciado"
        Me.tabDocReferenciado.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDocReferenciado.Size = New System.Drawing.Size(967, 385)
        Me.tabDocReferenciado.TabIndex = 2
        Me.tabDocReferenciado.Text = "Docto. de Arrecadação Referenciado"
        Me.tabDocReferenciado.UseVisualStyleBackColor = True
        '
        'btnCalcularGNRE
        '
        Me.btnCalcularGNRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcularGNRE.Image = Global.RaldaTor.My.Resources.Resources.compareversionsHS
        Me.btnCalcularGNRE.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCalcularGNRE.Location = New System.Drawing.Point(777, 323)
        Me.btnCalcularGNRE.Name = "btnCalcularGNRE"
        Me.btnCalcularGNRE.Size = New System.Drawing.Size(169, 44)
        Me.btnCalcularGNRE.TabIndex = 155
        Me.btnCalcularGNRE.Text = "Calcular GNRE para Emissão"
        Me.btnCalcularGNRE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCalcularGNRE.UseVisualStyleBackColor = True
        Me.btnCalcularGNRE.Visible = False
        '
        'txtC112_VL_JUROS_DA
        '
        Me.txtC112_VL_JUROS_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_VL_JUROS_DA.Location = New System.Drawing.Point(758, 116)
        Me.txtC112_VL_JUROS_DA.MaxLength = 15
        Me.txtC112_VL_JUROS_DA.Name = "txtC112_VL_JUROS_DA"
        Me.txtC112_VL_JUROS_DA.Size = New System.Drawing.Size(165, 23)
        Me.txtC112_VL_JUROS_DA.TabIndex = 91
        Me.txtC112_VL_JUROS_DA.Text = "99999.99"
        Me.txtC112_VL_JUROS_DA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(566, 174)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(186, 17)
        Me.Label38.TabIndex = 92
        Me.Label38.Text = "Valor Total da Arrecadação:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC112_VL_MULTA_DA
        '
        Me.txtC112_VL_MULTA_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_VL_MULTA_DA.Location = New System.Drawing.Point(758, 145)
        Me.txtC112_VL_MULTA_DA.MaxLength = 15
        Me.txtC112_VL_MULTA_DA.Name = "txtC112_VL_MULTA_DA"
        Me.txtC112_VL_MULTA_DA.Size = New System.Drawing.Size(165, 23)
        Me.txtC112_VL_MULTA_DA.TabIndex = 89
        Me.txtC112_VL_MULTA_DA.Text = "99999.99"
        Me.txtC112_VL_MULTA_DA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(705, 119)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(47, 17)
        Me.Label37.TabIndex = 90
        Me.Label37.Text = "Juros:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC112_VL_TOT_DA
        '
        Me.txtC112_VL_TOT_DA.Enabled = False
        Me.txtC112_VL_TOT_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_VL_TOT_DA.Location = New System.Drawing.Point(758, 174)
        Me.txtC112_VL_TOT_DA.MaxLength = 15
        Me.txtC112_VL_TOT_DA.Name = "txtC112_VL_TOT_DA"
        Me.txtC112_VL_TOT_DA.Size = New System.Drawing.Size(165, 23)
        Me.txtC112_VL_TOT_DA.TabIndex = 87
        Me.txtC112_VL_TOT_DA.Text = "99999.99"
        Me.txtC112_VL_TOT_DA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(706, 148)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(46, 17)
        Me.Label36.TabIndex = 88
        Me.Label36.Text = "Multa:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC112_COD_REC
        '
        Me.txtC112_COD_REC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_COD_REC.Location = New System.Drawing.Point(266, 120)
        Me.txtC112_COD_REC.MaxLength = 10
        Me.txtC112_COD_REC.Name = "txtC112_COD_REC"
        Me.txtC112_COD_REC.Size = New System.Drawing.Size(118, 23)
        Me.txtC112_COD_REC.TabIndex = 85
        Me.txtC112_COD_REC.Text = "AAAAAAAAAX"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(132, 123)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(128, 17)
        Me.Label25.TabIndex = 86
        Me.Label25.Text = "Código da Receita:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC112_NUM_DA
        '
        Me.txtC112_NUM_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_NUM_DA.Location = New System.Drawing.Point(266, 91)
        Me.txtC112_NUM_DA.MaxLength = 255
        Me.txtC112_NUM_DA.Name = "txtC112_NUM_DA"
        Me.txtC112_NUM_DA.Size = New System.Drawing.Size(337, 23)
        Me.txtC112_NUM_DA.TabIndex = 83
        Me.txtC112_NUM_DA.Text = "AAAAAAAAAA999999999X"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(17, 94)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(243, 17)
        Me.Label21.TabIndex = 84
        Me.Label21.Text = "Número Documento de Arrecadação:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(614, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(138, 17)
        Me.Label20.TabIndex = 82
        Me.Label20.Text = "Data de Pagamento:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC112_DT_PGTO
        '
        Me.txtC112_DT_PGTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_DT_PGTO.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtC112_DT_PGTO.Location = New System.Drawing.Point(758, 59)
        Me.txtC112_DT_PGTO.Name = "txtC112_DT_PGTO"
        Me.txtC112_DT_PGTO.Size = New System.Drawing.Size(87, 22)
        Me.txtC112_DT_PGTO.TabIndex = 81
        Me.txtC112_DT_PGTO.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(612, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(140, 17)
        Me.Label19.TabIndex = 80
        Me.Label19.Text = "Data de Vencimento:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC112_DT_VCTO
        '
        Me.txtC112_DT_VCTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_DT_VCTO.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtC112_DT_VCTO.Location = New System.Drawing.Point(758, 31)
        Me.txtC112_DT_VCTO.Name = "txtC112_DT_VCTO"
        Me.txtC112_DT_VCTO.Size = New System.Drawing.Size(87, 22)
        Me.txtC112_DT_VCTO.TabIndex = 79
        Me.txtC112_DT_VCTO.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtC112_COD_AUT
        '
        Me.txtC112_COD_AUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_COD_AUT.Location = New System.Drawing.Point(73, 258)
        Me.txtC112_COD_AUT.MaxLength = 100
        Me.txtC112_COD_AUT.Name = "txtC112_COD_AUT"
        Me.txtC112_COD_AUT.Size = New System.Drawing.Size(832, 23)
        Me.txtC112_COD_AUT.TabIndex = 77
        Me.txtC112_COD_AUT.Text = "123456789012345678901234567890123456789012345678901234567890123456789012345678901234" & _
            "567890123456789X"
        Me.txtC112_COD_AUT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.LightGray
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(330, 227)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(338, 20)
        Me.Label18.TabIndex = 78
        Me.Label18.Text = "Código Completo Autenticação Bancária:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC112_VL_DA
        '
        Me.txtC112_VL_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_VL_DA.Location = New System.Drawing.Point(758, 87)
        Me.txtC112_VL_DA.MaxLength = 15
        Me.txtC112_VL_DA.Name = "txtC112_VL_DA"
        Me.txtC112_VL_DA.Size = New System.Drawing.Size(165, 23)
        Me.txtC112_VL_DA.TabIndex = 75
        Me.txtC112_VL_DA.Text = "99999.99"
        Me.txtC112_VL_DA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(649, 90)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(103, 17)
        Me.Label42.TabIndex = 76
        Me.Label42.Text = "Valor Principal:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbC112_COD_DA
        '
        Me.cmbC112_COD_DA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbC112_COD_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbC112_COD_DA.FormattingEnabled = True
        Me.cmbC112_COD_DA.Location = New System.Drawing.Point(266, 31)
        Me.cmbC112_COD_DA.Name = "cmbC112_COD_DA"
        Me.cmbC112_COD_DA.Size = New System.Drawing.Size(337, 24)
        Me.cmbC112_COD_DA.TabIndex = 73
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(21, 34)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(239, 17)
        Me.Label17.TabIndex = 74
        Me.Label17.Text = "Modelo do Documento Arrecadação:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbC112_UF
        '
        Me.cmbC112_UF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbC112_UF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbC112_UF.FormattingEnabled = True
        Me.cmbC112_UF.Location = New System.Drawing.Point(266, 61)
        Me.cmbC112_UF.Name = "cmbC112_UF"
        Me.cmbC112_UF.Size = New System.Drawing.Size(67, 24)
        Me.cmbC112_UF.TabIndex = 71
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(42, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(218, 17)
        Me.Label13.TabIndex = 72
        Me.Label13.Text = "UF Beneficiária do Recolhimento:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabConsultaEmitente
        '
        Me.tabConsultaEmitente.BackColor = System.Drawing.Color.Transparent
        Me.tabConsultaEmitente.Controls.Add(Me.frmDadosCadastro)
        Me.tabConsultaEmitente.Location = New System.Drawing.Point(4, 22)
        Me.tabConsultaEmitente.Name = "tabConsultaEmitente"
        Me.tabConsultaEmitente.Padding = New System.Windows.Forms.Padding(3)
        Me.tabConsultaEmitente.Size = New System.Drawing.Size(967, 385)
        Me.tabConsultaEmitente.TabIndex = 0
        Me.tabConsultaEmitente.Text = "Consulta do Emitente na SEFAZ"
        Me.tabConsultaEmitente.UseVisualStyleBackColor = True
        '
        'frmDadosCadastro
        '
        Me.frmDadosCadastro.Controls.Add(Me.txtURLCadEmitConsultada)
        Me.frmDadosCadastro.Controls.Add(Me.Label32)
        Me.frmDadosCadastro.Controls.Add(Me.cmdConsultaCadastro)
        Me.frmDadosCadastro.Controls.Add(Me.lblAdvertencia)
        Me.frmDadosCadastro.Controls.Add(Me.btnVisualizarXMLCadEmitente)
        Me.frmDadosCadastro.Controls.Add(Me.txtSituacaoContribuinteNaSefaz)
        Me.frmDadosCadastro.Controls.Add(Me.Label31)
        Me.frmDadosCadastro.Controls.Add(Me.txtIndicadorCredenciamentoCTE)
        Me.frmDadosCadastro.Controls.Add(Me.Label30)
        Me.frmDadosCadastro.Controls.Add(Me.Label29)
        Me.frmDadosCadastro.Controls.Add(Me.txtIEEmitente)
        Me.frmDadosCadastro.Controls.Add(Me.txtIndicadorCredenciamentoNFE)
        Me.frmDadosCadastro.Controls.Add(Me.Label3)
        Me.frmDadosCadastro.Controls.Add(Me.txtUFEmitente)
        Me.frmDadosCadastro.Controls.Add(Me.txtComplementoEmitente)
        Me.frmDadosCadastro.Controls.Add(Me.Label90)
        Me.frmDadosCadastro.Controls.Add(Me.txtCodigoCidadeEmitente)
        Me.frmDadosCadastro.Controls.Add(Me.Label94)
        Me.frmDadosCadastro.Controls.Add(Me.txtCidadeEmitente)
        Me.frmDadosCadastro.Controls.Add(Me.Label95)
        Me.frmDadosCadastro.Controls.Add(Me.Label96)
        Me.frmDadosCadastro.Controls.Add(Me.Label97)
        Me.frmDadosCadastro.Controls.Add(Me.txtCEPEmitente)
        Me.frmDadosCadastro.Controls.Add(Me.txtBairroEmitente)
        Me.frmDadosCadastro.Controls.Add(Me.Label98)
        Me.frmDadosCadastro.Controls.Add(Me.txtNroEmitente)
        Me.frmDadosCadastro.Controls.Add(Me.txtEnderecoEmitente)
        Me.frmDadosCadastro.Controls.Add(Me.Label99)
        Me.frmDadosCadastro.Controls.Add(Me.Label100)
        Me.frmDadosCadastro.Controls.Add(Me.Label101)
        Me.frmDadosCadastro.Controls.Add(Me.txtRazaoSocialEmitente)
        Me.frmDadosCadastro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmDadosCadastro.Location = New System.Drawing.Point(7, 14)
        Me.frmDadosCadastro.Name = "frmDadosCadastro"
        Me.frmDadosCadastro.Size = New System.Drawing.Size(947, 342)
        Me.frmDadosCadastro.TabIndex = 146
        Me.frmDadosCadastro.TabStop = False
        Me.frmDadosCadastro.Text = "Dados do Emissor da Nota Fiscal Eletrônica"
        '
        'txtURLCadEmitConsultada
        '
        Me.txtURLCadEmitConsultada.BackColor = System.Drawing.Color.White
        Me.txtURLCadEmitConsultada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURLCadEmitConsultada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtURLCadEmitConsultada.Location = New System.Drawing.Point(10, 305)
        Me.txtURLCadEmitConsultada.Name = "txtURLCadEmitConsultada"
        Me.txtURLCadEmitConsultada.ReadOnly = True
        Me.txtURLCadEmitConsultada.Size = New System.Drawing.Size(616, 20)
        Me.txtURLCadEmitConsultada.TabIndex = 157
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(7, 289)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(155, 13)
        Me.Label32.TabIndex = 156
        Me.Label32.Text = "URL WebServices Consultado:"
        '
        'cmdConsultaCadastro
        '
        Me.cmdConsultaCadastro.Image = Global.RaldaTor.My.Resources.Resources.FindHS
        Me.cmdConsultaCadastro.Location = New System.Drawing.Point(904, 19)
        Me.cmdConsultaCadastro.Name = "cmdConsultaCadastro"
        Me.cmdConsultaCadastro.Size = New System.Drawing.Size(29, 27)
        Me.cmdConsultaCadastro.TabIndex = 144
        Me.cmdConsultaCadastro.UseVisualStyleBackColor = True
        Me.cmdConsultaCadastro.Visible = False
        '
        'lblAdvertencia
        '
        Me.lblAdvertencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvertencia.ForeColor = System.Drawing.Color.Red
        Me.lblAdvertencia.Location = New System.Drawing.Point(531, 173)
        Me.lblAdvertencia.Name = "lblAdvertencia"
        Me.lblAdvertencia.Size = New System.Drawing.Size(402, 49)
        Me.lblAdvertencia.TabIndex = 155
        Me.lblAdvertencia.Text = "ATENÇÃO: Caixa de Entrada Não Possui no Cadastro Inscrição Estadual Definida. Por" & _
            " determinação da SEFAZ, consulta ao Cadstro de Emitente somente por Empresas Ins" & _
            "critas no Estado."
        Me.lblAdvertencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnVisualizarXMLCadEmitente
        '
        Me.btnVisualizarXMLCadEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisualizarXMLCadEmitente.Image = Global.RaldaTor.My.Resources.Resources.XMLFileHS
        Me.btnVisualizarXMLCadEmitente.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVisualizarXMLCadEmitente.Location = New System.Drawing.Point(661, 288)
        Me.btnVisualizarXMLCadEmitente.Name = "btnVisualizarXMLCadEmitente"
        Me.btnVisualizarXMLCadEmitente.Size = New System.Drawing.Size(237, 37)
        Me.btnVisualizarXMLCadEmitente.TabIndex = 154
        Me.btnVisualizarXMLCadEmitente.Text = "Visualizar XML Resposta Consulta Cadastro"
        Me.btnVisualizarXMLCadEmitente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVisualizarXMLCadEmitente.UseVisualStyleBackColor = True
        '
        'txtSituacaoContribuinteNaSefaz
        '
        Me.txtSituacaoContribuinteNaSefaz.BackColor = System.Drawing.Color.White
        Me.txtSituacaoContribuinteNaSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSituacaoContribuinteNaSefaz.ForeColor = System.Drawing.Color.Red
        Me.txtSituacaoContribuinteNaSefaz.Location = New System.Drawing.Point(752, 50)
        Me.txtSituacaoContribuinteNaSefaz.MaxLength = 30
        Me.txtSituacaoContribuinteNaSefaz.Name = "txtSituacaoContribuinteNaSefaz"
        Me.txtSituacaoContribuinteNaSefaz.ReadOnly = True
        Me.txtSituacaoContribuinteNaSefaz.Size = New System.Drawing.Size(127, 20)
        Me.txtSituacaoContribuinteNaSefaz.TabIndex = 153
        Me.txtSituacaoContribuinteNaSefaz.Text = "0-Não Habilitado"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(749, 34)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(123, 13)
        Me.Label31.TabIndex = 152
        Me.Label31.Text = "Situação do Contribuinte"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIndicadorCredenciamentoCTE
        '
        Me.txtIndicadorCredenciamentoCTE.BackColor = System.Drawing.Color.White
        Me.txtIndicadorCredenciamentoCTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndicadorCredenciamentoCTE.ForeColor = System.Drawing.Color.Red
        Me.txtIndicadorCredenciamentoCTE.Location = New System.Drawing.Point(534, 248)
        Me.txtIndicadorCredenciamentoCTE.MaxLength = 30
        Me.txtIndicadorCredenciamentoCTE.Name = "txtIndicadorCredenciamentoCTE"
        Me.txtIndicadorCredenciamentoCTE.ReadOnly = True
        Me.txtIndicadorCredenciamentoCTE.Size = New System.Drawing.Size(399, 20)
        Me.txtIndicadorCredenciamentoCTE.TabIndex = 151
        Me.txtIndicadorCredenciamentoCTE.Text = "Credenciado com  obrigatoriedade para todas operações"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(531, 232)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(192, 13)
        Me.Label30.TabIndex = 150
        Me.Label30.Text = "Indicador de Credenciamento p/ CTFe:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(528, 34)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(94, 13)
        Me.Label29.TabIndex = 149
        Me.Label29.Text = "Inscrição Estadual"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIEEmitente
        '
        Me.txtIEEmitente.BackColor = System.Drawing.Color.White
        Me.txtIEEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIEEmitente.Location = New System.Drawing.Point(531, 50)
        Me.txtIEEmitente.MaxLength = 10
        Me.txtIEEmitente.Name = "txtIEEmitente"
        Me.txtIEEmitente.ReadOnly = True
        Me.txtIEEmitente.Size = New System.Drawing.Size(184, 20)
        Me.txtIEEmitente.TabIndex = 148
        Me.txtIEEmitente.Text = "AAAAAAAAAX"
        '
        'txtIndicadorCredenciamentoNFE
        '
        Me.txtIndicadorCredenciamentoNFE.BackColor = System.Drawing.Color.White
        Me.txtIndicadorCredenciamentoNFE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndicadorCredenciamentoNFE.ForeColor = System.Drawing.Color.Red
        Me.txtIndicadorCredenciamentoNFE.Location = New System.Drawing.Point(7, 248)
        Me.txtIndicadorCredenciamentoNFE.MaxLength = 30
        Me.txtIndicadorCredenciamentoNFE.Name = "txtIndicadorCredenciamentoNFE"
        Me.txtIndicadorCredenciamentoNFE.ReadOnly = True
        Me.txtIndicadorCredenciamentoNFE.Size = New System.Drawing.Size(439, 20)
        Me.txtIndicadorCredenciamentoNFE.TabIndex = 100
        Me.txtIndicadorCredenciamentoNFE.Text = "Credenciado com  obrigatoriedade para todas operações"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 232)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(186, 13)
        Me.Label3.TabIndex = 99
        Me.Label3.Text = "Indicador de Credenciamento p/ NFe:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUFEmitente
        '
        Me.txtUFEmitente.BackColor = System.Drawing.Color.White
        Me.txtUFEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFEmitente.Location = New System.Drawing.Point(614, 150)
        Me.txtUFEmitente.MaxLength = 0
        Me.txtUFEmitente.Name = "txtUFEmitente"
        Me.txtUFEmitente.ReadOnly = True
        Me.txtUFEmitente.Size = New System.Drawing.Size(35, 20)
        Me.txtUFEmitente.TabIndex = 97
        Me.txtUFEmitente.Text = "AA"
        '
        'txtComplementoEmitente
        '
        Me.txtComplementoEmitente.BackColor = System.Drawing.Color.White
        Me.txtComplementoEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplementoEmitente.Location = New System.Drawing.Point(614, 99)
        Me.txtComplementoEmitente.MaxLength = 0
        Me.txtComplementoEmitente.Name = "txtComplementoEmitente"
        Me.txtComplementoEmitente.ReadOnly = True
        Me.txtComplementoEmitente.Size = New System.Drawing.Size(319, 20)
        Me.txtComplementoEmitente.TabIndex = 85
        Me.txtComplementoEmitente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(611, 83)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(74, 13)
        Me.Label90.TabIndex = 84
        Me.Label90.Text = "Complemento:"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigoCidadeEmitente
        '
        Me.txtCodigoCidadeEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidadeEmitente.Location = New System.Drawing.Point(10, 199)
        Me.txtCodigoCidadeEmitente.MaxLength = 0
        Me.txtCodigoCidadeEmitente.Name = "txtCodigoCidadeEmitente"
        Me.txtCodigoCidadeEmitente.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoCidadeEmitente.TabIndex = 82
        Me.txtCodigoCidadeEmitente.Text = "9999999"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(530, 83)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(47, 13)
        Me.Label94.TabIndex = 75
        Me.Label94.Text = "Número:"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCidadeEmitente
        '
        Me.txtCidadeEmitente.BackColor = System.Drawing.Color.White
        Me.txtCidadeEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidadeEmitente.Location = New System.Drawing.Point(71, 199)
        Me.txtCidadeEmitente.MaxLength = 0
        Me.txtCidadeEmitente.Name = "txtCidadeEmitente"
        Me.txtCidadeEmitente.ReadOnly = True
        Me.txtCidadeEmitente.Size = New System.Drawing.Size(444, 20)
        Me.txtCidadeEmitente.TabIndex = 74
        Me.txtCidadeEmitente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(611, 134)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(24, 13)
        Me.Label95.TabIndex = 70
        Me.Label95.Text = "UF:"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(7, 183)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(43, 13)
        Me.Label96.TabIndex = 69
        Me.Label96.Text = "Cidade:"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(530, 134)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(31, 13)
        Me.Label97.TabIndex = 68
        Me.Label97.Text = "CEP:"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCEPEmitente
        '
        Me.txtCEPEmitente.BackColor = System.Drawing.Color.White
        Me.txtCEPEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCEPEmitente.Location = New System.Drawing.Point(533, 150)
        Me.txtCEPEmitente.MaxLength = 0
        Me.txtCEPEmitente.Name = "txtCEPEmitente"
        Me.txtCEPEmitente.ReadOnly = True
        Me.txtCEPEmitente.Size = New System.Drawing.Size(72, 20)
        Me.txtCEPEmitente.TabIndex = 67
        Me.txtCEPEmitente.Text = "99999999"
        '
        'txtBairroEmitente
        '
        Me.txtBairroEmitente.BackColor = System.Drawing.Color.White
        Me.txtBairroEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairroEmitente.Location = New System.Drawing.Point(9, 150)
        Me.txtBairroEmitente.MaxLength = 0
        Me.txtBairroEmitente.Name = "txtBairroEmitente"
        Me.txtBairroEmitente.ReadOnly = True
        Me.txtBairroEmitente.Size = New System.Drawing.Size(506, 20)
        Me.txtBairroEmitente.TabIndex = 66
        Me.txtBairroEmitente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(7, 134)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(37, 13)
        Me.Label98.TabIndex = 65
        Me.Label98.Text = "Bairro:"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNroEmitente
        '
        Me.txtNroEmitente.BackColor = System.Drawing.Color.White
        Me.txtNroEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroEmitente.Location = New System.Drawing.Point(533, 99)
        Me.txtNroEmitente.MaxLength = 10
        Me.txtNroEmitente.Name = "txtNroEmitente"
        Me.txtNroEmitente.ReadOnly = True
        Me.txtNroEmitente.Size = New System.Drawing.Size(72, 20)
        Me.txtNroEmitente.TabIndex = 64
        Me.txtNroEmitente.Text = "AAAAAAAAAX"
        '
        'txtEnderecoEmitente
        '
        Me.txtEnderecoEmitente.BackColor = System.Drawing.Color.White
        Me.txtEnderecoEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoEmitente.Location = New System.Drawing.Point(9, 99)
        Me.txtEnderecoEmitente.MaxLength = 0
        Me.txtEnderecoEmitente.Name = "txtEnderecoEmitente"
        Me.txtEnderecoEmitente.ReadOnly = True
        Me.txtEnderecoEmitente.Size = New System.Drawing.Size(506, 20)
        Me.txtEnderecoEmitente.TabIndex = 63
        Me.txtEnderecoEmitente.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(-505, -380)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(54, 13)
        Me.Label99.TabIndex = 62
        Me.Label99.Text = "Número:"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(6, 83)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(56, 13)
        Me.Label100.TabIndex = 61
        Me.Label100.Text = "Endereço:"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(6, 34)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(73, 13)
        Me.Label101.TabIndex = 60
        Me.Label101.Text = "Razão Social:"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRazaoSocialEmitente
        '
        Me.txtRazaoSocialEmitente.BackColor = System.Drawing.Color.White
        Me.txtRazaoSocialEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocialEmitente.Location = New System.Drawing.Point(8, 50)
        Me.txtRazaoSocialEmitente.MaxLength = 0
        Me.txtRazaoSocialEmitente.Name = "txtRazaoSocialEmitente"
        Me.txtRazaoSocialEmitente.ReadOnly = True
        Me.txtRazaoSocialEmitente.Size = New System.Drawing.Size(438, 20)
        Me.txtRazaoSocialEmitente.TabIndex = 59
        Me.txtRazaoSocialEmitente.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'tabEventos
        '
        Me.tabEventos.Controls.Add(Me.DataGridEventos)
        Me.tabEventos.Location = New System.Drawing.Point(4, 22)
        Me.tabEventos.Name = "tabEventos"
        Me.tabEventos.Size = New System.Drawing.Size(967, 385)
        Me.tabEventos.TabIndex = 3
        Me.tabEventos.Text = "Eventos da NFE"
        Me.tabEventos.UseVisualStyleBackColor = True
        '
        'DataGridEventos
        '
        Me.DataGridEventos.AllowUserToAddRows = False
        Me.DataGridEventos.AllowUserToDeleteRows = False
        Me.DataGridEventos.AllowUserToOrderColumns = True
        Me.DataGridEventos.AllowUserToResizeColumns = False
        Me.DataGridEventos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridEventos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridEventos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridEventos.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridEventos.Location = New System.Drawing.Point(6, 9)
        Me.DataGridEventos.Name = "DataGridEventos"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridEventos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridEventos.Size = New System.Drawing.Size(956, 371)
        Me.DataGridEventos.TabIndex = 140
        '
        'tabFaturas
        '
        Me.tabFaturas.Controls.Add(Me.btnExcluirFatura)
        Me.tabFaturas.Controls.Add(Me.chkNaoPossuiDuplicatas)
        Me.tabFaturas.Controls.Add(Me.Label27)
        Me.tabFaturas.Controls.Add(Me.btnLimparGridFaturas)
        Me.tabFaturas.Controls.Add(Me.txtFaturas)
        Me.tabFaturas.Controls.Add(Me.DataGridFaturas)
        Me.tabFaturas.Location = New System.Drawing.Point(4, 22)
        Me.tabFaturas.Name = "tabFaturas"
        Me.tabFaturas.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFaturas.Size = New System.Drawing.Size(967, 385)
        Me.tabFaturas.TabIndex = 4
        Me.tabFaturas.Text = "Faturas"
        Me.tabFaturas.UseVisualStyleBackColor = True
        '
        'btnExcluirFatura
        '
        Me.btnExcluirFatura.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExcluirFatura.Image = Global.RaldaTor.My.Resources.Resources.DeleteHS
        Me.btnExcluirFatura.Location = New System.Drawing.Point(863, 21)
        Me.btnExcluirFatura.Name = "btnExcluirFatura"
        Me.btnExcluirFatura.Size = New System.Drawing.Size(97, 27)
        Me.btnExcluirFatura.TabIndex = 183
        Me.btnExcluirFatura.Text = "Excluir Fatura"
        Me.btnExcluirFatura.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExcluirFatura.UseVisualStyleBackColor = True
        Me.btnExcluirFatura.Visible = False
        '
        'chkNaoPossuiDuplicatas
        '
        Me.chkNaoPossuiDuplicatas.AutoSize = True
        Me.chkNaoPossuiDuplicatas.Location = New System.Drawing.Point(552, 64)
        Me.chkNaoPossuiDuplicatas.Name = "chkNaoPossuiDuplicatas"
        Me.chkNaoPossuiDuplicatas.Size = New System.Drawing.Size(133, 17)
        Me.chkNaoPossuiDuplicatas.TabIndex = 145
        Me.chkNaoPossuiDuplicatas.Text = "Não Possui Duplicatas"
        Me.chkNaoPossuiDuplicatas.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(549, 93)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(262, 13)
        Me.Label27.TabIndex = 144
        Me.Label27.Text = "Informações Sobre Duplicatas para a DANFE"
        '
        'btnLimparGridFaturas
        '
        Me.btnLimparGridFaturas.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLimparGridFaturas.Image = Global.RaldaTor.My.Resources.Resources.NewDocumentHS
        Me.btnLimparGridFaturas.Location = New System.Drawing.Point(549, 21)
        Me.btnLimparGridFaturas.Name = "btnLimparGridFaturas"
        Me.btnLimparGridFaturas.Size = New System.Drawing.Size(308, 27)
        Me.btnLimparGridFaturas.TabIndex = 143
        Me.btnLimparGridFaturas.Text = "Inserir Duplicatas para Integração com o ERP TotalControl"
        Me.btnLimparGridFaturas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLimparGridFaturas.UseVisualStyleBackColor = True
        '
        'txtFaturas
        '
        Me.txtFaturas.BackColor = System.Drawing.Color.White
        Me.txtFaturas.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaturas.Location = New System.Drawing.Point(549, 109)
        Me.txtFaturas.MaxLength = 450
        Me.txtFaturas.Multiline = True
        Me.txtFaturas.Name = "txtFaturas"
        Me.txtFaturas.ReadOnly = True
        Me.txtFaturas.Size = New System.Drawing.Size(412, 235)
        Me.txtFaturas.TabIndex = 141
        Me.txtFaturas.Text = resources.GetString("txtFaturas.Text")
        '
        'DataGridFaturas
        '
        Me.DataGridFaturas.AllowUserToAddRows = False
        Me.DataGridFaturas.AllowUserToDeleteRows = False
        Me.DataGridFaturas.AllowUserToOrderColumns = True
        Me.DataGridFaturas.AllowUserToResizeColumns = False
        Me.DataGridFaturas.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridFaturas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridFaturas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridFaturas.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridFaturas.Location = New System.Drawing.Point(22, 21)
        Me.DataGridFaturas.Name = "DataGridFaturas"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridFaturas.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridFaturas.Size = New System.Drawing.Size(521, 323)
        Me.DataGridFaturas.TabIndex = 142
        '
        'tabXML
        '
        Me.tabXML.Controls.Add(Me.WebBrowser1)
        Me.tabXML.Location = New System.Drawing.Point(4, 22)
        Me.tabXML.Name = "tabXML"
        Me.tabXML.Size = New System.Drawing.Size(967, 385)
        Me.tabXML.TabIndex = 5
        Me.tabXML.Text = "XML Devolvido pela SEFAZ nesta consulta"
        Me.tabXML.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(5, 5)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(955, 348)
        Me.WebBrowser1.TabIndex = 14
        '
        'frmResposta
        '
        Me.frmResposta.Controls.Add(Me.txtIE)
        Me.frmResposta.Controls.Add(Me.Label28)
        Me.frmResposta.Controls.Add(Me.txtVersaoNFE)
        Me.frmResposta.Controls.Add(Me.txtURLConsultada)
        Me.frmResposta.Controls.Add(Me.Label23)
        Me.frmResposta.Controls.Add(Me.lblValorTotal)
        Me.frmResposta.Controls.Add(Me.txtMsgSefaz)
        Me.frmResposta.Controls.Add(Me.txtMensagemResposta)
        Me.frmResposta.Controls.Add(Me.txtDataHoraRecibo)
        Me.frmResposta.Controls.Add(Me.Label4)
        Me.frmResposta.Controls.Add(Me.Label39)
        Me.frmResposta.Controls.Add(Me.txtDigVal)
        Me.frmResposta.Controls.Add(Me.Label93)
        Me.frmResposta.Controls.Add(Me.Label40)
        Me.frmResposta.Controls.Add(Me.txtCNPJCPFEmitente)
        Me.frmResposta.Controls.Add(Me.Label41)
        Me.frmResposta.Controls.Add(Me.Label43)
        Me.frmResposta.Controls.Add(Me.txtProtocoloSefaz)
        Me.frmResposta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmResposta.Location = New System.Drawing.Point(8, 36)
        Me.frmResposta.Name = "frmResposta"
        Me.frmResposta.Size = New System.Drawing.Size(971, 118)
        Me.frmResposta.TabIndex = 152
        Me.frmResposta.TabStop = False
        Me.frmResposta.Text = "Resposta da Consulta"
        '
        'txtIE
        '
        Me.txtIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIE.Location = New System.Drawing.Point(437, 19)
        Me.txtIE.MaxLength = 14
        Me.txtIE.Name = "txtIE"
        Me.txtIE.Size = New System.Drawing.Size(115, 20)
        Me.txtIE.TabIndex = 157
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.Location = New System.Drawing.Point(807, 97)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(111, 13)
        Me.Label28.TabIndex = 156
        Me.Label28.Text = "Versão Consulta NFE:"
        '
        'txtVersaoNFE
        '
        Me.txtVersaoNFE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVersaoNFE.Location = New System.Drawing.Point(924, 94)
        Me.txtVersaoNFE.MaxLength = 3
        Me.txtVersaoNFE.Name = "txtVersaoNFE"
        Me.txtVersaoNFE.ReadOnly = True
        Me.txtVersaoNFE.Size = New System.Drawing.Size(40, 20)
        Me.txtVersaoNFE.TabIndex = 155
        Me.txtVersaoNFE.Text = "999"
        '
        'txtURLConsultada
        '
        Me.txtURLConsultada.BackColor = System.Drawing.Color.White
        Me.txtURLConsultada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURLConsultada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtURLConsultada.Location = New System.Drawing.Point(173, 92)
        Me.txtURLConsultada.Name = "txtURLConsultada"
        Me.txtURLConsultada.ReadOnly = True
        Me.txtURLConsultada.Size = New System.Drawing.Size(616, 20)
        Me.txtURLConsultada.TabIndex = 150
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(12, 97)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(155, 13)
        Me.Label23.TabIndex = 148
        Me.Label23.Text = "URL WebServices Consultado:"
        '
        'lblValorTotal
        '
        Me.lblValorTotal.AutoSize = True
        Me.lblValorTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorTotal.Location = New System.Drawing.Point(397, 22)
        Me.lblValorTotal.Name = "lblValorTotal"
        Me.lblValorTotal.Size = New System.Drawing.Size(34, 13)
        Me.lblValorTotal.TabIndex = 147
        Me.lblValorTotal.Text = "I.Est.:"
        Me.lblValorTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMsgSefaz
        '
        Me.txtMsgSefaz.BackColor = System.Drawing.Color.White
        Me.txtMsgSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMsgSefaz.ForeColor = System.Drawing.Color.Red
        Me.txtMsgSefaz.Location = New System.Drawing.Point(545, 68)
        Me.txtMsgSefaz.Name = "txtMsgSefaz"
        Me.txtMsgSefaz.ReadOnly = True
        Me.txtMsgSefaz.Size = New System.Drawing.Size(420, 20)
        Me.txtMsgSefaz.TabIndex = 14
        '
        'txtMensagemResposta
        '
        Me.txtMensagemResposta.BackColor = System.Drawing.Color.White
        Me.txtMensagemResposta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMensagemResposta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMensagemResposta.Location = New System.Drawing.Point(162, 68)
        Me.txtMensagemResposta.Name = "txtMensagemResposta"
        Me.txtMensagemResposta.ReadOnly = True
        Me.txtMensagemResposta.Size = New System.Drawing.Size(377, 20)
        Me.txtMensagemResposta.TabIndex = 13
        '
        'txtDataHoraRecibo
        '
        Me.txtDataHoraRecibo.BackColor = System.Drawing.Color.White
        Me.txtDataHoraRecibo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataHoraRecibo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDataHoraRecibo.Location = New System.Drawing.Point(14, 68)
        Me.txtDataHoraRecibo.Name = "txtDataHoraRecibo"
        Me.txtDataHoraRecibo.ReadOnly = True
        Me.txtDataHoraRecibo.Size = New System.Drawing.Size(142, 20)
        Me.txtDataHoraRecibo.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(542, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(270, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Mensagem da SEFAZ para ao Contribuinte (facultativa):"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(566, 22)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(41, 13)
        Me.Label39.TabIndex = 9
        Me.Label39.Text = "DigVal:"
        '
        'txtDigVal
        '
        Me.txtDigVal.BackColor = System.Drawing.Color.White
        Me.txtDigVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDigVal.ForeColor = System.Drawing.Color.Red
        Me.txtDigVal.Location = New System.Drawing.Point(604, 19)
        Me.txtDigVal.Name = "txtDigVal"
        Me.txtDigVal.ReadOnly = True
        Me.txtDigVal.Size = New System.Drawing.Size(229, 20)
        Me.txtDigVal.TabIndex = 8
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(212, 22)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(62, 13)
        Me.Label93.TabIndex = 77
        Me.Label93.Text = "CNPJ/CPF:"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(10, 52)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(125, 13)
        Me.Label40.TabIndex = 6
        Me.Label40.Text = "Data Hora Recebimento:"
        '
        'txtCNPJCPFEmitente
        '
        Me.txtCNPJCPFEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJCPFEmitente.Location = New System.Drawing.Point(273, 19)
        Me.txtCNPJCPFEmitente.MaxLength = 14
        Me.txtCNPJCPFEmitente.Name = "txtCNPJCPFEmitente"
        Me.txtCNPJCPFEmitente.Size = New System.Drawing.Size(115, 20)
        Me.txtCNPJCPFEmitente.TabIndex = 76
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(159, 52)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(125, 13)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "Mensagem de Resposta:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(12, 22)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(55, 13)
        Me.Label43.TabIndex = 1
        Me.Label43.Text = "Protocolo:"
        '
        'txtProtocoloSefaz
        '
        Me.txtProtocoloSefaz.BackColor = System.Drawing.Color.White
        Me.txtProtocoloSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProtocoloSefaz.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtProtocoloSefaz.Location = New System.Drawing.Point(73, 19)
        Me.txtProtocoloSefaz.Name = "txtProtocoloSefaz"
        Me.txtProtocoloSefaz.ReadOnly = True
        Me.txtProtocoloSefaz.Size = New System.Drawing.Size(133, 20)
        Me.txtProtocoloSefaz.TabIndex = 0
        '
        'tooltrip
        '
        Me.tooltrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.lblTipoDOC, Me.txtChaveAcessoNFE, Me.btnConsultaNF, Me.ToolStripSeparator4, Me.lblModalidade, Me.cmbModalidade, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.txtValorTotal, Me.ToolStripSeparator6})
        Me.tooltrip.Location = New System.Drawing.Point(0, 0)
        Me.tooltrip.Name = "tooltrip"
        Me.tooltrip.Size = New System.Drawing.Size(988, 25)
        Me.tooltrip.TabIndex = 151
        Me.tooltrip.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = Global.RaldaTor.My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "Sair"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'lblTipoDOC
        '
        Me.lblTipoDOC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTipoDOC.Name = "lblTipoDOC"
        Me.lblTipoDOC.Size = New System.Drawing.Size(85, 22)
        Me.lblTipoDOC.Text = "Chave da NFe:"
        '
        'txtChaveAcessoNFE
        '
        Me.txtChaveAcessoNFE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChaveAcessoNFE.MaxLength = 44
        Me.txtChaveAcessoNFE.Name = "txtChaveAcessoNFE"
        Me.txtChaveAcessoNFE.Size = New System.Drawing.Size(344, 25)
        '
        'btnConsultaNF
        '
        Me.btnConsultaNF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConsultaNF.Image = Global.RaldaTor.My.Resources.Resources.FindHS
        Me.btnConsultaNF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConsultaNF.Name = "btnConsultaNF"
        Me.btnConsultaNF.Size = New System.Drawing.Size(23, 22)
        Me.btnConsultaNF.Text = "Consultar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'lblModalidade
        '
        Me.lblModalidade.Name = "lblModalidade"
        Me.lblModalidade.Size = New System.Drawing.Size(73, 22)
        Me.lblModalidade.Text = "Modalidade:"
        '
        'cmbModalidade
        '
        Me.cmbModalidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModalidade.Name = "cmbModalidade"
        Me.cmbModalidade.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripLabel1.Text = "Total DOC:"
        '
        'txtValorTotal
        '
        Me.txtValorTotal.BackColor = System.Drawing.Color.White
        Me.txtValorTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.ReadOnly = True
        Me.txtValorTotal.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'chkSalvarXML
        '
        Me.chkSalvarXML.AutoSize = True
        Me.chkSalvarXML.Location = New System.Drawing.Point(12, 586)
        Me.chkSalvarXML.Name = "chkSalvarXML"
        Me.chkSalvarXML.Size = New System.Drawing.Size(239, 17)
        Me.chkSalvarXML.TabIndex = 154
        Me.chkSalvarXML.Text = "Exportar XML da NFE ao Salvar a Validação:"
        Me.chkSalvarXML.UseVisualStyleBackColor = True
        '
        'lblPathSalvarXML
        '
        Me.lblPathSalvarXML.AutoSize = True
        Me.lblPathSalvarXML.Location = New System.Drawing.Point(255, 587)
        Me.lblPathSalvarXML.Name = "lblPathSalvarXML"
        Me.lblPathSalvarXML.Size = New System.Drawing.Size(91, 13)
        Me.lblPathSalvarXML.TabIndex = 155
        Me.lblPathSalvarXML.Text = "lblPathSalvarXML"
        '
        'frmRFDMonitorValidacaoNova
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(988, 615)
        Me.Controls.Add(Me.lblPathSalvarXML)
        Me.Controls.Add(Me.chkSalvarXML)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.frmResposta)
        Me.Controls.Add(Me.tooltrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRFDMonitorValidacaoNova"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(ConsultaNFE) - Consultar Chave Acesso DANFE Recebida"
        Me.TabControl1.ResumeLayout(False)
        Me.tabClassificacao.ResumeLayout(False)
        Me.tabClassificacao.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlStatusDownload.ResumeLayout(False)
        Me.grpFiltroProduto.ResumeLayout(False)
        Me.grpFiltroProduto.PerformLayout()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDocReferenciado.ResumeLayout(False)
        Me.tabDocReferenciado.PerformLayout()
        Me.tabConsultaEmitente.ResumeLayout(False)
        Me.frmDadosCadastro.ResumeLayout(False)
        Me.frmDadosCadastro.PerformLayout()
        Me.tabEventos.ResumeLayout(False)
        CType(Me.DataGridEventos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFaturas.ResumeLayout(False)
        Me.tabFaturas.PerformLayout()
        CType(Me.DataGridFaturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabXML.ResumeLayout(False)
        Me.frmResposta.ResumeLayout(False)
        Me.frmResposta.PerformLayout()
        Me.tooltrip.ResumeLayout(False)
        Me.tooltrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
