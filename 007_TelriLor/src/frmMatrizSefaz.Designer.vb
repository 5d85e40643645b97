Partial Class frmMatrizSefaz
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado utilizando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMatrizSefaz))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopiar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuColar = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbUF = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbFiltroData = New System.Windows.Forms.ToolStripComboBox()
        Me.txtData = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFiltros = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAdicionar = New System.Windows.Forms.ToolStripButton()
        Me.btnCopyPasteUF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEditar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConsistir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExportExcel = New System.Windows.Forms.ToolStripButton()
        Me.btnUploadExcel = New System.Windows.Forms.ToolStripButton()
        Me.btnAplicarParaProducao = New System.Windows.Forms.ToolStripButton()
        Me.mnuPopup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopiarReferencial = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDuplicarLinha = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCopiarObservaçãoParaOutrasUFDoReferencial = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCopiarCESTSaidaDoReferencial = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCopiarSegmentoDoReferencial = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFiltroTAG = New System.Windows.Forms.TextBox()
        Me.chkInter = New System.Windows.Forms.CheckBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblBebida = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblOBS = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblDescricaoCapitulo = New System.Windows.Forms.Label()
        Me.lblDescricaoItem = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnDesconsiderar = New System.Windows.Forms.Button()
        Me.txtNCMDesconsiderar = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnMultiplos = New System.Windows.Forms.Button()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblDataHoraRevisaoIntegral = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkVarejo = New System.Windows.Forms.CheckBox()
        Me.chkAtacado = New System.Windows.Forms.CheckBox()
        Me.chkIndustria = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkVarejoInter = New System.Windows.Forms.CheckBox()
        Me.chkAtacadoInter = New System.Windows.Forms.CheckBox()
        Me.chkIndustriaInter = New System.Windows.Forms.CheckBox()
        Me.btnchk = New System.Windows.Forms.Button()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.mnuPopup.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(823, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Visualizar Colunas:"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 6)
        Me.ToolStripSeparator1.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(46, 19)
        Me.ToolStripMenuItem2.Text = "Copiar"
        Me.ToolStripMenuItem2.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(39, 19)
        Me.ToolStripMenuItem4.Text = "Colar"
        Me.ToolStripMenuItem4.Visible = False
        '
        'mnuCopiar
        '
        Me.mnuCopiar.Margin = New System.Windows.Forms.Padding(100, 500, 0, 0)
        Me.mnuCopiar.Name = "mnuCopiar"
        Me.mnuCopiar.Padding = New System.Windows.Forms.Padding(0)
        Me.mnuCopiar.Size = New System.Drawing.Size(105, 20)
        Me.mnuCopiar.Text = "Copiar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 6)
        '
        'mnuColar
        '
        Me.mnuColar.Name = "mnuColar"
        Me.mnuColar.Padding = New System.Windows.Forms.Padding(0)
        Me.mnuColar.Size = New System.Drawing.Size(105, 20)
        Me.mnuColar.Text = "Colar"
        '
        'DataGridView1
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.Location = New System.Drawing.Point(0, 155)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.Size = New System.Drawing.Size(1302, 401)
        Me.DataGridView1.TabIndex = 0
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator4, Me.ToolStripLabel1, Me.cmbUF, Me.ToolStripSeparator18, Me.ToolStripLabel3, Me.ToolStripSeparator5, Me.cmbFiltroData, Me.txtData, Me.ToolStripSeparator17, Me.btnPesquisar, Me.ToolStripSeparator7, Me.btnFiltros, Me.ToolStripSeparator13, Me.btnAdicionar, Me.btnCopyPasteUF, Me.ToolStripSeparator8, Me.btnEditar, Me.ToolStripSeparator10, Me.btnConsistir, Me.ToolStripSeparator14, Me.btnSalvar, Me.ToolStripSeparator11, Me.btnExcluir, Me.ToolStripSeparator6, Me.btnExportExcel, Me.btnUploadExcel, Me.btnAplicarParaProducao})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1304, 25)
        Me.ToolStrip.TabIndex = 9
        Me.ToolStrip.Text = "ToolStrip1"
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(24, 22)
        Me.ToolStripLabel1.Text = "UF:"
        Me.ToolStripLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'cmbUF
        '
        Me.cmbUF.AutoSize = False
        Me.cmbUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(55, 23)
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel3.Text = "Filtros:"
        Me.ToolStripLabel3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'cmbFiltroData
        '
        Me.cmbFiltroData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroData.Name = "cmbFiltroData"
        Me.cmbFiltroData.Size = New System.Drawing.Size(250, 25)
        '
        'txtData
        '
        Me.txtData.AutoSize = False
        Me.txtData.Enabled = False
        Me.txtData.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.MaxLength = 10
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(80, 19)
        Me.txtData.Text = "__/__/____"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'btnPesquisar
        '
        Me.btnPesquisar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPesquisar.Image = CType(resources.GetObject("btnPesquisar.Image"), System.Drawing.Image)
        Me.btnPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(23, 22)
        Me.btnPesquisar.Text = "ToolStripButton1"
        Me.btnPesquisar.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnFiltros
        '
        Me.btnFiltros.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFiltros.Image = CType(resources.GetObject("btnFiltros.Image"), System.Drawing.Image)
        Me.btnFiltros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFiltros.Name = "btnFiltros"
        Me.btnFiltros.Size = New System.Drawing.Size(23, 22)
        Me.btnFiltros.Text = "ToolStripButton1"
        Me.btnFiltros.ToolTipText = "Filtros"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btnAdicionar
        '
        Me.btnAdicionar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAdicionar.Image = CType(resources.GetObject("btnAdicionar.Image"), System.Drawing.Image)
        Me.btnAdicionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAdicionar.Name = "btnAdicionar"
        Me.btnAdicionar.Size = New System.Drawing.Size(23, 22)
        Me.btnAdicionar.Text = "ToolStripButton1"
        Me.btnAdicionar.ToolTipText = "Adicionar Registros"
        '
        'btnCopyPasteUF
        '
        Me.btnCopyPasteUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCopyPasteUF.Image = CType(resources.GetObject("btnCopyPasteUF.Image"), System.Drawing.Image)
        Me.btnCopyPasteUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCopyPasteUF.Name = "btnCopyPasteUF"
        Me.btnCopyPasteUF.Size = New System.Drawing.Size(23, 22)
        Me.btnCopyPasteUF.Text = "Copiar Referencial da UF para NOVA UF"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'btnEditar
        '
        Me.btnEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEditar.Image = CType(resources.GetObject("btnEditar.Image"), System.Drawing.Image)
        Me.btnEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(23, 22)
        Me.btnEditar.Text = "ToolStripButton1"
        Me.btnEditar.ToolTipText = "Editar Registros"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'btnConsistir
        '
        Me.btnConsistir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConsistir.Image = CType(resources.GetObject("btnConsistir.Image"), System.Drawing.Image)
        Me.btnConsistir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConsistir.Name = "btnConsistir"
        Me.btnConsistir.Size = New System.Drawing.Size(23, 22)
        Me.btnConsistir.Text = "ToolStripButton1"
        Me.btnConsistir.ToolTipText = "Consistir Registro da GRID"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = CType(resources.GetObject("btnSalvar.Image"), System.Drawing.Image)
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton1"
        Me.btnSalvar.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = CType(resources.GetObject("btnExcluir.Image"), System.Drawing.Image)
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "ToolStripButton1"
        Me.btnExcluir.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnExportExcel
        '
        Me.btnExportExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcel.Image = CType(resources.GetObject("btnExportExcel.Image"), System.Drawing.Image)
        Me.btnExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcel.Text = "ToolStripButton2"
        Me.btnExportExcel.ToolTipText = "Exportar do Excel"
        '
        'btnUploadExcel
        '
        Me.btnUploadExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcel.Image = CType(resources.GetObject("btnUploadExcel.Image"), System.Drawing.Image)
        Me.btnUploadExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcel.Name = "btnUploadExcel"
        Me.btnUploadExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcel.Text = "ToolStripButton1"
        Me.btnUploadExcel.ToolTipText = "Importar do Excel"
        '
        'btnAplicarParaProducao
        '
        Me.btnAplicarParaProducao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAplicarParaProducao.Image = CType(resources.GetObject("btnAplicarParaProducao.Image"), System.Drawing.Image)
        Me.btnAplicarParaProducao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAplicarParaProducao.Name = "btnAplicarParaProducao"
        Me.btnAplicarParaProducao.Size = New System.Drawing.Size(23, 22)
        Me.btnAplicarParaProducao.Text = "Aplicar Para Produção"
        '
        'mnuPopup
        '
        Me.mnuPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopiarReferencial, Me.ToolStripMenuItem1, Me.mnuDuplicarLinha, Me.ToolStripMenuItem3, Me.btnCopiarObservaçãoParaOutrasUFDoReferencial, Me.btnCopiarCESTSaidaDoReferencial, Me.btnCopiarSegmentoDoReferencial})
        Me.mnuPopup.Name = "mnuPopup"
        Me.mnuPopup.Size = New System.Drawing.Size(332, 126)
        '
        'mnuCopiarReferencial
        '
        Me.mnuCopiarReferencial.Name = "mnuCopiarReferencial"
        Me.mnuCopiarReferencial.Size = New System.Drawing.Size(331, 22)
        Me.mnuCopiarReferencial.Text = "Copiar Referencial"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(328, 6)
        '
        'mnuDuplicarLinha
        '
        Me.mnuDuplicarLinha.Name = "mnuDuplicarLinha"
        Me.mnuDuplicarLinha.Size = New System.Drawing.Size(331, 22)
        Me.mnuDuplicarLinha.Text = "Duplicar Linha Selecionada"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(328, 6)
        '
        'btnCopiarObservaçãoParaOutrasUFDoReferencial
        '
        Me.btnCopiarObservaçãoParaOutrasUFDoReferencial.Name = "btnCopiarObservaçãoParaOutrasUFDoReferencial"
        Me.btnCopiarObservaçãoParaOutrasUFDoReferencial.Size = New System.Drawing.Size(331, 22)
        Me.btnCopiarObservaçãoParaOutrasUFDoReferencial.Text = "Copiar Observação para outras UF do Referencial"
        '
        'btnCopiarCESTSaidaDoReferencial
        '
        Me.btnCopiarCESTSaidaDoReferencial.Name = "btnCopiarCESTSaidaDoReferencial"
        Me.btnCopiarCESTSaidaDoReferencial.Size = New System.Drawing.Size(331, 22)
        Me.btnCopiarCESTSaidaDoReferencial.Text = "Copiar CEST Saída para outras UF do Referencial"
        '
        'btnCopiarSegmentoDoReferencial
        '
        Me.btnCopiarSegmentoDoReferencial.Name = "btnCopiarSegmentoDoReferencial"
        Me.btnCopiarSegmentoDoReferencial.Size = New System.Drawing.Size(331, 22)
        Me.btnCopiarSegmentoDoReferencial.Text = "Copiar Segmento para ouras UF do Referencial"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(708, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Filtrar TAGs:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFiltroTAG
        '
        Me.txtFiltroTAG.Location = New System.Drawing.Point(779, 33)
        Me.txtFiltroTAG.Name = "txtFiltroTAG"
        Me.txtFiltroTAG.Size = New System.Drawing.Size(210, 20)
        Me.txtFiltroTAG.TabIndex = 11
        '
        'chkInter
        '
        Me.chkInter.BackColor = System.Drawing.Color.LightYellow
        Me.chkInter.Checked = True
        Me.chkInter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInter.Location = New System.Drawing.Point(940, 5)
        Me.chkInter.Name = "chkInter"
        Me.chkInter.Size = New System.Drawing.Size(58, 17)
        Me.chkInter.TabIndex = 15
        Me.chkInter.Text = "InterEst"
        Me.chkInter.UseVisualStyleBackColor = False
        '
        'DataGridView2
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView2.Location = New System.Drawing.Point(15, 19)
        Me.DataGridView2.Name = "DataGridView2"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView2.Size = New System.Drawing.Size(101, 47)
        Me.DataGridView2.TabIndex = 131
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridView3)
        Me.GroupBox1.Controls.Add(Me.DataGridView2)
        Me.GroupBox1.Location = New System.Drawing.Point(701, 214)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(273, 81)
        Me.GroupBox1.TabIndex = 132
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Invisiveis"
        Me.GroupBox1.Visible = False
        '
        'DataGridView3
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView3.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView3.Location = New System.Drawing.Point(131, 19)
        Me.DataGridView3.Name = "DataGridView3"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView3.Size = New System.Drawing.Size(101, 47)
        Me.DataGridView3.TabIndex = 132
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblBebida)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.lblOBS)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblDescricaoCapitulo)
        Me.GroupBox2.Controls.Add(Me.lblDescricaoItem)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(6, 55)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1167, 94)
        Me.GroupBox2.TabIndex = 133
        Me.GroupBox2.TabStop = False
        '
        'lblBebida
        '
        Me.lblBebida.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblBebida.Location = New System.Drawing.Point(63, 54)
        Me.lblBebida.Name = "lblBebida"
        Me.lblBebida.Size = New System.Drawing.Size(1094, 15)
        Me.lblBebida.TabIndex = 2
        Me.lblBebida.Text = "lblBebida"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Bebida:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblOBS
        '
        Me.lblOBS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblOBS.Location = New System.Drawing.Point(63, 76)
        Me.lblOBS.Name = "lblOBS"
        Me.lblOBS.Size = New System.Drawing.Size(1094, 15)
        Me.lblOBS.TabIndex = 0
        Me.lblOBS.Text = "lblOBS"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Capítulo:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "OBS:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDescricaoCapitulo
        '
        Me.lblDescricaoCapitulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescricaoCapitulo.Location = New System.Drawing.Point(63, 13)
        Me.lblDescricaoCapitulo.Name = "lblDescricaoCapitulo"
        Me.lblDescricaoCapitulo.Size = New System.Drawing.Size(1094, 13)
        Me.lblDescricaoCapitulo.TabIndex = 0
        Me.lblDescricaoCapitulo.Text = "lblDescricaoCapitulo"
        '
        'lblDescricaoItem
        '
        Me.lblDescricaoItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescricaoItem.Location = New System.Drawing.Point(63, 32)
        Me.lblDescricaoItem.Name = "lblDescricaoItem"
        Me.lblDescricaoItem.Size = New System.Drawing.Size(1094, 13)
        Me.lblDescricaoItem.TabIndex = 0
        Me.lblDescricaoItem.Text = "lblDescricaoItem"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Item:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnDesconsiderar
        '
        Me.btnDesconsiderar.Location = New System.Drawing.Point(546, 31)
        Me.btnDesconsiderar.Name = "btnDesconsiderar"
        Me.btnDesconsiderar.Size = New System.Drawing.Size(140, 23)
        Me.btnDesconsiderar.TabIndex = 146
        Me.btnDesconsiderar.Text = "<- Desconsiderar Múltiplos"
        Me.btnDesconsiderar.UseVisualStyleBackColor = True
        '
        'txtNCMDesconsiderar
        '
        Me.txtNCMDesconsiderar.Location = New System.Drawing.Point(469, 33)
        Me.txtNCMDesconsiderar.Name = "txtNCMDesconsiderar"
        Me.txtNCMDesconsiderar.Size = New System.Drawing.Size(71, 20)
        Me.txtNCMDesconsiderar.TabIndex = 145
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(358, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 144
        Me.Label4.Text = "NCM Desconsiderar:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnMultiplos
        '
        Me.btnMultiplos.Location = New System.Drawing.Point(224, 30)
        Me.btnMultiplos.Name = "btnMultiplos"
        Me.btnMultiplos.Size = New System.Drawing.Size(125, 23)
        Me.btnMultiplos.TabIndex = 143
        Me.btnMultiplos.Text = "<- Selecionar Múltiplos"
        Me.btnMultiplos.UseVisualStyleBackColor = True
        '
        'txtNCM
        '
        Me.txtNCM.Location = New System.Drawing.Point(122, 32)
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(86, 20)
        Me.txtNCM.TabIndex = 142
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 141
        Me.Label2.Text = "NCM Selecionar:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1179, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 13)
        Me.Label8.TabIndex = 147
        Me.Label8.Text = "Última Revisão Integral"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDataHoraRevisaoIntegral
        '
        Me.lblDataHoraRevisaoIntegral.Location = New System.Drawing.Point(1177, 103)
        Me.lblDataHoraRevisaoIntegral.Name = "lblDataHoraRevisaoIntegral"
        Me.lblDataHoraRevisaoIntegral.Size = New System.Drawing.Size(118, 13)
        Me.lblDataHoraRevisaoIntegral.TabIndex = 148
        Me.lblDataHoraRevisaoIntegral.Text = "dd/MM/yyyy HH:mm:ss"
        Me.lblDataHoraRevisaoIntegral.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkVarejo)
        Me.GroupBox3.Controls.Add(Me.chkAtacado)
        Me.GroupBox3.Controls.Add(Me.chkIndustria)
        Me.GroupBox3.Location = New System.Drawing.Point(1145, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(147, 41)
        Me.GroupBox3.TabIndex = 149
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Estaduais "
        '
        'chkVarejo
        '
        Me.chkVarejo.BackColor = System.Drawing.Color.LightCyan
        Me.chkVarejo.Checked = True
        Me.chkVarejo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVarejo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVarejo.Location = New System.Drawing.Point(99, 19)
        Me.chkVarejo.Name = "chkVarejo"
        Me.chkVarejo.Size = New System.Drawing.Size(45, 17)
        Me.chkVarejo.TabIndex = 17
        Me.chkVarejo.Text = "Var"
        Me.chkVarejo.UseVisualStyleBackColor = False
        '
        'chkAtacado
        '
        Me.chkAtacado.BackColor = System.Drawing.Color.MistyRose
        Me.chkAtacado.Checked = True
        Me.chkAtacado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtacado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAtacado.Location = New System.Drawing.Point(52, 19)
        Me.chkAtacado.Name = "chkAtacado"
        Me.chkAtacado.Size = New System.Drawing.Size(45, 17)
        Me.chkAtacado.TabIndex = 16
        Me.chkAtacado.Text = "Atc"
        Me.chkAtacado.UseVisualStyleBackColor = False
        '
        'chkIndustria
        '
        Me.chkIndustria.BackColor = System.Drawing.Color.Thistle
        Me.chkIndustria.Checked = True
        Me.chkIndustria.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIndustria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIndustria.Location = New System.Drawing.Point(3, 19)
        Me.chkIndustria.Name = "chkIndustria"
        Me.chkIndustria.Size = New System.Drawing.Size(45, 17)
        Me.chkIndustria.TabIndex = 15
        Me.chkIndustria.Text = "Ind"
        Me.chkIndustria.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkVarejoInter)
        Me.GroupBox4.Controls.Add(Me.chkAtacadoInter)
        Me.GroupBox4.Controls.Add(Me.chkIndustriaInter)
        Me.GroupBox4.Location = New System.Drawing.Point(995, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(147, 41)
        Me.GroupBox4.TabIndex = 150
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Inter Estaduais "
        '
        'chkVarejoInter
        '
        Me.chkVarejoInter.AutoSize = True
        Me.chkVarejoInter.BackColor = System.Drawing.Color.LightCyan
        Me.chkVarejoInter.Checked = True
        Me.chkVarejoInter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVarejoInter.Location = New System.Drawing.Point(96, 18)
        Me.chkVarejoInter.Name = "chkVarejoInter"
        Me.chkVarejoInter.Size = New System.Drawing.Size(42, 17)
        Me.chkVarejoInter.TabIndex = 2
        Me.chkVarejoInter.Text = "Var"
        Me.chkVarejoInter.UseVisualStyleBackColor = False
        '
        'chkAtacadoInter
        '
        Me.chkAtacadoInter.AutoSize = True
        Me.chkAtacadoInter.BackColor = System.Drawing.Color.MistyRose
        Me.chkAtacadoInter.Checked = True
        Me.chkAtacadoInter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtacadoInter.Location = New System.Drawing.Point(51, 18)
        Me.chkAtacadoInter.Name = "chkAtacadoInter"
        Me.chkAtacadoInter.Size = New System.Drawing.Size(42, 17)
        Me.chkAtacadoInter.TabIndex = 1
        Me.chkAtacadoInter.Text = "Atc"
        Me.chkAtacadoInter.UseVisualStyleBackColor = False
        '
        'chkIndustriaInter
        '
        Me.chkIndustriaInter.AutoSize = True
        Me.chkIndustriaInter.BackColor = System.Drawing.Color.Thistle
        Me.chkIndustriaInter.Checked = True
        Me.chkIndustriaInter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIndustriaInter.Location = New System.Drawing.Point(4, 18)
        Me.chkIndustriaInter.Name = "chkIndustriaInter"
        Me.chkIndustriaInter.Size = New System.Drawing.Size(41, 17)
        Me.chkIndustriaInter.TabIndex = 0
        Me.chkIndustriaInter.Text = "Ind"
        Me.chkIndustriaInter.UseVisualStyleBackColor = False
        '
        'btnchk
        '
        Me.btnchk.Location = New System.Drawing.Point(1197, 47)
        Me.btnchk.Name = "btnchk"
        Me.btnchk.Size = New System.Drawing.Size(73, 23)
        Me.btnchk.TabIndex = 151
        Me.btnchk.Text = "Unchecked"
        Me.btnchk.UseVisualStyleBackColor = True
        '
        'dtpData
        '
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData.Location = New System.Drawing.Point(426, 3)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(80, 20)
        Me.dtpData.TabIndex = 153
        '
        'frmMatrizSefaz
        '
        Me.ClientSize = New System.Drawing.Size(1304, 573)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpData)
        Me.Controls.Add(Me.btnchk)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.chkInter)
        Me.Controls.Add(Me.lblDataHoraRevisaoIntegral)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtNCM)
        Me.Controls.Add(Me.btnDesconsiderar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNCMDesconsiderar)
        Me.Controls.Add(Me.btnMultiplos)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.txtFiltroTAG)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMatrizSefaz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(TelriLor) - Manutenção da Matriz de Impostos SEFAZ"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.mnuPopup.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
