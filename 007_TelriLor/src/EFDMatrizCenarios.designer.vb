Partial Class EFDMatrizCenarios
    Inherits System.Windows.Forms.Form

    'NOTA: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EFDMatrizCenarios))
        Me.dtgCenario = New System.Windows.Forms.DataGridView
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.BtnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.txtPesquisaCenario = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.btnFiltro = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.btnEditar = New System.Windows.Forms.ToolStripButton
        Me.btnRegras = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.btncopypaste = New System.Windows.Forms.ToolStripButton
        Me.btnaddcombo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.btnExportExcel = New System.Windows.Forms.ToolStripButton
        Me.btnUploadExcel = New System.Windows.Forms.ToolStripButton
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.txtCNAE = New System.Windows.Forms.ToolStripTextBox
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.dtgICMS = New System.Windows.Forms.DataGridView
        Me.dtgUF = New System.Windows.Forms.DataGridView
        Me.dtgCFOP = New System.Windows.Forms.DataGridView
        Me.GroupBoxFiltro = New System.Windows.Forms.GroupBox
        Me.chkOpInterEst = New System.Windows.Forms.CheckBox
        Me.chkOpInternas = New System.Windows.Forms.CheckBox
        Me.chkRegras = New System.Windows.Forms.CheckBox
        Me.chkBrancos = New System.Windows.Forms.CheckBox
        Me.LBAtivDest = New System.Windows.Forms.ListBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.LBTrib4 = New System.Windows.Forms.ListBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.LBProdImp = New System.Windows.Forms.ListBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.LBDestSN = New System.Windows.Forms.ListBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.LBUFDest = New System.Windows.Forms.ListBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.LBDestinacao = New System.Windows.Forms.ListBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.LBEmitSN = New System.Windows.Forms.ListBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.LBAtivEmit = New System.Windows.Forms.ListBox
        Me.LBRegimeEspEmit = New System.Windows.Forms.ListBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.LBUFEmit = New System.Windows.Forms.ListBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.LBOperacao = New System.Windows.Forms.ListBox
        Me.GroupAddCombo = New System.Windows.Forms.GroupBox
        Me.chkpICMSUFDest = New System.Windows.Forms.CheckBox
        Me.chkpaliqicmsefetiva = New System.Windows.Forms.CheckBox
        Me.chkpreducbcefetiva = New System.Windows.Forms.CheckBox
        Me.chkVar = New System.Windows.Forms.CheckBox
        Me.chkAtc = New System.Windows.Forms.CheckBox
        Me.chkInd = New System.Windows.Forms.CheckBox
        Me.DataGridView5 = New System.Windows.Forms.DataGridView
        Me.chkcst = New System.Windows.Forms.CheckBox
        Me.chkfcpst = New System.Windows.Forms.CheckBox
        Me.chkreducaost = New System.Windows.Forms.CheckBox
        Me.chkaliquotast = New System.Windows.Forms.CheckBox
        Me.btnvoltarcombo = New System.Windows.Forms.Button
        Me.btnSalvarCombo = New System.Windows.Forms.Button
        Me.txtaddcombo = New System.Windows.Forms.TextBox
        Me.chkiva = New System.Windows.Forms.CheckBox
        Me.chkfcp = New System.Windows.Forms.CheckBox
        Me.chkreducao = New System.Windows.Forms.CheckBox
        Me.chkaliquota = New System.Windows.Forms.CheckBox
        Me.GroupBoxNovo = New System.Windows.Forms.GroupBox
        Me.CBCFOP = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.btnCancelarCenario = New System.Windows.Forms.Button
        Me.btnSalvarCenario = New System.Windows.Forms.Button
        Me.CBTrib4 = New System.Windows.Forms.ComboBox
        Me.CBProdImp = New System.Windows.Forms.ComboBox
        Me.CBEmitSN = New System.Windows.Forms.ComboBox
        Me.CBDestinacao = New System.Windows.Forms.ComboBox
        Me.CBDestSN = New System.Windows.Forms.ComboBox
        Me.CBUFDest = New System.Windows.Forms.ComboBox
        Me.CBUFEmit = New System.Windows.Forms.ComboBox
        Me.CBAtivDest = New System.Windows.Forms.ComboBox
        Me.CBOperacao = New System.Windows.Forms.ComboBox
        Me.CBRegimeEspEmit = New System.Windows.Forms.ComboBox
        Me.CBAtivEmit = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBoxResultado = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.ProgressBar3 = New System.Windows.Forms.ProgressBar
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.btnExcel = New System.Windows.Forms.Button
        Me.btnCenariosMaisImpostos = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.DataGridView4 = New System.Windows.Forms.DataGridView
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.txtReferencial = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.btnTestes = New System.Windows.Forms.Button
        Me.lblqtderegistros = New System.Windows.Forms.Label
        Me.GroupBoxSelecao = New System.Windows.Forms.GroupBox
        Me.CBColpAliqICMSEfetiva = New System.Windows.Forms.CheckBox
        Me.CBColpReducBCEfetiva = New System.Windows.Forms.CheckBox
        Me.CBLimpar = New System.Windows.Forms.CheckBox
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.CBColCST = New System.Windows.Forms.CheckBox
        Me.CBColFCPST = New System.Windows.Forms.CheckBox
        Me.CBColReducaoST = New System.Windows.Forms.CheckBox
        Me.CBColAliquotaST = New System.Windows.Forms.CheckBox
        Me.CBColIva = New System.Windows.Forms.CheckBox
        Me.CBColFCP = New System.Windows.Forms.CheckBox
        Me.CBColReducao = New System.Windows.Forms.CheckBox
        Me.CBColAliquota = New System.Windows.Forms.CheckBox
        CType(Me.dtgCenario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgICMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgUF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgCFOP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxFiltro.SuspendLayout()
        Me.GroupAddCombo.SuspendLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxNovo.SuspendLayout()
        Me.GroupBoxResultado.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSelecao.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtgCenario
        '
        Me.dtgCenario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgCenario.Location = New System.Drawing.Point(5, 31)
        Me.dtgCenario.Name = "dtgCenario"
        Me.dtgCenario.Size = New System.Drawing.Size(1272, 598)
        Me.dtgCenario.TabIndex = 0
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnSair, Me.ToolStripSeparator19, Me.ToolStripLabel1, Me.txtPesquisaCenario, Me.ToolStripSeparator20, Me.btnRefresh, Me.btnFiltro, Me.ToolStripSeparator21, Me.btnNovo, Me.btnEditar, Me.btnRegras, Me.ToolStripSeparator22, Me.btnSalvar, Me.ToolStripSeparator23, Me.btnExcluir, Me.ToolStripSeparator24, Me.btncopypaste, Me.btnaddcombo, Me.ToolStripButton1, Me.btnExportExcel, Me.btnUploadExcel, Me.ProgressBar1, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.txtCNAE})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(1284, 25)
        Me.ToolStrip3.TabIndex = 13
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'BtnSair
        '
        Me.BtnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnSair.Image = CType(resources.GetObject("BtnSair.Image"), System.Drawing.Image)
        Me.BtnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnSair.Name = "BtnSair"
        Me.BtnSair.Size = New System.Drawing.Size(23, 22)
        Me.BtnSair.Text = "Sair"
        Me.BtnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(117, 22)
        Me.ToolStripLabel1.Text = "Pesquisa ID Cenário :"
        Me.ToolStripLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtPesquisaCenario
        '
        Me.txtPesquisaCenario.AutoSize = False
        Me.txtPesquisaCenario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisaCenario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPesquisaCenario.MaxLength = 18
        Me.txtPesquisaCenario.Name = "txtPesquisaCenario"
        Me.txtPesquisaCenario.Size = New System.Drawing.Size(120, 23)
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Atualizar"
        Me.btnRefresh.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'btnFiltro
        '
        Me.btnFiltro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFiltro.Image = My.Resources.Resources.Filter2HS
        Me.btnFiltro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFiltro.Name = "btnFiltro"
        Me.btnFiltro.Size = New System.Drawing.Size(23, 22)
        Me.btnFiltro.Text = "Pesquisar"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = CType(resources.GetObject("btnNovo.Image"), System.Drawing.Image)
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "Novo Registro"
        '
        'btnEditar
        '
        Me.btnEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEditar.Image = CType(resources.GetObject("btnEditar.Image"), System.Drawing.Image)
        Me.btnEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(23, 22)
        Me.btnEditar.Text = "Editar"
        Me.btnEditar.ToolTipText = "Editar Registros"
        '
        'btnRegras
        '
        Me.btnRegras.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRegras.Image = CType(resources.GetObject("btnRegras.Image"), System.Drawing.Image)
        Me.btnRegras.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRegras.Name = "btnRegras"
        Me.btnRegras.Size = New System.Drawing.Size(23, 22)
        Me.btnRegras.Text = "Aplicar Regras"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = CType(resources.GetObject("btnSalvar.Image"), System.Drawing.Image)
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = CType(resources.GetObject("btnExcluir.Image"), System.Drawing.Image)
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "Excluir"
        Me.btnExcluir.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 25)
        '
        'btncopypaste
        '
        Me.btncopypaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btncopypaste.Image = My.Resources.Resources.CopyHS
        Me.btncopypaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btncopypaste.Name = "btncopypaste"
        Me.btncopypaste.Size = New System.Drawing.Size(23, 22)
        Me.btncopypaste.Text = "Copiar/Colar"
        '
        'btnaddcombo
        '
        Me.btnaddcombo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnaddcombo.Image = My.Resources.Resources.AddTableHS
        Me.btnaddcombo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnaddcombo.Name = "btnaddcombo"
        Me.btnaddcombo.Size = New System.Drawing.Size(23, 22)
        Me.btnaddcombo.Text = "Adicionar Itens nas Combos"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.FindHS
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Resultado dos Cenários"
        Me.ToolStripButton1.ToolTipText = "Consultar Impostos de um Referencial para o Cenário"
        '
        'btnExportExcel
        '
        Me.btnExportExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcel.Image = CType(resources.GetObject("btnExportExcel.Image"), System.Drawing.Image)
        Me.btnExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcel.Text = "Exportar"
        Me.btnExportExcel.ToolTipText = "Exportar do Excel"
        '
        'btnUploadExcel
        '
        Me.btnUploadExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcel.Image = CType(resources.GetObject("btnUploadExcel.Image"), System.Drawing.Image)
        Me.btnUploadExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcel.Name = "btnUploadExcel"
        Me.btnUploadExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcel.Text = "Importar"
        Me.btnUploadExcel.ToolTipText = "Importar do Excel"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(150, 22)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripLabel2.Text = "CNAE : "
        Me.ToolStripLabel2.Visible = False
        '
        'txtCNAE
        '
        Me.txtCNAE.Name = "txtCNAE"
        Me.txtCNAE.Size = New System.Drawing.Size(100, 25)
        Me.txtCNAE.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Controls.Add(Me.dtgICMS)
        Me.GroupBox1.Controls.Add(Me.dtgUF)
        Me.GroupBox1.Controls.Add(Me.dtgCFOP)
        Me.GroupBox1.Location = New System.Drawing.Point(713, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(421, 413)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Invisiveis"
        Me.GroupBox1.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(221, 19)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(194, 112)
        Me.DataGridView1.TabIndex = 3
        '
        'dtgICMS
        '
        Me.dtgICMS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgICMS.Location = New System.Drawing.Point(222, 137)
        Me.dtgICMS.Name = "dtgICMS"
        Me.dtgICMS.Size = New System.Drawing.Size(193, 123)
        Me.dtgICMS.TabIndex = 2
        '
        'dtgUF
        '
        Me.dtgUF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgUF.Location = New System.Drawing.Point(6, 137)
        Me.dtgUF.Name = "dtgUF"
        Me.dtgUF.Size = New System.Drawing.Size(209, 115)
        Me.dtgUF.TabIndex = 1
        '
        'dtgCFOP
        '
        Me.dtgCFOP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgCFOP.Location = New System.Drawing.Point(6, 19)
        Me.dtgCFOP.Name = "dtgCFOP"
        Me.dtgCFOP.Size = New System.Drawing.Size(209, 112)
        Me.dtgCFOP.TabIndex = 0
        '
        'GroupBoxFiltro
        '
        Me.GroupBoxFiltro.Controls.Add(Me.chkOpInterEst)
        Me.GroupBoxFiltro.Controls.Add(Me.chkOpInternas)
        Me.GroupBoxFiltro.Controls.Add(Me.chkRegras)
        Me.GroupBoxFiltro.Controls.Add(Me.chkBrancos)
        Me.GroupBoxFiltro.Controls.Add(Me.LBAtivDest)
        Me.GroupBoxFiltro.Controls.Add(Me.Label22)
        Me.GroupBoxFiltro.Controls.Add(Me.LBTrib4)
        Me.GroupBoxFiltro.Controls.Add(Me.Label21)
        Me.GroupBoxFiltro.Controls.Add(Me.LBProdImp)
        Me.GroupBoxFiltro.Controls.Add(Me.Label20)
        Me.GroupBoxFiltro.Controls.Add(Me.LBDestSN)
        Me.GroupBoxFiltro.Controls.Add(Me.Label19)
        Me.GroupBoxFiltro.Controls.Add(Me.LBUFDest)
        Me.GroupBoxFiltro.Controls.Add(Me.Label18)
        Me.GroupBoxFiltro.Controls.Add(Me.LBDestinacao)
        Me.GroupBoxFiltro.Controls.Add(Me.Label17)
        Me.GroupBoxFiltro.Controls.Add(Me.LBEmitSN)
        Me.GroupBoxFiltro.Controls.Add(Me.Label16)
        Me.GroupBoxFiltro.Controls.Add(Me.Label15)
        Me.GroupBoxFiltro.Controls.Add(Me.LBAtivEmit)
        Me.GroupBoxFiltro.Controls.Add(Me.LBRegimeEspEmit)
        Me.GroupBoxFiltro.Controls.Add(Me.Label14)
        Me.GroupBoxFiltro.Controls.Add(Me.LBUFEmit)
        Me.GroupBoxFiltro.Controls.Add(Me.Label13)
        Me.GroupBoxFiltro.Controls.Add(Me.Label12)
        Me.GroupBoxFiltro.Controls.Add(Me.LBOperacao)
        Me.GroupBoxFiltro.Location = New System.Drawing.Point(12, 32)
        Me.GroupBoxFiltro.Name = "GroupBoxFiltro"
        Me.GroupBoxFiltro.Size = New System.Drawing.Size(1256, 239)
        Me.GroupBoxFiltro.TabIndex = 21
        Me.GroupBoxFiltro.TabStop = False
        Me.GroupBoxFiltro.Text = "Montar Cenário "
        '
        'chkOpInterEst
        '
        Me.chkOpInterEst.AutoSize = True
        Me.chkOpInterEst.Location = New System.Drawing.Point(636, 213)
        Me.chkOpInterEst.Name = "chkOpInterEst"
        Me.chkOpInterEst.Size = New System.Drawing.Size(151, 17)
        Me.chkOpInterEst.TabIndex = 25
        Me.chkOpInterEst.Text = "Operações Inter Estaduais"
        Me.chkOpInterEst.UseVisualStyleBackColor = True
        '
        'chkOpInternas
        '
        Me.chkOpInternas.AutoSize = True
        Me.chkOpInternas.Location = New System.Drawing.Point(808, 213)
        Me.chkOpInternas.Name = "chkOpInternas"
        Me.chkOpInternas.Size = New System.Drawing.Size(119, 17)
        Me.chkOpInternas.TabIndex = 24
        Me.chkOpInternas.Text = "Operações Internas"
        Me.chkOpInternas.UseVisualStyleBackColor = True
        '
        'chkRegras
        '
        Me.chkRegras.AutoSize = True
        Me.chkRegras.Location = New System.Drawing.Point(937, 213)
        Me.chkRegras.Name = "chkRegras"
        Me.chkRegras.Size = New System.Drawing.Size(106, 17)
        Me.chkRegras.TabIndex = 23
        Me.chkRegras.Text = "Rodar as Regras"
        Me.chkRegras.UseVisualStyleBackColor = True
        '
        'chkBrancos
        '
        Me.chkBrancos.AutoSize = True
        Me.chkBrancos.Location = New System.Drawing.Point(1050, 213)
        Me.chkBrancos.Name = "chkBrancos"
        Me.chkBrancos.Size = New System.Drawing.Size(193, 17)
        Me.chkBrancos.TabIndex = 22
        Me.chkBrancos.Text = "Exibir Apenas Cenários em Brancos"
        Me.chkBrancos.UseVisualStyleBackColor = True
        '
        'LBAtivDest
        '
        Me.LBAtivDest.FormattingEnabled = True
        Me.LBAtivDest.Location = New System.Drawing.Point(636, 31)
        Me.LBAtivDest.Name = "LBAtivDest"
        Me.LBAtivDest.Size = New System.Drawing.Size(159, 173)
        Me.LBAtivDest.TabIndex = 21
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(663, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 13)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Atividade Destinatário"
        '
        'LBTrib4
        '
        Me.LBTrib4.FormattingEnabled = True
        Me.LBTrib4.Location = New System.Drawing.Point(1169, 32)
        Me.LBTrib4.Name = "LBTrib4"
        Me.LBTrib4.Size = New System.Drawing.Size(76, 173)
        Me.LBTrib4.TabIndex = 19
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(1169, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 13)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "Tributação 4%"
        '
        'LBProdImp
        '
        Me.LBProdImp.FormattingEnabled = True
        Me.LBProdImp.Location = New System.Drawing.Point(1089, 32)
        Me.LBProdImp.Name = "LBProdImp"
        Me.LBProdImp.Size = New System.Drawing.Size(73, 173)
        Me.LBProdImp.TabIndex = 17
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(1085, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 13)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "Prod Importado"
        '
        'LBDestSN
        '
        Me.LBDestSN.FormattingEnabled = True
        Me.LBDestSN.Location = New System.Drawing.Point(801, 32)
        Me.LBDestSN.Name = "LBDestSN"
        Me.LBDestSN.Size = New System.Drawing.Size(70, 173)
        Me.LBDestSN.TabIndex = 15
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(809, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 13)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Dest SN"
        '
        'LBUFDest
        '
        Me.LBUFDest.FormattingEnabled = True
        Me.LBUFDest.Location = New System.Drawing.Point(573, 31)
        Me.LBUFDest.Name = "LBUFDest"
        Me.LBUFDest.Size = New System.Drawing.Size(57, 173)
        Me.LBUFDest.TabIndex = 13
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(578, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 13)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "UF Dest"
        '
        'LBDestinacao
        '
        Me.LBDestinacao.FormattingEnabled = True
        Me.LBDestinacao.Location = New System.Drawing.Point(876, 32)
        Me.LBDestinacao.Name = "LBDestinacao"
        Me.LBDestinacao.Size = New System.Drawing.Size(120, 173)
        Me.LBDestinacao.TabIndex = 11
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(898, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 13)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Destinação"
        '
        'LBEmitSN
        '
        Me.LBEmitSN.FormattingEnabled = True
        Me.LBEmitSN.Location = New System.Drawing.Point(1004, 32)
        Me.LBEmitSN.Name = "LBEmitSN"
        Me.LBEmitSN.Size = New System.Drawing.Size(79, 173)
        Me.LBEmitSN.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(1010, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Emitente SN"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(15, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Atividade Emitente"
        '
        'LBAtivEmit
        '
        Me.LBAtivEmit.FormattingEnabled = True
        Me.LBAtivEmit.Location = New System.Drawing.Point(5, 32)
        Me.LBAtivEmit.Name = "LBAtivEmit"
        Me.LBAtivEmit.Size = New System.Drawing.Size(159, 173)
        Me.LBAtivEmit.TabIndex = 6
        '
        'LBRegimeEspEmit
        '
        Me.LBRegimeEspEmit.FormattingEnabled = True
        Me.LBRegimeEspEmit.Location = New System.Drawing.Point(170, 32)
        Me.LBRegimeEspEmit.Name = "LBRegimeEspEmit"
        Me.LBRegimeEspEmit.Size = New System.Drawing.Size(168, 173)
        Me.LBRegimeEspEmit.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(179, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(130, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Regime Especial Emitente"
        '
        'LBUFEmit
        '
        Me.LBUFEmit.FormattingEnabled = True
        Me.LBUFEmit.Location = New System.Drawing.Point(503, 31)
        Me.LBUFEmit.Name = "LBUFEmit"
        Me.LBUFEmit.Size = New System.Drawing.Size(62, 173)
        Me.LBUFEmit.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(511, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "UF Emit"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(389, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Operação"
        '
        'LBOperacao
        '
        Me.LBOperacao.FormattingEnabled = True
        Me.LBOperacao.Location = New System.Drawing.Point(344, 31)
        Me.LBOperacao.Name = "LBOperacao"
        Me.LBOperacao.Size = New System.Drawing.Size(153, 173)
        Me.LBOperacao.TabIndex = 0
        '
        'GroupAddCombo
        '
        Me.GroupAddCombo.Controls.Add(Me.chkpICMSUFDest)
        Me.GroupAddCombo.Controls.Add(Me.chkpaliqicmsefetiva)
        Me.GroupAddCombo.Controls.Add(Me.chkpreducbcefetiva)
        Me.GroupAddCombo.Controls.Add(Me.chkVar)
        Me.GroupAddCombo.Controls.Add(Me.chkAtc)
        Me.GroupAddCombo.Controls.Add(Me.chkInd)
        Me.GroupAddCombo.Controls.Add(Me.DataGridView5)
        Me.GroupAddCombo.Controls.Add(Me.chkcst)
        Me.GroupAddCombo.Controls.Add(Me.chkfcpst)
        Me.GroupAddCombo.Controls.Add(Me.chkreducaost)
        Me.GroupAddCombo.Controls.Add(Me.chkaliquotast)
        Me.GroupAddCombo.Controls.Add(Me.btnvoltarcombo)
        Me.GroupAddCombo.Controls.Add(Me.btnSalvarCombo)
        Me.GroupAddCombo.Controls.Add(Me.txtaddcombo)
        Me.GroupAddCombo.Controls.Add(Me.chkiva)
        Me.GroupAddCombo.Controls.Add(Me.chkfcp)
        Me.GroupAddCombo.Controls.Add(Me.chkreducao)
        Me.GroupAddCombo.Controls.Add(Me.chkaliquota)
        Me.GroupAddCombo.Location = New System.Drawing.Point(391, 31)
        Me.GroupAddCombo.Name = "GroupAddCombo"
        Me.GroupAddCombo.Size = New System.Drawing.Size(885, 98)
        Me.GroupAddCombo.TabIndex = 25
        Me.GroupAddCombo.TabStop = False
        Me.GroupAddCombo.Text = "Adicionar Itens nos Combos"
        '
        'chkpICMSUFDest
        '
        Me.chkpICMSUFDest.AutoSize = True
        Me.chkpICMSUFDest.Location = New System.Drawing.Point(538, 24)
        Me.chkpICMSUFDest.Name = "chkpICMSUFDest"
        Me.chkpICMSUFDest.Size = New System.Drawing.Size(94, 17)
        Me.chkpICMSUFDest.TabIndex = 57
        Me.chkpICMSUFDest.Text = "pICMSUFDest"
        Me.chkpICMSUFDest.UseVisualStyleBackColor = True
        '
        'chkpaliqicmsefetiva
        '
        Me.chkpaliqicmsefetiva.AutoSize = True
        Me.chkpaliqicmsefetiva.Location = New System.Drawing.Point(751, 24)
        Me.chkpaliqicmsefetiva.Name = "chkpaliqicmsefetiva"
        Me.chkpaliqicmsefetiva.Size = New System.Drawing.Size(108, 17)
        Me.chkpaliqicmsefetiva.TabIndex = 56
        Me.chkpaliqicmsefetiva.Text = "pAliqICMSEfetiva"
        Me.chkpaliqicmsefetiva.UseVisualStyleBackColor = True
        '
        'chkpreducbcefetiva
        '
        Me.chkpreducbcefetiva.AutoSize = True
        Me.chkpreducbcefetiva.Location = New System.Drawing.Point(636, 24)
        Me.chkpreducbcefetiva.Name = "chkpreducbcefetiva"
        Me.chkpreducbcefetiva.Size = New System.Drawing.Size(111, 17)
        Me.chkpreducbcefetiva.TabIndex = 55
        Me.chkpreducbcefetiva.Text = "pReducBCEfetiva"
        Me.chkpreducbcefetiva.UseVisualStyleBackColor = True
        '
        'chkVar
        '
        Me.chkVar.AutoSize = True
        Me.chkVar.Location = New System.Drawing.Point(426, 62)
        Me.chkVar.Name = "chkVar"
        Me.chkVar.Size = New System.Drawing.Size(45, 17)
        Me.chkVar.TabIndex = 53
        Me.chkVar.Text = "Var."
        Me.chkVar.UseVisualStyleBackColor = True
        '
        'chkAtc
        '
        Me.chkAtc.AutoSize = True
        Me.chkAtc.Location = New System.Drawing.Point(366, 62)
        Me.chkAtc.Name = "chkAtc"
        Me.chkAtc.Size = New System.Drawing.Size(45, 17)
        Me.chkAtc.TabIndex = 52
        Me.chkAtc.Text = "Atc."
        Me.chkAtc.UseVisualStyleBackColor = True
        '
        'chkInd
        '
        Me.chkInd.AutoSize = True
        Me.chkInd.Location = New System.Drawing.Point(303, 62)
        Me.chkInd.Name = "chkInd"
        Me.chkInd.Size = New System.Drawing.Size(44, 17)
        Me.chkInd.TabIndex = 51
        Me.chkInd.Text = "Ind."
        Me.chkInd.UseVisualStyleBackColor = True
        '
        'DataGridView5
        '
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView5.Location = New System.Drawing.Point(14, 113)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.Size = New System.Drawing.Size(534, 67)
        Me.DataGridView5.TabIndex = 50
        '
        'chkcst
        '
        Me.chkcst.AutoSize = True
        Me.chkcst.Location = New System.Drawing.Point(11, 24)
        Me.chkcst.Name = "chkcst"
        Me.chkcst.Size = New System.Drawing.Size(47, 17)
        Me.chkcst.TabIndex = 46
        Me.chkcst.Text = "CST"
        Me.chkcst.UseVisualStyleBackColor = True
        '
        'chkfcpst
        '
        Me.chkfcpst.AutoSize = True
        Me.chkfcpst.Location = New System.Drawing.Point(381, 24)
        Me.chkfcpst.Name = "chkfcpst"
        Me.chkfcpst.Size = New System.Drawing.Size(63, 17)
        Me.chkfcpst.TabIndex = 45
        Me.chkfcpst.Text = "FCP ST"
        Me.chkfcpst.UseVisualStyleBackColor = True
        '
        'chkreducaost
        '
        Me.chkreducaost.AutoSize = True
        Me.chkreducaost.Location = New System.Drawing.Point(445, 24)
        Me.chkreducaost.Name = "chkreducaost"
        Me.chkreducaost.Size = New System.Drawing.Size(87, 17)
        Me.chkreducaost.TabIndex = 44
        Me.chkreducaost.Text = "Redução ST"
        Me.chkreducaost.UseVisualStyleBackColor = True
        '
        'chkaliquotast
        '
        Me.chkaliquotast.AutoSize = True
        Me.chkaliquotast.Location = New System.Drawing.Point(299, 24)
        Me.chkaliquotast.Name = "chkaliquotast"
        Me.chkaliquotast.Size = New System.Drawing.Size(81, 17)
        Me.chkaliquotast.TabIndex = 43
        Me.chkaliquotast.Text = "Aliquota ST"
        Me.chkaliquotast.UseVisualStyleBackColor = True
        '
        'btnvoltarcombo
        '
        Me.btnvoltarcombo.Image = My.Resources.Resources.Edit_UndoHS
        Me.btnvoltarcombo.Location = New System.Drawing.Point(793, 56)
        Me.btnvoltarcombo.Name = "btnvoltarcombo"
        Me.btnvoltarcombo.Size = New System.Drawing.Size(47, 23)
        Me.btnvoltarcombo.TabIndex = 42
        Me.btnvoltarcombo.UseVisualStyleBackColor = True
        '
        'btnSalvarCombo
        '
        Me.btnSalvarCombo.Image = My.Resources.Resources.saveHS
        Me.btnSalvarCombo.Location = New System.Drawing.Point(739, 56)
        Me.btnSalvarCombo.Name = "btnSalvarCombo"
        Me.btnSalvarCombo.Size = New System.Drawing.Size(50, 23)
        Me.btnSalvarCombo.TabIndex = 41
        Me.btnSalvarCombo.UseVisualStyleBackColor = True
        '
        'txtaddcombo
        '
        Me.txtaddcombo.Location = New System.Drawing.Point(479, 59)
        Me.txtaddcombo.Name = "txtaddcombo"
        Me.txtaddcombo.Size = New System.Drawing.Size(254, 20)
        Me.txtaddcombo.TabIndex = 40
        '
        'chkiva
        '
        Me.chkiva.AutoSize = True
        Me.chkiva.Location = New System.Drawing.Point(252, 24)
        Me.chkiva.Name = "chkiva"
        Me.chkiva.Size = New System.Drawing.Size(43, 17)
        Me.chkiva.TabIndex = 39
        Me.chkiva.Text = "IVA"
        Me.chkiva.UseVisualStyleBackColor = True
        '
        'chkfcp
        '
        Me.chkfcp.AutoSize = True
        Me.chkfcp.Location = New System.Drawing.Point(127, 24)
        Me.chkfcp.Name = "chkfcp"
        Me.chkfcp.Size = New System.Drawing.Size(46, 17)
        Me.chkfcp.TabIndex = 38
        Me.chkfcp.Text = "FCP"
        Me.chkfcp.UseVisualStyleBackColor = True
        '
        'chkreducao
        '
        Me.chkreducao.AutoSize = True
        Me.chkreducao.Location = New System.Drawing.Point(178, 24)
        Me.chkreducao.Name = "chkreducao"
        Me.chkreducao.Size = New System.Drawing.Size(70, 17)
        Me.chkreducao.TabIndex = 37
        Me.chkreducao.Text = "Redução"
        Me.chkreducao.UseVisualStyleBackColor = True
        '
        'chkaliquota
        '
        Me.chkaliquota.AutoSize = True
        Me.chkaliquota.Location = New System.Drawing.Point(59, 24)
        Me.chkaliquota.Name = "chkaliquota"
        Me.chkaliquota.Size = New System.Drawing.Size(64, 17)
        Me.chkaliquota.TabIndex = 36
        Me.chkaliquota.Text = "Aliquota"
        Me.chkaliquota.UseVisualStyleBackColor = True
        '
        'GroupBoxNovo
        '
        Me.GroupBoxNovo.Controls.Add(Me.CBCFOP)
        Me.GroupBoxNovo.Controls.Add(Me.GroupBox1)
        Me.GroupBoxNovo.Controls.Add(Me.Label23)
        Me.GroupBoxNovo.Controls.Add(Me.btnCancelarCenario)
        Me.GroupBoxNovo.Controls.Add(Me.btnSalvarCenario)
        Me.GroupBoxNovo.Controls.Add(Me.CBTrib4)
        Me.GroupBoxNovo.Controls.Add(Me.CBProdImp)
        Me.GroupBoxNovo.Controls.Add(Me.CBEmitSN)
        Me.GroupBoxNovo.Controls.Add(Me.CBDestinacao)
        Me.GroupBoxNovo.Controls.Add(Me.CBDestSN)
        Me.GroupBoxNovo.Controls.Add(Me.CBUFDest)
        Me.GroupBoxNovo.Controls.Add(Me.CBUFEmit)
        Me.GroupBoxNovo.Controls.Add(Me.CBAtivDest)
        Me.GroupBoxNovo.Controls.Add(Me.CBOperacao)
        Me.GroupBoxNovo.Controls.Add(Me.CBRegimeEspEmit)
        Me.GroupBoxNovo.Controls.Add(Me.CBAtivEmit)
        Me.GroupBoxNovo.Controls.Add(Me.Label11)
        Me.GroupBoxNovo.Controls.Add(Me.Label10)
        Me.GroupBoxNovo.Controls.Add(Me.Label9)
        Me.GroupBoxNovo.Controls.Add(Me.Label8)
        Me.GroupBoxNovo.Controls.Add(Me.Label7)
        Me.GroupBoxNovo.Controls.Add(Me.Label6)
        Me.GroupBoxNovo.Controls.Add(Me.Label5)
        Me.GroupBoxNovo.Controls.Add(Me.Label4)
        Me.GroupBoxNovo.Controls.Add(Me.Label3)
        Me.GroupBoxNovo.Controls.Add(Me.Label2)
        Me.GroupBoxNovo.Controls.Add(Me.Label1)
        Me.GroupBoxNovo.Location = New System.Drawing.Point(12, 443)
        Me.GroupBoxNovo.Name = "GroupBoxNovo"
        Me.GroupBoxNovo.Size = New System.Drawing.Size(1256, 99)
        Me.GroupBoxNovo.TabIndex = 22
        Me.GroupBoxNovo.TabStop = False
        Me.GroupBoxNovo.Text = "Novo Cenário"
        Me.GroupBoxNovo.Visible = False
        '
        'CBCFOP
        '
        Me.CBCFOP.Location = New System.Drawing.Point(1177, 40)
        Me.CBCFOP.Name = "CBCFOP"
        Me.CBCFOP.Size = New System.Drawing.Size(71, 20)
        Me.CBCFOP.TabIndex = 25
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(1194, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "CFOP"
        '
        'btnCancelarCenario
        '
        Me.btnCancelarCenario.Image = My.Resources.Resources.Edit_UndoHS
        Me.btnCancelarCenario.Location = New System.Drawing.Point(1208, 67)
        Me.btnCancelarCenario.Name = "btnCancelarCenario"
        Me.btnCancelarCenario.Size = New System.Drawing.Size(35, 23)
        Me.btnCancelarCenario.TabIndex = 23
        Me.btnCancelarCenario.UseVisualStyleBackColor = True
        '
        'btnSalvarCenario
        '
        Me.btnSalvarCenario.Image = My.Resources.Resources.saveHS
        Me.btnSalvarCenario.Location = New System.Drawing.Point(1168, 67)
        Me.btnSalvarCenario.Name = "btnSalvarCenario"
        Me.btnSalvarCenario.Size = New System.Drawing.Size(34, 23)
        Me.btnSalvarCenario.TabIndex = 22
        Me.btnSalvarCenario.UseVisualStyleBackColor = True
        '
        'CBTrib4
        '
        Me.CBTrib4.FormattingEnabled = True
        Me.CBTrib4.Location = New System.Drawing.Point(1111, 39)
        Me.CBTrib4.Name = "CBTrib4"
        Me.CBTrib4.Size = New System.Drawing.Size(61, 21)
        Me.CBTrib4.TabIndex = 21
        '
        'CBProdImp
        '
        Me.CBProdImp.FormattingEnabled = True
        Me.CBProdImp.Location = New System.Drawing.Point(1043, 40)
        Me.CBProdImp.Name = "CBProdImp"
        Me.CBProdImp.Size = New System.Drawing.Size(61, 21)
        Me.CBProdImp.TabIndex = 20
        '
        'CBEmitSN
        '
        Me.CBEmitSN.FormattingEnabled = True
        Me.CBEmitSN.Location = New System.Drawing.Point(968, 40)
        Me.CBEmitSN.Name = "CBEmitSN"
        Me.CBEmitSN.Size = New System.Drawing.Size(69, 21)
        Me.CBEmitSN.TabIndex = 19
        '
        'CBDestinacao
        '
        Me.CBDestinacao.FormattingEnabled = True
        Me.CBDestinacao.Location = New System.Drawing.Point(843, 40)
        Me.CBDestinacao.Name = "CBDestinacao"
        Me.CBDestinacao.Size = New System.Drawing.Size(120, 21)
        Me.CBDestinacao.TabIndex = 18
        '
        'CBDestSN
        '
        Me.CBDestSN.FormattingEnabled = True
        Me.CBDestSN.Location = New System.Drawing.Point(782, 40)
        Me.CBDestSN.Name = "CBDestSN"
        Me.CBDestSN.Size = New System.Drawing.Size(55, 21)
        Me.CBDestSN.TabIndex = 17
        '
        'CBUFDest
        '
        Me.CBUFDest.FormattingEnabled = True
        Me.CBUFDest.Location = New System.Drawing.Point(556, 40)
        Me.CBUFDest.Name = "CBUFDest"
        Me.CBUFDest.Size = New System.Drawing.Size(57, 21)
        Me.CBUFDest.TabIndex = 16
        '
        'CBUFEmit
        '
        Me.CBUFEmit.FormattingEnabled = True
        Me.CBUFEmit.Location = New System.Drawing.Point(488, 40)
        Me.CBUFEmit.Name = "CBUFEmit"
        Me.CBUFEmit.Size = New System.Drawing.Size(62, 21)
        Me.CBUFEmit.TabIndex = 15
        '
        'CBAtivDest
        '
        Me.CBAtivDest.FormattingEnabled = True
        Me.CBAtivDest.Location = New System.Drawing.Point(618, 40)
        Me.CBAtivDest.Name = "CBAtivDest"
        Me.CBAtivDest.Size = New System.Drawing.Size(159, 21)
        Me.CBAtivDest.TabIndex = 14
        '
        'CBOperacao
        '
        Me.CBOperacao.FormattingEnabled = True
        Me.CBOperacao.Location = New System.Drawing.Point(330, 40)
        Me.CBOperacao.Name = "CBOperacao"
        Me.CBOperacao.Size = New System.Drawing.Size(153, 21)
        Me.CBOperacao.TabIndex = 13
        '
        'CBRegimeEspEmit
        '
        Me.CBRegimeEspEmit.FormattingEnabled = True
        Me.CBRegimeEspEmit.Location = New System.Drawing.Point(174, 40)
        Me.CBRegimeEspEmit.Name = "CBRegimeEspEmit"
        Me.CBRegimeEspEmit.Size = New System.Drawing.Size(152, 21)
        Me.CBRegimeEspEmit.TabIndex = 12
        '
        'CBAtivEmit
        '
        Me.CBAtivEmit.FormattingEnabled = True
        Me.CBAtivEmit.Location = New System.Drawing.Point(5, 40)
        Me.CBAtivEmit.Name = "CBAtivEmit"
        Me.CBAtivEmit.Size = New System.Drawing.Size(163, 21)
        Me.CBAtivEmit.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(1121, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Trib 4%"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(1049, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Prod Imp"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(969, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Emitente SN"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(873, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Destinação"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(786, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Dest SN"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(644, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Atividade Destinatário"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(561, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "UF Dest"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(498, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "UF Emit"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(376, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Operação"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(186, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Regime Especial Emitente"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Atividade Emitente"
        '
        'GroupBoxResultado
        '
        Me.GroupBoxResultado.Controls.Add(Me.Label27)
        Me.GroupBoxResultado.Controls.Add(Me.ProgressBar3)
        Me.GroupBoxResultado.Controls.Add(Me.ProgressBar2)
        Me.GroupBoxResultado.Controls.Add(Me.btnExcel)
        Me.GroupBoxResultado.Controls.Add(Me.btnCenariosMaisImpostos)
        Me.GroupBoxResultado.Controls.Add(Me.Label26)
        Me.GroupBoxResultado.Controls.Add(Me.DataGridView4)
        Me.GroupBoxResultado.Controls.Add(Me.Label25)
        Me.GroupBoxResultado.Controls.Add(Me.Label24)
        Me.GroupBoxResultado.Controls.Add(Me.DataGridView3)
        Me.GroupBoxResultado.Controls.Add(Me.DataGridView2)
        Me.GroupBoxResultado.Controls.Add(Me.txtReferencial)
        Me.GroupBoxResultado.Controls.Add(Me.Label34)
        Me.GroupBoxResultado.Location = New System.Drawing.Point(12, 268)
        Me.GroupBoxResultado.Name = "GroupBoxResultado"
        Me.GroupBoxResultado.Size = New System.Drawing.Size(1256, 338)
        Me.GroupBoxResultado.TabIndex = 23
        Me.GroupBoxResultado.TabStop = False
        Me.GroupBoxResultado.Text = "Resultado dos Cenários"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(294, 23)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(465, 13)
        Me.Label27.TabIndex = 33
        Me.Label27.Text = "(Duplo Click na linha do Cenário para ver os impostos retornados do referencial )"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ProgressBar3
        '
        Me.ProgressBar3.Location = New System.Drawing.Point(1004, 32)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(239, 10)
        Me.ProgressBar3.TabIndex = 32
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(1004, 9)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(239, 20)
        Me.ProgressBar2.TabIndex = 31
        '
        'btnExcel
        '
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.Location = New System.Drawing.Point(26, 284)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(43, 22)
        Me.btnExcel.TabIndex = 30
        Me.btnExcel.Tag = "Exportar Excel"
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnCenariosMaisImpostos
        '
        Me.btnCenariosMaisImpostos.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnCenariosMaisImpostos.Location = New System.Drawing.Point(26, 256)
        Me.btnCenariosMaisImpostos.Name = "btnCenariosMaisImpostos"
        Me.btnCenariosMaisImpostos.Size = New System.Drawing.Size(43, 22)
        Me.btnCenariosMaisImpostos.TabIndex = 29
        Me.btnCenariosMaisImpostos.Tag = "Processar Multiplos"
        Me.btnCenariosMaisImpostos.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(23, 229)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 13)
        Me.Label26.TabIndex = 28
        Me.Label26.Text = "Cliente :"
        '
        'DataGridView4
        '
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Location = New System.Drawing.Point(91, 230)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.Size = New System.Drawing.Size(1150, 99)
        Me.DataGridView4.TabIndex = 27
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(27, 138)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(58, 13)
        Me.Label25.TabIndex = 26
        Me.Label25.Text = "Destino :"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(31, 51)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(54, 13)
        Me.Label24.TabIndex = 25
        Me.Label24.Text = "Origem :"
        '
        'DataGridView3
        '
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Location = New System.Drawing.Point(91, 138)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(1150, 82)
        Me.DataGridView3.TabIndex = 24
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(91, 45)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(1150, 84)
        Me.DataGridView2.TabIndex = 23
        '
        'txtReferencial
        '
        Me.txtReferencial.Location = New System.Drawing.Point(91, 19)
        Me.txtReferencial.Name = "txtReferencial"
        Me.txtReferencial.Size = New System.Drawing.Size(191, 20)
        Me.txtReferencial.TabIndex = 21
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 23)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(80, 13)
        Me.Label34.TabIndex = 20
        Me.Label34.Text = "Referencial :"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnTestes
        '
        Me.btnTestes.Location = New System.Drawing.Point(920, 2)
        Me.btnTestes.Name = "btnTestes"
        Me.btnTestes.Size = New System.Drawing.Size(75, 23)
        Me.btnTestes.TabIndex = 24
        Me.btnTestes.Text = "Teste"
        Me.btnTestes.UseVisualStyleBackColor = True
        '
        'lblqtderegistros
        '
        Me.lblqtderegistros.AutoSize = True
        Me.lblqtderegistros.Location = New System.Drawing.Point(1133, 12)
        Me.lblqtderegistros.Name = "lblqtderegistros"
        Me.lblqtderegistros.Size = New System.Drawing.Size(98, 13)
        Me.lblqtderegistros.TabIndex = 26
        Me.lblqtderegistros.Text = "Qtde de Registros :"
        '
        'GroupBoxSelecao
        '
        Me.GroupBoxSelecao.Controls.Add(Me.CBColpAliqICMSEfetiva)
        Me.GroupBoxSelecao.Controls.Add(Me.CBColpReducBCEfetiva)
        Me.GroupBoxSelecao.Controls.Add(Me.CBLimpar)
        Me.GroupBoxSelecao.Controls.Add(Me.btnCancelar)
        Me.GroupBoxSelecao.Controls.Add(Me.btnOK)
        Me.GroupBoxSelecao.Controls.Add(Me.CBColCST)
        Me.GroupBoxSelecao.Controls.Add(Me.CBColFCPST)
        Me.GroupBoxSelecao.Controls.Add(Me.CBColReducaoST)
        Me.GroupBoxSelecao.Controls.Add(Me.CBColAliquotaST)
        Me.GroupBoxSelecao.Controls.Add(Me.CBColIva)
        Me.GroupBoxSelecao.Controls.Add(Me.CBColFCP)
        Me.GroupBoxSelecao.Controls.Add(Me.CBColReducao)
        Me.GroupBoxSelecao.Controls.Add(Me.CBColAliquota)
        Me.GroupBoxSelecao.Location = New System.Drawing.Point(469, 183)
        Me.GroupBoxSelecao.Name = "GroupBoxSelecao"
        Me.GroupBoxSelecao.Size = New System.Drawing.Size(316, 227)
        Me.GroupBoxSelecao.TabIndex = 29
        Me.GroupBoxSelecao.TabStop = False
        Me.GroupBoxSelecao.Text = "Seleção das Colunas para Aplicar as Regras"
        '
        'CBColpAliqICMSEfetiva
        '
        Me.CBColpAliqICMSEfetiva.AutoSize = True
        Me.CBColpAliqICMSEfetiva.Location = New System.Drawing.Point(35, 208)
        Me.CBColpAliqICMSEfetiva.Name = "CBColpAliqICMSEfetiva"
        Me.CBColpAliqICMSEfetiva.Size = New System.Drawing.Size(108, 17)
        Me.CBColpAliqICMSEfetiva.TabIndex = 13
        Me.CBColpAliqICMSEfetiva.Text = "pAliqICMSEfetiva"
        Me.CBColpAliqICMSEfetiva.UseVisualStyleBackColor = True
        '
        'CBColpReducBCEfetiva
        '
        Me.CBColpReducBCEfetiva.AutoSize = True
        Me.CBColpReducBCEfetiva.Location = New System.Drawing.Point(35, 190)
        Me.CBColpReducBCEfetiva.Name = "CBColpReducBCEfetiva"
        Me.CBColpReducBCEfetiva.Size = New System.Drawing.Size(111, 17)
        Me.CBColpReducBCEfetiva.TabIndex = 12
        Me.CBColpReducBCEfetiva.Text = "pReducBCEfetiva"
        Me.CBColpReducBCEfetiva.UseVisualStyleBackColor = True
        '
        'CBLimpar
        '
        Me.CBLimpar.AutoSize = True
        Me.CBLimpar.Location = New System.Drawing.Point(232, 166)
        Me.CBLimpar.Name = "CBLimpar"
        Me.CBLimpar.Size = New System.Drawing.Size(79, 17)
        Me.CBLimpar.TabIndex = 10
        Me.CBLimpar.Text = "Limpar Grid"
        Me.CBLimpar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(232, 189)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(79, 30)
        Me.btnCancelar.TabIndex = 9
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(151, 189)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(79, 30)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'CBColCST
        '
        Me.CBColCST.AutoSize = True
        Me.CBColCST.Location = New System.Drawing.Point(35, 154)
        Me.CBColCST.Name = "CBColCST"
        Me.CBColCST.Size = New System.Drawing.Size(47, 17)
        Me.CBColCST.TabIndex = 7
        Me.CBColCST.Text = "CST"
        Me.CBColCST.UseVisualStyleBackColor = True
        '
        'CBColFCPST
        '
        Me.CBColFCPST.AutoSize = True
        Me.CBColFCPST.Location = New System.Drawing.Point(35, 136)
        Me.CBColFCPST.Name = "CBColFCPST"
        Me.CBColFCPST.Size = New System.Drawing.Size(63, 17)
        Me.CBColFCPST.TabIndex = 6
        Me.CBColFCPST.Text = "FCP ST"
        Me.CBColFCPST.UseVisualStyleBackColor = True
        '
        'CBColReducaoST
        '
        Me.CBColReducaoST.AutoSize = True
        Me.CBColReducaoST.Location = New System.Drawing.Point(35, 118)
        Me.CBColReducaoST.Name = "CBColReducaoST"
        Me.CBColReducaoST.Size = New System.Drawing.Size(87, 17)
        Me.CBColReducaoST.TabIndex = 5
        Me.CBColReducaoST.Text = "Redução ST"
        Me.CBColReducaoST.UseVisualStyleBackColor = True
        '
        'CBColAliquotaST
        '
        Me.CBColAliquotaST.AutoSize = True
        Me.CBColAliquotaST.Location = New System.Drawing.Point(35, 100)
        Me.CBColAliquotaST.Name = "CBColAliquotaST"
        Me.CBColAliquotaST.Size = New System.Drawing.Size(81, 17)
        Me.CBColAliquotaST.TabIndex = 4
        Me.CBColAliquotaST.Text = "Aliquota ST"
        Me.CBColAliquotaST.UseVisualStyleBackColor = True
        '
        'CBColIva
        '
        Me.CBColIva.AutoSize = True
        Me.CBColIva.Location = New System.Drawing.Point(35, 81)
        Me.CBColIva.Name = "CBColIva"
        Me.CBColIva.Size = New System.Drawing.Size(43, 17)
        Me.CBColIva.TabIndex = 3
        Me.CBColIva.Text = "IVA"
        Me.CBColIva.UseVisualStyleBackColor = True
        '
        'CBColFCP
        '
        Me.CBColFCP.AutoSize = True
        Me.CBColFCP.Location = New System.Drawing.Point(35, 62)
        Me.CBColFCP.Name = "CBColFCP"
        Me.CBColFCP.Size = New System.Drawing.Size(46, 17)
        Me.CBColFCP.TabIndex = 2
        Me.CBColFCP.Text = "FCP"
        Me.CBColFCP.UseVisualStyleBackColor = True
        '
        'CBColReducao
        '
        Me.CBColReducao.AutoSize = True
        Me.CBColReducao.Location = New System.Drawing.Point(35, 43)
        Me.CBColReducao.Name = "CBColReducao"
        Me.CBColReducao.Size = New System.Drawing.Size(70, 17)
        Me.CBColReducao.TabIndex = 1
        Me.CBColReducao.Text = "Redução"
        Me.CBColReducao.UseVisualStyleBackColor = True
        '
        'CBColAliquota
        '
        Me.CBColAliquota.AutoSize = True
        Me.CBColAliquota.Location = New System.Drawing.Point(35, 24)
        Me.CBColAliquota.Name = "CBColAliquota"
        Me.CBColAliquota.Size = New System.Drawing.Size(64, 17)
        Me.CBColAliquota.TabIndex = 0
        Me.CBColAliquota.Text = "Aliquota"
        Me.CBColAliquota.UseVisualStyleBackColor = True
        '
        'EFDMatrizCenarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1284, 632)
        Me.Controls.Add(Me.GroupBoxSelecao)
        Me.Controls.Add(Me.lblqtderegistros)
        Me.Controls.Add(Me.GroupAddCombo)
        Me.Controls.Add(Me.btnTestes)
        Me.Controls.Add(Me.GroupBoxResultado)
        Me.Controls.Add(Me.GroupBoxNovo)
        Me.Controls.Add(Me.GroupBoxFiltro)
        Me.Controls.Add(Me.ToolStrip3)
        Me.Controls.Add(Me.dtgCenario)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EFDMatrizCenarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EFDMatrizCenariosICMS"
        CType(Me.dtgCenario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgICMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgUF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgCFOP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxFiltro.ResumeLayout(False)
        Me.GroupBoxFiltro.PerformLayout()
        Me.GroupAddCombo.ResumeLayout(False)
        Me.GroupAddCombo.PerformLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxNovo.ResumeLayout(False)
        Me.GroupBoxNovo.PerformLayout()
        Me.GroupBoxResultado.ResumeLayout(False)
        Me.GroupBoxResultado.PerformLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSelecao.ResumeLayout(False)
        Me.GroupBoxSelecao.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
