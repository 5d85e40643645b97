Partial Class frmUsuariosAdmin
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsuariosAdmin))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnLocalizarGrid = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.cmbFiltroStatus = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnConsultaLOG = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRetornar = New System.Windows.Forms.ToolStripButton
        Me.sepRetornar = New System.Windows.Forms.ToolStripSeparator
        Me.btnManutencaoEspecial = New System.Windows.Forms.ToolStripButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.gp = New System.Windows.Forms.GroupBox
        Me.btnCaixaEntrada2 = New System.Windows.Forms.Button
        Me.btnCopiarUsuarioTemplate = New System.Windows.Forms.Button
        Me.btnPermissaoTelas = New System.Windows.Forms.Button
        Me.btnResetSenha = New System.Windows.Forms.Button
        Me.btnRefreshPermissao = New System.Windows.Forms.Button
        Me.tcPermissoes = New System.Windows.Forms.TabControl
        Me.tbPermissoesCentral = New System.Windows.Forms.TabPage
        Me.pnlShadowCenter = New System.Windows.Forms.Panel
        Me.cmbShadowCenter = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.chkExcluirNF1 = New System.Windows.Forms.CheckBox
        Me.chkMarcarNFEImpSPED = New System.Windows.Forms.CheckBox
        Me.chkSubirXMLAdHoc = New System.Windows.Forms.CheckBox
        Me.chkVerSenha = New System.Windows.Forms.CheckBox
        Me.chkExcluirArquivoECF = New System.Windows.Forms.CheckBox
        Me.chkTrocarStatusNFE = New System.Windows.Forms.CheckBox
        Me.chkConvSintegra = New System.Windows.Forms.CheckBox
        Me.chkAbaSPED = New System.Windows.Forms.CheckBox
        Me.tbPermissaoCentral2 = New System.Windows.Forms.TabPage
        Me.chkPermGestaoProcesso = New System.Windows.Forms.CheckBox
        Me.chkTicketCompetenciaFechada = New System.Windows.Forms.CheckBox
        Me.chkNaoPodeImprimirDANFE = New System.Windows.Forms.CheckBox
        Me.txtCfopBloqueio = New System.Windows.Forms.TextBox
        Me.chkBloqueioAplicacao = New System.Windows.Forms.CheckBox
        Me.chkDigitarProdutoRelacionado = New System.Windows.Forms.CheckBox
        Me.tbPermissaoCentral3 = New System.Windows.Forms.TabPage
        Me.chkRespeitaDataLimite = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkManifestacaoOperNaoRealizada = New System.Windows.Forms.CheckBox
        Me.chkManifestacaoDesconhecimento = New System.Windows.Forms.CheckBox
        Me.chkManifestacaoConfirmacao = New System.Windows.Forms.CheckBox
        Me.chkManifestacaoCiencia = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbManifestacaoDestinatario = New System.Windows.Forms.ComboBox
        Me.tbCAT = New System.Windows.Forms.TabPage
        Me.chkClassificarSolicitacao = New System.Windows.Forms.CheckBox
        Me.chkCriarProdutosCAT = New System.Windows.Forms.CheckBox
        Me.chkAtenderSolicitacao = New System.Windows.Forms.CheckBox
        Me.tbPermissaoSPED = New System.Windows.Forms.TabPage
        Me.ckbIgnorarIntervencao = New System.Windows.Forms.CheckBox
        Me.chkNaoValidarPorResponsabilidade = New System.Windows.Forms.CheckBox
        Me.chkPermNotaServico = New System.Windows.Forms.CheckBox
        Me.chkPermMovimento = New System.Windows.Forms.CheckBox
        Me.cmbGestaoCompetencia = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.chkHabilitarFilaTSPED = New System.Windows.Forms.CheckBox
        Me.chkValidaNCM = New System.Windows.Forms.CheckBox
        Me.chkIntervencao = New System.Windows.Forms.CheckBox
        Me.chkPermSincronizacaoCad = New System.Windows.Forms.CheckBox
        Me.chkPermCadastroProdutos = New System.Windows.Forms.CheckBox
        Me.tbContabilista = New System.Windows.Forms.TabPage
        Me.txtFAX = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtTelefone = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtCNPJContabilista = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtNro = New System.Windows.Forms.TextBox
        Me.txtCRC = New System.Windows.Forms.TextBox
        Me.txtComplemento = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtEndereco = New System.Windows.Forms.TextBox
        Me.cmdMunicipio = New System.Windows.Forms.Button
        Me.txtBairro = New System.Windows.Forms.TextBox
        Me.txtCodigoCidade = New System.Windows.Forms.TextBox
        Me.txtCidade = New System.Windows.Forms.TextBox
        Me.cmbUF = New System.Windows.Forms.ComboBox
        Me.txtCEP = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.tbLog = New System.Windows.Forms.TabPage
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.tbPermissoesVisaoSAT = New System.Windows.Forms.TabPage
        Me.btnlimpar = New System.Windows.Forms.Button
        Me.btntodos = New System.Windows.Forms.Button
        Me.chkDownloadContingenciaSAT = New System.Windows.Forms.CheckBox
        Me.chkExcluirChavesRecibos = New System.Windows.Forms.CheckBox
        Me.chkSalvarChavesRecibos = New System.Windows.Forms.CheckBox
        Me.chkInformarRecibo = New System.Windows.Forms.CheckBox
        Me.chkConsultarSefaz = New System.Windows.Forms.CheckBox
        Me.chkExcel = New System.Windows.Forms.CheckBox
        Me.chkRelatorioQuebraSequencial = New System.Windows.Forms.CheckBox
        Me.chkImprimir = New System.Windows.Forms.CheckBox
        Me.chkAtalhoInexistente = New System.Windows.Forms.CheckBox
        Me.chkRecalcularMapa = New System.Windows.Forms.CheckBox
        Me.chkIncluiDesativadas = New System.Windows.Forms.CheckBox
        Me.txtUsuario = New System.Windows.Forms.TextBox
        Me.cmbLocalidade = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnEnviarEmail = New System.Windows.Forms.Button
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtSenha = New System.Windows.Forms.TextBox
        Me.lblSenha = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbStatus = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtNome = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCPF = New System.Windows.Forms.TextBox
        Me.lblCPF = New System.Windows.Forms.Label
        Me.lblPermissoes = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lstNao = New System.Windows.Forms.ListView
        Me.lstTelasTemplate = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lstSim = New System.Windows.Forms.ListView
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnCaixaEntrada = New System.Windows.Forms.Button
        Me.btnReplicarFlagPermissoes = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.ts.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gp.SuspendLayout()
        Me.tcPermissoes.SuspendLayout()
        Me.tbPermissoesCentral.SuspendLayout()
        Me.pnlShadowCenter.SuspendLayout()
        Me.tbPermissaoCentral2.SuspendLayout()
        Me.tbPermissaoCentral3.SuspendLayout()
        Me.tbCAT.SuspendLayout()
        Me.tbPermissaoSPED.SuspendLayout()
        Me.tbContabilista.SuspendLayout()
        Me.tbLog.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPermissoesVisaoSAT.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.btnNovo, Me.btnSalvar, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator6, Me.btnLocalizarGrid, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.cmbFiltroStatus, Me.ToolStripSeparator3, Me.btnConsultaLOG, Me.ToolStripSeparator4, Me.btnRetornar, Me.sepRetornar, Me.btnManutencaoEspecial})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1174, 25)
        Me.ts.TabIndex = 102
        Me.ts.Text = "ToolStrip1"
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = CType(resources.GetObject("btnNovo.Image"), System.Drawing.Image)
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "ToolStripButton1"
        Me.btnNovo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = CType(resources.GetObject("btnSalvar.Image"), System.Drawing.Image)
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton2"
        Me.btnSalvar.ToolTipText = "Salvar o Registro"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnLocalizarGrid
        '
        Me.btnLocalizarGrid.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnLocalizarGrid.Image = CType(resources.GetObject("btnLocalizarGrid.Image"), System.Drawing.Image)
        Me.btnLocalizarGrid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLocalizarGrid.Name = "btnLocalizarGrid"
        Me.btnLocalizarGrid.Size = New System.Drawing.Size(118, 22)
        Me.btnLocalizarGrid.Text = "Localizar na Grid"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripLabel1.Text = "Filtrar Status:"
        '
        'cmbFiltroStatus
        '
        Me.cmbFiltroStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroStatus.Name = "cmbFiltroStatus"
        Me.cmbFiltroStatus.Size = New System.Drawing.Size(85, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnConsultaLOG
        '
        Me.btnConsultaLOG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConsultaLOG.Image = CType(resources.GetObject("btnConsultaLOG.Image"), System.Drawing.Image)
        Me.btnConsultaLOG.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConsultaLOG.Name = "btnConsultaLOG"
        Me.btnConsultaLOG.Size = New System.Drawing.Size(23, 22)
        Me.btnConsultaLOG.Text = "(L001) - Central de LOG -  Usuários"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnRetornar
        '
        Me.btnRetornar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRetornar.Image = CType(resources.GetObject("btnRetornar.Image"), System.Drawing.Image)
        Me.btnRetornar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRetornar.Name = "btnRetornar"
        Me.btnRetornar.Size = New System.Drawing.Size(23, 22)
        Me.btnRetornar.Tag = "N"
        Me.btnRetornar.ToolTipText = "Retornar o Produto Selecionado"
        '
        'sepRetornar
        '
        Me.sepRetornar.Name = "sepRetornar"
        Me.sepRetornar.Size = New System.Drawing.Size(6, 25)
        '
        'btnManutencaoEspecial
        '
        Me.btnManutencaoEspecial.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnManutencaoEspecial.Image = CType(resources.GetObject("btnManutencaoEspecial.Image"), System.Drawing.Image)
        Me.btnManutencaoEspecial.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnManutencaoEspecial.Name = "btnManutencaoEspecial"
        Me.btnManutencaoEspecial.Size = New System.Drawing.Size(23, 22)
        Me.btnManutencaoEspecial.Text = "Manutenções Especiais"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(10, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(626, 150)
        Me.DataGridView1.TabIndex = 101
        '
        'gp
        '
        Me.gp.Controls.Add(Me.btnCaixaEntrada2)
        Me.gp.Controls.Add(Me.btnCopiarUsuarioTemplate)
        Me.gp.Controls.Add(Me.btnPermissaoTelas)
        Me.gp.Controls.Add(Me.btnResetSenha)
        Me.gp.Controls.Add(Me.btnRefreshPermissao)
        Me.gp.Controls.Add(Me.tcPermissoes)
        Me.gp.Controls.Add(Me.txtUsuario)
        Me.gp.Controls.Add(Me.cmbLocalidade)
        Me.gp.Controls.Add(Me.Label7)
        Me.gp.Controls.Add(Me.btnEnviarEmail)
        Me.gp.Controls.Add(Me.txtEmail)
        Me.gp.Controls.Add(Me.lblEmail)
        Me.gp.Controls.Add(Me.txtSenha)
        Me.gp.Controls.Add(Me.lblSenha)
        Me.gp.Controls.Add(Me.Label2)
        Me.gp.Controls.Add(Me.cmbStatus)
        Me.gp.Controls.Add(Me.Label6)
        Me.gp.Controls.Add(Me.txtNome)
        Me.gp.Controls.Add(Me.Label1)
        Me.gp.Controls.Add(Me.txtCPF)
        Me.gp.Controls.Add(Me.lblCPF)
        Me.gp.Controls.Add(Me.lblPermissoes)
        Me.gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp.Location = New System.Drawing.Point(10, 188)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(626, 350)
        Me.gp.TabIndex = 103
        Me.gp.TabStop = False
        Me.gp.Text = "Campos para Edição:"
        '
        'btnCaixaEntrada2
        '
        Me.btnCaixaEntrada2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCaixaEntrada2.Location = New System.Drawing.Point(231, 133)
        Me.btnCaixaEntrada2.Name = "btnCaixaEntrada2"
        Me.btnCaixaEntrada2.Size = New System.Drawing.Size(153, 21)
        Me.btnCaixaEntrada2.TabIndex = 141
        Me.btnCaixaEntrada2.Text = "Restringir Caixas de Entradas"
        Me.btnCaixaEntrada2.UseVisualStyleBackColor = True
        '
        'btnCopiarUsuarioTemplate
        '
        Me.btnCopiarUsuarioTemplate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopiarUsuarioTemplate.Location = New System.Drawing.Point(12, 134)
        Me.btnCopiarUsuarioTemplate.Name = "btnCopiarUsuarioTemplate"
        Me.btnCopiarUsuarioTemplate.Size = New System.Drawing.Size(213, 21)
        Me.btnCopiarUsuarioTemplate.TabIndex = 144
        Me.btnCopiarUsuarioTemplate.Text = "Copiar Permissoes de Usuário Template"
        Me.btnCopiarUsuarioTemplate.UseVisualStyleBackColor = True
        '
        'btnPermissaoTelas
        '
        Me.btnPermissaoTelas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPermissaoTelas.Location = New System.Drawing.Point(473, 127)
        Me.btnPermissaoTelas.Name = "btnPermissaoTelas"
        Me.btnPermissaoTelas.Size = New System.Drawing.Size(148, 21)
        Me.btnPermissaoTelas.TabIndex = 143
        Me.btnPermissaoTelas.Text = "Telas Permitidas"
        Me.btnPermissaoTelas.UseVisualStyleBackColor = True
        '
        'btnResetSenha
        '
        Me.btnResetSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetSenha.Location = New System.Drawing.Point(339, 23)
        Me.btnResetSenha.Name = "btnResetSenha"
        Me.btnResetSenha.Size = New System.Drawing.Size(77, 22)
        Me.btnResetSenha.TabIndex = 142
        Me.btnResetSenha.Text = "Reset Senha"
        Me.btnResetSenha.UseVisualStyleBackColor = True
        '
        'btnRefreshPermissao
        '
        Me.btnRefreshPermissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshPermissao.Location = New System.Drawing.Point(501, 161)
        Me.btnRefreshPermissao.Name = "btnRefreshPermissao"
        Me.btnRefreshPermissao.Size = New System.Drawing.Size(113, 22)
        Me.btnRefreshPermissao.TabIndex = 138
        Me.btnRefreshPermissao.Text = "Refresh Permissões"
        Me.btnRefreshPermissao.UseVisualStyleBackColor = True
        '
        'tcPermissoes
        '
        Me.tcPermissoes.Controls.Add(Me.tbPermissoesCentral)
        Me.tcPermissoes.Controls.Add(Me.tbPermissaoCentral2)
        Me.tcPermissoes.Controls.Add(Me.tbPermissaoCentral3)
        Me.tcPermissoes.Controls.Add(Me.tbCAT)
        Me.tcPermissoes.Controls.Add(Me.tbPermissaoSPED)
        Me.tcPermissoes.Controls.Add(Me.tbContabilista)
        Me.tcPermissoes.Controls.Add(Me.tbLog)
        Me.tcPermissoes.Controls.Add(Me.tbPermissoesVisaoSAT)
        Me.tcPermissoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcPermissoes.Location = New System.Drawing.Point(9, 190)
        Me.tcPermissoes.Name = "tcPermissoes"
        Me.tcPermissoes.SelectedIndex = 0
        Me.tcPermissoes.Size = New System.Drawing.Size(607, 154)
        Me.tcPermissoes.TabIndex = 140
        '
        'tbPermissoesCentral
        '
        Me.tbPermissoesCentral.Controls.Add(Me.pnlShadowCenter)
        Me.tbPermissoesCentral.Controls.Add(Me.chkExcluirNF1)
        Me.tbPermissoesCentral.Controls.Add(Me.chkMarcarNFEImpSPED)
        Me.tbPermissoesCentral.Controls.Add(Me.chkSubirXMLAdHoc)
        Me.tbPermissoesCentral.Controls.Add(Me.chkVerSenha)
        Me.tbPermissoesCentral.Controls.Add(Me.chkExcluirArquivoECF)
        Me.tbPermissoesCentral.Controls.Add(Me.chkTrocarStatusNFE)
        Me.tbPermissoesCentral.Controls.Add(Me.chkConvSintegra)
        Me.tbPermissoesCentral.Controls.Add(Me.chkAbaSPED)
        Me.tbPermissoesCentral.Location = New System.Drawing.Point(4, 22)
        Me.tbPermissoesCentral.Name = "tbPermissoesCentral"
        Me.tbPermissoesCentral.Padding = New System.Windows.Forms.Padding(3)
        Me.tbPermissoesCentral.Size = New System.Drawing.Size(599, 128)
        Me.tbPermissoesCentral.TabIndex = 1
        Me.tbPermissoesCentral.Text = "ZALSALIX (1)"
        Me.tbPermissoesCentral.UseVisualStyleBackColor = True
        '
        'pnlShadowCenter
        '
        Me.pnlShadowCenter.Controls.Add(Me.cmbShadowCenter)
        Me.pnlShadowCenter.Controls.Add(Me.Label28)
        Me.pnlShadowCenter.Location = New System.Drawing.Point(273, 75)
        Me.pnlShadowCenter.Name = "pnlShadowCenter"
        Me.pnlShadowCenter.Size = New System.Drawing.Size(175, 50)
        Me.pnlShadowCenter.TabIndex = 49
        '
        'cmbShadowCenter
        '
        Me.cmbShadowCenter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShadowCenter.FormattingEnabled = True
        Me.cmbShadowCenter.Location = New System.Drawing.Point(5, 23)
        Me.cmbShadowCenter.Name = "cmbShadowCenter"
        Me.cmbShadowCenter.Size = New System.Drawing.Size(116, 21)
        Me.cmbShadowCenter.TabIndex = 48
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(3, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(119, 13)
        Me.Label28.TabIndex = 47
        Me.Label28.Text = "Usuário Shadow Center"
        '
        'chkExcluirNF1
        '
        Me.chkExcluirNF1.AutoSize = True
        Me.chkExcluirNF1.Location = New System.Drawing.Point(6, 81)
        Me.chkExcluirNF1.Name = "chkExcluirNF1"
        Me.chkExcluirNF1.Size = New System.Drawing.Size(237, 17)
        Me.chkExcluirNF1.TabIndex = 40
        Me.chkExcluirNF1.Text = "Excluir Notas Fiscais Manuais (mod 01, etc..)"
        Me.chkExcluirNF1.UseVisualStyleBackColor = True
        '
        'chkMarcarNFEImpSPED
        '
        Me.chkMarcarNFEImpSPED.AutoSize = True
        Me.chkMarcarNFEImpSPED.Location = New System.Drawing.Point(6, 58)
        Me.chkMarcarNFEImpSPED.Name = "chkMarcarNFEImpSPED"
        Me.chkMarcarNFEImpSPED.Size = New System.Drawing.Size(185, 17)
        Me.chkMarcarNFEImpSPED.TabIndex = 39
        Me.chkMarcarNFEImpSPED.Text = "Liberar Importados SPED p/ Rev."
        Me.chkMarcarNFEImpSPED.UseVisualStyleBackColor = True
        '
        'chkSubirXMLAdHoc
        '
        Me.chkSubirXMLAdHoc.AutoSize = True
        Me.chkSubirXMLAdHoc.Location = New System.Drawing.Point(6, 104)
        Me.chkSubirXMLAdHoc.Name = "chkSubirXMLAdHoc"
        Me.chkSubirXMLAdHoc.Size = New System.Drawing.Size(176, 17)
        Me.chkSubirXMLAdHoc.TabIndex = 38
        Me.chkSubirXMLAdHoc.Text = "Subir XML Ad-HOC sobrepondo"
        Me.chkSubirXMLAdHoc.UseVisualStyleBackColor = True
        '
        'chkVerSenha
        '
        Me.chkVerSenha.AutoSize = True
        Me.chkVerSenha.Location = New System.Drawing.Point(259, 35)
        Me.chkVerSenha.Name = "chkVerSenha"
        Me.chkVerSenha.Size = New System.Drawing.Size(182, 17)
        Me.chkVerSenha.TabIndex = 37
        Me.chkVerSenha.Text = "Visualizar Senhas na Cx. Entrada"
        Me.chkVerSenha.UseVisualStyleBackColor = True
        '
        'chkExcluirArquivoECF
        '
        Me.chkExcluirArquivoECF.AutoSize = True
        Me.chkExcluirArquivoECF.Location = New System.Drawing.Point(259, 12)
        Me.chkExcluirArquivoECF.Name = "chkExcluirArquivoECF"
        Me.chkExcluirArquivoECF.Size = New System.Drawing.Size(171, 17)
        Me.chkExcluirArquivoECF.TabIndex = 36
        Me.chkExcluirArquivoECF.Text = "Excluir Arquivos ECF no ZALSALIX"
        Me.chkExcluirArquivoECF.UseVisualStyleBackColor = True
        '
        'chkTrocarStatusNFE
        '
        Me.chkTrocarStatusNFE.AutoSize = True
        Me.chkTrocarStatusNFE.Location = New System.Drawing.Point(6, 12)
        Me.chkTrocarStatusNFE.Name = "chkTrocarStatusNFE"
        Me.chkTrocarStatusNFE.Size = New System.Drawing.Size(129, 17)
        Me.chkTrocarStatusNFE.TabIndex = 35
        Me.chkTrocarStatusNFE.Text = "Trocar Status da NFE"
        Me.chkTrocarStatusNFE.UseVisualStyleBackColor = True
        '
        'chkConvSintegra
        '
        Me.chkConvSintegra.AutoSize = True
        Me.chkConvSintegra.Location = New System.Drawing.Point(6, 35)
        Me.chkConvSintegra.Name = "chkConvSintegra"
        Me.chkConvSintegra.Size = New System.Drawing.Size(160, 17)
        Me.chkConvSintegra.TabIndex = 32
        Me.chkConvSintegra.Text = "Tabela Conversões Sintegra"
        Me.chkConvSintegra.UseVisualStyleBackColor = True
        '
        'chkAbaSPED
        '
        Me.chkAbaSPED.AutoSize = True
        Me.chkAbaSPED.Location = New System.Drawing.Point(259, 58)
        Me.chkAbaSPED.Name = "chkAbaSPED"
        Me.chkAbaSPED.Size = New System.Drawing.Size(111, 17)
        Me.chkAbaSPED.TabIndex = 31
        Me.chkAbaSPED.Text = "Parâmetros SPED"
        Me.chkAbaSPED.UseVisualStyleBackColor = True
        '
        'tbPermissaoCentral2
        '
        Me.tbPermissaoCentral2.Controls.Add(Me.chkPermGestaoProcesso)
        Me.tbPermissaoCentral2.Controls.Add(Me.chkTicketCompetenciaFechada)
        Me.tbPermissaoCentral2.Controls.Add(Me.chkNaoPodeImprimirDANFE)
        Me.tbPermissaoCentral2.Controls.Add(Me.txtCfopBloqueio)
        Me.tbPermissaoCentral2.Controls.Add(Me.chkBloqueioAplicacao)
        Me.tbPermissaoCentral2.Controls.Add(Me.chkDigitarProdutoRelacionado)
        Me.tbPermissaoCentral2.Location = New System.Drawing.Point(4, 22)
        Me.tbPermissaoCentral2.Name = "tbPermissaoCentral2"
        Me.tbPermissaoCentral2.Size = New System.Drawing.Size(599, 128)
        Me.tbPermissaoCentral2.TabIndex = 2
        Me.tbPermissaoCentral2.Text = "ZALSALIX (2)"
        Me.tbPermissaoCentral2.UseVisualStyleBackColor = True
        '
        'chkPermGestaoProcesso
        '
        Me.chkPermGestaoProcesso.AutoSize = True
        Me.chkPermGestaoProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPermGestaoProcesso.Location = New System.Drawing.Point(6, 58)
        Me.chkPermGestaoProcesso.Name = "chkPermGestaoProcesso"
        Me.chkPermGestaoProcesso.Size = New System.Drawing.Size(230, 17)
        Me.chkPermGestaoProcesso.TabIndex = 80
        Me.chkPermGestaoProcesso.Text = "Fechar Processo das Entregas do e-Malote"
        Me.chkPermGestaoProcesso.UseVisualStyleBackColor = True
        '
        'chkTicketCompetenciaFechada
        '
        Me.chkTicketCompetenciaFechada.AutoSize = True
        Me.chkTicketCompetenciaFechada.Location = New System.Drawing.Point(6, 35)
        Me.chkTicketCompetenciaFechada.Name = "chkTicketCompetenciaFechada"
        Me.chkTicketCompetenciaFechada.Size = New System.Drawing.Size(357, 17)
        Me.chkTicketCompetenciaFechada.TabIndex = 79
        Me.chkTicketCompetenciaFechada.Text = "Abertura de Ticket na Validação com Competência Fechada (TSPED)"
        Me.chkTicketCompetenciaFechada.UseVisualStyleBackColor = True
        '
        'chkNaoPodeImprimirDANFE
        '
        Me.chkNaoPodeImprimirDANFE.AutoSize = True
        Me.chkNaoPodeImprimirDANFE.Location = New System.Drawing.Point(6, 12)
        Me.chkNaoPodeImprimirDANFE.Name = "chkNaoPodeImprimirDANFE"
        Me.chkNaoPodeImprimirDANFE.Size = New System.Drawing.Size(225, 17)
        Me.chkNaoPodeImprimirDANFE.TabIndex = 78
        Me.chkNaoPodeImprimirDANFE.Text = "Não Permitido Imprimir DANFE Visualizada"
        Me.chkNaoPodeImprimirDANFE.UseVisualStyleBackColor = True
        '
        'txtCfopBloqueio
        '
        Me.txtCfopBloqueio.Location = New System.Drawing.Point(289, 79)
        Me.txtCfopBloqueio.MaxLength = 30
        Me.txtCfopBloqueio.Name = "txtCfopBloqueio"
        Me.txtCfopBloqueio.Size = New System.Drawing.Size(222, 20)
        Me.txtCfopBloqueio.TabIndex = 77
        Me.txtCfopBloqueio.Visible = False
        '
        'chkBloqueioAplicacao
        '
        Me.chkBloqueioAplicacao.AutoSize = True
        Me.chkBloqueioAplicacao.Location = New System.Drawing.Point(6, 81)
        Me.chkBloqueioAplicacao.Name = "chkBloqueioAplicacao"
        Me.chkBloqueioAplicacao.Size = New System.Drawing.Size(274, 17)
        Me.chkBloqueioAplicacao.TabIndex = 36
        Me.chkBloqueioAplicacao.Text = "Bloqueado Uso Aplicação Validação Exceto CFOPs:"
        Me.chkBloqueioAplicacao.UseVisualStyleBackColor = True
        '
        'chkDigitarProdutoRelacionado
        '
        Me.chkDigitarProdutoRelacionado.AutoSize = True
        Me.chkDigitarProdutoRelacionado.Location = New System.Drawing.Point(6, 104)
        Me.chkDigitarProdutoRelacionado.Name = "chkDigitarProdutoRelacionado"
        Me.chkDigitarProdutoRelacionado.Size = New System.Drawing.Size(204, 17)
        Me.chkDigitarProdutoRelacionado.TabIndex = 35
        Me.chkDigitarProdutoRelacionado.Text = "Informar Produtos no Relacionamento"
        Me.chkDigitarProdutoRelacionado.UseVisualStyleBackColor = True
        '
        'tbPermissaoCentral3
        '
        Me.tbPermissaoCentral3.Controls.Add(Me.chkRespeitaDataLimite)
        Me.tbPermissaoCentral3.Controls.Add(Me.Label11)
        Me.tbPermissaoCentral3.Controls.Add(Me.chkManifestacaoOperNaoRealizada)
        Me.tbPermissaoCentral3.Controls.Add(Me.chkManifestacaoDesconhecimento)
        Me.tbPermissaoCentral3.Controls.Add(Me.chkManifestacaoConfirmacao)
        Me.tbPermissaoCentral3.Controls.Add(Me.chkManifestacaoCiencia)
        Me.tbPermissaoCentral3.Controls.Add(Me.Label10)
        Me.tbPermissaoCentral3.Controls.Add(Me.cmbManifestacaoDestinatario)
        Me.tbPermissaoCentral3.Location = New System.Drawing.Point(4, 22)
        Me.tbPermissaoCentral3.Name = "tbPermissaoCentral3"
        Me.tbPermissaoCentral3.Size = New System.Drawing.Size(599, 128)
        Me.tbPermissaoCentral3.TabIndex = 3
        Me.tbPermissaoCentral3.Text = "ZALSALIX (3)"
        Me.tbPermissaoCentral3.UseVisualStyleBackColor = True
        '
        'chkRespeitaDataLimite
        '
        Me.chkRespeitaDataLimite.AutoSize = True
        Me.chkRespeitaDataLimite.Location = New System.Drawing.Point(6, 104)
        Me.chkRespeitaDataLimite.Name = "chkRespeitaDataLimite"
        Me.chkRespeitaDataLimite.Size = New System.Drawing.Size(224, 17)
        Me.chkRespeitaDataLimite.TabIndex = 105
        Me.chkRespeitaDataLimite.Text = "Não Respeitar Data Limite (Ao Manifestar)"
        Me.chkRespeitaDataLimite.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(367, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(179, 27)
        Me.Label11.TabIndex = 104
        Me.Label11.Text = "(restrito ao Limite de Dias configurado na Caixa de Entrada)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkManifestacaoOperNaoRealizada
        '
        Me.chkManifestacaoOperNaoRealizada.AutoSize = True
        Me.chkManifestacaoOperNaoRealizada.Location = New System.Drawing.Point(6, 81)
        Me.chkManifestacaoOperNaoRealizada.Name = "chkManifestacaoOperNaoRealizada"
        Me.chkManifestacaoOperNaoRealizada.Size = New System.Drawing.Size(303, 17)
        Me.chkManifestacaoOperNaoRealizada.TabIndex = 103
        Me.chkManifestacaoOperNaoRealizada.Text = "Pode Manifestar Operac. Não Realiz. na Gestão das NFEs"
        Me.chkManifestacaoOperNaoRealizada.UseVisualStyleBackColor = True
        '
        'chkManifestacaoDesconhecimento
        '
        Me.chkManifestacaoDesconhecimento.AutoSize = True
        Me.chkManifestacaoDesconhecimento.Location = New System.Drawing.Point(6, 58)
        Me.chkManifestacaoDesconhecimento.Name = "chkManifestacaoDesconhecimento"
        Me.chkManifestacaoDesconhecimento.Size = New System.Drawing.Size(293, 17)
        Me.chkManifestacaoDesconhecimento.TabIndex = 102
        Me.chkManifestacaoDesconhecimento.Text = "Pode Manifestar Desconhecimento na Gestão das NFEs"
        Me.chkManifestacaoDesconhecimento.UseVisualStyleBackColor = True
        '
        'chkManifestacaoConfirmacao
        '
        Me.chkManifestacaoConfirmacao.AutoSize = True
        Me.chkManifestacaoConfirmacao.Location = New System.Drawing.Point(6, 35)
        Me.chkManifestacaoConfirmacao.Name = "chkManifestacaoConfirmacao"
        Me.chkManifestacaoConfirmacao.Size = New System.Drawing.Size(266, 17)
        Me.chkManifestacaoConfirmacao.TabIndex = 101
        Me.chkManifestacaoConfirmacao.Text = "Pode Manifestar Confirmação na Gestão das NFEs"
        Me.chkManifestacaoConfirmacao.UseVisualStyleBackColor = True
        '
        'chkManifestacaoCiencia
        '
        Me.chkManifestacaoCiencia.AutoSize = True
        Me.chkManifestacaoCiencia.Location = New System.Drawing.Point(6, 12)
        Me.chkManifestacaoCiencia.Name = "chkManifestacaoCiencia"
        Me.chkManifestacaoCiencia.Size = New System.Drawing.Size(242, 17)
        Me.chkManifestacaoCiencia.TabIndex = 100
        Me.chkManifestacaoCiencia.Text = "Pode Manifestar Ciencia na Gestão das NFEs"
        Me.chkManifestacaoCiencia.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(367, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 13)
        Me.Label10.TabIndex = 99
        Me.Label10.Text = "Tipo Manifestação na Validação"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbManifestacaoDestinatario
        '
        Me.cmbManifestacaoDestinatario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbManifestacaoDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbManifestacaoDestinatario.FormattingEnabled = True
        Me.cmbManifestacaoDestinatario.Location = New System.Drawing.Point(370, 29)
        Me.cmbManifestacaoDestinatario.Name = "cmbManifestacaoDestinatario"
        Me.cmbManifestacaoDestinatario.Size = New System.Drawing.Size(157, 21)
        Me.cmbManifestacaoDestinatario.TabIndex = 98
        '
        'tbCAT
        '
        Me.tbCAT.Controls.Add(Me.chkClassificarSolicitacao)
        Me.tbCAT.Controls.Add(Me.chkCriarProdutosCAT)
        Me.tbCAT.Controls.Add(Me.chkAtenderSolicitacao)
        Me.tbCAT.Location = New System.Drawing.Point(4, 22)
        Me.tbCAT.Name = "tbCAT"
        Me.tbCAT.Size = New System.Drawing.Size(599, 128)
        Me.tbCAT.TabIndex = 6
        Me.tbCAT.Text = "CAT"
        Me.tbCAT.UseVisualStyleBackColor = True
        '
        'chkClassificarSolicitacao
        '
        Me.chkClassificarSolicitacao.AutoSize = True
        Me.chkClassificarSolicitacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClassificarSolicitacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkClassificarSolicitacao.Location = New System.Drawing.Point(6, 12)
        Me.chkClassificarSolicitacao.Name = "chkClassificarSolicitacao"
        Me.chkClassificarSolicitacao.Size = New System.Drawing.Size(275, 17)
        Me.chkClassificarSolicitacao.TabIndex = 157
        Me.chkClassificarSolicitacao.Text = "Classificar Solicitações Pendentes/StartUp/Lote.WS"
        Me.chkClassificarSolicitacao.UseVisualStyleBackColor = True
        '
        'chkCriarProdutosCAT
        '
        Me.chkCriarProdutosCAT.AutoSize = True
        Me.chkCriarProdutosCAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCriarProdutosCAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCriarProdutosCAT.Location = New System.Drawing.Point(6, 58)
        Me.chkCriarProdutosCAT.Name = "chkCriarProdutosCAT"
        Me.chkCriarProdutosCAT.Size = New System.Drawing.Size(330, 17)
        Me.chkCriarProdutosCAT.TabIndex = 156
        Me.chkCriarProdutosCAT.Text = "Cadastrar EAN do Fabricante na Colecao na Tela de Solicitação"
        Me.chkCriarProdutosCAT.UseVisualStyleBackColor = True
        '
        'chkAtenderSolicitacao
        '
        Me.chkAtenderSolicitacao.AutoSize = True
        Me.chkAtenderSolicitacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtenderSolicitacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAtenderSolicitacao.Location = New System.Drawing.Point(6, 35)
        Me.chkAtenderSolicitacao.Name = "chkAtenderSolicitacao"
        Me.chkAtenderSolicitacao.Size = New System.Drawing.Size(259, 17)
        Me.chkAtenderSolicitacao.TabIndex = 155
        Me.chkAtenderSolicitacao.Text = "Salvar Solicitações Classificadas como Atendidas"
        Me.chkAtenderSolicitacao.UseVisualStyleBackColor = True
        '
        'tbPermissaoSPED
        '
        Me.tbPermissaoSPED.Controls.Add(Me.ckbIgnorarIntervencao)
        Me.tbPermissaoSPED.Controls.Add(Me.chkNaoValidarPorResponsabilidade)
        Me.tbPermissaoSPED.Controls.Add(Me.chkPermNotaServico)
        Me.tbPermissaoSPED.Controls.Add(Me.chkPermMovimento)
        Me.tbPermissaoSPED.Controls.Add(Me.cmbGestaoCompetencia)
        Me.tbPermissaoSPED.Controls.Add(Me.Label8)
        Me.tbPermissaoSPED.Controls.Add(Me.chkHabilitarFilaTSPED)
        Me.tbPermissaoSPED.Controls.Add(Me.chkValidaNCM)
        Me.tbPermissaoSPED.Controls.Add(Me.chkIntervencao)
        Me.tbPermissaoSPED.Controls.Add(Me.chkPermSincronizacaoCad)
        Me.tbPermissaoSPED.Controls.Add(Me.chkPermCadastroProdutos)
        Me.tbPermissaoSPED.Location = New System.Drawing.Point(4, 22)
        Me.tbPermissaoSPED.Name = "tbPermissaoSPED"
        Me.tbPermissaoSPED.Padding = New System.Windows.Forms.Padding(3)
        Me.tbPermissaoSPED.Size = New System.Drawing.Size(599, 128)
        Me.tbPermissaoSPED.TabIndex = 0
        Me.tbPermissaoSPED.Text = "SPED/TSPED/Gadget"
        Me.tbPermissaoSPED.UseVisualStyleBackColor = True
        '
        'ckbIgnorarIntervencao
        '
        Me.ckbIgnorarIntervencao.AutoSize = True
        Me.ckbIgnorarIntervencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbIgnorarIntervencao.Location = New System.Drawing.Point(6, 104)
        Me.ckbIgnorarIntervencao.Name = "ckbIgnorarIntervencao"
        Me.ckbIgnorarIntervencao.Size = New System.Drawing.Size(347, 17)
        Me.ckbIgnorarIntervencao.TabIndex = 85
        Me.ckbIgnorarIntervencao.Text = "Ignorar Intervenção salvando a Nota/Item para o Status de corretos"
        Me.ckbIgnorarIntervencao.UseVisualStyleBackColor = True
        '
        'chkNaoValidarPorResponsabilidade
        '
        Me.chkNaoValidarPorResponsabilidade.AutoSize = True
        Me.chkNaoValidarPorResponsabilidade.Location = New System.Drawing.Point(238, 81)
        Me.chkNaoValidarPorResponsabilidade.Name = "chkNaoValidarPorResponsabilidade"
        Me.chkNaoValidarPorResponsabilidade.Size = New System.Drawing.Size(187, 17)
        Me.chkNaoValidarPorResponsabilidade.TabIndex = 84
        Me.chkNaoValidarPorResponsabilidade.Text = "Não Validar Por Responsabilidade"
        Me.chkNaoValidarPorResponsabilidade.UseVisualStyleBackColor = True
        '
        'chkPermNotaServico
        '
        Me.chkPermNotaServico.AutoSize = True
        Me.chkPermNotaServico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPermNotaServico.Location = New System.Drawing.Point(6, 81)
        Me.chkPermNotaServico.Name = "chkPermNotaServico"
        Me.chkPermNotaServico.Size = New System.Drawing.Size(211, 17)
        Me.chkPermNotaServico.TabIndex = 83
        Me.chkPermNotaServico.Text = "Manutenção de Nota Fiscal de Serviço"
        Me.chkPermNotaServico.UseVisualStyleBackColor = True
        '
        'chkPermMovimento
        '
        Me.chkPermMovimento.AutoSize = True
        Me.chkPermMovimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPermMovimento.Location = New System.Drawing.Point(238, 58)
        Me.chkPermMovimento.Name = "chkPermMovimento"
        Me.chkPermMovimento.Size = New System.Drawing.Size(346, 17)
        Me.chkPermMovimento.TabIndex = 81
        Me.chkPermMovimento.Text = "Excluir e/ou Importar Documentos a partir do Dashboard do TSPED"
        Me.chkPermMovimento.UseVisualStyleBackColor = True
        '
        'cmbGestaoCompetencia
        '
        Me.cmbGestaoCompetencia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGestaoCompetencia.FormattingEnabled = True
        Me.cmbGestaoCompetencia.Location = New System.Drawing.Point(421, 31)
        Me.cmbGestaoCompetencia.Name = "cmbGestaoCompetencia"
        Me.cmbGestaoCompetencia.Size = New System.Drawing.Size(161, 21)
        Me.cmbGestaoCompetencia.TabIndex = 46
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(418, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 13)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "Gestão de Competência"
        '
        'chkHabilitarFilaTSPED
        '
        Me.chkHabilitarFilaTSPED.AutoSize = True
        Me.chkHabilitarFilaTSPED.Location = New System.Drawing.Point(238, 12)
        Me.chkHabilitarFilaTSPED.Name = "chkHabilitarFilaTSPED"
        Me.chkHabilitarFilaTSPED.Size = New System.Drawing.Size(149, 17)
        Me.chkHabilitarFilaTSPED.TabIndex = 44
        Me.chkHabilitarFilaTSPED.Text = "Fila Import. Ticket TSPED"
        Me.chkHabilitarFilaTSPED.UseVisualStyleBackColor = True
        '
        'chkValidaNCM
        '
        Me.chkValidaNCM.AutoSize = True
        Me.chkValidaNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkValidaNCM.Location = New System.Drawing.Point(6, 58)
        Me.chkValidaNCM.Name = "chkValidaNCM"
        Me.chkValidaNCM.Size = New System.Drawing.Size(208, 17)
        Me.chkValidaNCM.TabIndex = 40
        Me.chkValidaNCM.Text = "Alterar/Validar NCM cadastro produtos"
        Me.chkValidaNCM.UseVisualStyleBackColor = True
        '
        'chkIntervencao
        '
        Me.chkIntervencao.AutoSize = True
        Me.chkIntervencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIntervencao.Location = New System.Drawing.Point(238, 35)
        Me.chkIntervencao.Name = "chkIntervencao"
        Me.chkIntervencao.Size = New System.Drawing.Size(127, 17)
        Me.chkIntervencao.TabIndex = 39
        Me.chkIntervencao.Text = "Bloqueia Intervenção"
        Me.chkIntervencao.UseVisualStyleBackColor = True
        '
        'chkPermSincronizacaoCad
        '
        Me.chkPermSincronizacaoCad.AutoSize = True
        Me.chkPermSincronizacaoCad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPermSincronizacaoCad.Location = New System.Drawing.Point(6, 35)
        Me.chkPermSincronizacaoCad.Name = "chkPermSincronizacaoCad"
        Me.chkPermSincronizacaoCad.Size = New System.Drawing.Size(146, 17)
        Me.chkPermSincronizacaoCad.TabIndex = 38
        Me.chkPermSincronizacaoCad.Text = "Sincronização Cad. Prod."
        Me.chkPermSincronizacaoCad.UseVisualStyleBackColor = True
        '
        'chkPermCadastroProdutos
        '
        Me.chkPermCadastroProdutos.AutoSize = True
        Me.chkPermCadastroProdutos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPermCadastroProdutos.Location = New System.Drawing.Point(6, 12)
        Me.chkPermCadastroProdutos.Name = "chkPermCadastroProdutos"
        Me.chkPermCadastroProdutos.Size = New System.Drawing.Size(146, 17)
        Me.chkPermCadastroProdutos.TabIndex = 26
        Me.chkPermCadastroProdutos.Text = "Alterar Cadastro Produtos"
        Me.chkPermCadastroProdutos.UseVisualStyleBackColor = True
        '
        'tbContabilista
        '
        Me.tbContabilista.Controls.Add(Me.txtFAX)
        Me.tbContabilista.Controls.Add(Me.Label27)
        Me.tbContabilista.Controls.Add(Me.txtTelefone)
        Me.tbContabilista.Controls.Add(Me.Label26)
        Me.tbContabilista.Controls.Add(Me.txtCNPJContabilista)
        Me.tbContabilista.Controls.Add(Me.Label3)
        Me.tbContabilista.Controls.Add(Me.Label9)
        Me.tbContabilista.Controls.Add(Me.Label23)
        Me.tbContabilista.Controls.Add(Me.Label15)
        Me.tbContabilista.Controls.Add(Me.txtNro)
        Me.tbContabilista.Controls.Add(Me.txtCRC)
        Me.tbContabilista.Controls.Add(Me.txtComplemento)
        Me.tbContabilista.Controls.Add(Me.Label16)
        Me.tbContabilista.Controls.Add(Me.Label22)
        Me.tbContabilista.Controls.Add(Me.txtEndereco)
        Me.tbContabilista.Controls.Add(Me.cmdMunicipio)
        Me.tbContabilista.Controls.Add(Me.txtBairro)
        Me.tbContabilista.Controls.Add(Me.txtCodigoCidade)
        Me.tbContabilista.Controls.Add(Me.txtCidade)
        Me.tbContabilista.Controls.Add(Me.cmbUF)
        Me.tbContabilista.Controls.Add(Me.txtCEP)
        Me.tbContabilista.Controls.Add(Me.Label12)
        Me.tbContabilista.Controls.Add(Me.Label14)
        Me.tbContabilista.Controls.Add(Me.Label13)
        Me.tbContabilista.Location = New System.Drawing.Point(4, 22)
        Me.tbContabilista.Name = "tbContabilista"
        Me.tbContabilista.Size = New System.Drawing.Size(599, 128)
        Me.tbContabilista.TabIndex = 4
        Me.tbContabilista.Text = "Contabilista"
        Me.tbContabilista.UseVisualStyleBackColor = True
        '
        'txtFAX
        '
        Me.txtFAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFAX.Location = New System.Drawing.Point(418, 78)
        Me.txtFAX.MaxLength = 11
        Me.txtFAX.Name = "txtFAX"
        Me.txtFAX.Size = New System.Drawing.Size(92, 20)
        Me.txtFAX.TabIndex = 107
        Me.txtFAX.Text = "99999999999"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(386, 81)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(30, 13)
        Me.Label27.TabIndex = 108
        Me.Label27.Text = "FAX:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTelefone
        '
        Me.txtTelefone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefone.Location = New System.Drawing.Point(418, 54)
        Me.txtTelefone.MaxLength = 11
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(92, 20)
        Me.txtTelefone.TabIndex = 105
        Me.txtTelefone.Text = "99999999999"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(364, 57)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 13)
        Me.Label26.TabIndex = 106
        Me.Label26.Text = "Telefone:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCNPJContabilista
        '
        Me.txtCNPJContabilista.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJContabilista.Location = New System.Drawing.Point(324, 6)
        Me.txtCNPJContabilista.MaxLength = 14
        Me.txtCNPJContabilista.Name = "txtCNPJContabilista"
        Me.txtCNPJContabilista.Size = New System.Drawing.Size(92, 20)
        Me.txtCNPJContabilista.TabIndex = 103
        Me.txtCNPJContabilista.Text = "99999999999"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(201, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 13)
        Me.Label3.TabIndex = 104
        Me.Label3.Text = "CNPJ da Contabilidade:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(468, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 102
        Me.Label9.Text = "UF:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(392, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 13)
        Me.Label23.TabIndex = 101
        Me.Label23.Text = "Nr.:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(24, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 13)
        Me.Label15.TabIndex = 91
        Me.Label15.Text = "Endereço:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNro
        '
        Me.txtNro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNro.Location = New System.Drawing.Point(418, 29)
        Me.txtNro.MaxLength = 10
        Me.txtNro.Name = "txtNro"
        Me.txtNro.Size = New System.Drawing.Size(42, 20)
        Me.txtNro.TabIndex = 100
        Me.txtNro.Text = "AAAA"
        '
        'txtCRC
        '
        Me.txtCRC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCRC.Location = New System.Drawing.Point(82, 6)
        Me.txtCRC.MaxLength = 11
        Me.txtCRC.Name = "txtCRC"
        Me.txtCRC.Size = New System.Drawing.Size(92, 20)
        Me.txtCRC.TabIndex = 85
        Me.txtCRC.Text = "99999999999"
        '
        'txtComplemento
        '
        Me.txtComplemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplemento.Location = New System.Drawing.Point(82, 78)
        Me.txtComplemento.MaxLength = 30
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.Size = New System.Drawing.Size(253, 20)
        Me.txtComplemento.TabIndex = 99
        Me.txtComplemento.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(48, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 13)
        Me.Label16.TabIndex = 86
        Me.Label16.Text = "CRC:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 81)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(74, 13)
        Me.Label22.TabIndex = 98
        Me.Label22.Text = "Complemento:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEndereco
        '
        Me.txtEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(82, 29)
        Me.txtEndereco.MaxLength = 40
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(304, 20)
        Me.txtEndereco.TabIndex = 87
        Me.txtEndereco.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDX"
        '
        'cmdMunicipio
        '
        Me.cmdMunicipio.Image = CType(resources.GetObject("cmdMunicipio.Image"), System.Drawing.Image)
        Me.cmdMunicipio.Location = New System.Drawing.Point(139, 100)
        Me.cmdMunicipio.Name = "cmdMunicipio"
        Me.cmdMunicipio.Size = New System.Drawing.Size(27, 20)
        Me.cmdMunicipio.TabIndex = 97
        Me.cmdMunicipio.UseVisualStyleBackColor = True
        '
        'txtBairro
        '
        Me.txtBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairro.Location = New System.Drawing.Point(82, 54)
        Me.txtBairro.MaxLength = 30
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.Size = New System.Drawing.Size(253, 20)
        Me.txtBairro.TabIndex = 88
        Me.txtBairro.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'txtCodigoCidade
        '
        Me.txtCodigoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidade.Location = New System.Drawing.Point(82, 100)
        Me.txtCodigoCidade.MaxLength = 7
        Me.txtCodigoCidade.Name = "txtCodigoCidade"
        Me.txtCodigoCidade.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoCidade.TabIndex = 96
        Me.txtCodigoCidade.Text = "9999999"
        '
        'txtCidade
        '
        Me.txtCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidade.Location = New System.Drawing.Point(172, 100)
        Me.txtCidade.MaxLength = 30
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.ReadOnly = True
        Me.txtCidade.Size = New System.Drawing.Size(229, 20)
        Me.txtCidade.TabIndex = 89
        Me.txtCidade.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'cmbUF
        '
        Me.cmbUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUF.FormattingEnabled = True
        Me.cmbUF.Location = New System.Drawing.Point(495, 28)
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(42, 21)
        Me.cmbUF.TabIndex = 95
        '
        'txtCEP
        '
        Me.txtCEP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCEP.Location = New System.Drawing.Point(495, 6)
        Me.txtCEP.MaxLength = 8
        Me.txtCEP.Name = "txtCEP"
        Me.txtCEP.Size = New System.Drawing.Size(65, 20)
        Me.txtCEP.TabIndex = 90
        Me.txtCEP.Text = "99999999"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(461, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 94
        Me.Label12.Text = "CEP:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(43, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 92
        Me.Label14.Text = "Bairro:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(36, 103)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 13)
        Me.Label13.TabIndex = 93
        Me.Label13.Text = "Cidade:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbLog
        '
        Me.tbLog.Controls.Add(Me.DataGridView2)
        Me.tbLog.Location = New System.Drawing.Point(4, 22)
        Me.tbLog.Name = "tbLog"
        Me.tbLog.Padding = New System.Windows.Forms.Padding(3)
        Me.tbLog.Size = New System.Drawing.Size(599, 128)
        Me.tbLog.TabIndex = 5
        Me.tbLog.Text = "LOG"
        Me.tbLog.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView2.Location = New System.Drawing.Point(3, 6)
        Me.DataGridView2.Name = "DataGridView2"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView2.Size = New System.Drawing.Size(593, 122)
        Me.DataGridView2.TabIndex = 102
        '
        'tbPermissoesVisaoSAT
        '
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.btnlimpar)
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.btntodos)
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.chkDownloadContingenciaSAT)
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.chkExcluirChavesRecibos)
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.chkSalvarChavesRecibos)
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.chkInformarRecibo)
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.chkConsultarSefaz)
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.chkExcel)
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.chkRelatorioQuebraSequencial)
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.chkImprimir)
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.chkAtalhoInexistente)
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.chkRecalcularMapa)
        Me.tbPermissoesVisaoSAT.Controls.Add(Me.chkIncluiDesativadas)
        Me.tbPermissoesVisaoSAT.Location = New System.Drawing.Point(4, 22)
        Me.tbPermissoesVisaoSAT.Name = "tbPermissoesVisaoSAT"
        Me.tbPermissoesVisaoSAT.Size = New System.Drawing.Size(599, 128)
        Me.tbPermissoesVisaoSAT.TabIndex = 7
        Me.tbPermissoesVisaoSAT.Text = "Visão SAT"
        Me.tbPermissoesVisaoSAT.UseVisualStyleBackColor = True
        '
        'btnlimpar
        '
        Me.btnlimpar.Image = My.Resources.Resources.Edit_UndoHS
        Me.btnlimpar.Location = New System.Drawing.Point(556, 8)
        Me.btnlimpar.Name = "btnlimpar"
        Me.btnlimpar.Size = New System.Drawing.Size(32, 24)
        Me.btnlimpar.TabIndex = 53
        Me.btnlimpar.Tag = "Limpar Seleção"
        Me.btnlimpar.UseVisualStyleBackColor = True
        '
        'btntodos
        '
        Me.btntodos.Image = My.Resources.Resources.CascadeWindowsHS
        Me.btntodos.Location = New System.Drawing.Point(518, 7)
        Me.btntodos.Name = "btntodos"
        Me.btntodos.Size = New System.Drawing.Size(32, 24)
        Me.btntodos.TabIndex = 52
        Me.btntodos.Tag = "Selecionar Todos"
        Me.btntodos.UseVisualStyleBackColor = True
        '
        'chkDownloadContingenciaSAT
        '
        Me.chkDownloadContingenciaSAT.AutoSize = True
        Me.chkDownloadContingenciaSAT.Location = New System.Drawing.Point(269, 108)
        Me.chkDownloadContingenciaSAT.Name = "chkDownloadContingenciaSAT"
        Me.chkDownloadContingenciaSAT.Size = New System.Drawing.Size(233, 17)
        Me.chkDownloadContingenciaSAT.TabIndex = 51
        Me.chkDownloadContingenciaSAT.Text = "11 - Download de  XML SAT - Contingência"
        Me.chkDownloadContingenciaSAT.UseVisualStyleBackColor = True
        '
        'chkExcluirChavesRecibos
        '
        Me.chkExcluirChavesRecibos.AutoSize = True
        Me.chkExcluirChavesRecibos.Location = New System.Drawing.Point(269, 69)
        Me.chkExcluirChavesRecibos.Name = "chkExcluirChavesRecibos"
        Me.chkExcluirChavesRecibos.Size = New System.Drawing.Size(331, 17)
        Me.chkExcluirChavesRecibos.TabIndex = 50
        Me.chkExcluirChavesRecibos.Text = "9 - Excluir Chaves Inexistentes com Dados de Recibos Digitados"
        Me.chkExcluirChavesRecibos.UseVisualStyleBackColor = True
        '
        'chkSalvarChavesRecibos
        '
        Me.chkSalvarChavesRecibos.AutoSize = True
        Me.chkSalvarChavesRecibos.Location = New System.Drawing.Point(269, 48)
        Me.chkSalvarChavesRecibos.Name = "chkSalvarChavesRecibos"
        Me.chkSalvarChavesRecibos.Size = New System.Drawing.Size(330, 17)
        Me.chkSalvarChavesRecibos.TabIndex = 49
        Me.chkSalvarChavesRecibos.Text = "8 - Salvar Chaves Inexistentes com Dados de Recibos Digitados"
        Me.chkSalvarChavesRecibos.UseVisualStyleBackColor = True
        '
        'chkInformarRecibo
        '
        Me.chkInformarRecibo.AutoSize = True
        Me.chkInformarRecibo.Location = New System.Drawing.Point(269, 88)
        Me.chkInformarRecibo.Name = "chkInformarRecibo"
        Me.chkInformarRecibo.Size = New System.Drawing.Size(304, 17)
        Me.chkInformarRecibo.TabIndex = 48
        Me.chkInformarRecibo.Text = "10 - Informar Mesmo Recibo para as Linhas Selecioanadas"
        Me.chkInformarRecibo.UseVisualStyleBackColor = True
        '
        'chkConsultarSefaz
        '
        Me.chkConsultarSefaz.AutoSize = True
        Me.chkConsultarSefaz.Location = New System.Drawing.Point(269, 8)
        Me.chkConsultarSefaz.Name = "chkConsultarSefaz"
        Me.chkConsultarSefaz.Size = New System.Drawing.Size(209, 17)
        Me.chkConsultarSefaz.TabIndex = 47
        Me.chkConsultarSefaz.Text = "6 - Buscar Chaves do SATs na SEFAZ"
        Me.chkConsultarSefaz.UseVisualStyleBackColor = True
        '
        'chkExcel
        '
        Me.chkExcel.AutoSize = True
        Me.chkExcel.Location = New System.Drawing.Point(269, 28)
        Me.chkExcel.Name = "chkExcel"
        Me.chkExcel.Size = New System.Drawing.Size(156, 17)
        Me.chkExcel.TabIndex = 46
        Me.chkExcel.Text = "7 - Exportar Grid Para Excel"
        Me.chkExcel.UseVisualStyleBackColor = True
        '
        'chkRelatorioQuebraSequencial
        '
        Me.chkRelatorioQuebraSequencial.AutoSize = True
        Me.chkRelatorioQuebraSequencial.Location = New System.Drawing.Point(6, 81)
        Me.chkRelatorioQuebraSequencial.Name = "chkRelatorioQuebraSequencial"
        Me.chkRelatorioQuebraSequencial.Size = New System.Drawing.Size(207, 17)
        Me.chkRelatorioQuebraSequencial.TabIndex = 45
        Me.chkRelatorioQuebraSequencial.Text = "4 - Relatório de Quebra da Sequencial"
        Me.chkRelatorioQuebraSequencial.UseVisualStyleBackColor = True
        '
        'chkImprimir
        '
        Me.chkImprimir.AutoSize = True
        Me.chkImprimir.Location = New System.Drawing.Point(6, 58)
        Me.chkImprimir.Name = "chkImprimir"
        Me.chkImprimir.Size = New System.Drawing.Size(132, 17)
        Me.chkImprimir.TabIndex = 44
        Me.chkImprimir.Text = "3 - Imprimir Histograma"
        Me.chkImprimir.UseVisualStyleBackColor = True
        '
        'chkAtalhoInexistente
        '
        Me.chkAtalhoInexistente.AutoSize = True
        Me.chkAtalhoInexistente.Location = New System.Drawing.Point(6, 104)
        Me.chkAtalhoInexistente.Name = "chkAtalhoInexistente"
        Me.chkAtalhoInexistente.Size = New System.Drawing.Size(179, 17)
        Me.chkAtalhoInexistente.TabIndex = 43
        Me.chkAtalhoInexistente.Text = "5 - Atalho para Inexistente Sefaz"
        Me.chkAtalhoInexistente.UseVisualStyleBackColor = True
        '
        'chkRecalcularMapa
        '
        Me.chkRecalcularMapa.AutoSize = True
        Me.chkRecalcularMapa.Location = New System.Drawing.Point(6, 12)
        Me.chkRecalcularMapa.Name = "chkRecalcularMapa"
        Me.chkRecalcularMapa.Size = New System.Drawing.Size(185, 17)
        Me.chkRecalcularMapa.TabIndex = 42
        Me.chkRecalcularMapa.Text = "1 - Recalcular a Visão Situacional"
        Me.chkRecalcularMapa.UseVisualStyleBackColor = True
        '
        'chkIncluiDesativadas
        '
        Me.chkIncluiDesativadas.AutoSize = True
        Me.chkIncluiDesativadas.Location = New System.Drawing.Point(6, 35)
        Me.chkIncluiDesativadas.Name = "chkIncluiDesativadas"
        Me.chkIncluiDesativadas.Size = New System.Drawing.Size(174, 17)
        Me.chkIncluiDesativadas.TabIndex = 41
        Me.chkIncluiDesativadas.Text = "2 - Incluir as SATs Desativadas"
        Me.chkIncluiDesativadas.UseVisualStyleBackColor = True
        '
        'txtUsuario
        '
        Me.txtUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuario.Location = New System.Drawing.Point(483, 23)
        Me.txtUsuario.MaxLength = 30
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(137, 20)
        Me.txtUsuario.TabIndex = 138
        '
        'cmbLocalidade
        '
        Me.cmbLocalidade.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbLocalidade.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLocalidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocalidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLocalidade.FormattingEnabled = True
        Me.cmbLocalidade.Location = New System.Drawing.Point(186, 76)
        Me.cmbLocalidade.MaxLength = 50
        Me.cmbLocalidade.Name = "cmbLocalidade"
        Me.cmbLocalidade.Size = New System.Drawing.Size(434, 21)
        Me.cmbLocalidade.TabIndex = 137
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(431, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 136
        Me.Label7.Text = "Usuário:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEnviarEmail
        '
        Me.btnEnviarEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnviarEmail.Location = New System.Drawing.Point(473, 101)
        Me.btnEnviarEmail.Name = "btnEnviarEmail"
        Me.btnEnviarEmail.Size = New System.Drawing.Size(147, 22)
        Me.btnEnviarEmail.TabIndex = 135
        Me.btnEnviarEmail.Text = "Enviar Senha para Usuário"
        Me.btnEnviarEmail.UseVisualStyleBackColor = True
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(48, 103)
        Me.txtEmail.MaxLength = 120
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(419, 20)
        Me.txtEmail.TabIndex = 6
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(10, 106)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(35, 13)
        Me.lblEmail.TabIndex = 134
        Me.lblEmail.Text = "Email:"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSenha
        '
        Me.txtSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenha.Location = New System.Drawing.Point(242, 23)
        Me.txtSenha.MaxLength = 8
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha.Size = New System.Drawing.Size(91, 20)
        Me.txtSenha.TabIndex = 2
        '
        'lblSenha
        '
        Me.lblSenha.AutoSize = True
        Me.lblSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenha.Location = New System.Drawing.Point(198, 26)
        Me.lblSenha.Name = "lblSenha"
        Me.lblSenha.Size = New System.Drawing.Size(41, 13)
        Me.lblSenha.TabIndex = 132
        Me.lblSenha.Text = "Senha:"
        Me.lblSenha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 13)
        Me.Label2.TabIndex = 130
        Me.Label2.Text = "Centralizador Considerado Default:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Location = New System.Drawing.Point(483, 48)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(137, 21)
        Me.cmbStatus.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(440, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 128
        Me.Label6.Text = "Status:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNome
        '
        Me.txtNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.Location = New System.Drawing.Point(48, 49)
        Me.txtNome.MaxLength = 50
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(370, 20)
        Me.txtNome.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 126
        Me.Label1.Text = "Nome:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCPF
        '
        Me.txtCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPF.Location = New System.Drawing.Point(48, 23)
        Me.txtCPF.MaxLength = 11
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(133, 20)
        Me.txtCPF.TabIndex = 1
        '
        'lblCPF
        '
        Me.lblCPF.AutoSize = True
        Me.lblCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPF.Location = New System.Drawing.Point(10, 26)
        Me.lblCPF.Name = "lblCPF"
        Me.lblCPF.Size = New System.Drawing.Size(30, 13)
        Me.lblCPF.TabIndex = 124
        Me.lblCPF.Text = "CPF:"
        Me.lblCPF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPermissoes
        '
        Me.lblPermissoes.BackColor = System.Drawing.Color.Silver
        Me.lblPermissoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPermissoes.Location = New System.Drawing.Point(9, 158)
        Me.lblPermissoes.Name = "lblPermissoes"
        Me.lblPermissoes.Size = New System.Drawing.Size(612, 28)
        Me.lblPermissoes.TabIndex = 141
        Me.lblPermissoes.Text = "Permissões Default a ser Aplicado na Inclusão nos Centralizadores"
        Me.lblPermissoes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lstNao)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(656, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(471, 230)
        Me.GroupBox2.TabIndex = 104
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "(NÃO) - Centralizadores Não Permitidos"
        '
        'lstNao
        '
        Me.lstNao.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNao.FullRowSelect = True
        Me.lstNao.Location = New System.Drawing.Point(6, 20)
        Me.lstNao.Name = "lstNao"
        Me.lstNao.Size = New System.Drawing.Size(459, 205)
        Me.lstNao.TabIndex = 14
        Me.lstNao.UseCompatibleStateImageBehavior = False
        Me.lstNao.View = System.Windows.Forms.View.Details
        '
        'lstTelasTemplate
        '
        Me.lstTelasTemplate.FormattingEnabled = True
        Me.lstTelasTemplate.Location = New System.Drawing.Point(530, 110)
        Me.lstTelasTemplate.Name = "lstTelasTemplate"
        Me.lstTelasTemplate.Size = New System.Drawing.Size(120, 95)
        Me.lstTelasTemplate.TabIndex = 145
        Me.lstTelasTemplate.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstSim)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(656, 273)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(471, 236)
        Me.GroupBox1.TabIndex = 105
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "(SIM) - Centralizadores Permitidos"
        '
        'lstSim
        '
        Me.lstSim.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSim.FullRowSelect = True
        Me.lstSim.Location = New System.Drawing.Point(6, 19)
        Me.lstSim.Name = "lstSim"
        Me.lstSim.Size = New System.Drawing.Size(459, 205)
        Me.lstSim.TabIndex = 14
        Me.lstSim.UseCompatibleStateImageBehavior = False
        Me.lstSim.View = System.Windows.Forms.View.Details
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(1131, 130)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(38, 33)
        Me.btnAdd.TabIndex = 136
        Me.btnAdd.Text = "( + )"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.Location = New System.Drawing.Point(1131, 368)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(38, 33)
        Me.btnDel.TabIndex = 137
        Me.btnDel.Text = "( - )"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnCaixaEntrada
        '
        Me.btnCaixaEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCaixaEntrada.Location = New System.Drawing.Point(665, 515)
        Me.btnCaixaEntrada.Name = "btnCaixaEntrada"
        Me.btnCaixaEntrada.Size = New System.Drawing.Size(304, 22)
        Me.btnCaixaEntrada.TabIndex = 139
        Me.btnCaixaEntrada.Text = "Restringir Caixas de Entradas do Centralizador Selecionado"
        Me.btnCaixaEntrada.UseVisualStyleBackColor = True
        '
        'btnReplicarFlagPermissoes
        '
        Me.btnReplicarFlagPermissoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReplicarFlagPermissoes.Location = New System.Drawing.Point(987, 515)
        Me.btnReplicarFlagPermissoes.Name = "btnReplicarFlagPermissoes"
        Me.btnReplicarFlagPermissoes.Size = New System.Drawing.Size(177, 22)
        Me.btnReplicarFlagPermissoes.TabIndex = 140
        Me.btnReplicarFlagPermissoes.Text = "Replicar Dados/Flags Permissões"
        Me.btnReplicarFlagPermissoes.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(145, 6)
        Me.TextBox2.MaxLength = 11
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(92, 20)
        Me.TextBox2.TabIndex = 103
        Me.TextBox2.Text = "99999999999"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 13)
        Me.Label4.TabIndex = 104
        Me.Label4.Text = "CNPJ da Contabilidade:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(468, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 102
        Me.Label5.Text = "UF:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(388, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 13)
        Me.Label17.TabIndex = 101
        Me.Label17.Text = "Nr.:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(23, 33)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 13)
        Me.Label18.TabIndex = 91
        Me.Label18.Text = "Endereço:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(418, 28)
        Me.TextBox3.MaxLength = 10
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(42, 20)
        Me.TextBox3.TabIndex = 100
        Me.TextBox3.Text = "AAAA"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(395, 78)
        Me.TextBox4.MaxLength = 11
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(92, 20)
        Me.TextBox4.TabIndex = 85
        Me.TextBox4.Text = "99999999999"
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(82, 78)
        Me.TextBox5.MaxLength = 30
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(253, 20)
        Me.TextBox5.TabIndex = 99
        Me.TextBox5.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(357, 81)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 86
        Me.Label19.Text = "CRC:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(5, 78)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 13)
        Me.Label20.TabIndex = 98
        Me.Label20.Text = "Complemento:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(82, 29)
        Me.TextBox6.MaxLength = 40
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(304, 20)
        Me.TextBox6.TabIndex = 87
        Me.TextBox6.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDX"
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(139, 100)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 20)
        Me.Button1.TabIndex = 97
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(82, 54)
        Me.TextBox7.MaxLength = 30
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(253, 20)
        Me.TextBox7.TabIndex = 88
        Me.TextBox7.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(82, 100)
        Me.TextBox8.MaxLength = 7
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(55, 20)
        Me.TextBox8.TabIndex = 96
        Me.TextBox8.Text = "9999999"
        '
        'TextBox9
        '
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(172, 100)
        Me.TextBox9.MaxLength = 30
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(229, 20)
        Me.TextBox9.TabIndex = 89
        Me.TextBox9.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(495, 28)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(42, 21)
        Me.ComboBox1.TabIndex = 95
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(395, 56)
        Me.TextBox10.MaxLength = 8
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(65, 20)
        Me.TextBox10.TabIndex = 90
        Me.TextBox10.Text = "99999999"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(358, 59)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(31, 13)
        Me.Label21.TabIndex = 94
        Me.Label21.Text = "CEP:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(42, 54)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 13)
        Me.Label24.TabIndex = 92
        Me.Label24.Text = "Bairro:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(36, 100)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 13)
        Me.Label25.TabIndex = 93
        Me.Label25.Text = "Cidade:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmUsuariosAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1174, 542)
        Me.Controls.Add(Me.btnReplicarFlagPermissoes)
        Me.Controls.Add(Me.lstTelasTemplate)
        Me.Controls.Add(Me.btnCaixaEntrada)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.ts)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmUsuariosAdmin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestão de Usuários"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gp.ResumeLayout(False)
        Me.gp.PerformLayout()
        Me.tcPermissoes.ResumeLayout(False)
        Me.tbPermissoesCentral.ResumeLayout(False)
        Me.tbPermissoesCentral.PerformLayout()
        Me.pnlShadowCenter.ResumeLayout(False)
        Me.pnlShadowCenter.PerformLayout()
        Me.tbPermissaoCentral2.ResumeLayout(False)
        Me.tbPermissaoCentral2.PerformLayout()
        Me.tbPermissaoCentral3.ResumeLayout(False)
        Me.tbPermissaoCentral3.PerformLayout()
        Me.tbCAT.ResumeLayout(False)
        Me.tbCAT.PerformLayout()
        Me.tbPermissaoSPED.ResumeLayout(False)
        Me.tbPermissaoSPED.PerformLayout()
        Me.tbContabilista.ResumeLayout(False)
        Me.tbContabilista.PerformLayout()
        Me.tbLog.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPermissoesVisaoSAT.ResumeLayout(False)
        Me.tbPermissoesVisaoSAT.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
