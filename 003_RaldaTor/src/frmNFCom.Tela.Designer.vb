Partial Class frmNFCom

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
        Me.btnNumeroFiltro = New System.Windows.Forms.ToolStripButton()
        Me.cmbSerieFiltro = New System.Windows.Forms.ToolStripComboBox()
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtDe = New System.Windows.Forms.DateTimePicker()
        Me.txtAte = New System.Windows.Forms.DateTimePicker()
        Me.tabDadosNF = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtIdentificacaoAssinante = New System.Windows.Forms.TextBox()
        Me.chkIndicadorServicoPrePago = New System.Windows.Forms.CheckBox()
        Me.txtTotalFCP = New System.Windows.Forms.TextBox()
        Me.txtTotalCOFINSRetido = New System.Windows.Forms.TextBox()
        Me.txtTotalPISRetido = New System.Windows.Forms.TextBox()
        Me.txtTotalFUNTTEL = New System.Windows.Forms.TextBox()
        Me.txtTotalFUST = New System.Windows.Forms.TextBox()
        Me.txtTotalProduto = New System.Windows.Forms.TextBox()
        Me.txtTotalOutros = New System.Windows.Forms.TextBox()
        Me.cmbMotivoSubstituicaoNFReferenciada = New System.Windows.Forms.ComboBox()
        Me.txtModeloNFReferenciada = New System.Windows.Forms.TextBox()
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
        Me.cmbFinalidadeNFCom = New System.Windows.Forms.ComboBox()
        Me.txtCodigoCidadeDestinatario = New System.Windows.Forms.TextBox()
        Me.txtComplementoDestinatario = New System.Windows.Forms.TextBox()
        Me.txtNumeroNFCom = New System.Windows.Forms.TextBox()
        Me.txtTotalPIS = New System.Windows.Forms.TextBox()
        Me.txtTotalCOFINS = New System.Windows.Forms.TextBox()
        Me.txtTotalBaseICMS = New System.Windows.Forms.TextBox()
        Me.txtTotalICMS = New System.Windows.Forms.TextBox()
        Me.txtValorTotal = New System.Windows.Forms.TextBox()
        Me.txtChaveAcessoNFCom = New System.Windows.Forms.TextBox()
        Me.txtUsuarioImpSPED = New System.Windows.Forms.TextBox()
        Me.txtDataHoraImpSPED = New System.Windows.Forms.TextBox()
        Me.txtDataEmissao = New System.Windows.Forms.TextBox()
        Me.txtObsContribuinte2 = New System.Windows.Forms.TextBox()
        Me.txtObsContribuinte5 = New System.Windows.Forms.TextBox()
        Me.txtObsContribuinte4 = New System.Windows.Forms.TextBox()
        Me.txtObsContribuinte3 = New System.Windows.Forms.TextBox()
        Me.txtTotalIRRFRetido = New System.Windows.Forms.TextBox()
        Me.txtTotalCSLLRetida = New System.Windows.Forms.TextBox()
        Me.txtTotaDesconto = New System.Windows.Forms.TextBox()
        Me.txtTotalICMSDesonerado = New System.Windows.Forms.TextBox()
        Me.txtDataPeriodoUsoInicialFatura = New System.Windows.Forms.TextBox()
        Me.txtCompetenciaFatura = New System.Windows.Forms.TextBox()
        Me.txtDataPeriodoUsoFinalFatura = New System.Windows.Forms.TextBox()
        Me.txtDataVencimentoFatura = New System.Windows.Forms.TextBox()
        Me.txtComplementoFatura = New System.Windows.Forms.TextBox()
        Me.txtCodigoCidadeFatura = New System.Windows.Forms.TextBox()
        Me.txtCidadeFatura = New System.Windows.Forms.TextBox()
        Me.cmbUFFatura = New System.Windows.Forms.ComboBox()
        Me.txtCEPFatura = New System.Windows.Forms.TextBox()
        Me.txtBairroFatura = New System.Windows.Forms.TextBox()
        Me.txtNroEnderecoFatura = New System.Windows.Forms.TextBox()
        Me.txtEnderecoFatura = New System.Windows.Forms.TextBox()
        Me.txtChaveAcessoNFComReferenciada = New System.Windows.Forms.TextBox()
        Me.txtCNPJEmitenteNFReferenciada = New System.Windows.Forms.TextBox()
        Me.txtSerieNFReferenciada = New System.Windows.Forms.TextBox()
        Me.txtHash115NFReferenciada = New System.Windows.Forms.TextBox()
        Me.txtCompetenciaEmissaoNFReferenciada = New System.Windows.Forms.TextBox()
        Me.txtNumeroNFReferenciada = New System.Windows.Forms.TextBox()
        Me.cmbTipoFaturamentoNFCom = New System.Windows.Forms.ComboBox()
        Me.cmbTipoServicoUtilizado = New System.Windows.Forms.ComboBox()
        Me.cmbTipoAssinante = New System.Windows.Forms.ComboBox()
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.btnRefresh, Me.cmbTipoMovimentoFiltro, Me.cmbStatusFiltro, Me.btnNumeroFiltro, Me.cmbSerieFiltro, Me.btnOpcoes})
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
        'btnNumeroFiltro
        '
        Me.btnNumeroFiltro.Name = "btnNumeroFiltro"
        Me.btnNumeroFiltro.Text = "Número"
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
        Me.TabPage1.Controls.Add(Me.txtIdentificacaoAssinante)
        Me.TabPage1.Controls.Add(Me.chkIndicadorServicoPrePago)
        Me.TabPage1.Controls.Add(Me.txtTotalFCP)
        Me.TabPage1.Controls.Add(Me.txtTotalCOFINSRetido)
        Me.TabPage1.Controls.Add(Me.txtTotalPISRetido)
        Me.TabPage1.Controls.Add(Me.txtTotalFUNTTEL)
        Me.TabPage1.Controls.Add(Me.txtTotalFUST)
        Me.TabPage1.Controls.Add(Me.txtTotalProduto)
        Me.TabPage1.Controls.Add(Me.txtTotalOutros)
        Me.TabPage1.Controls.Add(Me.cmbMotivoSubstituicaoNFReferenciada)
        Me.TabPage1.Controls.Add(Me.txtModeloNFReferenciada)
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
        Me.TabPage1.Controls.Add(Me.cmbFinalidadeNFCom)
        Me.TabPage1.Controls.Add(Me.txtCodigoCidadeDestinatario)
        Me.TabPage1.Controls.Add(Me.txtComplementoDestinatario)
        Me.TabPage1.Controls.Add(Me.txtNumeroNFCom)
        Me.TabPage1.Controls.Add(Me.txtTotalPIS)
        Me.TabPage1.Controls.Add(Me.txtTotalCOFINS)
        Me.TabPage1.Controls.Add(Me.txtTotalBaseICMS)
        Me.TabPage1.Controls.Add(Me.txtTotalICMS)
        Me.TabPage1.Controls.Add(Me.txtValorTotal)
        Me.TabPage1.Controls.Add(Me.txtChaveAcessoNFCom)
        Me.TabPage1.Controls.Add(Me.txtUsuarioImpSPED)
        Me.TabPage1.Controls.Add(Me.txtDataHoraImpSPED)
        Me.TabPage1.Controls.Add(Me.txtDataEmissao)
        Me.TabPage1.Controls.Add(Me.txtObsContribuinte2)
        Me.TabPage1.Controls.Add(Me.txtObsContribuinte5)
        Me.TabPage1.Controls.Add(Me.txtObsContribuinte4)
        Me.TabPage1.Controls.Add(Me.txtObsContribuinte3)
        Me.TabPage1.Controls.Add(Me.txtTotalIRRFRetido)
        Me.TabPage1.Controls.Add(Me.txtTotalCSLLRetida)
        Me.TabPage1.Controls.Add(Me.txtTotaDesconto)
        Me.TabPage1.Controls.Add(Me.txtTotalICMSDesonerado)
        Me.TabPage1.Controls.Add(Me.txtDataPeriodoUsoInicialFatura)
        Me.TabPage1.Controls.Add(Me.txtCompetenciaFatura)
        Me.TabPage1.Controls.Add(Me.txtDataPeriodoUsoFinalFatura)
        Me.TabPage1.Controls.Add(Me.txtDataVencimentoFatura)
        Me.TabPage1.Controls.Add(Me.txtComplementoFatura)
        Me.TabPage1.Controls.Add(Me.txtCodigoCidadeFatura)
        Me.TabPage1.Controls.Add(Me.txtCidadeFatura)
        Me.TabPage1.Controls.Add(Me.cmbUFFatura)
        Me.TabPage1.Controls.Add(Me.txtCEPFatura)
        Me.TabPage1.Controls.Add(Me.txtBairroFatura)
        Me.TabPage1.Controls.Add(Me.txtNroEnderecoFatura)
        Me.TabPage1.Controls.Add(Me.txtEnderecoFatura)
        Me.TabPage1.Controls.Add(Me.txtChaveAcessoNFComReferenciada)
        Me.TabPage1.Controls.Add(Me.txtCNPJEmitenteNFReferenciada)
        Me.TabPage1.Controls.Add(Me.txtSerieNFReferenciada)
        Me.TabPage1.Controls.Add(Me.txtHash115NFReferenciada)
        Me.TabPage1.Controls.Add(Me.txtCompetenciaEmissaoNFReferenciada)
        Me.TabPage1.Controls.Add(Me.txtNumeroNFReferenciada)
        Me.TabPage1.Controls.Add(Me.cmbTipoFaturamentoNFCom)
        Me.TabPage1.Controls.Add(Me.cmbTipoServicoUtilizado)
        Me.TabPage1.Controls.Add(Me.cmbTipoAssinante)
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1051, 304)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dados"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtIdentificacaoAssinante
        '
        Me.txtIdentificacaoAssinante.Location = New System.Drawing.Point(6, 8)
        Me.txtIdentificacaoAssinante.Name = "txtIdentificacaoAssinante"
        Me.txtIdentificacaoAssinante.Size = New System.Drawing.Size(250, 20)
        Me.txtIdentificacaoAssinante.TabIndex = 0
        Me.txtIdentificacaoAssinante.ReadOnly = True
        '
        'chkIndicadorServicoPrePago
        '
        Me.chkIndicadorServicoPrePago.Location = New System.Drawing.Point(266, 8)
        Me.chkIndicadorServicoPrePago.Name = "chkIndicadorServicoPrePago"
        Me.chkIndicadorServicoPrePago.Size = New System.Drawing.Size(250, 17)
        Me.chkIndicadorServicoPrePago.TabIndex = 1
        Me.chkIndicadorServicoPrePago.Text = "IndicadorServicoPrePago"
        '
        'txtTotalFCP
        '
        Me.txtTotalFCP.Location = New System.Drawing.Point(526, 8)
        Me.txtTotalFCP.Name = "txtTotalFCP"
        Me.txtTotalFCP.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalFCP.TabIndex = 2
        Me.txtTotalFCP.ReadOnly = True
        '
        'txtTotalCOFINSRetido
        '
        Me.txtTotalCOFINSRetido.Location = New System.Drawing.Point(786, 8)
        Me.txtTotalCOFINSRetido.Name = "txtTotalCOFINSRetido"
        Me.txtTotalCOFINSRetido.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalCOFINSRetido.TabIndex = 3
        Me.txtTotalCOFINSRetido.ReadOnly = True
        '
        'txtTotalPISRetido
        '
        Me.txtTotalPISRetido.Location = New System.Drawing.Point(6, 34)
        Me.txtTotalPISRetido.Name = "txtTotalPISRetido"
        Me.txtTotalPISRetido.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalPISRetido.TabIndex = 4
        Me.txtTotalPISRetido.ReadOnly = True
        '
        'txtTotalFUNTTEL
        '
        Me.txtTotalFUNTTEL.Location = New System.Drawing.Point(266, 34)
        Me.txtTotalFUNTTEL.Name = "txtTotalFUNTTEL"
        Me.txtTotalFUNTTEL.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalFUNTTEL.TabIndex = 5
        Me.txtTotalFUNTTEL.ReadOnly = True
        '
        'txtTotalFUST
        '
        Me.txtTotalFUST.Location = New System.Drawing.Point(526, 34)
        Me.txtTotalFUST.Name = "txtTotalFUST"
        Me.txtTotalFUST.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalFUST.TabIndex = 6
        Me.txtTotalFUST.ReadOnly = True
        '
        'txtTotalProduto
        '
        Me.txtTotalProduto.Location = New System.Drawing.Point(786, 34)
        Me.txtTotalProduto.Name = "txtTotalProduto"
        Me.txtTotalProduto.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalProduto.TabIndex = 7
        Me.txtTotalProduto.ReadOnly = True
        '
        'txtTotalOutros
        '
        Me.txtTotalOutros.Location = New System.Drawing.Point(6, 60)
        Me.txtTotalOutros.Name = "txtTotalOutros"
        Me.txtTotalOutros.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalOutros.TabIndex = 8
        Me.txtTotalOutros.ReadOnly = True
        '
        'cmbMotivoSubstituicaoNFReferenciada
        '
        Me.cmbMotivoSubstituicaoNFReferenciada.Location = New System.Drawing.Point(266, 60)
        Me.cmbMotivoSubstituicaoNFReferenciada.Name = "cmbMotivoSubstituicaoNFReferenciada"
        Me.cmbMotivoSubstituicaoNFReferenciada.Size = New System.Drawing.Size(250, 20)
        Me.cmbMotivoSubstituicaoNFReferenciada.TabIndex = 9
        '
        'txtModeloNFReferenciada
        '
        Me.txtModeloNFReferenciada.Location = New System.Drawing.Point(526, 60)
        Me.txtModeloNFReferenciada.Name = "txtModeloNFReferenciada"
        Me.txtModeloNFReferenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtModeloNFReferenciada.TabIndex = 10
        Me.txtModeloNFReferenciada.ReadOnly = True
        '
        'txtComplementoEmitente
        '
        Me.txtComplementoEmitente.Location = New System.Drawing.Point(786, 60)
        Me.txtComplementoEmitente.Name = "txtComplementoEmitente"
        Me.txtComplementoEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtComplementoEmitente.TabIndex = 11
        Me.txtComplementoEmitente.ReadOnly = True
        '
        'txtCodigoCidadeEmitente
        '
        Me.txtCodigoCidadeEmitente.Location = New System.Drawing.Point(6, 86)
        Me.txtCodigoCidadeEmitente.Name = "txtCodigoCidadeEmitente"
        Me.txtCodigoCidadeEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtCodigoCidadeEmitente.TabIndex = 12
        Me.txtCodigoCidadeEmitente.ReadOnly = True
        '
        'txtCNPJCPFEmitente
        '
        Me.txtCNPJCPFEmitente.Location = New System.Drawing.Point(266, 86)
        Me.txtCNPJCPFEmitente.Name = "txtCNPJCPFEmitente"
        Me.txtCNPJCPFEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtCNPJCPFEmitente.TabIndex = 13
        Me.txtCNPJCPFEmitente.ReadOnly = True
        '
        'txtCidadeEmitente
        '
        Me.txtCidadeEmitente.Location = New System.Drawing.Point(526, 86)
        Me.txtCidadeEmitente.Name = "txtCidadeEmitente"
        Me.txtCidadeEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtCidadeEmitente.TabIndex = 14
        Me.txtCidadeEmitente.ReadOnly = True
        '
        'cmbUFEmitente
        '
        Me.cmbUFEmitente.Location = New System.Drawing.Point(786, 86)
        Me.cmbUFEmitente.Name = "cmbUFEmitente"
        Me.cmbUFEmitente.Size = New System.Drawing.Size(250, 20)
        Me.cmbUFEmitente.TabIndex = 15
        '
        'txtCEPEmitente
        '
        Me.txtCEPEmitente.Location = New System.Drawing.Point(6, 112)
        Me.txtCEPEmitente.Name = "txtCEPEmitente"
        Me.txtCEPEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtCEPEmitente.TabIndex = 16
        Me.txtCEPEmitente.ReadOnly = True
        '
        'txtBairroEmitente
        '
        Me.txtBairroEmitente.Location = New System.Drawing.Point(266, 112)
        Me.txtBairroEmitente.Name = "txtBairroEmitente"
        Me.txtBairroEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtBairroEmitente.TabIndex = 17
        Me.txtBairroEmitente.ReadOnly = True
        '
        'txtNroEmitente
        '
        Me.txtNroEmitente.Location = New System.Drawing.Point(526, 112)
        Me.txtNroEmitente.Name = "txtNroEmitente"
        Me.txtNroEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtNroEmitente.TabIndex = 18
        Me.txtNroEmitente.ReadOnly = True
        '
        'txtEnderecoEmitente
        '
        Me.txtEnderecoEmitente.Location = New System.Drawing.Point(786, 112)
        Me.txtEnderecoEmitente.Name = "txtEnderecoEmitente"
        Me.txtEnderecoEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtEnderecoEmitente.TabIndex = 19
        Me.txtEnderecoEmitente.ReadOnly = True
        '
        'txtRazaoSocialEmitente
        '
        Me.txtRazaoSocialEmitente.Location = New System.Drawing.Point(6, 138)
        Me.txtRazaoSocialEmitente.Name = "txtRazaoSocialEmitente"
        Me.txtRazaoSocialEmitente.Size = New System.Drawing.Size(250, 20)
        Me.txtRazaoSocialEmitente.TabIndex = 20
        Me.txtRazaoSocialEmitente.ReadOnly = True
        '
        'txtSerie
        '
        Me.txtSerie.Location = New System.Drawing.Point(266, 138)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(250, 20)
        Me.txtSerie.TabIndex = 21
        Me.txtSerie.ReadOnly = True
        '
        'txtRazaoSocialDestinatario
        '
        Me.txtRazaoSocialDestinatario.Location = New System.Drawing.Point(526, 138)
        Me.txtRazaoSocialDestinatario.Name = "txtRazaoSocialDestinatario"
        Me.txtRazaoSocialDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtRazaoSocialDestinatario.TabIndex = 22
        Me.txtRazaoSocialDestinatario.ReadOnly = True
        '
        'txtBairroDestinatario
        '
        Me.txtBairroDestinatario.Location = New System.Drawing.Point(786, 138)
        Me.txtBairroDestinatario.Name = "txtBairroDestinatario"
        Me.txtBairroDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtBairroDestinatario.TabIndex = 23
        Me.txtBairroDestinatario.ReadOnly = True
        '
        'txtNroDestinatario
        '
        Me.txtNroDestinatario.Location = New System.Drawing.Point(6, 164)
        Me.txtNroDestinatario.Name = "txtNroDestinatario"
        Me.txtNroDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtNroDestinatario.TabIndex = 24
        Me.txtNroDestinatario.ReadOnly = True
        '
        'txtEnderecoDestinatario
        '
        Me.txtEnderecoDestinatario.Location = New System.Drawing.Point(266, 164)
        Me.txtEnderecoDestinatario.Name = "txtEnderecoDestinatario"
        Me.txtEnderecoDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtEnderecoDestinatario.TabIndex = 25
        Me.txtEnderecoDestinatario.ReadOnly = True
        '
        'txtCidadeDestinatario
        '
        Me.txtCidadeDestinatario.Location = New System.Drawing.Point(526, 164)
        Me.txtCidadeDestinatario.Name = "txtCidadeDestinatario"
        Me.txtCidadeDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtCidadeDestinatario.TabIndex = 26
        Me.txtCidadeDestinatario.ReadOnly = True
        '
        'cmbUFDestinatario
        '
        Me.cmbUFDestinatario.Location = New System.Drawing.Point(786, 164)
        Me.cmbUFDestinatario.Name = "cmbUFDestinatario"
        Me.cmbUFDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.cmbUFDestinatario.TabIndex = 27
        '
        'txtCEPDestinatario
        '
        Me.txtCEPDestinatario.Location = New System.Drawing.Point(6, 190)
        Me.txtCEPDestinatario.Name = "txtCEPDestinatario"
        Me.txtCEPDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtCEPDestinatario.TabIndex = 28
        Me.txtCEPDestinatario.ReadOnly = True
        '
        'txtCNPJCPFDestinatario
        '
        Me.txtCNPJCPFDestinatario.Location = New System.Drawing.Point(266, 190)
        Me.txtCNPJCPFDestinatario.Name = "txtCNPJCPFDestinatario"
        Me.txtCNPJCPFDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtCNPJCPFDestinatario.TabIndex = 29
        Me.txtCNPJCPFDestinatario.ReadOnly = True
        '
        'txtObsContribuinte1
        '
        Me.txtObsContribuinte1.Location = New System.Drawing.Point(526, 190)
        Me.txtObsContribuinte1.Name = "txtObsContribuinte1"
        Me.txtObsContribuinte1.Size = New System.Drawing.Size(250, 20)
        Me.txtObsContribuinte1.TabIndex = 30
        Me.txtObsContribuinte1.ReadOnly = True
        '
        'txtObsFisco
        '
        Me.txtObsFisco.Location = New System.Drawing.Point(786, 190)
        Me.txtObsFisco.Name = "txtObsFisco"
        Me.txtObsFisco.Size = New System.Drawing.Size(250, 20)
        Me.txtObsFisco.TabIndex = 31
        Me.txtObsFisco.ReadOnly = True
        '
        'cmbFinalidadeNFCom
        '
        Me.cmbFinalidadeNFCom.Location = New System.Drawing.Point(6, 216)
        Me.cmbFinalidadeNFCom.Name = "cmbFinalidadeNFCom"
        Me.cmbFinalidadeNFCom.Size = New System.Drawing.Size(250, 20)
        Me.cmbFinalidadeNFCom.TabIndex = 32
        '
        'txtCodigoCidadeDestinatario
        '
        Me.txtCodigoCidadeDestinatario.Location = New System.Drawing.Point(266, 216)
        Me.txtCodigoCidadeDestinatario.Name = "txtCodigoCidadeDestinatario"
        Me.txtCodigoCidadeDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtCodigoCidadeDestinatario.TabIndex = 33
        Me.txtCodigoCidadeDestinatario.ReadOnly = True
        '
        'txtComplementoDestinatario
        '
        Me.txtComplementoDestinatario.Location = New System.Drawing.Point(526, 216)
        Me.txtComplementoDestinatario.Name = "txtComplementoDestinatario"
        Me.txtComplementoDestinatario.Size = New System.Drawing.Size(250, 20)
        Me.txtComplementoDestinatario.TabIndex = 34
        Me.txtComplementoDestinatario.ReadOnly = True
        '
        'txtNumeroNFCom
        '
        Me.txtNumeroNFCom.Location = New System.Drawing.Point(786, 216)
        Me.txtNumeroNFCom.Name = "txtNumeroNFCom"
        Me.txtNumeroNFCom.Size = New System.Drawing.Size(250, 20)
        Me.txtNumeroNFCom.TabIndex = 35
        Me.txtNumeroNFCom.ReadOnly = True
        '
        'txtTotalPIS
        '
        Me.txtTotalPIS.Location = New System.Drawing.Point(6, 242)
        Me.txtTotalPIS.Name = "txtTotalPIS"
        Me.txtTotalPIS.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalPIS.TabIndex = 36
        Me.txtTotalPIS.ReadOnly = True
        '
        'txtTotalCOFINS
        '
        Me.txtTotalCOFINS.Location = New System.Drawing.Point(266, 242)
        Me.txtTotalCOFINS.Name = "txtTotalCOFINS"
        Me.txtTotalCOFINS.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalCOFINS.TabIndex = 37
        Me.txtTotalCOFINS.ReadOnly = True
        '
        'txtTotalBaseICMS
        '
        Me.txtTotalBaseICMS.Location = New System.Drawing.Point(526, 242)
        Me.txtTotalBaseICMS.Name = "txtTotalBaseICMS"
        Me.txtTotalBaseICMS.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalBaseICMS.TabIndex = 38
        Me.txtTotalBaseICMS.ReadOnly = True
        '
        'txtTotalICMS
        '
        Me.txtTotalICMS.Location = New System.Drawing.Point(786, 242)
        Me.txtTotalICMS.Name = "txtTotalICMS"
        Me.txtTotalICMS.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalICMS.TabIndex = 39
        Me.txtTotalICMS.ReadOnly = True
        '
        'txtValorTotal
        '
        Me.txtValorTotal.Location = New System.Drawing.Point(6, 268)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.Size = New System.Drawing.Size(250, 20)
        Me.txtValorTotal.TabIndex = 40
        Me.txtValorTotal.ReadOnly = True
        '
        'txtChaveAcessoNFCom
        '
        Me.txtChaveAcessoNFCom.Location = New System.Drawing.Point(266, 268)
        Me.txtChaveAcessoNFCom.Name = "txtChaveAcessoNFCom"
        Me.txtChaveAcessoNFCom.Size = New System.Drawing.Size(250, 20)
        Me.txtChaveAcessoNFCom.TabIndex = 41
        Me.txtChaveAcessoNFCom.ReadOnly = True
        '
        'txtUsuarioImpSPED
        '
        Me.txtUsuarioImpSPED.Location = New System.Drawing.Point(526, 268)
        Me.txtUsuarioImpSPED.Name = "txtUsuarioImpSPED"
        Me.txtUsuarioImpSPED.Size = New System.Drawing.Size(250, 20)
        Me.txtUsuarioImpSPED.TabIndex = 42
        Me.txtUsuarioImpSPED.ReadOnly = True
        '
        'txtDataHoraImpSPED
        '
        Me.txtDataHoraImpSPED.Location = New System.Drawing.Point(786, 268)
        Me.txtDataHoraImpSPED.Name = "txtDataHoraImpSPED"
        Me.txtDataHoraImpSPED.Size = New System.Drawing.Size(250, 20)
        Me.txtDataHoraImpSPED.TabIndex = 43
        Me.txtDataHoraImpSPED.ReadOnly = True
        '
        'txtDataEmissao
        '
        Me.txtDataEmissao.Location = New System.Drawing.Point(6, 294)
        Me.txtDataEmissao.Name = "txtDataEmissao"
        Me.txtDataEmissao.Size = New System.Drawing.Size(250, 20)
        Me.txtDataEmissao.TabIndex = 44
        Me.txtDataEmissao.ReadOnly = True
        '
        'txtObsContribuinte2
        '
        Me.txtObsContribuinte2.Location = New System.Drawing.Point(266, 294)
        Me.txtObsContribuinte2.Name = "txtObsContribuinte2"
        Me.txtObsContribuinte2.Size = New System.Drawing.Size(250, 20)
        Me.txtObsContribuinte2.TabIndex = 45
        Me.txtObsContribuinte2.ReadOnly = True
        '
        'txtObsContribuinte5
        '
        Me.txtObsContribuinte5.Location = New System.Drawing.Point(526, 294)
        Me.txtObsContribuinte5.Name = "txtObsContribuinte5"
        Me.txtObsContribuinte5.Size = New System.Drawing.Size(250, 20)
        Me.txtObsContribuinte5.TabIndex = 46
        Me.txtObsContribuinte5.ReadOnly = True
        '
        'txtObsContribuinte4
        '
        Me.txtObsContribuinte4.Location = New System.Drawing.Point(786, 294)
        Me.txtObsContribuinte4.Name = "txtObsContribuinte4"
        Me.txtObsContribuinte4.Size = New System.Drawing.Size(250, 20)
        Me.txtObsContribuinte4.TabIndex = 47
        Me.txtObsContribuinte4.ReadOnly = True
        '
        'txtObsContribuinte3
        '
        Me.txtObsContribuinte3.Location = New System.Drawing.Point(6, 320)
        Me.txtObsContribuinte3.Name = "txtObsContribuinte3"
        Me.txtObsContribuinte3.Size = New System.Drawing.Size(250, 20)
        Me.txtObsContribuinte3.TabIndex = 48
        Me.txtObsContribuinte3.ReadOnly = True
        '
        'txtTotalIRRFRetido
        '
        Me.txtTotalIRRFRetido.Location = New System.Drawing.Point(266, 320)
        Me.txtTotalIRRFRetido.Name = "txtTotalIRRFRetido"
        Me.txtTotalIRRFRetido.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalIRRFRetido.TabIndex = 49
        Me.txtTotalIRRFRetido.ReadOnly = True
        '
        'txtTotalCSLLRetida
        '
        Me.txtTotalCSLLRetida.Location = New System.Drawing.Point(526, 320)
        Me.txtTotalCSLLRetida.Name = "txtTotalCSLLRetida"
        Me.txtTotalCSLLRetida.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalCSLLRetida.TabIndex = 50
        Me.txtTotalCSLLRetida.ReadOnly = True
        '
        'txtTotaDesconto
        '
        Me.txtTotaDesconto.Location = New System.Drawing.Point(786, 320)
        Me.txtTotaDesconto.Name = "txtTotaDesconto"
        Me.txtTotaDesconto.Size = New System.Drawing.Size(250, 20)
        Me.txtTotaDesconto.TabIndex = 51
        Me.txtTotaDesconto.ReadOnly = True
        '
        'txtTotalICMSDesonerado
        '
        Me.txtTotalICMSDesonerado.Location = New System.Drawing.Point(6, 346)
        Me.txtTotalICMSDesonerado.Name = "txtTotalICMSDesonerado"
        Me.txtTotalICMSDesonerado.Size = New System.Drawing.Size(250, 20)
        Me.txtTotalICMSDesonerado.TabIndex = 52
        Me.txtTotalICMSDesonerado.ReadOnly = True
        '
        'txtDataPeriodoUsoInicialFatura
        '
        Me.txtDataPeriodoUsoInicialFatura.Location = New System.Drawing.Point(266, 346)
        Me.txtDataPeriodoUsoInicialFatura.Name = "txtDataPeriodoUsoInicialFatura"
        Me.txtDataPeriodoUsoInicialFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtDataPeriodoUsoInicialFatura.TabIndex = 53
        Me.txtDataPeriodoUsoInicialFatura.ReadOnly = True
        '
        'txtCompetenciaFatura
        '
        Me.txtCompetenciaFatura.Location = New System.Drawing.Point(526, 346)
        Me.txtCompetenciaFatura.Name = "txtCompetenciaFatura"
        Me.txtCompetenciaFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtCompetenciaFatura.TabIndex = 54
        Me.txtCompetenciaFatura.ReadOnly = True
        '
        'txtDataPeriodoUsoFinalFatura
        '
        Me.txtDataPeriodoUsoFinalFatura.Location = New System.Drawing.Point(786, 346)
        Me.txtDataPeriodoUsoFinalFatura.Name = "txtDataPeriodoUsoFinalFatura"
        Me.txtDataPeriodoUsoFinalFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtDataPeriodoUsoFinalFatura.TabIndex = 55
        Me.txtDataPeriodoUsoFinalFatura.ReadOnly = True
        '
        'txtDataVencimentoFatura
        '
        Me.txtDataVencimentoFatura.Location = New System.Drawing.Point(6, 372)
        Me.txtDataVencimentoFatura.Name = "txtDataVencimentoFatura"
        Me.txtDataVencimentoFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtDataVencimentoFatura.TabIndex = 56
        Me.txtDataVencimentoFatura.ReadOnly = True
        '
        'txtComplementoFatura
        '
        Me.txtComplementoFatura.Location = New System.Drawing.Point(266, 372)
        Me.txtComplementoFatura.Name = "txtComplementoFatura"
        Me.txtComplementoFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtComplementoFatura.TabIndex = 57
        Me.txtComplementoFatura.ReadOnly = True
        '
        'txtCodigoCidadeFatura
        '
        Me.txtCodigoCidadeFatura.Location = New System.Drawing.Point(526, 372)
        Me.txtCodigoCidadeFatura.Name = "txtCodigoCidadeFatura"
        Me.txtCodigoCidadeFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtCodigoCidadeFatura.TabIndex = 58
        Me.txtCodigoCidadeFatura.ReadOnly = True
        '
        'txtCidadeFatura
        '
        Me.txtCidadeFatura.Location = New System.Drawing.Point(786, 372)
        Me.txtCidadeFatura.Name = "txtCidadeFatura"
        Me.txtCidadeFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtCidadeFatura.TabIndex = 59
        Me.txtCidadeFatura.ReadOnly = True
        '
        'cmbUFFatura
        '
        Me.cmbUFFatura.Location = New System.Drawing.Point(6, 398)
        Me.cmbUFFatura.Name = "cmbUFFatura"
        Me.cmbUFFatura.Size = New System.Drawing.Size(250, 20)
        Me.cmbUFFatura.TabIndex = 60
        '
        'txtCEPFatura
        '
        Me.txtCEPFatura.Location = New System.Drawing.Point(266, 398)
        Me.txtCEPFatura.Name = "txtCEPFatura"
        Me.txtCEPFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtCEPFatura.TabIndex = 61
        Me.txtCEPFatura.ReadOnly = True
        '
        'txtBairroFatura
        '
        Me.txtBairroFatura.Location = New System.Drawing.Point(526, 398)
        Me.txtBairroFatura.Name = "txtBairroFatura"
        Me.txtBairroFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtBairroFatura.TabIndex = 62
        Me.txtBairroFatura.ReadOnly = True
        '
        'txtNroEnderecoFatura
        '
        Me.txtNroEnderecoFatura.Location = New System.Drawing.Point(786, 398)
        Me.txtNroEnderecoFatura.Name = "txtNroEnderecoFatura"
        Me.txtNroEnderecoFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtNroEnderecoFatura.TabIndex = 63
        Me.txtNroEnderecoFatura.ReadOnly = True
        '
        'txtEnderecoFatura
        '
        Me.txtEnderecoFatura.Location = New System.Drawing.Point(6, 424)
        Me.txtEnderecoFatura.Name = "txtEnderecoFatura"
        Me.txtEnderecoFatura.Size = New System.Drawing.Size(250, 20)
        Me.txtEnderecoFatura.TabIndex = 64
        Me.txtEnderecoFatura.ReadOnly = True
        '
        'txtChaveAcessoNFComReferenciada
        '
        Me.txtChaveAcessoNFComReferenciada.Location = New System.Drawing.Point(266, 424)
        Me.txtChaveAcessoNFComReferenciada.Name = "txtChaveAcessoNFComReferenciada"
        Me.txtChaveAcessoNFComReferenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtChaveAcessoNFComReferenciada.TabIndex = 65
        Me.txtChaveAcessoNFComReferenciada.ReadOnly = True
        '
        'txtCNPJEmitenteNFReferenciada
        '
        Me.txtCNPJEmitenteNFReferenciada.Location = New System.Drawing.Point(526, 424)
        Me.txtCNPJEmitenteNFReferenciada.Name = "txtCNPJEmitenteNFReferenciada"
        Me.txtCNPJEmitenteNFReferenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtCNPJEmitenteNFReferenciada.TabIndex = 66
        Me.txtCNPJEmitenteNFReferenciada.ReadOnly = True
        '
        'txtSerieNFReferenciada
        '
        Me.txtSerieNFReferenciada.Location = New System.Drawing.Point(786, 424)
        Me.txtSerieNFReferenciada.Name = "txtSerieNFReferenciada"
        Me.txtSerieNFReferenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtSerieNFReferenciada.TabIndex = 67
        Me.txtSerieNFReferenciada.ReadOnly = True
        '
        'txtHash115NFReferenciada
        '
        Me.txtHash115NFReferenciada.Location = New System.Drawing.Point(6, 450)
        Me.txtHash115NFReferenciada.Name = "txtHash115NFReferenciada"
        Me.txtHash115NFReferenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtHash115NFReferenciada.TabIndex = 68
        Me.txtHash115NFReferenciada.ReadOnly = True
        '
        'txtCompetenciaEmissaoNFReferenciada
        '
        Me.txtCompetenciaEmissaoNFReferenciada.Location = New System.Drawing.Point(266, 450)
        Me.txtCompetenciaEmissaoNFReferenciada.Name = "txtCompetenciaEmissaoNFReferenciada"
        Me.txtCompetenciaEmissaoNFReferenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtCompetenciaEmissaoNFReferenciada.TabIndex = 69
        Me.txtCompetenciaEmissaoNFReferenciada.ReadOnly = True
        '
        'txtNumeroNFReferenciada
        '
        Me.txtNumeroNFReferenciada.Location = New System.Drawing.Point(526, 450)
        Me.txtNumeroNFReferenciada.Name = "txtNumeroNFReferenciada"
        Me.txtNumeroNFReferenciada.Size = New System.Drawing.Size(250, 20)
        Me.txtNumeroNFReferenciada.TabIndex = 70
        Me.txtNumeroNFReferenciada.ReadOnly = True
        '
        'cmbTipoFaturamentoNFCom
        '
        Me.cmbTipoFaturamentoNFCom.Location = New System.Drawing.Point(786, 450)
        Me.cmbTipoFaturamentoNFCom.Name = "cmbTipoFaturamentoNFCom"
        Me.cmbTipoFaturamentoNFCom.Size = New System.Drawing.Size(250, 20)
        Me.cmbTipoFaturamentoNFCom.TabIndex = 71
        '
        'cmbTipoServicoUtilizado
        '
        Me.cmbTipoServicoUtilizado.Location = New System.Drawing.Point(6, 476)
        Me.cmbTipoServicoUtilizado.Name = "cmbTipoServicoUtilizado"
        Me.cmbTipoServicoUtilizado.Size = New System.Drawing.Size(250, 20)
        Me.cmbTipoServicoUtilizado.TabIndex = 72
        '
        'cmbTipoAssinante
        '
        Me.cmbTipoAssinante.Location = New System.Drawing.Point(266, 476)
        Me.cmbTipoAssinante.Name = "cmbTipoAssinante"
        Me.cmbTipoAssinante.Size = New System.Drawing.Size(250, 20)
        Me.cmbTipoAssinante.TabIndex = 73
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
        'frmNFCom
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
        Me.Name = "frmNFCom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(NFCom) - Visualização de Notas Fiscais Fatura de Serviço de Comunicação"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tabDadosNF.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
