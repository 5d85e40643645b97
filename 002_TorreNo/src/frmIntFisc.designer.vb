Partial Class frmIntFisc
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnOK = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnVisualizar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuVisualizarMensagem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmbTipoDocumento = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCaminho = New System.Windows.Forms.TextBox
        Me.gbFormato = New System.Windows.Forms.GroupBox
        Me.optDominio = New System.Windows.Forms.RadioButton
        Me.chkContimaticServicos = New System.Windows.Forms.CheckBox
        Me.optICMS = New System.Windows.Forms.CheckBox
        Me.optPisCofins = New System.Windows.Forms.CheckBox
        Me.lblIncluir = New System.Windows.Forms.Label
        Me.cmbContimaticContabil = New System.Windows.Forms.ComboBox
        Me.optQuestorPVA = New System.Windows.Forms.RadioButton
        Me.optContimaticContabil = New System.Windows.Forms.RadioButton
        Me.optContmaticPVA = New System.Windows.Forms.RadioButton
        Me.optSintegra = New System.Windows.Forms.RadioButton
        Me.gbSintegra = New System.Windows.Forms.GroupBox
        Me.cbRegistro74 = New System.Windows.Forms.CheckBox
        Me.cbRegistro70 = New System.Windows.Forms.CheckBox
        Me.cbRegistro53 = New System.Windows.Forms.CheckBox
        Me.cbRegistro75 = New System.Windows.Forms.CheckBox
        Me.cbRegistro6I = New System.Windows.Forms.CheckBox
        Me.cbRegistro6M = New System.Windows.Forms.CheckBox
        Me.cbRegistro50 = New System.Windows.Forms.CheckBox
        Me.cbRegistro6A = New System.Windows.Forms.CheckBox
        Me.cbRegistro51 = New System.Windows.Forms.CheckBox
        Me.cbRegistro54 = New System.Windows.Forms.CheckBox
        Me.optContmatic = New System.Windows.Forms.RadioButton
        Me.cmbUF = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.txtNroEspecifico = New System.Windows.Forms.TextBox
        Me.lblNroEspecifico = New System.Windows.Forms.Label
        Me.gbFiltros = New System.Windows.Forms.GroupBox
        Me.txtPrimeiroLançamento = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtApelido = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtQtdeDeArquivosCriados = New System.Windows.Forms.TextBox
        Me.cbDividirBlocoC400 = New System.Windows.Forms.CheckBox
        Me.lblApelido = New System.Windows.Forms.Label
        Me.gbOpcoesSintegra = New System.Windows.Forms.GroupBox
        Me.optFiltrosEscolhaUsuario = New System.Windows.Forms.RadioButton
        Me.optFiltrosFiscalizacao = New System.Windows.Forms.RadioButton
        Me.gbPasta = New System.Windows.Forms.GroupBox
        Me.txtPeriodoDe = New System.Windows.Forms.DateTimePicker
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.lblHomologacaoG5 = New System.Windows.Forms.Label
        Me.txtPeriodoAte = New System.Windows.Forms.DateTimePicker
        Me.lblStatus = New System.Windows.Forms.Label
        Me.ToolBar1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.gbFormato.SuspendLayout()
        Me.gbSintegra.SuspendLayout()
        Me.gbFiltros.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbOpcoesSintegra.SuspendLayout()
        Me.gbPasta.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnOK, Me.ToolStripSeparator2, Me.btnVisualizar, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.ToolStripLabel2})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(743, 25)
        Me.ToolBar1.TabIndex = 128
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = Global.TorreNo.My.Resources.Resources.sair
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
        'btnOK
        '
        Me.btnOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOK.Image = Global.TorreNo.My.Resources.Resources.DoubleRightArrowHS
        Me.btnOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnVisualizar
        '
        Me.btnVisualizar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnVisualizar.Image = Global.TorreNo.My.Resources.Resources.FindHS
        Me.btnVisualizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVisualizar.Name = "btnVisualizar"
        Me.btnVisualizar.Size = New System.Drawing.Size(23, 22)
        Me.btnVisualizar.ToolTipText = "Inspecionar arquivo texto CONTMATIC"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(155, 22)
        Me.ToolStripLabel1.Text = "Período - De:"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(25, 22)
        Me.ToolStripLabel2.Text = "Até"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuVisualizarMensagem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(186, 26)
        '
        'cmnuVisualizarMensagem
        '
        Me.cmnuVisualizarMensagem.Image = Global.TorreNo.My.Resources.Resources.WarningHS
        Me.cmnuVisualizarMensagem.Name = "cmnuVisualizarMensagem"
        Me.cmnuVisualizarMensagem.Size = New System.Drawing.Size(185, 22)
        Me.cmnuVisualizarMensagem.Text = "Visualizar Mensagem"
        Me.cmnuVisualizarMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'cmbTipoDocumento
        '
        Me.cmbTipoDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoDocumento.FormattingEnabled = True
        Me.cmbTipoDocumento.Location = New System.Drawing.Point(6, 31)
        Me.cmbTipoDocumento.Name = "cmbTipoDocumento"
        Me.cmbTipoDocumento.Size = New System.Drawing.Size(284, 21)
        Me.cmbTipoDocumento.TabIndex = 154
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(56, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "Tipo Documento"
        '
        'txtCaminho
        '
        Me.txtCaminho.Location = New System.Drawing.Point(12, 25)
        Me.txtCaminho.Name = "txtCaminho"
        Me.txtCaminho.Size = New System.Drawing.Size(285, 20)
        Me.txtCaminho.TabIndex = 159
        '
        'gbFormato
        '
        Me.gbFormato.Controls.Add(Me.optDominio)
        Me.gbFormato.Controls.Add(Me.chkContimaticServicos)
        Me.gbFormato.Controls.Add(Me.optICMS)
        Me.gbFormato.Controls.Add(Me.optPisCofins)
        Me.gbFormato.Controls.Add(Me.lblIncluir)
        Me.gbFormato.Controls.Add(Me.cmbContimaticContabil)
        Me.gbFormato.Controls.Add(Me.optQuestorPVA)
        Me.gbFormato.Controls.Add(Me.optContimaticContabil)
        Me.gbFormato.Controls.Add(Me.optContmaticPVA)
        Me.gbFormato.Controls.Add(Me.optSintegra)
        Me.gbFormato.Controls.Add(Me.gbSintegra)
        Me.gbFormato.Controls.Add(Me.optContmatic)
        Me.gbFormato.Location = New System.Drawing.Point(10, 30)
        Me.gbFormato.Name = "gbFormato"
        Me.gbFormato.Size = New System.Drawing.Size(302, 300)
        Me.gbFormato.TabIndex = 160
        Me.gbFormato.TabStop = False
        Me.gbFormato.Text = "Formato do Arquivo"
        '
        'optDominio
        '
        Me.optDominio.AutoSize = True
        Me.optDominio.Location = New System.Drawing.Point(20, 86)
        Me.optDominio.Name = "optDominio"
        Me.optDominio.Size = New System.Drawing.Size(96, 17)
        Me.optDominio.TabIndex = 181
        Me.optDominio.Text = "DOMÍNIO PVA"
        Me.optDominio.UseVisualStyleBackColor = True
        '
        'chkContimaticServicos
        '
        Me.chkContimaticServicos.AutoSize = True
        Me.chkContimaticServicos.Location = New System.Drawing.Point(229, 110)
        Me.chkContimaticServicos.Name = "chkContimaticServicos"
        Me.chkContimaticServicos.Size = New System.Drawing.Size(67, 17)
        Me.chkContimaticServicos.TabIndex = 180
        Me.chkContimaticServicos.Text = "Serviços"
        Me.chkContimaticServicos.UseVisualStyleBackColor = True
        '
        'optICMS
        '
        Me.optICMS.AutoSize = True
        Me.optICMS.Location = New System.Drawing.Point(60, 110)
        Me.optICMS.Name = "optICMS"
        Me.optICMS.Size = New System.Drawing.Size(70, 17)
        Me.optICMS.TabIndex = 179
        Me.optICMS.Text = "ICMS/IPI"
        Me.optICMS.UseVisualStyleBackColor = True
        '
        'optPisCofins
        '
        Me.optPisCofins.AutoSize = True
        Me.optPisCofins.Location = New System.Drawing.Point(131, 110)
        Me.optPisCofins.Name = "optPisCofins"
        Me.optPisCofins.Size = New System.Drawing.Size(93, 17)
        Me.optPisCofins.TabIndex = 10
        Me.optPisCofins.Text = "PIS / COFINS"
        Me.optPisCofins.UseVisualStyleBackColor = True
        '
        'lblIncluir
        '
        Me.lblIncluir.AutoSize = True
        Me.lblIncluir.Location = New System.Drawing.Point(13, 111)
        Me.lblIncluir.Name = "lblIncluir"
        Me.lblIncluir.Size = New System.Drawing.Size(41, 13)
        Me.lblIncluir.TabIndex = 178
        Me.lblIncluir.Text = "Incluir :"
        '
        'cmbContimaticContabil
        '
        Me.cmbContimaticContabil.FormattingEnabled = True
        Me.cmbContimaticContabil.Location = New System.Drawing.Point(165, 62)
        Me.cmbContimaticContabil.Name = "cmbContimaticContabil"
        Me.cmbContimaticContabil.Size = New System.Drawing.Size(72, 21)
        Me.cmbContimaticContabil.TabIndex = 170
        Me.cmbContimaticContabil.Text = "Selecione"
        Me.cmbContimaticContabil.Visible = False
        '
        'optQuestorPVA
        '
        Me.optQuestorPVA.AutoSize = True
        Me.optQuestorPVA.Location = New System.Drawing.Point(20, 40)
        Me.optQuestorPVA.Name = "optQuestorPVA"
        Me.optQuestorPVA.Size = New System.Drawing.Size(102, 17)
        Me.optQuestorPVA.TabIndex = 169
        Me.optQuestorPVA.Text = "QUESTOR PVA"
        Me.optQuestorPVA.UseVisualStyleBackColor = True
        '
        'optContimaticContabil
        '
        Me.optContimaticContabil.AutoSize = True
        Me.optContimaticContabil.Location = New System.Drawing.Point(20, 63)
        Me.optContimaticContabil.Name = "optContimaticContabil"
        Me.optContimaticContabil.Size = New System.Drawing.Size(144, 17)
        Me.optContimaticContabil.TabIndex = 168
        Me.optContimaticContabil.Text = "CONTMATIC CONTABIL"
        Me.optContimaticContabil.UseVisualStyleBackColor = True
        '
        'optContmaticPVA
        '
        Me.optContmaticPVA.AutoSize = True
        Me.optContmaticPVA.Location = New System.Drawing.Point(125, 40)
        Me.optContmaticPVA.Name = "optContmaticPVA"
        Me.optContmaticPVA.Size = New System.Drawing.Size(112, 17)
        Me.optContmaticPVA.TabIndex = 168
        Me.optContmaticPVA.Text = "CONTMATIC PVA"
        Me.optContmaticPVA.UseVisualStyleBackColor = True
        '
        'optSintegra
        '
        Me.optSintegra.AutoSize = True
        Me.optSintegra.Location = New System.Drawing.Point(20, 20)
        Me.optSintegra.Name = "optSintegra"
        Me.optSintegra.Size = New System.Drawing.Size(80, 17)
        Me.optSintegra.TabIndex = 166
        Me.optSintegra.Text = "SINTEGRA"
        Me.optSintegra.UseVisualStyleBackColor = True
        '
        'gbSintegra
        '
        Me.gbSintegra.Controls.Add(Me.cbRegistro74)
        Me.gbSintegra.Controls.Add(Me.cbRegistro70)
        Me.gbSintegra.Controls.Add(Me.cbRegistro53)
        Me.gbSintegra.Controls.Add(Me.cbRegistro75)
        Me.gbSintegra.Controls.Add(Me.cbRegistro6I)
        Me.gbSintegra.Controls.Add(Me.cbRegistro6M)
        Me.gbSintegra.Controls.Add(Me.cbRegistro50)
        Me.gbSintegra.Controls.Add(Me.cbRegistro6A)
        Me.gbSintegra.Controls.Add(Me.cbRegistro51)
        Me.gbSintegra.Controls.Add(Me.cbRegistro54)
        Me.gbSintegra.Location = New System.Drawing.Point(15, 137)
        Me.gbSintegra.Name = "gbSintegra"
        Me.gbSintegra.Size = New System.Drawing.Size(269, 148)
        Me.gbSintegra.TabIndex = 162
        Me.gbSintegra.TabStop = False
        Me.gbSintegra.Text = "Registros Sintegra : "
        '
        'cbRegistro74
        '
        Me.cbRegistro74.AutoSize = True
        Me.cbRegistro74.Location = New System.Drawing.Point(28, 122)
        Me.cbRegistro74.Name = "cbRegistro74"
        Me.cbRegistro74.Size = New System.Drawing.Size(80, 17)
        Me.cbRegistro74.TabIndex = 9
        Me.cbRegistro74.Text = "Registro 74"
        Me.cbRegistro74.UseVisualStyleBackColor = True
        '
        'cbRegistro70
        '
        Me.cbRegistro70.AutoSize = True
        Me.cbRegistro70.Location = New System.Drawing.Point(143, 97)
        Me.cbRegistro70.Name = "cbRegistro70"
        Me.cbRegistro70.Size = New System.Drawing.Size(80, 17)
        Me.cbRegistro70.TabIndex = 8
        Me.cbRegistro70.Text = "Registro 70"
        Me.cbRegistro70.UseVisualStyleBackColor = True
        '
        'cbRegistro53
        '
        Me.cbRegistro53.AutoSize = True
        Me.cbRegistro53.Location = New System.Drawing.Point(28, 47)
        Me.cbRegistro53.Name = "cbRegistro53"
        Me.cbRegistro53.Size = New System.Drawing.Size(80, 17)
        Me.cbRegistro53.TabIndex = 7
        Me.cbRegistro53.Text = "Registro 53"
        Me.cbRegistro53.UseVisualStyleBackColor = True
        '
        'cbRegistro75
        '
        Me.cbRegistro75.AutoSize = True
        Me.cbRegistro75.Location = New System.Drawing.Point(143, 122)
        Me.cbRegistro75.Name = "cbRegistro75"
        Me.cbRegistro75.Size = New System.Drawing.Size(80, 17)
        Me.cbRegistro75.TabIndex = 6
        Me.cbRegistro75.Text = "Registro 75"
        Me.cbRegistro75.UseVisualStyleBackColor = True
        '
        'cbRegistro6I
        '
        Me.cbRegistro6I.AutoSize = True
        Me.cbRegistro6I.Location = New System.Drawing.Point(28, 97)
        Me.cbRegistro6I.Name = "cbRegistro6I"
        Me.cbRegistro6I.Size = New System.Drawing.Size(83, 17)
        Me.cbRegistro6I.TabIndex = 5
        Me.cbRegistro6I.Text = "Registro 60I"
        Me.cbRegistro6I.UseVisualStyleBackColor = True
        '
        'cbRegistro6M
        '
        Me.cbRegistro6M.AutoSize = True
        Me.cbRegistro6M.Location = New System.Drawing.Point(28, 72)
        Me.cbRegistro6M.Name = "cbRegistro6M"
        Me.cbRegistro6M.Size = New System.Drawing.Size(89, 17)
        Me.cbRegistro6M.TabIndex = 3
        Me.cbRegistro6M.Text = "Registro 60M"
        Me.cbRegistro6M.UseVisualStyleBackColor = True
        '
        'cbRegistro50
        '
        Me.cbRegistro50.AutoSize = True
        Me.cbRegistro50.Location = New System.Drawing.Point(28, 22)
        Me.cbRegistro50.Name = "cbRegistro50"
        Me.cbRegistro50.Size = New System.Drawing.Size(80, 17)
        Me.cbRegistro50.TabIndex = 0
        Me.cbRegistro50.Text = "Registro 50"
        Me.cbRegistro50.UseVisualStyleBackColor = True
        '
        'cbRegistro6A
        '
        Me.cbRegistro6A.AutoSize = True
        Me.cbRegistro6A.Location = New System.Drawing.Point(143, 72)
        Me.cbRegistro6A.Name = "cbRegistro6A"
        Me.cbRegistro6A.Size = New System.Drawing.Size(87, 17)
        Me.cbRegistro6A.TabIndex = 4
        Me.cbRegistro6A.Text = "Registro 60A"
        Me.cbRegistro6A.UseVisualStyleBackColor = True
        '
        'cbRegistro51
        '
        Me.cbRegistro51.AutoSize = True
        Me.cbRegistro51.Location = New System.Drawing.Point(143, 22)
        Me.cbRegistro51.Name = "cbRegistro51"
        Me.cbRegistro51.Size = New System.Drawing.Size(80, 17)
        Me.cbRegistro51.TabIndex = 1
        Me.cbRegistro51.Text = "Registro 51"
        Me.cbRegistro51.UseVisualStyleBackColor = True
        '
        'cbRegistro54
        '
        Me.cbRegistro54.AutoSize = True
        Me.cbRegistro54.Location = New System.Drawing.Point(143, 47)
        Me.cbRegistro54.Name = "cbRegistro54"
        Me.cbRegistro54.Size = New System.Drawing.Size(80, 17)
        Me.cbRegistro54.TabIndex = 2
        Me.cbRegistro54.Text = "Registro 54"
        Me.cbRegistro54.UseVisualStyleBackColor = True
        '
        'optContmatic
        '
        Me.optContmatic.AutoSize = True
        Me.optContmatic.Location = New System.Drawing.Point(125, 20)
        Me.optContmatic.Name = "optContmatic"
        Me.optContmatic.Size = New System.Drawing.Size(159, 17)
        Me.optContmatic.TabIndex = 1
        Me.optContmatic.Text = "CONTMATIC (DOC FISCAL)"
        Me.optContmatic.UseVisualStyleBackColor = True
        '
        'cmbUF
        '
        Me.cmbUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUF.FormattingEnabled = True
        Me.cmbUF.Location = New System.Drawing.Point(296, 31)
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(45, 21)
        Me.cmbUF.TabIndex = 71
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(293, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 72
        Me.Label11.Text = "UF"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnBrowse
        '
        Me.btnBrowse.Image = Global.TorreNo.My.Resources.Resources.openHS
        Me.btnBrowse.Location = New System.Drawing.Point(305, 23)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(40, 23)
        Me.btnBrowse.TabIndex = 161
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtNroEspecifico
        '
        Me.txtNroEspecifico.Location = New System.Drawing.Point(6, 71)
        Me.txtNroEspecifico.Name = "txtNroEspecifico"
        Me.txtNroEspecifico.Size = New System.Drawing.Size(190, 20)
        Me.txtNroEspecifico.TabIndex = 163
        '
        'lblNroEspecifico
        '
        Me.lblNroEspecifico.AutoSize = True
        Me.lblNroEspecifico.Location = New System.Drawing.Point(6, 56)
        Me.lblNroEspecifico.Name = "lblNroEspecifico"
        Me.lblNroEspecifico.Size = New System.Drawing.Size(116, 13)
        Me.lblNroEspecifico.TabIndex = 164
        Me.lblNroEspecifico.Text = "Documento Específico"
        '
        'gbFiltros
        '
        Me.gbFiltros.Controls.Add(Me.txtPrimeiroLançamento)
        Me.gbFiltros.Controls.Add(Me.Label2)
        Me.gbFiltros.Controls.Add(Me.txtApelido)
        Me.gbFiltros.Controls.Add(Me.GroupBox2)
        Me.gbFiltros.Controls.Add(Me.lblApelido)
        Me.gbFiltros.Controls.Add(Me.gbOpcoesSintegra)
        Me.gbFiltros.Controls.Add(Me.Label1)
        Me.gbFiltros.Controls.Add(Me.cmbTipoDocumento)
        Me.gbFiltros.Controls.Add(Me.Label11)
        Me.gbFiltros.Controls.Add(Me.cmbUF)
        Me.gbFiltros.Controls.Add(Me.txtNroEspecifico)
        Me.gbFiltros.Controls.Add(Me.lblNroEspecifico)
        Me.gbFiltros.Location = New System.Drawing.Point(348, 96)
        Me.gbFiltros.Name = "gbFiltros"
        Me.gbFiltros.Size = New System.Drawing.Size(358, 235)
        Me.gbFiltros.TabIndex = 165
        Me.gbFiltros.TabStop = False
        Me.gbFiltros.Text = "Filtros : "
        '
        'txtPrimeiroLançamento
        '
        Me.txtPrimeiroLançamento.Location = New System.Drawing.Point(6, 106)
        Me.txtPrimeiroLançamento.Name = "txtPrimeiroLançamento"
        Me.txtPrimeiroLançamento.Size = New System.Drawing.Size(79, 20)
        Me.txtPrimeiroLançamento.TabIndex = 176
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 13)
        Me.Label2.TabIndex = 177
        Me.Label2.Text = "Nº do 1º lançamento"
        '
        'txtApelido
        '
        Me.txtApelido.Location = New System.Drawing.Point(201, 71)
        Me.txtApelido.Name = "txtApelido"
        Me.txtApelido.Size = New System.Drawing.Size(140, 20)
        Me.txtApelido.TabIndex = 167
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtQtdeDeArquivosCriados)
        Me.GroupBox2.Controls.Add(Me.cbDividirBlocoC400)
        Me.GroupBox2.Location = New System.Drawing.Point(167, 136)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(172, 63)
        Me.GroupBox2.TabIndex = 175
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Contmatic PVA ( Bloco C400 )"
        '
        'txtQtdeDeArquivosCriados
        '
        Me.txtQtdeDeArquivosCriados.Location = New System.Drawing.Point(127, 27)
        Me.txtQtdeDeArquivosCriados.Name = "txtQtdeDeArquivosCriados"
        Me.txtQtdeDeArquivosCriados.Size = New System.Drawing.Size(25, 20)
        Me.txtQtdeDeArquivosCriados.TabIndex = 171
        '
        'cbDividirBlocoC400
        '
        Me.cbDividirBlocoC400.AutoSize = True
        Me.cbDividirBlocoC400.Location = New System.Drawing.Point(6, 28)
        Me.cbDividirBlocoC400.Name = "cbDividirBlocoC400"
        Me.cbDividirBlocoC400.Size = New System.Drawing.Size(115, 17)
        Me.cbDividirBlocoC400.TabIndex = 173
        Me.cbDividirBlocoC400.Text = "Dividir em arquivos"
        Me.cbDividirBlocoC400.UseVisualStyleBackColor = True
        '
        'lblApelido
        '
        Me.lblApelido.AutoSize = True
        Me.lblApelido.Location = New System.Drawing.Point(198, 56)
        Me.lblApelido.Name = "lblApelido"
        Me.lblApelido.Size = New System.Drawing.Size(42, 13)
        Me.lblApelido.TabIndex = 168
        Me.lblApelido.Text = "Apelido"
        '
        'gbOpcoesSintegra
        '
        Me.gbOpcoesSintegra.Controls.Add(Me.optFiltrosEscolhaUsuario)
        Me.gbOpcoesSintegra.Controls.Add(Me.optFiltrosFiscalizacao)
        Me.gbOpcoesSintegra.Location = New System.Drawing.Point(15, 134)
        Me.gbOpcoesSintegra.Name = "gbOpcoesSintegra"
        Me.gbOpcoesSintegra.Size = New System.Drawing.Size(136, 65)
        Me.gbOpcoesSintegra.TabIndex = 166
        Me.gbOpcoesSintegra.TabStop = False
        Me.gbOpcoesSintegra.Text = "Formatos Sintegra: "
        '
        'optFiltrosEscolhaUsuario
        '
        Me.optFiltrosEscolhaUsuario.AutoSize = True
        Me.optFiltrosEscolhaUsuario.Location = New System.Drawing.Point(6, 42)
        Me.optFiltrosEscolhaUsuario.Name = "optFiltrosEscolhaUsuario"
        Me.optFiltrosEscolhaUsuario.Size = New System.Drawing.Size(123, 17)
        Me.optFiltrosEscolhaUsuario.TabIndex = 171
        Me.optFiltrosEscolhaUsuario.TabStop = True
        Me.optFiltrosEscolhaUsuario.Text = "Livre uso/integração"
        Me.optFiltrosEscolhaUsuario.UseVisualStyleBackColor = True
        '
        'optFiltrosFiscalizacao
        '
        Me.optFiltrosFiscalizacao.AutoSize = True
        Me.optFiltrosFiscalizacao.Location = New System.Drawing.Point(6, 19)
        Me.optFiltrosFiscalizacao.Name = "optFiltrosFiscalizacao"
        Me.optFiltrosFiscalizacao.Size = New System.Drawing.Size(83, 17)
        Me.optFiltrosFiscalizacao.TabIndex = 170
        Me.optFiltrosFiscalizacao.TabStop = True
        Me.optFiltrosFiscalizacao.Text = "Fiscalização"
        Me.optFiltrosFiscalizacao.UseVisualStyleBackColor = True
        '
        'gbPasta
        '
        Me.gbPasta.Controls.Add(Me.txtCaminho)
        Me.gbPasta.Controls.Add(Me.btnBrowse)
        Me.gbPasta.Location = New System.Drawing.Point(348, 30)
        Me.gbPasta.Name = "gbPasta"
        Me.gbPasta.Size = New System.Drawing.Size(350, 60)
        Me.gbPasta.TabIndex = 166
        Me.gbPasta.TabStop = False
        Me.gbPasta.Text = "Pasta para geração do(s) arquivo(s) : "
        '
        'txtPeriodoDe
        '
        Me.txtPeriodoDe.CustomFormat = "MM/yyyy"
        Me.txtPeriodoDe.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtPeriodoDe.Location = New System.Drawing.Point(175, 2)
        Me.txtPeriodoDe.Name = "txtPeriodoDe"
        Me.txtPeriodoDe.ShowUpDown = True
        Me.txtPeriodoDe.Size = New System.Drawing.Size(75, 20)
        Me.txtPeriodoDe.TabIndex = 167
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 378)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(743, 22)
        Me.StatusStrip1.TabIndex = 168
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(175, 16)
        '
        'lblHomologacaoG5
        '
        Me.lblHomologacaoG5.AutoSize = True
        Me.lblHomologacaoG5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomologacaoG5.ForeColor = System.Drawing.Color.Red
        Me.lblHomologacaoG5.Location = New System.Drawing.Point(138, 333)
        Me.lblHomologacaoG5.Name = "lblHomologacaoG5"
        Me.lblHomologacaoG5.Size = New System.Drawing.Size(394, 13)
        Me.lblHomologacaoG5.TabIndex = 166
        Me.lblHomologacaoG5.Text = "Observação: Layout homologado no G5 Phoenix versão 3.32.0.8236"
        '
        'txtPeriodoAte
        '
        Me.txtPeriodoAte.CustomFormat = "MM/yyyy"
        Me.txtPeriodoAte.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtPeriodoAte.Location = New System.Drawing.Point(280, 2)
        Me.txtPeriodoAte.Name = "txtPeriodoAte"
        Me.txtPeriodoAte.ShowUpDown = True
        Me.txtPeriodoAte.Size = New System.Drawing.Size(75, 20)
        Me.txtPeriodoAte.TabIndex = 169
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(5, 363)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(50, 13)
        Me.lblStatus.TabIndex = 178
        Me.lblStatus.Text = "lblStatus:"
        '
        'frmIntFisc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(743, 400)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.txtPeriodoAte)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtPeriodoDe)
        Me.Controls.Add(Me.gbPasta)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.gbFormato)
        Me.Controls.Add(Me.lblHomologacaoG5)
        Me.Controls.Add(Me.gbFiltros)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIntFisc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Integração Com Sistemas Terceiros"
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.gbFormato.ResumeLayout(False)
        Me.gbFormato.PerformLayout()
        Me.gbSintegra.ResumeLayout(False)
        Me.gbSintegra.PerformLayout()
        Me.gbFiltros.ResumeLayout(False)
        Me.gbFiltros.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbOpcoesSintegra.ResumeLayout(False)
        Me.gbOpcoesSintegra.PerformLayout()
        Me.gbPasta.ResumeLayout(False)
        Me.gbPasta.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
