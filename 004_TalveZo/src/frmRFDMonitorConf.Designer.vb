Partial Class frmRFDMonitorConf
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRFDMonitorConf))
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.cmbSistemaFiscal = New System.Windows.Forms.ComboBox()
        Me.chkEnviarXMLCentralizador = New System.Windows.Forms.CheckBox()
        Me.txtPathCaixaEntradaXML = New System.Windows.Forms.TextBox()
        Me.cmdPathCaixaEntradaXML = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cmdPathLogoSplashCliente = New System.Windows.Forms.Button()
        Me.txtLogoSplashCliente = New System.Windows.Forms.TextBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.txtQtdeTentativaReenvio = New System.Windows.Forms.TextBox()
        Me.TrackBarTentativas = New System.Windows.Forms.TrackBar()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkSubPastaBackupEnviados = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdPathBackupEnviados = New System.Windows.Forms.Button()
        Me.txtPathBackupEnviados = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkSubPastaErros = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdPathErros = New System.Windows.Forms.Button()
        Me.txtPathErros = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdPathLixeira = New System.Windows.Forms.Button()
        Me.txtPathLixeira = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtsearchPatterPadrao = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkAtivarFiltro = New System.Windows.Forms.CheckBox()
        Me.lbl = New System.Windows.Forms.Label()
        Me.cmdPathCaixaEntrada = New System.Windows.Forms.Button()
        Me.txtPathCaixaEntrada = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtMoverPathDestino = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbDestinoEnvioModo = New System.Windows.Forms.ComboBox()
        Me.chkDownloadSATNFC = New System.Windows.Forms.CheckBox()
        Me.grpDownloadSATNFC = New System.Windows.Forms.GroupBox()
        Me.cmbTipoExtracaoSATNFC = New System.Windows.Forms.ComboBox()
        Me.chkArquivosCaixaEntrada = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDownloadSenhaSATNFC = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdDownloadPathSATNFC = New System.Windows.Forms.Button()
        Me.optDownloadDestinoEmailSATNFC = New System.Windows.Forms.RadioButton()
        Me.optDownloadDestinoPathSATNFC = New System.Windows.Forms.RadioButton()
        Me.txtDownloadUsuarioSATNFC = New System.Windows.Forms.TextBox()
        Me.txtDownloadPathSATNFC = New System.Windows.Forms.TextBox()
        Me.txtDownloadEmailSATNFC = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkDownloadXML = New System.Windows.Forms.CheckBox()
        Me.grpDownloadXML = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkDownloadNFeSomenteValidadas = New System.Windows.Forms.RadioButton()
        Me.chkDownloadNFeSomenteNaoValidadas = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkDownloadEmailAutenticacao = New System.Windows.Forms.CheckBox()
        Me.txtDownloadEmailPorta = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDownloadEmailSenha = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDownloadEmailUsuario = New System.Windows.Forms.TextBox()
        Me.txtDownloadEmailSMTP = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDownloadSenha = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdDownloadPath = New System.Windows.Forms.Button()
        Me.optDownloadDestinoEmail = New System.Windows.Forms.RadioButton()
        Me.optDownloadDestinoPath = New System.Windows.Forms.RadioButton()
        Me.txtDownloadUsuario = New System.Windows.Forms.TextBox()
        Me.txtDownloadPath = New System.Windows.Forms.TextBox()
        Me.txtDownloadEmail = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkDownloadFTP = New System.Windows.Forms.CheckBox()
        Me.grpDownloadFTP = New System.Windows.Forms.GroupBox()
        Me.txtSenhaPop = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtUsuarioPOP = New System.Windows.Forms.TextBox()
        Me.txtServidorPOP = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.chkDesabilitadoTarefa = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtIntervaloTarefa = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtFinalTarefa = New System.Windows.Forms.DateTimePicker()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtInicioTarefa = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtConfSenhaTarefa = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtSenhaTarefa = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtUsuarioTarefa = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.chkValidosAssinaturaDigital = New System.Windows.Forms.CheckBox()
        Me.chkDatasValidas = New System.Windows.Forms.CheckBox()
        Me.btnListarCertificados = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chkOpcaoCertificadoPublico = New System.Windows.Forms.CheckBox()
        Me.btnCertificados = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtCertificadoSubject = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtCertificadoSerial = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtQtdeLimiteArquivosXMLSubir = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtQtdeLimiteArquivosECFSubir = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmdSalvar = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
        Me.txtSenhaSuporte = New System.Windows.Forms.TextBox()
        Me.chkDownloadNFeTodos = New System.Windows.Forms.RadioButton()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.TrackBarTentativas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.grpDownloadSATNFC.SuspendLayout()
        Me.grpDownloadXML.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.grpDownloadFTP.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.txtIntervaloTarefa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(0, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(623, 623)
        Me.TabControl1.TabIndex = 26
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.cmbSistemaFiscal)
        Me.TabPage2.Controls.Add(Me.chkEnviarXMLCentralizador)
        Me.TabPage2.Controls.Add(Me.txtPathCaixaEntradaXML)
        Me.TabPage2.Controls.Add(Me.cmdPathCaixaEntradaXML)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox15)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(615, 577)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Pasta dos Arquivos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(8, 556)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(479, 13)
        Me.Label71.TabIndex = 123
        Me.Label71.Text = "Sistema Fiscal Utilizado pelo Escritório de Contabilidade Exclusivo para Escritór" & _
            "ios de Contabilidade):"
        '
        'cmbSistemaFiscal
        '
        Me.cmbSistemaFiscal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSistemaFiscal.FormattingEnabled = True
        Me.cmbSistemaFiscal.Location = New System.Drawing.Point(491, 551)
        Me.cmbSistemaFiscal.Name = "cmbSistemaFiscal"
        Me.cmbSistemaFiscal.Size = New System.Drawing.Size(99, 21)
        Me.cmbSistemaFiscal.TabIndex = 122
        '
        'chkEnviarXMLCentralizador
        '
        Me.chkEnviarXMLCentralizador.AutoSize = True
        Me.chkEnviarXMLCentralizador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnviarXMLCentralizador.Location = New System.Drawing.Point(17, 138)
        Me.chkEnviarXMLCentralizador.Name = "chkEnviarXMLCentralizador"
        Me.chkEnviarXMLCentralizador.Size = New System.Drawing.Size(460, 17)
        Me.chkEnviarXMLCentralizador.TabIndex = 120
        Me.chkEnviarXMLCentralizador.Text = "Habilitar Envio de Arquivos XML  (NFE, CTE, NFCe, SAT)  para o Centralizador no C" & _
            "aminho:"
        Me.chkEnviarXMLCentralizador.UseVisualStyleBackColor = True
        '
        'txtPathCaixaEntradaXML
        '
        Me.txtPathCaixaEntradaXML.BackColor = System.Drawing.Color.White
        Me.txtPathCaixaEntradaXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathCaixaEntradaXML.Location = New System.Drawing.Point(14, 161)
        Me.txtPathCaixaEntradaXML.Name = "txtPathCaixaEntradaXML"
        Me.txtPathCaixaEntradaXML.ReadOnly = True
        Me.txtPathCaixaEntradaXML.Size = New System.Drawing.Size(552, 20)
        Me.txtPathCaixaEntradaXML.TabIndex = 119
        '
        'cmdPathCaixaEntradaXML
        '
        Me.cmdPathCaixaEntradaXML.Image = My.Resources.Resources.openHS
        Me.cmdPathCaixaEntradaXML.Location = New System.Drawing.Point(569, 158)
        Me.cmdPathCaixaEntradaXML.Name = "cmdPathCaixaEntradaXML"
        Me.cmdPathCaixaEntradaXML.Size = New System.Drawing.Size(30, 23)
        Me.cmdPathCaixaEntradaXML.TabIndex = 121
        Me.cmdPathCaixaEntradaXML.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cmdPathLogoSplashCliente)
        Me.GroupBox7.Controls.Add(Me.txtLogoSplashCliente)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(9, 504)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(593, 43)
        Me.GroupBox7.TabIndex = 37
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Caminho do Logo Empresa Personalizado Para a Tela Principal (350 pixels x 350 pix" & _
            "els)"
        '
        'cmdPathLogoSplashCliente
        '
        Me.cmdPathLogoSplashCliente.Image = My.Resources.Resources.openHS
        Me.cmdPathLogoSplashCliente.Location = New System.Drawing.Point(558, 14)
        Me.cmdPathLogoSplashCliente.Name = "cmdPathLogoSplashCliente"
        Me.cmdPathLogoSplashCliente.Size = New System.Drawing.Size(30, 23)
        Me.cmdPathLogoSplashCliente.TabIndex = 8
        Me.cmdPathLogoSplashCliente.UseVisualStyleBackColor = True
        '
        'txtLogoSplashCliente
        '
        Me.txtLogoSplashCliente.BackColor = System.Drawing.Color.White
        Me.txtLogoSplashCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogoSplashCliente.Location = New System.Drawing.Point(6, 17)
        Me.txtLogoSplashCliente.Name = "txtLogoSplashCliente"
        Me.txtLogoSplashCliente.ReadOnly = True
        Me.txtLogoSplashCliente.Size = New System.Drawing.Size(550, 20)
        Me.txtLogoSplashCliente.TabIndex = 7
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.txtQtdeTentativaReenvio)
        Me.GroupBox15.Controls.Add(Me.TrackBarTentativas)
        Me.GroupBox15.Controls.Add(Me.Label22)
        Me.GroupBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(9, 191)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(593, 52)
        Me.GroupBox15.TabIndex = 31
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Transmissão não completada por time-out na SEFAZ "
        '
        'txtQtdeTentativaReenvio
        '
        Me.txtQtdeTentativaReenvio.BackColor = System.Drawing.Color.White
        Me.txtQtdeTentativaReenvio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeTentativaReenvio.Location = New System.Drawing.Point(455, 22)
        Me.txtQtdeTentativaReenvio.Name = "txtQtdeTentativaReenvio"
        Me.txtQtdeTentativaReenvio.Size = New System.Drawing.Size(30, 20)
        Me.txtQtdeTentativaReenvio.TabIndex = 36
        '
        'TrackBarTentativas
        '
        Me.TrackBarTentativas.AutoSize = False
        Me.TrackBarTentativas.Location = New System.Drawing.Point(491, 14)
        Me.TrackBarTentativas.Name = "TrackBarTentativas"
        Me.TrackBarTentativas.Size = New System.Drawing.Size(90, 28)
        Me.TrackBarTentativas.TabIndex = 35
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(9, 25)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(440, 13)
        Me.Label22.TabIndex = 34
        Me.Label22.Text = "Quantidade de tentativas de retransmissão antes de devolver o Arquivo à Caixa de " & _
            "Entrada:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkSubPastaBackupEnviados)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.cmdPathBackupEnviados)
        Me.GroupBox4.Controls.Add(Me.txtPathBackupEnviados)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 417)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(591, 79)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "CAIXA BACKUP ENVIADOS"
        '
        'chkSubPastaBackupEnviados
        '
        Me.chkSubPastaBackupEnviados.AutoSize = True
        Me.chkSubPastaBackupEnviados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSubPastaBackupEnviados.Location = New System.Drawing.Point(405, 58)
        Me.chkSubPastaBackupEnviados.Name = "chkSubPastaBackupEnviados"
        Me.chkSubPastaBackupEnviados.Size = New System.Drawing.Size(184, 17)
        Me.chkSubPastaBackupEnviados.TabIndex = 11
        Me.chkSubPastaBackupEnviados.Text = "Separar em Sub-pastas por CNPJ"
        Me.chkSubPastaBackupEnviados.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(7, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(565, 30)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "(Informe o caminho onde Arquivos transmitidos serão Copiados antes de serem remov" & _
            "idos da Caixa de Entrada. Se não informado não haverá copia dos Arquivos Transmi" & _
            "tidos no RFDMonitor)"
        '
        'cmdPathBackupEnviados
        '
        Me.cmdPathBackupEnviados.Image = My.Resources.Resources.openHS
        Me.cmdPathBackupEnviados.Location = New System.Drawing.Point(558, 17)
        Me.cmdPathBackupEnviados.Name = "cmdPathBackupEnviados"
        Me.cmdPathBackupEnviados.Size = New System.Drawing.Size(30, 23)
        Me.cmdPathBackupEnviados.TabIndex = 6
        Me.cmdPathBackupEnviados.UseVisualStyleBackColor = True
        '
        'txtPathBackupEnviados
        '
        Me.txtPathBackupEnviados.BackColor = System.Drawing.Color.White
        Me.txtPathBackupEnviados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathBackupEnviados.Location = New System.Drawing.Point(10, 19)
        Me.txtPathBackupEnviados.Name = "txtPathBackupEnviados"
        Me.txtPathBackupEnviados.ReadOnly = True
        Me.txtPathBackupEnviados.Size = New System.Drawing.Size(546, 20)
        Me.txtPathBackupEnviados.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkSubPastaErros)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.cmdPathErros)
        Me.GroupBox3.Controls.Add(Me.txtPathErros)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 333)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(593, 77)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "CAIXA ARQUIVOS COM ERROS (*)"
        '
        'chkSubPastaErros
        '
        Me.chkSubPastaErros.AutoSize = True
        Me.chkSubPastaErros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSubPastaErros.Location = New System.Drawing.Point(405, 58)
        Me.chkSubPastaErros.Name = "chkSubPastaErros"
        Me.chkSubPastaErros.Size = New System.Drawing.Size(184, 17)
        Me.chkSubPastaErros.TabIndex = 10
        Me.chkSubPastaErros.Text = "Separar em Sub-pastas por CNPJ"
        Me.chkSubPastaErros.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(580, 29)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "(Informe o caminho onde arquivos depositados na Caixa de Entrada que são válidos " & _
            "para a Transmissão apresentarem inconsistências nos dados ou na estrutura)"
        '
        'cmdPathErros
        '
        Me.cmdPathErros.Image = My.Resources.Resources.openHS
        Me.cmdPathErros.Location = New System.Drawing.Point(558, 17)
        Me.cmdPathErros.Name = "cmdPathErros"
        Me.cmdPathErros.Size = New System.Drawing.Size(30, 23)
        Me.cmdPathErros.TabIndex = 6
        Me.cmdPathErros.UseVisualStyleBackColor = True
        '
        'txtPathErros
        '
        Me.txtPathErros.BackColor = System.Drawing.Color.White
        Me.txtPathErros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathErros.Location = New System.Drawing.Point(10, 19)
        Me.txtPathErros.Name = "txtPathErros"
        Me.txtPathErros.ReadOnly = True
        Me.txtPathErros.Size = New System.Drawing.Size(546, 20)
        Me.txtPathErros.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.cmdPathLixeira)
        Me.GroupBox2.Controls.Add(Me.txtPathLixeira)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 249)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(594, 78)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "CAIXA LIXEIRA (*)"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(567, 33)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "(Informe o caminho onde os arquivos depositados na Caixa de Entrada serão movidos " & _
            "se não forem válidos para a Transmissão)"
        '
        'cmdPathLixeira
        '
        Me.cmdPathLixeira.Image = My.Resources.Resources.openHS
        Me.cmdPathLixeira.Location = New System.Drawing.Point(558, 17)
        Me.cmdPathLixeira.Name = "cmdPathLixeira"
        Me.cmdPathLixeira.Size = New System.Drawing.Size(30, 23)
        Me.cmdPathLixeira.TabIndex = 6
        Me.cmdPathLixeira.UseVisualStyleBackColor = True
        '
        'txtPathLixeira
        '
        Me.txtPathLixeira.BackColor = System.Drawing.Color.White
        Me.txtPathLixeira.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathLixeira.Location = New System.Drawing.Point(10, 19)
        Me.txtPathLixeira.Name = "txtPathLixeira"
        Me.txtPathLixeira.ReadOnly = True
        Me.txtPathLixeira.Size = New System.Drawing.Size(546, 20)
        Me.txtPathLixeira.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtsearchPatterPadrao)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.chkAtivarFiltro)
        Me.GroupBox1.Controls.Add(Me.lbl)
        Me.GroupBox1.Controls.Add(Me.cmdPathCaixaEntrada)
        Me.GroupBox1.Controls.Add(Me.txtPathCaixaEntrada)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(594, 115)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "CAIXA DE ENTRADA (*)"
        '
        'txtsearchPatterPadrao
        '
        Me.txtsearchPatterPadrao.Location = New System.Drawing.Point(262, 58)
        Me.txtsearchPatterPadrao.Name = "txtsearchPatterPadrao"
        Me.txtsearchPatterPadrao.Size = New System.Drawing.Size(293, 20)
        Me.txtsearchPatterPadrao.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(246, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Máscara padrão para Leitura de Nome de Arquivo:"
        '
        'chkAtivarFiltro
        '
        Me.chkAtivarFiltro.AutoSize = True
        Me.chkAtivarFiltro.Checked = True
        Me.chkAtivarFiltro.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtivarFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtivarFiltro.Location = New System.Drawing.Point(10, 88)
        Me.chkAtivarFiltro.Name = "chkAtivarFiltro"
        Me.chkAtivarFiltro.Size = New System.Drawing.Size(576, 21)
        Me.chkAtivarFiltro.TabIndex = 8
        Me.chkAtivarFiltro.Text = "Ativar o Filtro para ler apenas arquivos que tem a extensão padrão da SEFAZ no no" & _
            "me"
        Me.chkAtivarFiltro.UseVisualStyleBackColor = True
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Location = New System.Drawing.Point(7, 16)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(550, 13)
        Me.lbl.TabIndex = 7
        Me.lbl.Text = "Informe o caminho onde os Arquivos ECF e Nota Fiscal Modelo 1, 1-A estarão depos" & _
            "itados para serem transmitidos:"
        '
        'cmdPathCaixaEntrada
        '
        Me.cmdPathCaixaEntrada.Image = My.Resources.Resources.openHS
        Me.cmdPathCaixaEntrada.Location = New System.Drawing.Point(559, 29)
        Me.cmdPathCaixaEntrada.Name = "cmdPathCaixaEntrada"
        Me.cmdPathCaixaEntrada.Size = New System.Drawing.Size(30, 23)
        Me.cmdPathCaixaEntrada.TabIndex = 6
        Me.cmdPathCaixaEntrada.UseVisualStyleBackColor = True
        '
        'txtPathCaixaEntrada
        '
        Me.txtPathCaixaEntrada.BackColor = System.Drawing.Color.White
        Me.txtPathCaixaEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathCaixaEntrada.Location = New System.Drawing.Point(9, 32)
        Me.txtPathCaixaEntrada.Name = "txtPathCaixaEntrada"
        Me.txtPathCaixaEntrada.ReadOnly = True
        Me.txtPathCaixaEntrada.Size = New System.Drawing.Size(546, 20)
        Me.txtPathCaixaEntrada.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtMoverPathDestino)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.cmbDestinoEnvioModo)
        Me.TabPage4.Controls.Add(Me.grpDownloadSATNFC)
        Me.TabPage4.Controls.Add(Me.chkDownloadXML)
        Me.TabPage4.Controls.Add(Me.grpDownloadXML)
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.chkDownloadFTP)
        Me.TabPage4.Controls.Add(Me.grpDownloadFTP)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.GroupBox16)
        Me.TabPage4.Controls.Add(Me.GroupBox17)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(615, 597)
        Me.TabPage4.TabIndex = 5
        Me.TabPage4.Text = "Robô da Transmissão"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtMoverPathDestino
        '
        Me.txtMoverPathDestino.BackColor = System.Drawing.Color.White
        Me.txtMoverPathDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMoverPathDestino.Location = New System.Drawing.Point(338, 143)
        Me.txtMoverPathDestino.Name = "txtMoverPathDestino"
        Me.txtMoverPathDestino.Size = New System.Drawing.Size(264, 20)
        Me.txtMoverPathDestino.TabIndex = 133
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(18, 145)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(155, 13)
        Me.Label17.TabIndex = 132
        Me.Label17.Text = "Enviar  XMLs (NFE/CTE/SAT):"
        '
        'cmbDestinoEnvioModo
        '
        Me.cmbDestinoEnvioModo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDestinoEnvioModo.FormattingEnabled = True
        Me.cmbDestinoEnvioModo.Location = New System.Drawing.Point(174, 142)
        Me.cmbDestinoEnvioModo.Name = "cmbDestinoEnvioModo"
        Me.cmbDestinoEnvioModo.Size = New System.Drawing.Size(158, 21)
        Me.cmbDestinoEnvioModo.TabIndex = 131
        '
        'chkDownloadSATNFC
        '
        Me.chkDownloadSATNFC.AutoSize = True
        Me.chkDownloadSATNFC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDownloadSATNFC.Location = New System.Drawing.Point(27, 0)
        Me.chkDownloadSATNFC.Name = "chkDownloadSATNFC"
        Me.chkDownloadSATNFC.Size = New System.Drawing.Size(505, 17)
        Me.chkDownloadSATNFC.TabIndex = 128
        Me.chkDownloadSATNFC.Text = "Ativar Na Instancia deste Robo o Download de arquivos Excel de NFC e SAT do(s) Ce" & _
            "ntralizadores(s)"
        Me.chkDownloadSATNFC.UseVisualStyleBackColor = True
        '
        'grpDownloadSATNFC
        '
        Me.grpDownloadSATNFC.Controls.Add(Me.cmbTipoExtracaoSATNFC)
        Me.grpDownloadSATNFC.Controls.Add(Me.chkArquivosCaixaEntrada)
        Me.grpDownloadSATNFC.Controls.Add(Me.Label15)
        Me.grpDownloadSATNFC.Controls.Add(Me.chkDownloadSATNFC)
        Me.grpDownloadSATNFC.Controls.Add(Me.txtDownloadSenhaSATNFC)
        Me.grpDownloadSATNFC.Controls.Add(Me.Label3)
        Me.grpDownloadSATNFC.Controls.Add(Me.cmdDownloadPathSATNFC)
        Me.grpDownloadSATNFC.Controls.Add(Me.optDownloadDestinoEmailSATNFC)
        Me.grpDownloadSATNFC.Controls.Add(Me.optDownloadDestinoPathSATNFC)
        Me.grpDownloadSATNFC.Controls.Add(Me.txtDownloadUsuarioSATNFC)
        Me.grpDownloadSATNFC.Controls.Add(Me.txtDownloadPathSATNFC)
        Me.grpDownloadSATNFC.Controls.Add(Me.txtDownloadEmailSATNFC)
        Me.grpDownloadSATNFC.Controls.Add(Me.Label8)
        Me.grpDownloadSATNFC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDownloadSATNFC.Location = New System.Drawing.Point(21, 465)
        Me.grpDownloadSATNFC.Name = "grpDownloadSATNFC"
        Me.grpDownloadSATNFC.Size = New System.Drawing.Size(582, 127)
        Me.grpDownloadSATNFC.TabIndex = 129
        Me.grpDownloadSATNFC.TabStop = False
        '
        'cmbTipoExtracaoSATNFC
        '
        Me.cmbTipoExtracaoSATNFC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoExtracaoSATNFC.FormattingEnabled = True
        Me.cmbTipoExtracaoSATNFC.Location = New System.Drawing.Point(396, 97)
        Me.cmbTipoExtracaoSATNFC.Name = "cmbTipoExtracaoSATNFC"
        Me.cmbTipoExtracaoSATNFC.Size = New System.Drawing.Size(158, 21)
        Me.cmbTipoExtracaoSATNFC.TabIndex = 132
        '
        'chkArquivosCaixaEntrada
        '
        Me.chkArquivosCaixaEntrada.AutoSize = True
        Me.chkArquivosCaixaEntrada.Location = New System.Drawing.Point(396, 77)
        Me.chkArquivosCaixaEntrada.Name = "chkArquivosCaixaEntrada"
        Me.chkArquivosCaixaEntrada.Size = New System.Drawing.Size(182, 17)
        Me.chkArquivosCaixaEntrada.TabIndex = 34
        Me.chkArquivosCaixaEntrada.Text = "Um arquivo por Caixa de Entrada"
        Me.chkArquivosCaixaEntrada.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 101)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Usuário:"
        '
        'txtDownloadSenhaSATNFC
        '
        Me.txtDownloadSenhaSATNFC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownloadSenhaSATNFC.Location = New System.Drawing.Point(240, 98)
        Me.txtDownloadSenhaSATNFC.Name = "txtDownloadSenhaSATNFC"
        Me.txtDownloadSenhaSATNFC.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDownloadSenhaSATNFC.Size = New System.Drawing.Size(103, 20)
        Me.txtDownloadSenhaSATNFC.TabIndex = 32
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(199, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Senha:"
        '
        'cmdDownloadPathSATNFC
        '
        Me.cmdDownloadPathSATNFC.Image = My.Resources.Resources.openHS
        Me.cmdDownloadPathSATNFC.Location = New System.Drawing.Point(548, 22)
        Me.cmdDownloadPathSATNFC.Name = "cmdDownloadPathSATNFC"
        Me.cmdDownloadPathSATNFC.Size = New System.Drawing.Size(30, 23)
        Me.cmdDownloadPathSATNFC.TabIndex = 30
        Me.cmdDownloadPathSATNFC.UseVisualStyleBackColor = True
        '
        'optDownloadDestinoEmailSATNFC
        '
        Me.optDownloadDestinoEmailSATNFC.AutoSize = True
        Me.optDownloadDestinoEmailSATNFC.Location = New System.Drawing.Point(12, 47)
        Me.optDownloadDestinoEmailSATNFC.Name = "optDownloadDestinoEmailSATNFC"
        Me.optDownloadDestinoEmailSATNFC.Size = New System.Drawing.Size(119, 17)
        Me.optDownloadDestinoEmailSATNFC.TabIndex = 29
        Me.optDownloadDestinoEmailSATNFC.TabStop = True
        Me.optDownloadDestinoEmailSATNFC.Text = "Enviar para o Email:"
        Me.optDownloadDestinoEmailSATNFC.UseVisualStyleBackColor = True
        '
        'optDownloadDestinoPathSATNFC
        '
        Me.optDownloadDestinoPathSATNFC.AutoSize = True
        Me.optDownloadDestinoPathSATNFC.Location = New System.Drawing.Point(12, 25)
        Me.optDownloadDestinoPathSATNFC.Name = "optDownloadDestinoPathSATNFC"
        Me.optDownloadDestinoPathSATNFC.Size = New System.Drawing.Size(118, 17)
        Me.optDownloadDestinoPathSATNFC.TabIndex = 28
        Me.optDownloadDestinoPathSATNFC.TabStop = True
        Me.optDownloadDestinoPathSATNFC.Text = "Salvando na Pasta:"
        Me.optDownloadDestinoPathSATNFC.UseVisualStyleBackColor = True
        '
        'txtDownloadUsuarioSATNFC
        '
        Me.txtDownloadUsuarioSATNFC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownloadUsuarioSATNFC.Location = New System.Drawing.Point(63, 98)
        Me.txtDownloadUsuarioSATNFC.Name = "txtDownloadUsuarioSATNFC"
        Me.txtDownloadUsuarioSATNFC.Size = New System.Drawing.Size(103, 20)
        Me.txtDownloadUsuarioSATNFC.TabIndex = 27
        '
        'txtDownloadPathSATNFC
        '
        Me.txtDownloadPathSATNFC.BackColor = System.Drawing.Color.White
        Me.txtDownloadPathSATNFC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownloadPathSATNFC.Location = New System.Drawing.Point(136, 24)
        Me.txtDownloadPathSATNFC.Name = "txtDownloadPathSATNFC"
        Me.txtDownloadPathSATNFC.ReadOnly = True
        Me.txtDownloadPathSATNFC.Size = New System.Drawing.Size(406, 20)
        Me.txtDownloadPathSATNFC.TabIndex = 25
        '
        'txtDownloadEmailSATNFC
        '
        Me.txtDownloadEmailSATNFC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownloadEmailSATNFC.Location = New System.Drawing.Point(137, 46)
        Me.txtDownloadEmailSATNFC.Name = "txtDownloadEmailSATNFC"
        Me.txtDownloadEmailSATNFC.Size = New System.Drawing.Size(405, 20)
        Me.txtDownloadEmailSATNFC.TabIndex = 24
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(332, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Todas os Centralizadores x Caixas de Entradas que tenha permissão:"
        '
        'chkDownloadXML
        '
        Me.chkDownloadXML.AutoSize = True
        Me.chkDownloadXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDownloadXML.Location = New System.Drawing.Point(49, 265)
        Me.chkDownloadXML.Name = "chkDownloadXML"
        Me.chkDownloadXML.Size = New System.Drawing.Size(425, 17)
        Me.chkDownloadXML.TabIndex = 126
        Me.chkDownloadXML.Text = "Ativar Na Instancia deste Robo o Download de XML de NFE do(s) Centralizadores(s)"
        Me.chkDownloadXML.UseVisualStyleBackColor = True
        '
        'grpDownloadXML
        '
        Me.grpDownloadXML.Controls.Add(Me.GroupBox5)
        Me.grpDownloadXML.Controls.Add(Me.Label16)
        Me.grpDownloadXML.Controls.Add(Me.chkDownloadEmailAutenticacao)
        Me.grpDownloadXML.Controls.Add(Me.txtDownloadEmailPorta)
        Me.grpDownloadXML.Controls.Add(Me.Label14)
        Me.grpDownloadXML.Controls.Add(Me.txtDownloadEmailSenha)
        Me.grpDownloadXML.Controls.Add(Me.Label9)
        Me.grpDownloadXML.Controls.Add(Me.txtDownloadEmailUsuario)
        Me.grpDownloadXML.Controls.Add(Me.txtDownloadEmailSMTP)
        Me.grpDownloadXML.Controls.Add(Me.Label11)
        Me.grpDownloadXML.Controls.Add(Me.Label13)
        Me.grpDownloadXML.Controls.Add(Me.txtDownloadSenha)
        Me.grpDownloadXML.Controls.Add(Me.Label2)
        Me.grpDownloadXML.Controls.Add(Me.cmdDownloadPath)
        Me.grpDownloadXML.Controls.Add(Me.optDownloadDestinoEmail)
        Me.grpDownloadXML.Controls.Add(Me.optDownloadDestinoPath)
        Me.grpDownloadXML.Controls.Add(Me.txtDownloadUsuario)
        Me.grpDownloadXML.Controls.Add(Me.txtDownloadPath)
        Me.grpDownloadXML.Controls.Add(Me.txtDownloadEmail)
        Me.grpDownloadXML.Controls.Add(Me.Label4)
        Me.grpDownloadXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDownloadXML.Location = New System.Drawing.Point(20, 267)
        Me.grpDownloadXML.Name = "grpDownloadXML"
        Me.grpDownloadXML.Size = New System.Drawing.Size(584, 192)
        Me.grpDownloadXML.TabIndex = 127
        Me.grpDownloadXML.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkDownloadNFeTodos)
        Me.GroupBox5.Controls.Add(Me.chkDownloadNFeSomenteValidadas)
        Me.GroupBox5.Controls.Add(Me.chkDownloadNFeSomenteNaoValidadas)
        Me.GroupBox5.Location = New System.Drawing.Point(346, 69)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(238, 65)
        Me.GroupBox5.TabIndex = 56
        Me.GroupBox5.TabStop = False
        '
        'chkDownloadNFeSomenteValidadas
        '
        Me.chkDownloadNFeSomenteValidadas.AutoSize = True
        Me.chkDownloadNFeSomenteValidadas.Location = New System.Drawing.Point(2, 24)
        Me.chkDownloadNFeSomenteValidadas.Name = "chkDownloadNFeSomenteValidadas"
        Me.chkDownloadNFeSomenteValidadas.Size = New System.Drawing.Size(179, 17)
        Me.chkDownloadNFeSomenteValidadas.TabIndex = 61
        Me.chkDownloadNFeSomenteValidadas.TabStop = True
        Me.chkDownloadNFeSomenteValidadas.Text = "Exportar NF-e Entrada Validadas"
        Me.chkDownloadNFeSomenteValidadas.UseVisualStyleBackColor = True
        '
        'chkDownloadNFeSomenteNaoValidadas
        '
        Me.chkDownloadNFeSomenteNaoValidadas.AutoSize = True
        Me.chkDownloadNFeSomenteNaoValidadas.Location = New System.Drawing.Point(2, 7)
        Me.chkDownloadNFeSomenteNaoValidadas.Name = "chkDownloadNFeSomenteNaoValidadas"
        Me.chkDownloadNFeSomenteNaoValidadas.Size = New System.Drawing.Size(239, 17)
        Me.chkDownloadNFeSomenteNaoValidadas.TabIndex = 60
        Me.chkDownloadNFeSomenteNaoValidadas.TabStop = True
        Me.chkDownloadNFeSomenteNaoValidadas.Text = "Exportar NF-e Entrada/Saída  Não Validadas"
        Me.chkDownloadNFeSomenteNaoValidadas.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 106)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 13)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "Usuário:"
        '
        'chkDownloadEmailAutenticacao
        '
        Me.chkDownloadEmailAutenticacao.AutoSize = True
        Me.chkDownloadEmailAutenticacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDownloadEmailAutenticacao.Location = New System.Drawing.Point(356, 140)
        Me.chkDownloadEmailAutenticacao.Name = "chkDownloadEmailAutenticacao"
        Me.chkDownloadEmailAutenticacao.Size = New System.Drawing.Size(127, 17)
        Me.chkDownloadEmailAutenticacao.TabIndex = 54
        Me.chkDownloadEmailAutenticacao.Text = "Requer Autenticação"
        Me.chkDownloadEmailAutenticacao.UseVisualStyleBackColor = True
        '
        'txtDownloadEmailPorta
        '
        Me.txtDownloadEmailPorta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownloadEmailPorta.Location = New System.Drawing.Point(230, 166)
        Me.txtDownloadEmailPorta.Name = "txtDownloadEmailPorta"
        Me.txtDownloadEmailPorta.Size = New System.Drawing.Size(57, 20)
        Me.txtDownloadEmailPorta.TabIndex = 40
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(228, 150)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 13)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "Porta:"
        '
        'txtDownloadEmailSenha
        '
        Me.txtDownloadEmailSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownloadEmailSenha.Location = New System.Drawing.Point(469, 166)
        Me.txtDownloadEmailSenha.Name = "txtDownloadEmailSenha"
        Me.txtDownloadEmailSenha.Size = New System.Drawing.Size(103, 20)
        Me.txtDownloadEmailSenha.TabIndex = 38
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(484, 150)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Senha:"
        '
        'txtDownloadEmailUsuario
        '
        Me.txtDownloadEmailUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownloadEmailUsuario.Location = New System.Drawing.Point(296, 166)
        Me.txtDownloadEmailUsuario.Name = "txtDownloadEmailUsuario"
        Me.txtDownloadEmailUsuario.Size = New System.Drawing.Size(167, 20)
        Me.txtDownloadEmailUsuario.TabIndex = 36
        '
        'txtDownloadEmailSMTP
        '
        Me.txtDownloadEmailSMTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownloadEmailSMTP.Location = New System.Drawing.Point(11, 166)
        Me.txtDownloadEmailSMTP.Name = "txtDownloadEmailSMTP"
        Me.txtDownloadEmailSMTP.Size = New System.Drawing.Size(213, 20)
        Me.txtDownloadEmailSMTP.TabIndex = 35
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(298, 150)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Usuario:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 150)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Servidor SMTP:"
        '
        'txtDownloadSenha
        '
        Me.txtDownloadSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownloadSenha.Location = New System.Drawing.Point(238, 103)
        Me.txtDownloadSenha.Name = "txtDownloadSenha"
        Me.txtDownloadSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDownloadSenha.Size = New System.Drawing.Size(103, 20)
        Me.txtDownloadSenha.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(197, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Senha:"
        '
        'cmdDownloadPath
        '
        Me.cmdDownloadPath.Image = My.Resources.Resources.openHS
        Me.cmdDownloadPath.Location = New System.Drawing.Point(548, 22)
        Me.cmdDownloadPath.Name = "cmdDownloadPath"
        Me.cmdDownloadPath.Size = New System.Drawing.Size(30, 23)
        Me.cmdDownloadPath.TabIndex = 30
        Me.cmdDownloadPath.UseVisualStyleBackColor = True
        '
        'optDownloadDestinoEmail
        '
        Me.optDownloadDestinoEmail.AutoSize = True
        Me.optDownloadDestinoEmail.Location = New System.Drawing.Point(12, 47)
        Me.optDownloadDestinoEmail.Name = "optDownloadDestinoEmail"
        Me.optDownloadDestinoEmail.Size = New System.Drawing.Size(119, 17)
        Me.optDownloadDestinoEmail.TabIndex = 29
        Me.optDownloadDestinoEmail.TabStop = True
        Me.optDownloadDestinoEmail.Text = "Enviar para o Email:"
        Me.optDownloadDestinoEmail.UseVisualStyleBackColor = True
        '
        'optDownloadDestinoPath
        '
        Me.optDownloadDestinoPath.AutoSize = True
        Me.optDownloadDestinoPath.Location = New System.Drawing.Point(12, 25)
        Me.optDownloadDestinoPath.Name = "optDownloadDestinoPath"
        Me.optDownloadDestinoPath.Size = New System.Drawing.Size(118, 17)
        Me.optDownloadDestinoPath.TabIndex = 28
        Me.optDownloadDestinoPath.TabStop = True
        Me.optDownloadDestinoPath.Text = "Salvando na Pasta:"
        Me.optDownloadDestinoPath.UseVisualStyleBackColor = True
        '
        'txtDownloadUsuario
        '
        Me.txtDownloadUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownloadUsuario.Location = New System.Drawing.Point(61, 103)
        Me.txtDownloadUsuario.Name = "txtDownloadUsuario"
        Me.txtDownloadUsuario.Size = New System.Drawing.Size(90, 20)
        Me.txtDownloadUsuario.TabIndex = 27
        '
        'txtDownloadPath
        '
        Me.txtDownloadPath.BackColor = System.Drawing.Color.White
        Me.txtDownloadPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownloadPath.Location = New System.Drawing.Point(137, 24)
        Me.txtDownloadPath.Name = "txtDownloadPath"
        Me.txtDownloadPath.ReadOnly = True
        Me.txtDownloadPath.Size = New System.Drawing.Size(404, 20)
        Me.txtDownloadPath.TabIndex = 25
        '
        'txtDownloadEmail
        '
        Me.txtDownloadEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownloadEmail.Location = New System.Drawing.Point(137, 46)
        Me.txtDownloadEmail.Name = "txtDownloadEmail"
        Me.txtDownloadEmail.Size = New System.Drawing.Size(405, 20)
        Me.txtDownloadEmail.TabIndex = 24
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(332, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Todas os Centralizadores x Caixas de Entradas que tenha permissão:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 243)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(584, 20)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Download de Notas Existentes no(s) Centralizador(es)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkDownloadFTP
        '
        Me.chkDownloadFTP.AutoSize = True
        Me.chkDownloadFTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDownloadFTP.Location = New System.Drawing.Point(48, 173)
        Me.chkDownloadFTP.Name = "chkDownloadFTP"
        Me.chkDownloadFTP.Size = New System.Drawing.Size(234, 17)
        Me.chkDownloadFTP.TabIndex = 123
        Me.chkDownloadFTP.Text = "Buscar XMLs no Email Abaixo Especificado:"
        Me.chkDownloadFTP.UseVisualStyleBackColor = True
        '
        'grpDownloadFTP
        '
        Me.grpDownloadFTP.Controls.Add(Me.txtSenhaPop)
        Me.grpDownloadFTP.Controls.Add(Me.Label72)
        Me.grpDownloadFTP.Controls.Add(Me.txtUsuarioPOP)
        Me.grpDownloadFTP.Controls.Add(Me.txtServidorPOP)
        Me.grpDownloadFTP.Controls.Add(Me.Label78)
        Me.grpDownloadFTP.Controls.Add(Me.Label79)
        Me.grpDownloadFTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDownloadFTP.Location = New System.Drawing.Point(19, 175)
        Me.grpDownloadFTP.Name = "grpDownloadFTP"
        Me.grpDownloadFTP.Size = New System.Drawing.Size(584, 60)
        Me.grpDownloadFTP.TabIndex = 124
        Me.grpDownloadFTP.TabStop = False
        '
        'txtSenhaPop
        '
        Me.txtSenhaPop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenhaPop.Location = New System.Drawing.Point(471, 34)
        Me.txtSenhaPop.Name = "txtSenhaPop"
        Me.txtSenhaPop.Size = New System.Drawing.Size(103, 20)
        Me.txtSenhaPop.TabIndex = 27
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(468, 18)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(41, 13)
        Me.Label72.TabIndex = 26
        Me.Label72.Text = "Senha:"
        '
        'txtUsuarioPOP
        '
        Me.txtUsuarioPOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuarioPOP.Location = New System.Drawing.Point(223, 34)
        Me.txtUsuarioPOP.Name = "txtUsuarioPOP"
        Me.txtUsuarioPOP.Size = New System.Drawing.Size(218, 20)
        Me.txtUsuarioPOP.TabIndex = 25
        '
        'txtServidorPOP
        '
        Me.txtServidorPOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServidorPOP.Location = New System.Drawing.Point(11, 34)
        Me.txtServidorPOP.Name = "txtServidorPOP"
        Me.txtServidorPOP.Size = New System.Drawing.Size(203, 20)
        Me.txtServidorPOP.TabIndex = 24
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(220, 18)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(178, 13)
        Me.Label78.TabIndex = 23
        Me.Label78.Text = "Usuario: (emailXml@dominio.com.br)"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(10, 18)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(74, 13)
        Me.Label79.TabIndex = 22
        Me.Label79.Text = "Servidor POP:"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Gray
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(585, 22)
        Me.Label12.TabIndex = 116
        Me.Label12.Text = "Agendamento de Envio Automático dos Arquivos ECF e XML de NFE/NFC-e/SAT"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.chkDesabilitadoTarefa)
        Me.GroupBox16.Controls.Add(Me.Label27)
        Me.GroupBox16.Controls.Add(Me.txtIntervaloTarefa)
        Me.GroupBox16.Controls.Add(Me.Label26)
        Me.GroupBox16.Controls.Add(Me.Label25)
        Me.GroupBox16.Controls.Add(Me.txtFinalTarefa)
        Me.GroupBox16.Controls.Add(Me.Label24)
        Me.GroupBox16.Controls.Add(Me.txtInicioTarefa)
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(18, 85)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(585, 51)
        Me.GroupBox16.TabIndex = 115
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Horário para Execução"
        '
        'chkDesabilitadoTarefa
        '
        Me.chkDesabilitadoTarefa.AutoSize = True
        Me.chkDesabilitadoTarefa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesabilitadoTarefa.Location = New System.Drawing.Point(398, 25)
        Me.chkDesabilitadoTarefa.Name = "chkDesabilitadoTarefa"
        Me.chkDesabilitadoTarefa.Size = New System.Drawing.Size(175, 17)
        Me.chkDesabilitadoTarefa.TabIndex = 53
        Me.chkDesabilitadoTarefa.Text = "Desabilitar Execução da Tarefa"
        Me.chkDesabilitadoTarefa.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(354, 25)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(46, 13)
        Me.Label27.TabIndex = 52
        Me.Label27.Text = "minutos."
        '
        'txtIntervaloTarefa
        '
        Me.txtIntervaloTarefa.Location = New System.Drawing.Point(304, 23)
        Me.txtIntervaloTarefa.Name = "txtIntervaloTarefa"
        Me.txtIntervaloTarefa.Size = New System.Drawing.Size(44, 20)
        Me.txtIntervaloTarefa.TabIndex = 51
        Me.txtIntervaloTarefa.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(218, 25)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 13)
        Me.Label26.TabIndex = 50
        Me.Label26.Text = "Repetir a cada:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(112, 25)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 13)
        Me.Label25.TabIndex = 49
        Me.Label25.Text = "Final:"
        '
        'txtFinalTarefa
        '
        Me.txtFinalTarefa.CustomFormat = "HH:mm"
        Me.txtFinalTarefa.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtFinalTarefa.Location = New System.Drawing.Point(150, 22)
        Me.txtFinalTarefa.Name = "txtFinalTarefa"
        Me.txtFinalTarefa.ShowUpDown = True
        Me.txtFinalTarefa.Size = New System.Drawing.Size(62, 20)
        Me.txtFinalTarefa.TabIndex = 48
        Me.txtFinalTarefa.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 26)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 47
        Me.Label24.Text = "Inicio:"
        '
        'txtInicioTarefa
        '
        Me.txtInicioTarefa.CustomFormat = "HH:mm"
        Me.txtInicioTarefa.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtInicioTarefa.Location = New System.Drawing.Point(48, 22)
        Me.txtInicioTarefa.Name = "txtInicioTarefa"
        Me.txtInicioTarefa.ShowUpDown = True
        Me.txtInicioTarefa.Size = New System.Drawing.Size(59, 20)
        Me.txtInicioTarefa.TabIndex = 46
        Me.txtInicioTarefa.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label31)
        Me.GroupBox17.Controls.Add(Me.txtConfSenhaTarefa)
        Me.GroupBox17.Controls.Add(Me.Label30)
        Me.GroupBox17.Controls.Add(Me.txtSenhaTarefa)
        Me.GroupBox17.Controls.Add(Me.Label29)
        Me.GroupBox17.Controls.Add(Me.txtUsuarioTarefa)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(18, 34)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(585, 45)
        Me.GroupBox17.TabIndex = 114
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Usuário da Rede que Executará o Serviço"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(392, 25)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 13)
        Me.Label31.TabIndex = 54
        Me.Label31.Text = "Confirmar Senha:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtConfSenhaTarefa
        '
        Me.txtConfSenhaTarefa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfSenhaTarefa.Location = New System.Drawing.Point(486, 22)
        Me.txtConfSenhaTarefa.MaxLength = 0
        Me.txtConfSenhaTarefa.Name = "txtConfSenhaTarefa"
        Me.txtConfSenhaTarefa.Size = New System.Drawing.Size(87, 20)
        Me.txtConfSenhaTarefa.TabIndex = 53
        Me.txtConfSenhaTarefa.UseSystemPasswordChar = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(248, 25)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(41, 13)
        Me.Label30.TabIndex = 52
        Me.Label30.Text = "Senha:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSenhaTarefa
        '
        Me.txtSenhaTarefa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenhaTarefa.Location = New System.Drawing.Point(295, 22)
        Me.txtSenhaTarefa.MaxLength = 0
        Me.txtSenhaTarefa.Name = "txtSenhaTarefa"
        Me.txtSenhaTarefa.Size = New System.Drawing.Size(87, 20)
        Me.txtSenhaTarefa.TabIndex = 51
        Me.txtSenhaTarefa.UseSystemPasswordChar = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(7, 25)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(91, 13)
        Me.Label29.TabIndex = 50
        Me.Label29.Text = "Domínio\Usuário:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUsuarioTarefa
        '
        Me.txtUsuarioTarefa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuarioTarefa.Location = New System.Drawing.Point(101, 22)
        Me.txtUsuarioTarefa.MaxLength = 0
        Me.txtUsuarioTarefa.Name = "txtUsuarioTarefa"
        Me.txtUsuarioTarefa.Size = New System.Drawing.Size(141, 20)
        Me.txtUsuarioTarefa.TabIndex = 49
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.chkValidosAssinaturaDigital)
        Me.TabPage5.Controls.Add(Me.chkDatasValidas)
        Me.TabPage5.Controls.Add(Me.btnListarCertificados)
        Me.TabPage5.Controls.Add(Me.DataGridView1)
        Me.TabPage5.Controls.Add(Me.Label73)
        Me.TabPage5.Controls.Add(Me.Label61)
        Me.TabPage5.Controls.Add(Me.Label58)
        Me.TabPage5.Controls.Add(Me.Label57)
        Me.TabPage5.Controls.Add(Me.Label56)
        Me.TabPage5.Controls.Add(Me.Label55)
        Me.TabPage5.Controls.Add(Me.GroupBox6)
        Me.TabPage5.Controls.Add(Me.Label52)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(615, 577)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Certificado Digital"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'chkValidosAssinaturaDigital
        '
        Me.chkValidosAssinaturaDigital.AutoSize = True
        Me.chkValidosAssinaturaDigital.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkValidosAssinaturaDigital.Location = New System.Drawing.Point(215, 530)
        Me.chkValidosAssinaturaDigital.Name = "chkValidosAssinaturaDigital"
        Me.chkValidosAssinaturaDigital.Size = New System.Drawing.Size(228, 17)
        Me.chkValidosAssinaturaDigital.TabIndex = 84
        Me.chkValidosAssinaturaDigital.Text = "Somente Válidos Para Ässinar Digitalmente"
        Me.chkValidosAssinaturaDigital.UseVisualStyleBackColor = True
        '
        'chkDatasValidas
        '
        Me.chkDatasValidas.AutoSize = True
        Me.chkDatasValidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDatasValidas.Location = New System.Drawing.Point(21, 530)
        Me.chkDatasValidas.Name = "chkDatasValidas"
        Me.chkDatasValidas.Size = New System.Drawing.Size(188, 17)
        Me.chkDatasValidas.TabIndex = 38
        Me.chkDatasValidas.Text = "Somente Válidos Na Data de Hoje"
        Me.chkDatasValidas.UseVisualStyleBackColor = True
        '
        'btnListarCertificados
        '
        Me.btnListarCertificados.Location = New System.Drawing.Point(470, 526)
        Me.btnListarCertificados.Name = "btnListarCertificados"
        Me.btnListarCertificados.Size = New System.Drawing.Size(89, 30)
        Me.btnListarCertificados.TabIndex = 83
        Me.btnListarCertificados.Text = "Listar"
        Me.btnListarCertificados.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(18, 360)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(580, 164)
        Me.DataGridView1.TabIndex = 82
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Gray
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(18, 340)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(580, 17)
        Me.Label73.TabIndex = 81
        Me.Label73.Text = "Lista de Certificados Existentes Na Maquina Reconhecíveis pelo RFDMonitor"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Gray
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(18, 9)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(580, 25)
        Me.Label61.TabIndex = 80
        Me.Label61.Text = "ATENÇÃO - Siga as Instruções Abaixo:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(24, 116)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(449, 13)
        Me.Label58.TabIndex = 76
        Me.Label58.Text = "4. Se seu Certificado for do tipo A3 (com pin/senha) seu pin/senha será Sollicita" & _
            "do. Informe-o."
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(24, 139)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(351, 13)
        Me.Label57.TabIndex = 75
        Me.Label57.Text = "5. Sendo Válidado o Certificado o Serial e o Subject serao Apresentados."
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(24, 90)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(535, 13)
        Me.Label56.TabIndex = 74
        Me.Label56.Text = "3. Ao aparecer a lista com os Certificados instalados e reconhecidos, selecione o" & _
            " Certificado que voce irá utilizar"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(24, 68)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(210, 13)
        Me.Label55.TabIndex = 73
        Me.Label55.Text = "2. Clique no botão ""Pesquisar Certificados"""
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkOpcaoCertificadoPublico)
        Me.GroupBox6.Controls.Add(Me.btnCertificados)
        Me.GroupBox6.Controls.Add(Me.Label53)
        Me.GroupBox6.Controls.Add(Me.txtCertificadoSubject)
        Me.GroupBox6.Controls.Add(Me.Label54)
        Me.GroupBox6.Controls.Add(Me.txtCertificadoSerial)
        Me.GroupBox6.Location = New System.Drawing.Point(18, 169)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(568, 159)
        Me.GroupBox6.TabIndex = 72
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Certificado Digital"
        '
        'chkOpcaoCertificadoPublico
        '
        Me.chkOpcaoCertificadoPublico.AutoSize = True
        Me.chkOpcaoCertificadoPublico.Location = New System.Drawing.Point(37, 138)
        Me.chkOpcaoCertificadoPublico.Name = "chkOpcaoCertificadoPublico"
        Me.chkOpcaoCertificadoPublico.Size = New System.Drawing.Size(357, 17)
        Me.chkOpcaoCertificadoPublico.TabIndex = 39
        Me.chkOpcaoCertificadoPublico.Text = "Usar o Certificado ""Publico"" do RFDMonitor para Validar XML Entrada"
        Me.chkOpcaoCertificadoPublico.UseVisualStyleBackColor = True
        '
        'btnCertificados
        '
        Me.btnCertificados.Image = My.Resources.Resources.certificate_new
        Me.btnCertificados.Location = New System.Drawing.Point(335, 23)
        Me.btnCertificados.Name = "btnCertificados"
        Me.btnCertificados.Size = New System.Drawing.Size(153, 45)
        Me.btnCertificados.TabIndex = 37
        Me.btnCertificados.Text = "Pesquisar Certificados"
        Me.btnCertificados.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCertificados.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(9, 60)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(46, 16)
        Me.Label53.TabIndex = 36
        Me.Label53.Text = "Subject:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCertificadoSubject
        '
        Me.txtCertificadoSubject.BackColor = System.Drawing.Color.White
        Me.txtCertificadoSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertificadoSubject.Location = New System.Drawing.Point(9, 79)
        Me.txtCertificadoSubject.MaxLength = 250
        Me.txtCertificadoSubject.Multiline = True
        Me.txtCertificadoSubject.Name = "txtCertificadoSubject"
        Me.txtCertificadoSubject.ReadOnly = True
        Me.txtCertificadoSubject.Size = New System.Drawing.Size(553, 53)
        Me.txtCertificadoSubject.TabIndex = 35
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(6, 20)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(35, 17)
        Me.Label54.TabIndex = 34
        Me.Label54.Text = "Serial:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCertificadoSerial
        '
        Me.txtCertificadoSerial.BackColor = System.Drawing.Color.White
        Me.txtCertificadoSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertificadoSerial.Location = New System.Drawing.Point(9, 37)
        Me.txtCertificadoSerial.MaxLength = 30
        Me.txtCertificadoSerial.Name = "txtCertificadoSerial"
        Me.txtCertificadoSerial.ReadOnly = True
        Me.txtCertificadoSerial.Size = New System.Drawing.Size(224, 20)
        Me.txtCertificadoSerial.TabIndex = 15
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(24, 43)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(428, 13)
        Me.Label52.TabIndex = 8
        Me.Label52.Text = "1. Contecte o Certificado Digital ao equipamento ou instale o Certificado ser for" & _
            " do tipo A1"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtQtdeLimiteArquivosXMLSubir)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.txtQtdeLimiteArquivosECFSubir)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(615, 577)
        Me.TabPage1.TabIndex = 6
        Me.TabPage1.Text = "Limites Transmissão"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtQtdeLimiteArquivosXMLSubir
        '
        Me.txtQtdeLimiteArquivosXMLSubir.BackColor = System.Drawing.Color.White
        Me.txtQtdeLimiteArquivosXMLSubir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeLimiteArquivosXMLSubir.Location = New System.Drawing.Point(244, 95)
        Me.txtQtdeLimiteArquivosXMLSubir.MaxLength = 0
        Me.txtQtdeLimiteArquivosXMLSubir.Name = "txtQtdeLimiteArquivosXMLSubir"
        Me.txtQtdeLimiteArquivosXMLSubir.Size = New System.Drawing.Size(48, 20)
        Me.txtQtdeLimiteArquivosXMLSubir.TabIndex = 40
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(18, 98)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(220, 13)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Quantidade Limite de XMLs por Transmissão:"
        '
        'txtQtdeLimiteArquivosECFSubir
        '
        Me.txtQtdeLimiteArquivosECFSubir.BackColor = System.Drawing.Color.White
        Me.txtQtdeLimiteArquivosECFSubir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeLimiteArquivosECFSubir.Location = New System.Drawing.Point(244, 54)
        Me.txtQtdeLimiteArquivosECFSubir.MaxLength = 0
        Me.txtQtdeLimiteArquivosECFSubir.Name = "txtQtdeLimiteArquivosECFSubir"
        Me.txtQtdeLimiteArquivosECFSubir.Size = New System.Drawing.Size(48, 20)
        Me.txtQtdeLimiteArquivosECFSubir.TabIndex = 38
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(20, 61)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(218, 13)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Quantidade Limite de ECFs por Transmissão:"
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.btnCancelar, Me.ToolStripSeparator3, Me.btnSalvar, Me.ToolStripSeparator4, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(626, 25)
        Me.ToolStrip1.TabIndex = 123
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnCancelar
        '
        Me.btnCancelar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCancelar.Image = My.Resources.Resources.sair
        Me.btnCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(23, 22)
        Me.btnCancelar.Text = "ToolStripButton1"
        Me.btnCancelar.ToolTipText = "Sair da Configuração"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton2"
        Me.btnSalvar.ToolTipText = "Salvar Toda a Configuração"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripLabel1.Text = "Senha Suporte:"
        '
        'cmdSalvar
        '
        Me.cmdSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdSalvar.Image = My.Resources.Resources.saveHS
        Me.cmdSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSalvar.Name = "cmdSalvar"
        Me.cmdSalvar.Size = New System.Drawing.Size(23, 22)
        Me.cmdSalvar.Text = "ToolStripButton2"
        Me.cmdSalvar.ToolTipText = "Salvar o Registro"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdCancelar.Image = My.Resources.Resources.DeleteHS
        Me.cmdCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(23, 22)
        Me.cmdCancelar.Text = "ToolStripButton1"
        Me.cmdCancelar.ToolTipText = "Atualizar Grid dos Registros"
        '
        'txtSenhaSuporte
        '
        Me.txtSenhaSuporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenhaSuporte.Location = New System.Drawing.Point(164, 4)
        Me.txtSenhaSuporte.MaxLength = 0
        Me.txtSenhaSuporte.Name = "txtSenhaSuporte"
        Me.txtSenhaSuporte.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenhaSuporte.Size = New System.Drawing.Size(147, 20)
        Me.txtSenhaSuporte.TabIndex = 124
        Me.txtSenhaSuporte.UseSystemPasswordChar = True
        '
        'chkDownloadNFeTodos
        '
        Me.chkDownloadNFeTodos.AutoSize = True
        Me.chkDownloadNFeTodos.Location = New System.Drawing.Point(2, 42)
        Me.chkDownloadNFeTodos.Name = "chkDownloadNFeTodos"
        Me.chkDownloadNFeTodos.Size = New System.Drawing.Size(137, 17)
        Me.chkDownloadNFeTodos.TabIndex = 62
        Me.chkDownloadNFeTodos.TabStop = True
        Me.chkDownloadNFeTodos.Text = "Exportar Todas as NF-e"
        Me.chkDownloadNFeTodos.UseVisualStyleBackColor = True
        '
        'frmRFDMonitorConf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 654)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtSenhaSuporte)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRFDMonitorConf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RFDMonitor.NET - Configuração"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.TrackBarTentativas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.grpDownloadSATNFC.ResumeLayout(False)
        Me.grpDownloadSATNFC.PerformLayout()
        Me.grpDownloadXML.ResumeLayout(False)
        Me.grpDownloadXML.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.grpDownloadFTP.ResumeLayout(False)
        Me.grpDownloadFTP.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.txtIntervaloTarefa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
