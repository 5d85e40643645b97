Partial Class frmNF3e

    ' The designer's InitializeComponent of this form is lost. This one creates the controls that
    ' the form's code uses (toolbar, period, grid of documents, the fields the code fills or clears
    ' on a data tab and the items grid); the captions and layout of the lost designer are not known.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.cmbTipoMovimentoFiltro = New System.Windows.Forms.ToolStripComboBox()
        Me.cmbStatusFiltro = New System.Windows.Forms.ToolStripComboBox()
        Me.btnNumero = New System.Windows.Forms.ToolStripButton()
        Me.cmbSerieFiltro = New System.Windows.Forms.ToolStripComboBox()
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtDe = New System.Windows.Forms.DateTimePicker()
        Me.txtAte = New System.Windows.Forms.DateTimePicker()
        Me.tabDadosNF = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtNumeroNF6Referenciada = New System.Windows.Forms.TextBox()
        Me.txtComplementoEmitente = New System.Windows.Forms.TextBox()
        Me.txtCodigoCidadeEmitente = New System.Windows.Forms.TextBox()
        Me.txtCNPJCPFEmitente = New System.Windows.Forms.TextBox()
        Me.txtCidadeEmitente = New System.Windows.Forms.TextBox()
        Me.cmbUFEmitente = New System.Windows.Forms.ComboBox()
        Me.txtCEPEmitente = New System.Windows.Forms.TextBox()
        Me.txtBairroEmitente = New System.Windows.Forms.TextBox()
        Me.txtNroEmitente = New System.Windows.Forms.TextBox()
        Me.txtEnderecoEmitente = New System.Windows.Forms.TextBox()
        Me.txtRazaoSocialEmitente = New System.Windows.Forms.TextBox()
        Me.cmbMotivoSubstituicaoNF6Referenciada = New System.Windows.Forms.ComboBox()
        Me.cmbClasseConsumo = New System.Windows.Forms.ComboBox()
        Me.txtNomeUC = New System.Windows.Forms.TextBox()
        Me.cmbTipoAcessante = New System.Windows.Forms.ComboBox()
        Me.txtIdentificacaoAcesso = New System.Windows.Forms.TextBox()
        Me.cmbGrupoTensao = New System.Windows.Forms.ComboBox()
        Me.cmbTipoFaseLigacao = New System.Windows.Forms.ComboBox()
        Me.cmbSubClasseConsumo = New System.Windows.Forms.ComboBox()
        Me.cmbModalidadeTarifa = New System.Windows.Forms.ComboBox()
        Me.txtIdentificacaoCodigoCliente = New System.Windows.Forms.TextBox()
        Me.txtTotalFCPST = New System.Windows.Forms.TextBox()
        Me.txtTotalFCP = New System.Windows.Forms.TextBox()
        Me.txtTotalCOFINSRetido = New System.Windows.Forms.TextBox()
        Me.txtTotalPISRetido = New System.Windows.Forms.TextBox()
        Me.txtTotalCOFINS = New System.Windows.Forms.TextBox()
        Me.txtTotalPIS = New System.Windows.Forms.TextBox()
        Me.txtSerie = New System.Windows.Forms.TextBox()
        Me.txtRazaoSocialDestinatario = New System.Windows.Forms.TextBox()
        Me.txtBairroDestinatario = New System.Windows.Forms.TextBox()
        Me.txtNroDestinatario = New System.Windows.Forms.TextBox()
        Me.txtEnderecoDestinatario = New System.Windows.Forms.TextBox()
        Me.txtCidadeDestinatario = New System.Windows.Forms.TextBox()
        Me.cmbUFDestinatario = New System.Windows.Forms.ComboBox()
        Me.txtCEPDestinatario = New System.Windows.Forms.TextBox()
        Me.txtCNPJCPFDestinatario = New System.Windows.Forms.TextBox()
        Me.txtObsContribuinte1 = New System.Windows.Forms.TextBox()
        Me.txtObsFisco = New System.Windows.Forms.TextBox()
        Me.cmbFinalidadeNF3e = New System.Windows.Forms.ComboBox()
        Me.txtCodigoCidadeDestinatario = New System.Windows.Forms.TextBox()
        Me.txtComplementoDestinatario = New System.Windows.Forms.TextBox()
        Me.txtNumeroNF3e = New System.Windows.Forms.TextBox()
        Me.txtValorTotal = New System.Windows.Forms.TextBox()
        Me.txtChaveAcessoNF3e = New System.Windows.Forms.TextBox()
        Me.txtUsuarioImpSPED = New System.Windows.Forms.TextBox()
        Me.txtDataHoraImpSPED = New System.Windows.Forms.TextBox()
        Me.txtObsContribuinte2 = New System.Windows.Forms.TextBox()
        Me.txtObsContribuinte5 = New System.Windows.Forms.TextBox()
        Me.txtObsContribuinte4 = New System.Windows.Forms.TextBox()
        Me.txtObsContribuinte3 = New System.Windows.Forms.TextBox()
        Me.txtTotalIRRFRetido = New System.Windows.Forms.TextBox()
        Me.txtTotalCSLLRetida = New System.Windows.Forms.TextBox()
        Me.txtTotalCOFINSEfetivo = New System.Windows.Forms.TextBox()
        Me.txtTotalPISEfetivo = New System.Windows.Forms.TextBox()
        Me.txtDataApresentacaoFatura = New System.Windows.Forms.TextBox()
        Me.txtNumeroFatura = New System.Windows.Forms.TextBox()
        Me.txtCompetenciaFatura = New System.Windows.Forms.TextBox()
        Me.txtDataProximaLeituraFatura = New System.Windows.Forms.TextBox()
        Me.txtDataVencimentoFatura = New System.Windows.Forms.TextBox()
        Me.txtComplementoFatura = New System.Windows.Forms.TextBox()
        Me.txtCodigoCidadeFatura = New System.Windows.Forms.TextBox()
        Me.txtCidadeFatura = New System.Windows.Forms.TextBox()
        Me.cmbUFFatura = New System.Windows.Forms.ComboBox()
        Me.txtCEPFatura = New System.Windows.Forms.TextBox()
        Me.txtBairroFatura = New System.Windows.Forms.TextBox()
        Me.txtNroEnderecoFatura = New System.Windows.Forms.TextBox()
        Me.txtEnderecoFatura = New System.Windows.Forms.TextBox()
        Me.txtTotalProduto = New System.Windows.Forms.TextBox()
        Me.txtChaveAcessoNF3eReferenciada = New System.Windows.Forms.TextBox()
        Me.txtCNPJEmitenteNF6Referenciada = New System.Windows.Forms.TextBox()
        Me.txtSerieNF6Referenciada = New System.Windows.Forms.TextBox()
        Me.txtHash115NF6Referenciada = New System.Windows.Forms.TextBox()
        Me.txtCompetenciaApuracaoNF6Referenciada = New System.Windows.Forms.TextBox()
        Me.txtCompetenciaEmissaoNF6Referenciada = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DataGridItens = New System.Windows.Forms.DataGridView()
        Me.BarraStatus = New System.Windows.Forms.StatusStrip()
        Me.lblStatusProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.tabDadosNF.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Location = New System.Drawing.Point(8, 30)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(1059, 270)
        Me.DataGridView1.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.btnRefresh, Me.cmbTipoMovimentoFiltro, Me.cmbStatusFiltro, Me.btnNumero, Me.cmbSerieFiltro, Me.btnOpcoes})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1075, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'btnSair
        '
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Text = "Sair"
        '
        'btnRefresh
        '
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Text = "Atualizar"
        '
        'cmbTipoMovimentoFiltro
        '
        Me.cmbTipoMovimentoFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoMovimentoFiltro.Size = New System.Drawing.Size(150, 25)
        Me.cmbTipoMovimentoFiltro.Name = "cmbTipoMovimentoFiltro"
        '
        'cmbStatusFiltro
        '
        Me.cmbStatusFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatusFiltro.Size = New System.Drawing.Size(150, 25)
        Me.cmbStatusFiltro.Name = "cmbStatusFiltro"
        '
        'btnNumero
        '
        Me.btnNumero.Name = "btnNumero"
        Me.btnNumero.Text = "Número"
        '
        'cmbSerieFiltro
        '
        Me.cmbSerieFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSerieFiltro.Size = New System.Drawing.Size(150, 25)
        Me.cmbSerieFiltro.Name = "cmbSerieFiltro"
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnExcel})
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Text = "Opções"
        '
        'btnExcel
        '
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Text = "Exportar Grid para Excel"
        '
        'txtDe
        '
        Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtDe.Location = New System.Drawing.Point(880, 2)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(85, 20)
        Me.txtDe.TabIndex = 2
        '
        'txtAte
        '
        Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtAte.Location = New System.Drawing.Point(970, 2)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(85, 20)
        Me.txtAte.TabIndex = 3
        '
        'tabDadosNF
        '
        Me.tabDadosNF.Controls.Add(Me.TabPage1)
        Me.tabDadosNF.Controls.Add(Me.TabPage2)
        Me.tabDadosNF.Location = New System.Drawing.Point(8, 304)
        Me.tabDadosNF.Name = "tabDadosNF"
        Me.tabDadosNF.SelectedIndex = 0
        Me.tabDadosNF.Size = New System.Drawing.Size(1059, 330)
        Me.tabDadosNF.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtNumeroNF6Referenciada)
        Me.TabPage1.Controls.Add(Me.txtComplementoEmitente)
        Me.TabPage1.Controls.Add(Me.txtCodigoCidadeEmitente)
        Me.TabPage1.Controls.Add(Me.txtCNPJCPFEmitente)
        Me.TabPage1.Controls.Add(Me.txtCidadeEmitente)
        Me.TabPage1.Controls.Add(Me.cmbUFEmitente)
        Me.TabPage1.Controls.Add(Me.txtCEPEmitente)
        Me.TabPage1.Controls.Add(Me.txtBairroEmitente)
        Me.TabPage1.Controls.Add(Me.txtNroEmitente)
        Me.TabPage1.Controls.Add(Me.txtEnderecoEmitente)
        Me.TabPage1.Controls.Add(Me.txtRazaoSocialEmitente)
        Me.TabPage1.Controls.Add(Me.cmbMotivoSubstituicaoNF6Referenciada)
        Me.TabPage1.Controls.Add(Me.cmbClasseConsumo)
        Me.TabPage1.Controls.Add(Me.txtNomeUC)
        Me.TabPage1.Controls.Add(Me.cmbTipoAcessante)
        Me.TabPage1.Controls.Add(Me.txtIdentificacaoAcesso)
        Me.TabPage1.Controls.Add(Me.cmbGrupoTensao)
        Me.TabPage1.Controls.Add(Me.cmbTipoFaseLigacao)
        Me.TabPage1.Controls.Add(Me.cmbSubClasseConsumo)
        Me.TabPage1.Controls.Add(Me.cmbModalidadeTarifa)
        Me.TabPage1.Controls.Add(Me.txtIdentificacaoCodigoCliente)
        Me.TabPage1.Controls.Add(Me.txtTotalFCPST)
        Me.TabPage1.Controls.Add(Me.txtTotalFCP)
        Me.TabPage1.Controls.Add(Me.txtTotalCOFINSRetido)
        Me.TabPage1.Controls.Add(Me.txtTotalPISRetido)
        Me.TabPage1.Controls.Add(Me.txtTotalCOFINS)
        Me.TabPage1.Controls.Add(Me.txtTotalPIS)
        Me.TabPage1.Controls.Add(Me.txtSerie)
        Me.TabPage1.Controls.Add(Me.txtRazaoSocialDestinatario)
        Me.TabPage1.Controls.Add(Me.txtBairroDestinatario)
        Me.TabPage1.Controls.Add(Me.txtNroDestinatario)
        Me.TabPage1.Controls.Add(Me.txtEnderecoDestinatario)
        Me.TabPage1.Controls.Add(Me.txtCidadeDestinatario)
        Me.TabPage1.Controls.Add(Me.cmbUFDestinatario)
        Me.TabPage1.Controls.Add(Me.txtCEPDestinatario)
        Me.TabPage1.Controls.Add(Me.txtCNPJCPFDestinatario)
        Me.TabPage1.Controls.Add(Me.txtObsContribuinte1)
        Me.TabPage1.Controls.Add(Me.txtObsFisco)
        Me.TabPage1.Controls.Add(Me.cmbFinalidadeNF3e)
        Me.TabPage1.Controls.Add(Me.txtCodigoCidadeDestinatario)
        Me.TabPage1.Controls.Add(Me.txtComplementoDestinatario)
        Me.TabPage1.Controls.Add(Me.txtNumeroNF3e)
        Me.TabPage1.Controls.Add(Me.txtValorTotal)
        Me.TabPage1.Controls.Add(Me.txtChaveAcessoNF3e)
        Me.TabPage1.Controls.Add(Me.txtUsuarioImpSPED)
        Me.TabPage1.Controls.Add(Me.txtDataHoraImpSPED)
        Me.TabPage1.Controls.Add(Me.txtObsContribuinte2)
        Me.TabPage1.Controls.Add(Me.txtObsContribuinte5)
        Me.TabPage1.Controls.Add(Me.txtObsContribuinte4)
        Me.TabPage1.Controls.Add(Me.txtObsContribuinte3)
        Me.TabPage1.Controls.Add(Me.txtTotalIRRFRetido)
        Me.TabPage1.Controls.Add(Me.txtTotalCSLLRetida)
        Me.TabPage1.Controls.Add(Me.txtTotalCOFINSEfetivo)
        Me.TabPage1.Controls.Add(Me.txtTotalPISEfetivo)
        Me.TabPage1.Controls.Add(Me.txtDataApresentacaoFatura)
        Me.TabPage1.Controls.Add(Me.txtNumeroFatura)
        Me.TabPage1.Controls.Add(Me.txtCompetenciaFatura)
        Me.TabPage1.Controls.Add(Me.txtDataProximaLeituraFatura)
        Me.TabPage1.Controls.Add(Me.txtDataVencimentoFatura)
        Me.TabPage1.Controls.Add(Me.txtComplementoFatura)
        Me.TabPage1.Controls.Add(Me.txtCodigoCidadeFatura)
        Me.TabPage1.Controls.Add(Me.txtCidadeFatura)
        Me.TabPage1.Controls.Add(Me.cmbUFFatura)
        Me.TabPage1.Controls.Add(Me.txtCEPFatura)
        Me.TabPage1.Controls.Add(Me.txtBairroFatura)
        Me.TabPage1.Controls.Add(Me.txtNroEnderecoFatura)
        Me.TabPage1.Controls.Add(Me.txtEnderecoFatura)
        Me.TabPage1.Controls.Add(Me.txtTotalProduto)
        Me.TabPage1.Controls.Add(Me.txtChaveAcessoNF3eReferenciada)
        Me.TabPage1.Controls.Add(Me.txtCNPJEmitenteNF6Referenciada)
        Me.TabPage1.Controls.Add(Me.txtSerieNF6Referenciada)
        Me.TabPage1.Controls.Add(Me.txtHash115NF6Referenciada)
        Me.TabPage1.Controls.Add(Me.txtCompetenciaApuracaoNF6Referenciada)
        Me.TabPage1.Controls.Add(Me.txtCompetenciaEmissaoNF6Referenciada)
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1051, 304)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dados"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtNumeroNF6Referenciada
        '
        Me.txtNumeroNF6Referenciada.Location = New System.Drawing.Point(6, 8)
        Me.txtNumeroNF6Referenciada.Name = "txtNumeroNF6Referenciada"
        Me.txtNumeroNF6Referenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtNumeroNF6Referenciada.TabIndex = 0
        Me.txtNumeroNF6Referenciada.ReadOnly = True
        '
        'txtComplementoEmitente
        '
        Me.txtComplementoEmitente.Location = New System.Drawing.Point(266, 8)
        Me.txtComplementoEmitente.Name = "txtComplementoEmitente"
        Me.txtComplementoEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtComplementoEmitente.TabIndex = 1
        Me.txtComplementoEmitente.ReadOnly = True
        '
        'txtCodigoCidadeEmitente
        '
        Me.txtCodigoCidadeEmitente.Location = New System.Drawing.Point(526, 8)
        Me.txtCodigoCidadeEmitente.Name = "txtCodigoCidadeEmitente"
        Me.txtCodigoCidadeEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtCodigoCidadeEmitente.TabIndex = 2
        Me.txtCodigoCidadeEmitente.ReadOnly = True
        '
        'txtCNPJCPFEmitente
        '
        Me.txtCNPJCPFEmitente.Location = New System.Drawing.Point(786, 8)
        Me.txtCNPJCPFEmitente.Name = "txtCNPJCPFEmitente"
        Me.txtCNPJCPFEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtCNPJCPFEmitente.TabIndex = 3
        Me.txtCNPJCPFEmitente.ReadOnly = True
        '
        'txtCidadeEmitente
        '
        Me.txtCidadeEmitente.Location = New System.Drawing.Point(6, 34)
        Me.txtCidadeEmitente.Name = "txtCidadeEmitente"
        Me.txtCidadeEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtCidadeEmitente.TabIndex = 4
        Me.txtCidadeEmitente.ReadOnly = True
        '
        'cmbUFEmitente
        '
        Me.cmbUFEmitente.Location = New System.Drawing.Point(266, 34)
        Me.cmbUFEmitente.Name = "cmbUFEmitente"
        Me.cmbUFEmitente.Size = New System.Drawing.Size(250, 20)
        Me.cmbUFEmitente.TabIndex = 5
        '
        'txtCEPEmitente
        '
        Me.txtCEPEmitente.Location = New System.Drawing.Point(526, 34)
        Me.txtCEPEmitente.Name = "txtCEPEmitente"
        Me.txtCEPEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtCEPEmitente.TabIndex = 6
        Me.txtCEPEmitente.ReadOnly = True
        '
        'txtBairroEmitente
        '
        Me.txtBairroEmitente.Location = New System.Drawing.Point(786, 34)
        Me.txtBairroEmitente.Name = "txtBairroEmitente"
        Me.txtBairroEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtBairroEmitente.TabIndex = 7
        Me.txtBairroEmitente.ReadOnly = True
        '
        'txtNroEmitente
        '
        Me.txtNroEmitente.Location = New System.Drawing.Point(6, 60)
        Me.txtNroEmitente.Name = "txtNroEmitente"
        Me.txtNroEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtNroEmitente.TabIndex = 8
        Me.txtNroEmitente.ReadOnly = True
        '
        'txtEnderecoEmitente
        '
        Me.txtEnderecoEmitente.Location = New System.Drawing.Point(266, 60)
        Me.txtEnderecoEmitente.Name = "txtEnderecoEmitente"
        Me.txtEnderecoEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtEnderecoEmitente.TabIndex = 9
        Me.txtEnderecoEmitente.ReadOnly = True
        '
        'txtRazaoSocialEmitente
        '
        Me.txtRazaoSocialEmitente.Location = New System.Drawing.Point(526, 60)
        Me.txtRazaoSocialEmitente.Name = "txtRazaoSocialEmitente"
        Me.txtRazaoSocialEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtRazaoSocialEmitente.TabIndex = 10
        Me.txtRazaoSocialEmitente.ReadOnly = True
        '
        'cmbMotivoSubstituicaoNF6Referenciada
        '
        Me.cmbMotivoSubstituicaoNF6Referenciada.Location = New System.Drawing.Point(786, 60)
        Me.cmbMotivoSubstituicaoNF6Referenciada.Name = "cmbMotivoSubstituicaoNF6Referenciada"
        Me.cmbMotivoSubstituicaoNF6Referenciada.Size = New System.Drawing.Size(250, 20)
        Me.cmbMotivoSubstituicaoNF6Referenciada.TabIndex = 11
        '
        'cmbClasseConsumo
        '
        Me.cmbClasseConsumo.Location = New System.Drawing.Point(6, 86)
        Me.cmbClasseConsumo.Name = "cmbClasseConsumo"
        Me.cmbClasseConsumo.Size = New System.Drawing.Size(250, 20)
        Me.cmbClasseConsumo.TabIndex = 12
        '
        'txtNomeUC
        '
        Me.txtNomeUC.Location = New System.Drawing.Point(266, 86)
        Me.txtNomeUC.Name = "txtNomeUC"
        Me.txtNomeUC.Size = New System.Drawing.Size(250, 20)
        Me.txtNomeUC.TabIndex = 13
        Me.txtNomeUC.ReadOnly = True
        '
        'cmbTipoAcessante
        '
        Me.cmbTipoAcessante.Location = New System.Drawing.Point(526, 86)
        Me.cmbTipoAcessante.Name = "cmbTipoAcessante"
        Me.cmbTipoAcessante.Size = New System.Drawing.Size(250, 20)
        Me.cmbTipoAcessante.TabIndex = 14
        '
        'txtIdentificacaoAcesso
        '
        Me.txtIdentificacaoAcesso.Location = New System.Drawing.Point(786, 86)
        Me.txtIdentificacaoAcesso.Name = "txtIdentificacaoAcesso"
        Me.txtIdentificacaoAcesso.Size = New System.Drawing.Size(250, 20)
        Me.txtIdentificacaoAcesso.TabIndex = 15
        Me.txtIdentificacaoAcesso.ReadOnly = True
        '
        'cmbGrupoTensao
        '
        Me.cmbGrupoTensao.Location = New System.Drawing.Point(6, 112)
        Me.cmbGrupoTensao.Name = "cmbGrupoTensao"
        Me.cmbGrupoTensao.Size = New System.Drawing.Size(250, 20)
        Me.cmbGrupoTensao.TabIndex = 16
        '
        'cmbTipoFaseLigacao
        '
        Me.cmbTipoFaseLigacao.Location = New System.Drawing.Point(266, 112)
        Me.cmbTipoFaseLigacao.Name = "cmbTipoFaseLigacao"
        Me.cmbTipoFaseLigacao.Size = New System.Drawing.Size(250, 20)
        Me.cmbTipoFaseLigacao.TabIndex = 17
        '
        'cmbSubClasseConsumo
        '
        Me.cmbSubClasseConsumo.Location = New System.Drawing.Point(526, 112)
        Me.cmbSubClasseConsumo.Name = "cmbSubClasseConsumo"
        Me.cmbSubClasseConsumo.Size = New System.Drawing.Size(250, 20)
        Me.cmbSubClasseConsumo.TabIndex = 18
        '
        'cmbModalidadeTarifa
        '
        Me.cmbModalidadeTarifa.Location = New System.Drawing.Point(786, 112)
        Me.cmbModalidadeTarifa.Name = "cmbModalidadeTarifa"
        Me.cmbModalidadeTarifa.Size = New System.Drawing.Size(250, 20)
        Me.cmbModalidadeTarifa.TabIndex = 19
        '
        'txtIdentificacaoCodigoCliente
        '
        Me.txtIdentificacaoCodigoCliente.Location = New System.Drawing.Point(6, 138)
        Me.txtIdentificacaoCodigoCliente.Name = "txtIdentificacaoCodigoCliente"
        Me.txtIdentificacaoCodigoCliente.Size = New System.Drawing.Size(250, 20)
        Me.txtIdentificacaoCodigoCliente.TabIndex = 20
        Me.txtIdentificacaoCodigoCliente.ReadOnly = True
        '
        'txtTotalFCPST
        '
        Me.txtTotalFCPST.Location = New System.Drawing.Point(266, 138)
        Me.txtTotalFCPST.Name = "txtTotalFCPST"
        Me.txtTotalFCPST.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalFCPST.TabIndex = 21
        Me.txtTotalFCPST.ReadOnly = True
        '
        'txtTotalFCP
        '
        Me.txtTotalFCP.Location = New System.Drawing.Point(526, 138)
        Me.txtTotalFCP.Name = "txtTotalFCP"
        Me.txtTotalFCP.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalFCP.TabIndex = 22
        Me.txtTotalFCP.ReadOnly = True
        '
        'txtTotalCOFINSRetido
        '
        Me.txtTotalCOFINSRetido.Location = New System.Drawing.Point(786, 138)
        Me.txtTotalCOFINSRetido.Name = "txtTotalCOFINSRetido"
        Me.txtTotalCOFINSRetido.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalCOFINSRetido.TabIndex = 23
        Me.txtTotalCOFINSRetido.ReadOnly = True
        '
        'txtTotalPISRetido
        '
        Me.txtTotalPISRetido.Location = New System.Drawing.Point(6, 164)
        Me.txtTotalPISRetido.Name = "txtTotalPISRetido"
        Me.txtTotalPISRetido.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalPISRetido.TabIndex = 24
        Me.txtTotalPISRetido.ReadOnly = True
        '
        'txtTotalCOFINS
        '
        Me.txtTotalCOFINS.Location = New System.Drawing.Point(266, 164)
        Me.txtTotalCOFINS.Name = "txtTotalCOFINS"
        Me.txtTotalCOFINS.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalCOFINS.TabIndex = 25
        Me.txtTotalCOFINS.ReadOnly = True
        '
        'txtTotalPIS
        '
        Me.txtTotalPIS.Location = New System.Drawing.Point(526, 164)
        Me.txtTotalPIS.Name = "txtTotalPIS"
        Me.txtTotalPIS.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalPIS.TabIndex = 26
        Me.txtTotalPIS.ReadOnly = True
        '
        'txtSerie
        '
        Me.txtSerie.Location = New System.Drawing.Point(786, 164)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(250, 20)
        Me.txtSerie.TabIndex = 27
        Me.txtSerie.ReadOnly = True
        '
        'txtRazaoSocialDestinatario
        '
        Me.txtRazaoSocialDestinatario.Location = New System.Drawing.Point(6, 190)
        Me.txtRazaoSocialDestinatario.Name = "txtRazaoSocialDestinatario"
        Me.txtRazaoSocialDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtRazaoSocialDestinatario.TabIndex = 28
        Me.txtRazaoSocialDestinatario.ReadOnly = True
        '
        'txtBairroDestinatario
        '
        Me.txtBairroDestinatario.Location = New System.Drawing.Point(266, 190)
        Me.txtBairroDestinatario.Name = "txtBairroDestinatario"
        Me.txtBairroDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtBairroDestinatario.TabIndex = 29
        Me.txtBairroDestinatario.ReadOnly = True
        '
        'txtNroDestinatario
        '
        Me.txtNroDestinatario.Location = New System.Drawing.Point(526, 190)
        Me.txtNroDestinatario.Name = "txtNroDestinatario"
        Me.txtNroDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtNroDestinatario.TabIndex = 30
        Me.txtNroDestinatario.ReadOnly = True
        '
        'txtEnderecoDestinatario
        '
        Me.txtEnderecoDestinatario.Location = New System.Drawing.Point(786, 190)
        Me.txtEnderecoDestinatario.Name = "txtEnderecoDestinatario"
        Me.txtEnderecoDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtEnderecoDestinatario.TabIndex = 31
        Me.txtEnderecoDestinatario.ReadOnly = True
        '
        'txtCidadeDestinatario
        '
        Me.txtCidadeDestinatario.Location = New System.Drawing.Point(6, 216)
        Me.txtCidadeDestinatario.Name = "txtCidadeDestinatario"
        Me.txtCidadeDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtCidadeDestinatario.TabIndex = 32
        Me.txtCidadeDestinatario.ReadOnly = True
        '
        'cmbUFDestinatario
        '
        Me.cmbUFDestinatario.Location = New System.Drawing.Point(266, 216)
        Me.cmbUFDestinatario.Name = "cmbUFDestinatario"
        Me.cmbUFDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.cmbUFDestinatario.TabIndex = 33
        '
        'txtCEPDestinatario
        '
        Me.txtCEPDestinatario.Location = New System.Drawing.Point(526, 216)
        Me.txtCEPDestinatario.Name = "txtCEPDestinatario"
        Me.txtCEPDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtCEPDestinatario.TabIndex = 34
        Me.txtCEPDestinatario.ReadOnly = True
        '
        'txtCNPJCPFDestinatario
        '
        Me.txtCNPJCPFDestinatario.Location = New System.Drawing.Point(786, 216)
        Me.txtCNPJCPFDestinatario.Name = "txtCNPJCPFDestinatario"
        Me.txtCNPJCPFDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtCNPJCPFDestinatario.TabIndex = 35
        Me.txtCNPJCPFDestinatario.ReadOnly = True
        '
        'txtObsContribuinte1
        '
        Me.txtObsContribuinte1.Location = New System.Drawing.Point(6, 242)
        Me.txtObsContribuinte1.Name = "txtObsContribuinte1"
        Me.txtObsContribuinte1.Size = New System.Drawing.Size(250, 20)
        Me.txtObsContribuinte1.TabIndex = 36
        Me.txtObsContribuinte1.ReadOnly = True
        '
        'txtObsFisco
        '
        Me.txtObsFisco.Location = New System.Drawing.Point(266, 242)
        Me.txtObsFisco.Name = "txtObsFisco"
        Me.txtObsFisco.Size = New System.Drawing.Size(250, 20)
        Me.txtObsFisco.TabIndex = 37
        Me.txtObsFisco.ReadOnly = True
        '
        'cmbFinalidadeNF3e
        '
        Me.cmbFinalidadeNF3e.Location = New System.Drawing.Point(526, 242)
        Me.cmbFinalidadeNF3e.Name = "cmbFinalidadeNF3e"
        Me.cmbFinalidadeNF3e.Size = New System.Drawing.Size(250, 20)
        Me.cmbFinalidadeNF3e.TabIndex = 38
        '
        'txtCodigoCidadeDestinatario
        '
        Me.txtCodigoCidadeDestinatario.Location = New System.Drawing.Point(786, 242)
        Me.txtCodigoCidadeDestinatario.Name = "txtCodigoCidadeDestinatario"
        Me.txtCodigoCidadeDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtCodigoCidadeDestinatario.TabIndex = 39
        Me.txtCodigoCidadeDestinatario.ReadOnly = True
        '
        'txtComplementoDestinatario
        '
        Me.txtComplementoDestinatario.Location = New System.Drawing.Point(6, 268)
        Me.txtComplementoDestinatario.Name = "txtComplementoDestinatario"
        Me.txtComplementoDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtComplementoDestinatario.TabIndex = 40
        Me.txtComplementoDestinatario.ReadOnly = True
        '
        'txtNumeroNF3e
        '
        Me.txtNumeroNF3e.Location = New System.Drawing.Point(266, 268)
        Me.txtNumeroNF3e.Name = "txtNumeroNF3e"
        Me.txtNumeroNF3e.Size = New System.Drawing.Size(250, 20)
        Me.txtNumeroNF3e.TabIndex = 41
        Me.txtNumeroNF3e.ReadOnly = True
        '
        'txtValorTotal
        '
        Me.txtValorTotal.Location = New System.Drawing.Point(526, 268)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.Size = New System.Drawing.Size(250, 20)
        Me.txtValorTotal.TabIndex = 42
        Me.txtValorTotal.ReadOnly = True
        '
        'txtChaveAcessoNF3e
        '
        Me.txtChaveAcessoNF3e.Location = New System.Drawing.Point(786, 268)
        Me.txtChaveAcessoNF3e.Name = "txtChaveAcessoNF3e"
        Me.txtChaveAcessoNF3e.Size = New System.Drawing.Size(250, 20)
        Me.txtChaveAcessoNF3e.TabIndex = 43
        Me.txtChaveAcessoNF3e.ReadOnly = True
        '
        'txtUsuarioImpSPED
        '
        Me.txtUsuarioImpSPED.Location = New System.Drawing.Point(6, 294)
        Me.txtUsuarioImpSPED.Name = "txtUsuarioImpSPED"
        Me.txtUsuarioImpSPED.Size = New System.Drawing.Size(250, 20)
        Me.txtUsuarioImpSPED.TabIndex = 44
        Me.txtUsuarioImpSPED.ReadOnly = True
        '
        'txtDataHoraImpSPED
        '
        Me.txtDataHoraImpSPED.Location = New System.Drawing.Point(266, 294)
        Me.txtDataHoraImpSPED.Name = "txtDataHoraImpSPED"
        Me.txtDataHoraImpSPED.Size = New System.Drawing.Size(250, 20)
        Me.txtDataHoraImpSPED.TabIndex = 45
        Me.txtDataHoraImpSPED.ReadOnly = True
        '
        'txtObsContribuinte2
        '
        Me.txtObsContribuinte2.Location = New System.Drawing.Point(526, 294)
        Me.txtObsContribuinte2.Name = "txtObsContribuinte2"
        Me.txtObsContribuinte2.Size = New System.Drawing.Size(250, 20)
        Me.txtObsContribuinte2.TabIndex = 46
        Me.txtObsContribuinte2.ReadOnly = True
        '
        'txtObsContribuinte5
        '
        Me.txtObsContribuinte5.Location = New System.Drawing.Point(786, 294)
        Me.txtObsContribuinte5.Name = "txtObsContribuinte5"
        Me.txtObsContribuinte5.Size = New System.Drawing.Size(250, 20)
        Me.txtObsContribuinte5.TabIndex = 47
        Me.txtObsContribuinte5.ReadOnly = True
        '
        'txtObsContribuinte4
        '
        Me.txtObsContribuinte4.Location = New System.Drawing.Point(6, 320)
        Me.txtObsContribuinte4.Name = "txtObsContribuinte4"
        Me.txtObsContribuinte4.Size = New System.Drawing.Size(250, 20)
        Me.txtObsContribuinte4.TabIndex = 48
        Me.txtObsContribuinte4.ReadOnly = True
        '
        'txtObsContribuinte3
        '
        Me.txtObsContribuinte3.Location = New System.Drawing.Point(266, 320)
        Me.txtObsContribuinte3.Name = "txtObsContribuinte3"
        Me.txtObsContribuinte3.Size = New System.Drawing.Size(250, 20)
        Me.txtObsContribuinte3.TabIndex = 49
        Me.txtObsContribuinte3.ReadOnly = True
        '
        'txtTotalIRRFRetido
        '
        Me.txtTotalIRRFRetido.Location = New System.Drawing.Point(526, 320)
        Me.txtTotalIRRFRetido.Name = "txtTotalIRRFRetido"
        Me.txtTotalIRRFRetido.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalIRRFRetido.TabIndex = 50
        Me.txtTotalIRRFRetido.ReadOnly = True
        '
        'txtTotalCSLLRetida
        '
        Me.txtTotalCSLLRetida.Location = New System.Drawing.Point(786, 320)
        Me.txtTotalCSLLRetida.Name = "txtTotalCSLLRetida"
        Me.txtTotalCSLLRetida.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalCSLLRetida.TabIndex = 51
        Me.txtTotalCSLLRetida.ReadOnly = True
        '
        'txtTotalCOFINSEfetivo
        '
        Me.txtTotalCOFINSEfetivo.Location = New System.Drawing.Point(6, 346)
        Me.txtTotalCOFINSEfetivo.Name = "txtTotalCOFINSEfetivo"
        Me.txtTotalCOFINSEfetivo.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalCOFINSEfetivo.TabIndex = 52
        Me.txtTotalCOFINSEfetivo.ReadOnly = True
        '
        'txtTotalPISEfetivo
        '
        Me.txtTotalPISEfetivo.Location = New System.Drawing.Point(266, 346)
        Me.txtTotalPISEfetivo.Name = "txtTotalPISEfetivo"
        Me.txtTotalPISEfetivo.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalPISEfetivo.TabIndex = 53
        Me.txtTotalPISEfetivo.ReadOnly = True
        '
        'txtDataApresentacaoFatura
        '
        Me.txtDataApresentacaoFatura.Location = New System.Drawing.Point(526, 346)
        Me.txtDataApresentacaoFatura.Name = "txtDataApresentacaoFatura"
        Me.txtDataApresentacaoFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtDataApresentacaoFatura.TabIndex = 54
        Me.txtDataApresentacaoFatura.ReadOnly = True
        '
        'txtNumeroFatura
        '
        Me.txtNumeroFatura.Location = New System.Drawing.Point(786, 346)
        Me.txtNumeroFatura.Name = "txtNumeroFatura"
        Me.txtNumeroFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtNumeroFatura.TabIndex = 55
        Me.txtNumeroFatura.ReadOnly = True
        '
        'txtCompetenciaFatura
        '
        Me.txtCompetenciaFatura.Location = New System.Drawing.Point(6, 372)
        Me.txtCompetenciaFatura.Name = "txtCompetenciaFatura"
        Me.txtCompetenciaFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtCompetenciaFatura.TabIndex = 56
        Me.txtCompetenciaFatura.ReadOnly = True
        '
        'txtDataProximaLeituraFatura
        '
        Me.txtDataProximaLeituraFatura.Location = New System.Drawing.Point(266, 372)
        Me.txtDataProximaLeituraFatura.Name = "txtDataProximaLeituraFatura"
        Me.txtDataProximaLeituraFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtDataProximaLeituraFatura.TabIndex = 57
        Me.txtDataProximaLeituraFatura.ReadOnly = True
        '
        'txtDataVencimentoFatura
        '
        Me.txtDataVencimentoFatura.Location = New System.Drawing.Point(526, 372)
        Me.txtDataVencimentoFatura.Name = "txtDataVencimentoFatura"
        Me.txtDataVencimentoFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtDataVencimentoFatura.TabIndex = 58
        Me.txtDataVencimentoFatura.ReadOnly = True
        '
        'txtComplementoFatura
        '
        Me.txtComplementoFatura.Location = New System.Drawing.Point(786, 372)
        Me.txtComplementoFatura.Name = "txtComplementoFatura"
        Me.txtComplementoFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtComplementoFatura.TabIndex = 59
        Me.txtComplementoFatura.ReadOnly = True
        '
        'txtCodigoCidadeFatura
        '
        Me.txtCodigoCidadeFatura.Location = New System.Drawing.Point(6, 398)
        Me.txtCodigoCidadeFatura.Name = "txtCodigoCidadeFatura"
        Me.txtCodigoCidadeFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtCodigoCidadeFatura.TabIndex = 60
        Me.txtCodigoCidadeFatura.ReadOnly = True
        '
        'txtCidadeFatura
        '
        Me.txtCidadeFatura.Location = New System.Drawing.Point(266, 398)
        Me.txtCidadeFatura.Name = "txtCidadeFatura"
        Me.txtCidadeFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtCidadeFatura.TabIndex = 61
        Me.txtCidadeFatura.ReadOnly = True
        '
        'cmbUFFatura
        '
        Me.cmbUFFatura.Location = New System.Drawing.Point(526, 398)
        Me.cmbUFFatura.Name = "cmbUFFatura"
        Me.cmbUFFatura.Size = New System.Drawing.Size(250, 20)
        Me.cmbUFFatura.TabIndex = 62
        '
        'txtCEPFatura
        '
        Me.txtCEPFatura.Location = New System.Drawing.Point(786, 398)
        Me.txtCEPFatura.Name = "txtCEPFatura"
        Me.txtCEPFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtCEPFatura.TabIndex = 63
        Me.txtCEPFatura.ReadOnly = True
        '
        'txtBairroFatura
        '
        Me.txtBairroFatura.Location = New System.Drawing.Point(6, 424)
        Me.txtBairroFatura.Name = "txtBairroFatura"
        Me.txtBairroFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtBairroFatura.TabIndex = 64
        Me.txtBairroFatura.ReadOnly = True
        '
        'txtNroEnderecoFatura
        '
        Me.txtNroEnderecoFatura.Location = New System.Drawing.Point(266, 424)
        Me.txtNroEnderecoFatura.Name = "txtNroEnderecoFatura"
        Me.txtNroEnderecoFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtNroEnderecoFatura.TabIndex = 65
        Me.txtNroEnderecoFatura.ReadOnly = True
        '
        'txtEnderecoFatura
        '
        Me.txtEnderecoFatura.Location = New System.Drawing.Point(526, 424)
        Me.txtEnderecoFatura.Name = "txtEnderecoFatura"
        Me.txtEnderecoFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtEnderecoFatura.TabIndex = 66
        Me.txtEnderecoFatura.ReadOnly = True
        '
        'txtTotalProduto
        '
        Me.txtTotalProduto.Location = New System.Drawing.Point(786, 424)
        Me.txtTotalProduto.Name = "txtTotalProduto"
        Me.txtTotalProduto.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalProduto.TabIndex = 67
        Me.txtTotalProduto.ReadOnly = True
        '
        'txtChaveAcessoNF3eReferenciada
        '
        Me.txtChaveAcessoNF3eReferenciada.Location = New System.Drawing.Point(6, 450)
        Me.txtChaveAcessoNF3eReferenciada.Name = "txtChaveAcessoNF3eReferenciada"
        Me.txtChaveAcessoNF3eReferenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtChaveAcessoNF3eReferenciada.TabIndex = 68
        Me.txtChaveAcessoNF3eReferenciada.ReadOnly = True
        '
        'txtCNPJEmitenteNF6Referenciada
        '
        Me.txtCNPJEmitenteNF6Referenciada.Location = New System.Drawing.Point(266, 450)
        Me.txtCNPJEmitenteNF6Referenciada.Name = "txtCNPJEmitenteNF6Referenciada"
        Me.txtCNPJEmitenteNF6Referenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtCNPJEmitenteNF6Referenciada.TabIndex = 69
        Me.txtCNPJEmitenteNF6Referenciada.ReadOnly = True
        '
        'txtSerieNF6Referenciada
        '
        Me.txtSerieNF6Referenciada.Location = New System.Drawing.Point(526, 450)
        Me.txtSerieNF6Referenciada.Name = "txtSerieNF6Referenciada"
        Me.txtSerieNF6Referenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtSerieNF6Referenciada.TabIndex = 70
        Me.txtSerieNF6Referenciada.ReadOnly = True
        '
        'txtHash115NF6Referenciada
        '
        Me.txtHash115NF6Referenciada.Location = New System.Drawing.Point(786, 450)
        Me.txtHash115NF6Referenciada.Name = "txtHash115NF6Referenciada"
        Me.txtHash115NF6Referenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtHash115NF6Referenciada.TabIndex = 71
        Me.txtHash115NF6Referenciada.ReadOnly = True
        '
        'txtCompetenciaApuracaoNF6Referenciada
        '
        Me.txtCompetenciaApuracaoNF6Referenciada.Location = New System.Drawing.Point(6, 476)
        Me.txtCompetenciaApuracaoNF6Referenciada.Name = "txtCompetenciaApuracaoNF6Referenciada"
        Me.txtCompetenciaApuracaoNF6Referenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtCompetenciaApuracaoNF6Referenciada.TabIndex = 72
        Me.txtCompetenciaApuracaoNF6Referenciada.ReadOnly = True
        '
        'txtCompetenciaEmissaoNF6Referenciada
        '
        Me.txtCompetenciaEmissaoNF6Referenciada.Location = New System.Drawing.Point(266, 476)
        Me.txtCompetenciaEmissaoNF6Referenciada.Name = "txtCompetenciaEmissaoNF6Referenciada"
        Me.txtCompetenciaEmissaoNF6Referenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtCompetenciaEmissaoNF6Referenciada.TabIndex = 73
        Me.txtCompetenciaEmissaoNF6Referenciada.ReadOnly = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataGridItens)
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1051, 304)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Itens"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DataGridItens
        '
        Me.DataGridItens.AllowUserToAddRows = False
        Me.DataGridItens.AllowUserToDeleteRows = False
        Me.DataGridItens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridItens.Name = "DataGridItens"
        Me.DataGridItens.TabIndex = 0
        '
        'BarraStatus
        '
        Me.BarraStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusProgressBar})
        Me.BarraStatus.Name = "BarraStatus"
        Me.BarraStatus.TabIndex = 5
        '
        'lblStatusProgressBar
        '
        Me.lblStatusProgressBar.Name = "lblStatusProgressBar"
        Me.lblStatusProgressBar.Size = New System.Drawing.Size(300, 16)
        Me.lblStatusProgressBar.Visible = False
        '
        'frmNF3e
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1075, 662)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.txtAte)
        Me.Controls.Add(Me.tabDadosNF)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.BarraStatus)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNF3e"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(NF3e) - Visualização de Notas Fiscais de Energia Elétrica Eletrônicas"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tabDadosNF.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
