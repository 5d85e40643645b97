Partial Class TORROREXGadgetLivrosFiscais
    Inherits LivrosFiscaisBase

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TORROREXGadgetLivrosFiscais))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuLivros = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirRegistroDeEntradas = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirRegistroDeSaidas = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImprimirRegistroDeEntradasExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirRegistroDeSaidasExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnApuracaoIPI = New System.Windows.Forms.ToolStripMenuItem
        Me.btnApuracaoICMS = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTermos = New System.Windows.Forms.ToolStripMenuItem
        Me.btnTermoRegistroDeEntradas = New System.Windows.Forms.ToolStripMenuItem
        Me.btnTermoRegistroDeSaidas = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnTermoApuracaoDoICMS = New System.Windows.Forms.ToolStripMenuItem
        Me.btnTermoApuracaoDoIPI = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DSLivrosFiscais = New System.Data.DataSet
        Me.tc = New System.Windows.Forms.TabControl
        Me.tpLivros = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dtgExpExcel = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtQtdeLinhasUteis = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtMargemEsquerda = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbTermoAutomatico = New System.Windows.Forms.CheckBox
        Me.txtCompetenciaAte = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCompetenciaDe = New System.Windows.Forms.DateTimePicker
        Me.txtPrimeiraFolha = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtUltimaFolha = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tpTermos = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtRegistroNumero = New System.Windows.Forms.TextBox
        Me.cmbContador = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtDataDoArquivamento = New System.Windows.Forms.DateTimePicker
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtOrgao = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNumeroDaOrdem = New System.Windows.Forms.TextBox
        Me.txtSocioResponsavelCPF = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtSocioResponsavelNome = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtDataDoEncerramento = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtFolhaEncerramento = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDataDeAbertura = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbModelos = New System.Windows.Forms.GroupBox
        Me.rbComercio = New System.Windows.Forms.RadioButton
        Me.rbIndustria = New System.Windows.Forms.RadioButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.cbTrocarExpressao = New System.Windows.Forms.CheckBox
        Me.ToolStrip.SuspendLayout()
        CType(Me.DSLivrosFiscais, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tc.SuspendLayout()
        Me.tpLivros.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dtgExpExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.tpTermos.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbModelos.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator4, Me.btnSair, Me.ToolStripSeparator7, Me.ToolStripLabel2, Me.btnOpcoes})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(624, 25)
        Me.ToolStrip.TabIndex = 11
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = CType(resources.GetObject("btnSair.Image"), System.Drawing.Image)
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(0, 22)
        Me.ToolStripLabel2.Text = "Competência:"
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLivros, Me.ToolStripSeparator3, Me.mnuTermos})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        '
        'mnuLivros
        '
        Me.mnuLivros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImprimirRegistroDeEntradas, Me.btnImprimirRegistroDeSaidas, Me.ToolStripSeparator1, Me.btnApuracaoICMS, Me.btnApuracaoIPI, Me.ToolStripSeparator6, Me.btnImprimirRegistroDeEntradasExcel, Me.btnImprimirRegistroDeSaidasExcel})
        Me.mnuLivros.Name = "mnuLivros"
        Me.mnuLivros.Size = New System.Drawing.Size(152, 22)
        Me.mnuLivros.Text = "Livros"
        '
        'btnImprimirRegistroDeEntradas
        '
        Me.btnImprimirRegistroDeEntradas.Image = My.Resources.Resources.PrintHS
        Me.btnImprimirRegistroDeEntradas.Name = "btnImprimirRegistroDeEntradas"
        Me.btnImprimirRegistroDeEntradas.Size = New System.Drawing.Size(181, 22)
        Me.btnImprimirRegistroDeEntradas.Text = "Registro de Entradas"
        '
        'btnImprimirRegistroDeSaidas
        '
        Me.btnImprimirRegistroDeSaidas.Image = My.Resources.Resources.PrintHS
        Me.btnImprimirRegistroDeSaidas.Name = "btnImprimirRegistroDeSaidas"
        Me.btnImprimirRegistroDeSaidas.Size = New System.Drawing.Size(181, 22)
        Me.btnImprimirRegistroDeSaidas.Text = "Registro de Saídas"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(178, 6)
        '
        'btnImprimirRegistroDeEntradasExcel
        '
        Me.btnImprimirRegistroDeEntradasExcel.Image = My.Resources.Resources.excel
        Me.btnImprimirRegistroDeEntradasExcel.Name = "btnImprimirRegistroDeEntradasExcel"
        Me.btnImprimirRegistroDeEntradasExcel.Size = New System.Drawing.Size(181, 22)
        Me.btnImprimirRegistroDeEntradasExcel.Text = "Registro de Entradas"
        '
        'btnImprimirRegistroDeSaidasExcel
        '
        Me.btnImprimirRegistroDeSaidasExcel.Image = My.Resources.Resources.excel
        Me.btnImprimirRegistroDeSaidasExcel.Name = "btnImprimirRegistroDeSaidasExcel"
        Me.btnImprimirRegistroDeSaidasExcel.Size = New System.Drawing.Size(181, 22)
        Me.btnImprimirRegistroDeSaidasExcel.Text = "Registro de Saidas"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(178, 6)
        '
        'btnApuracaoIPI
        '
        Me.btnApuracaoIPI.Image = My.Resources.Resources.PrintHS
        Me.btnApuracaoIPI.Name = "btnApuracaoIPI"
        Me.btnApuracaoIPI.Size = New System.Drawing.Size(181, 22)
        Me.btnApuracaoIPI.Text = "Apuração IPI"
        '
        'btnApuracaoICMS
        '
        Me.btnApuracaoICMS.Image = My.Resources.Resources.PrintHS
        Me.btnApuracaoICMS.Name = "btnApuracaoICMS"
        Me.btnApuracaoICMS.Size = New System.Drawing.Size(181, 22)
        Me.btnApuracaoICMS.Text = "Apuração ICMS"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(149, 6)
        '
        'mnuTermos
        '
        Me.mnuTermos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTermoRegistroDeEntradas, Me.btnTermoRegistroDeSaidas, Me.ToolStripSeparator5, Me.btnTermoApuracaoDoICMS, Me.btnTermoApuracaoDoIPI})
        Me.mnuTermos.Name = "mnuTermos"
        Me.mnuTermos.Size = New System.Drawing.Size(152, 22)
        Me.mnuTermos.Text = "Termos"
        '
        'btnTermoRegistroDeEntradas
        '
        Me.btnTermoRegistroDeEntradas.Image = My.Resources.Resources.PrintHS
        Me.btnTermoRegistroDeEntradas.Name = "btnTermoRegistroDeEntradas"
        Me.btnTermoRegistroDeEntradas.Size = New System.Drawing.Size(181, 22)
        Me.btnTermoRegistroDeEntradas.Text = "Registro de Entradas"
        '
        'btnTermoRegistroDeSaidas
        '
        Me.btnTermoRegistroDeSaidas.Image = My.Resources.Resources.PrintHS
        Me.btnTermoRegistroDeSaidas.Name = "btnTermoRegistroDeSaidas"
        Me.btnTermoRegistroDeSaidas.Size = New System.Drawing.Size(181, 22)
        Me.btnTermoRegistroDeSaidas.Text = "Registro de Saídas"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(178, 6)
        '
        'btnTermoApuracaoDoICMS
        '
        Me.btnTermoApuracaoDoICMS.Image = My.Resources.Resources.PrintHS
        Me.btnTermoApuracaoDoICMS.Name = "btnTermoApuracaoDoICMS"
        Me.btnTermoApuracaoDoICMS.Size = New System.Drawing.Size(181, 22)
        Me.btnTermoApuracaoDoICMS.Text = "Apuração do ICMS"
        '
        'btnTermoApuracaoDoIPI
        '
        Me.btnTermoApuracaoDoIPI.Image = My.Resources.Resources.PrintHS
        Me.btnTermoApuracaoDoIPI.Name = "btnTermoApuracaoDoIPI"
        Me.btnTermoApuracaoDoIPI.Size = New System.Drawing.Size(181, 22)
        Me.btnTermoApuracaoDoIPI.Text = "Apuração do IPI"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'DSLivrosFiscais
        '
        Me.DSLivrosFiscais.DataSetName = "NewDataSet"
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpLivros)
        Me.tc.Controls.Add(Me.tpTermos)
        Me.tc.Location = New System.Drawing.Point(4, 39)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(616, 282)
        Me.tc.TabIndex = 186
        '
        'tpLivros
        '
        Me.tpLivros.Controls.Add(Me.GroupBox3)
        Me.tpLivros.Controls.Add(Me.GroupBox1)
        Me.tpLivros.Controls.Add(Me.cbTermoAutomatico)
        Me.tpLivros.Controls.Add(Me.txtCompetenciaAte)
        Me.tpLivros.Controls.Add(Me.Label10)
        Me.tpLivros.Controls.Add(Me.txtCompetenciaDe)
        Me.tpLivros.Controls.Add(Me.txtPrimeiraFolha)
        Me.tpLivros.Controls.Add(Me.Label8)
        Me.tpLivros.Controls.Add(Me.txtUltimaFolha)
        Me.tpLivros.Controls.Add(Me.Label5)
        Me.tpLivros.Controls.Add(Me.Label7)
        Me.tpLivros.Location = New System.Drawing.Point(4, 22)
        Me.tpLivros.Name = "tpLivros"
        Me.tpLivros.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLivros.Size = New System.Drawing.Size(608, 256)
        Me.tpLivros.TabIndex = 1
        Me.tpLivros.Text = "Livros"
        Me.tpLivros.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dtgExpExcel)
        Me.GroupBox3.Location = New System.Drawing.Point(227, 114)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox3.TabIndex = 183
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Invisivel"
        Me.GroupBox3.Visible = False
        '
        'dtgExpExcel
        '
        Me.dtgExpExcel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgExpExcel.Location = New System.Drawing.Point(6, 19)
        Me.dtgExpExcel.Name = "dtgExpExcel"
        Me.dtgExpExcel.Size = New System.Drawing.Size(188, 75)
        Me.dtgExpExcel.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtQtdeLinhasUteis)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtMargemEsquerda)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(452, 173)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(150, 77)
        Me.GroupBox1.TabIndex = 179
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Configurações impressão"
        Me.GroupBox1.Visible = False
        '
        'txtQtdeLinhasUteis
        '
        Me.txtQtdeLinhasUteis.Location = New System.Drawing.Point(114, 25)
        Me.txtQtdeLinhasUteis.MaxLength = 2
        Me.txtQtdeLinhasUteis.Name = "txtQtdeLinhasUteis"
        Me.txtQtdeLinhasUteis.Size = New System.Drawing.Size(30, 20)
        Me.txtQtdeLinhasUteis.TabIndex = 189
        Me.txtQtdeLinhasUteis.Text = "88"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 13)
        Me.Label9.TabIndex = 190
        Me.Label9.Text = "Linhas por Folha"
        '
        'txtMargemEsquerda
        '
        Me.txtMargemEsquerda.Location = New System.Drawing.Point(114, 51)
        Me.txtMargemEsquerda.MaxLength = 2
        Me.txtMargemEsquerda.Name = "txtMargemEsquerda"
        Me.txtMargemEsquerda.Size = New System.Drawing.Size(30, 20)
        Me.txtMargemEsquerda.TabIndex = 187
        Me.txtMargemEsquerda.Text = "7"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 188
        Me.Label4.Text = "Margem esquerda"
        '
        'cbTermoAutomatico
        '
        Me.cbTermoAutomatico.AutoSize = True
        Me.cbTermoAutomatico.Location = New System.Drawing.Point(362, 31)
        Me.cbTermoAutomatico.Name = "cbTermoAutomatico"
        Me.cbTermoAutomatico.Size = New System.Drawing.Size(240, 17)
        Me.cbTermoAutomatico.TabIndex = 182
        Me.cbTermoAutomatico.Text = "Termo de Abertura/Encerramento automático"
        Me.cbTermoAutomatico.UseVisualStyleBackColor = True
        Me.cbTermoAutomatico.Visible = False
        '
        'txtCompetenciaAte
        '
        Me.txtCompetenciaAte.CustomFormat = "MM/yyyy"
        Me.txtCompetenciaAte.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCompetenciaAte.Location = New System.Drawing.Point(100, 31)
        Me.txtCompetenciaAte.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.txtCompetenciaAte.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.txtCompetenciaAte.Name = "txtCompetenciaAte"
        Me.txtCompetenciaAte.Size = New System.Drawing.Size(90, 20)
        Me.txtCompetenciaAte.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 181
        Me.Label10.Text = "Primeira Folha"
        '
        'txtCompetenciaDe
        '
        Me.txtCompetenciaDe.CustomFormat = "MM/yyyy"
        Me.txtCompetenciaDe.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCompetenciaDe.Location = New System.Drawing.Point(6, 31)
        Me.txtCompetenciaDe.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.txtCompetenciaDe.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.txtCompetenciaDe.Name = "txtCompetenciaDe"
        Me.txtCompetenciaDe.Size = New System.Drawing.Size(90, 20)
        Me.txtCompetenciaDe.TabIndex = 0
        '
        'txtPrimeiraFolha
        '
        Me.txtPrimeiraFolha.Location = New System.Drawing.Point(6, 71)
        Me.txtPrimeiraFolha.MaxLength = 3
        Me.txtPrimeiraFolha.Name = "txtPrimeiraFolha"
        Me.txtPrimeiraFolha.Size = New System.Drawing.Size(90, 20)
        Me.txtPrimeiraFolha.TabIndex = 2
        Me.txtPrimeiraFolha.Text = "2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(100, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 174
        Me.Label8.Text = "Período ( Até )"
        '
        'txtUltimaFolha
        '
        Me.txtUltimaFolha.Location = New System.Drawing.Point(100, 71)
        Me.txtUltimaFolha.MaxLength = 3
        Me.txtUltimaFolha.Name = "txtUltimaFolha"
        Me.txtUltimaFolha.Size = New System.Drawing.Size(89, 20)
        Me.txtUltimaFolha.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(100, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 168
        Me.Label5.Text = "Última Folha"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 172
        Me.Label7.Text = "Período ( De )"
        '
        'tpTermos
        '
        Me.tpTermos.Controls.Add(Me.GroupBox2)
        Me.tpTermos.Controls.Add(Me.txtDataDoEncerramento)
        Me.tpTermos.Controls.Add(Me.Label14)
        Me.tpTermos.Controls.Add(Me.txtFolhaEncerramento)
        Me.tpTermos.Controls.Add(Me.Label13)
        Me.tpTermos.Controls.Add(Me.txtDataDeAbertura)
        Me.tpTermos.Controls.Add(Me.Label3)
        Me.tpTermos.Controls.Add(Me.gbModelos)
        Me.tpTermos.Location = New System.Drawing.Point(4, 22)
        Me.tpTermos.Name = "tpTermos"
        Me.tpTermos.Padding = New System.Windows.Forms.Padding(3)
        Me.tpTermos.Size = New System.Drawing.Size(608, 256)
        Me.tpTermos.TabIndex = 0
        Me.tpTermos.Text = "Específico para o termo de abertura/encerramento"
        Me.tpTermos.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtRegistroNumero)
        Me.GroupBox2.Controls.Add(Me.cmbContador)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtDataDoArquivamento)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtOrgao)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtNumeroDaOrdem)
        Me.GroupBox2.Controls.Add(Me.txtSocioResponsavelCPF)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtSocioResponsavelNome)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 55)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(596, 145)
        Me.GroupBox2.TabIndex = 196
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados da Junta Comercial"
        '
        'txtRegistroNumero
        '
        Me.txtRegistroNumero.Location = New System.Drawing.Point(6, 39)
        Me.txtRegistroNumero.Name = "txtRegistroNumero"
        Me.txtRegistroNumero.Size = New System.Drawing.Size(150, 20)
        Me.txtRegistroNumero.TabIndex = 2
        '
        'cmbContador
        '
        Me.cmbContador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbContador.FormattingEnabled = True
        Me.cmbContador.Location = New System.Drawing.Point(6, 79)
        Me.cmbContador.Name = "cmbContador"
        Me.cmbContador.Size = New System.Drawing.Size(462, 21)
        Me.cmbContador.TabIndex = 192
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 63)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 193
        Me.Label15.Text = "Contador"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDataDoArquivamento
        '
        Me.txtDataDoArquivamento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataDoArquivamento.Location = New System.Drawing.Point(474, 39)
        Me.txtDataDoArquivamento.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.txtDataDoArquivamento.MinDate = New Date(1950, 1, 1, 0, 0, 0, 0)
        Me.txtDataDoArquivamento.Name = "txtDataDoArquivamento"
        Me.txtDataDoArquivamento.Size = New System.Drawing.Size(90, 20)
        Me.txtDataDoArquivamento.TabIndex = 194
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(471, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 13)
        Me.Label16.TabIndex = 195
        Me.Label16.Text = "Data Arquivamento"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "Registro No."
        '
        'txtOrgao
        '
        Me.txtOrgao.Location = New System.Drawing.Point(162, 39)
        Me.txtOrgao.Name = "txtOrgao"
        Me.txtOrgao.Size = New System.Drawing.Size(150, 20)
        Me.txtOrgao.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(318, 103)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 186
        Me.Label12.Text = "No. CPF"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(162, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 168
        Me.Label2.Text = "Órgão"
        '
        'txtNumeroDaOrdem
        '
        Me.txtNumeroDaOrdem.Location = New System.Drawing.Point(318, 39)
        Me.txtNumeroDaOrdem.MaxLength = 3
        Me.txtNumeroDaOrdem.Name = "txtNumeroDaOrdem"
        Me.txtNumeroDaOrdem.Size = New System.Drawing.Size(150, 20)
        Me.txtNumeroDaOrdem.TabIndex = 6
        '
        'txtSocioResponsavelCPF
        '
        Me.txtSocioResponsavelCPF.Location = New System.Drawing.Point(318, 119)
        Me.txtSocioResponsavelCPF.MaxLength = 11
        Me.txtSocioResponsavelCPF.Name = "txtSocioResponsavelCPF"
        Me.txtSocioResponsavelCPF.Size = New System.Drawing.Size(150, 20)
        Me.txtSocioResponsavelCPF.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(318, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 170
        Me.Label6.Text = "No. Ordem"
        '
        'txtSocioResponsavelNome
        '
        Me.txtSocioResponsavelNome.Location = New System.Drawing.Point(6, 119)
        Me.txtSocioResponsavelNome.Name = "txtSocioResponsavelNome"
        Me.txtSocioResponsavelNome.Size = New System.Drawing.Size(306, 20)
        Me.txtSocioResponsavelNome.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 103)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(147, 13)
        Me.Label11.TabIndex = 184
        Me.Label11.Text = "Nome do Sócio/Responsável"
        '
        'txtDataDoEncerramento
        '
        Me.txtDataDoEncerramento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataDoEncerramento.Location = New System.Drawing.Point(102, 31)
        Me.txtDataDoEncerramento.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.txtDataDoEncerramento.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.txtDataDoEncerramento.Name = "txtDataDoEncerramento"
        Me.txtDataDoEncerramento.Size = New System.Drawing.Size(90, 20)
        Me.txtDataDoEncerramento.TabIndex = 189
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(99, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 13)
        Me.Label14.TabIndex = 190
        Me.Label14.Text = "Data Encerramento"
        '
        'txtFolhaEncerramento
        '
        Me.txtFolhaEncerramento.Location = New System.Drawing.Point(502, 31)
        Me.txtFolhaEncerramento.MaxLength = 3
        Me.txtFolhaEncerramento.Name = "txtFolhaEncerramento"
        Me.txtFolhaEncerramento.Size = New System.Drawing.Size(100, 20)
        Me.txtFolhaEncerramento.TabIndex = 187
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(502, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 188
        Me.Label13.Text = "Última Folha"
        '
        'txtDataDeAbertura
        '
        Me.txtDataDeAbertura.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataDeAbertura.Location = New System.Drawing.Point(6, 31)
        Me.txtDataDeAbertura.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.txtDataDeAbertura.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.txtDataDeAbertura.Name = "txtDataDeAbertura"
        Me.txtDataDeAbertura.Size = New System.Drawing.Size(90, 20)
        Me.txtDataDeAbertura.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 179
        Me.Label3.Text = "Data Abertura"
        '
        'gbModelos
        '
        Me.gbModelos.Controls.Add(Me.rbComercio)
        Me.gbModelos.Controls.Add(Me.rbIndustria)
        Me.gbModelos.Location = New System.Drawing.Point(447, 205)
        Me.gbModelos.Name = "gbModelos"
        Me.gbModelos.Size = New System.Drawing.Size(155, 45)
        Me.gbModelos.TabIndex = 178
        Me.gbModelos.TabStop = False
        Me.gbModelos.Text = "Modelos"
        '
        'rbComercio
        '
        Me.rbComercio.AutoSize = True
        Me.rbComercio.Location = New System.Drawing.Point(12, 17)
        Me.rbComercio.Name = "rbComercio"
        Me.rbComercio.Size = New System.Drawing.Size(70, 17)
        Me.rbComercio.TabIndex = 176
        Me.rbComercio.Text = "P1A/P2A"
        Me.rbComercio.UseVisualStyleBackColor = True
        '
        'rbIndustria
        '
        Me.rbIndustria.AutoSize = True
        Me.rbIndustria.Location = New System.Drawing.Point(88, 17)
        Me.rbIndustria.Name = "rbIndustria"
        Me.rbIndustria.Size = New System.Drawing.Size(56, 17)
        Me.rbIndustria.TabIndex = 177
        Me.rbIndustria.Text = "P1/P2"
        Me.rbIndustria.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 345)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(624, 22)
        Me.StatusStrip1.TabIndex = 192
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(175, 16)
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(52, 17)
        Me.lblStatus.Text = "lblStatus"
        '
        'cbTrocarExpressao
        '
        Me.cbTrocarExpressao.AutoSize = True
        Me.cbTrocarExpressao.Location = New System.Drawing.Point(4, 323)
        Me.cbTrocarExpressao.Name = "cbTrocarExpressao"
        Me.cbTrocarExpressao.Size = New System.Drawing.Size(278, 17)
        Me.cbTrocarExpressao.TabIndex = 193
        Me.cbTrocarExpressao.Text = "trocar a expressão ""folhas"" pela expressão ""páginas"""
        Me.cbTrocarExpressao.UseVisualStyleBackColor = True
        '
        'TORROREXGadgetLivrosFiscais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(624, 367)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cbTrocarExpressao)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TORROREXGadgetLivrosFiscais"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Geração Livros Fiscais"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DSLivrosFiscais, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tc.ResumeLayout(False)
        Me.tpLivros.ResumeLayout(False)
        Me.tpLivros.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dtgExpExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tpTermos.ResumeLayout(False)
        Me.tpTermos.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbModelos.ResumeLayout(False)
        Me.gbModelos.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
