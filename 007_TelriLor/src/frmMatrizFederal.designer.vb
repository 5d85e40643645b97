Partial Class frmMatrizFederal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkComuns = New System.Windows.Forms.CheckBox()
        Me.chkVarejo = New System.Windows.Forms.CheckBox()
        Me.chkAtacado = New System.Windows.Forms.CheckBox()
        Me.chkIndustria = New System.Windows.Forms.CheckBox()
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
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEditar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConsistir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExportExcel = New System.Windows.Forms.ToolStripButton()
        Me.btnUploadExcel = New System.Windows.Forms.ToolStripButton()
        Me.btnAplicarParaProducao = New System.Windows.Forms.ToolStripButton()
        Me.mnuPopup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopiarReferencial = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDuplicarLinha = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtFiltroTAG = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnMultiplos = New System.Windows.Forms.Button()
        Me.btnDesconsiderar = New System.Windows.Forms.Button()
        Me.txtNCMDesconsiderar = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDataHoraRevisaoIntegral = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtOBS = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblBebida = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblDescricaoCapitulo = New System.Windows.Forms.Label()
        Me.lblDescricaoItem = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.mnuPopup.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(9, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Visualizar Colunas:"
        'chkComuns
        Me.chkComuns.BackColor = System.Drawing.Color.LightYellow
        Me.chkComuns.Checked = True
        Me.chkComuns.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkComuns.Location = New System.Drawing.Point(126, 6)
        Me.chkComuns.Name = "chkComuns"
        Me.chkComuns.Size = New System.Drawing.Size(66, 17)
        Me.chkComuns.TabIndex = 6
        Me.chkComuns.Text = "Comuns"
        Me.chkComuns.UseVisualStyleBackColor = False
        'chkVarejo
        Me.chkVarejo.BackColor = System.Drawing.Color.LightCyan
        Me.chkVarejo.Checked = True
        Me.chkVarejo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVarejo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVarejo.Location = New System.Drawing.Point(294, 6)
        Me.chkVarejo.Name = "chkVarejo"
        Me.chkVarejo.Size = New System.Drawing.Size(45, 17)
        Me.chkVarejo.TabIndex = 6
        Me.chkVarejo.Text = "Var"
        Me.chkVarejo.UseVisualStyleBackColor = False
        'chkAtacado
        Me.chkAtacado.BackColor = System.Drawing.Color.MistyRose
        Me.chkAtacado.Checked = True
        Me.chkAtacado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtacado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAtacado.Location = New System.Drawing.Point(247, 6)
        Me.chkAtacado.Name = "chkAtacado"
        Me.chkAtacado.Size = New System.Drawing.Size(45, 17)
        Me.chkAtacado.TabIndex = 6
        Me.chkAtacado.Text = "Atc"
        Me.chkAtacado.UseVisualStyleBackColor = False
        'chkIndustria
        Me.chkIndustria.BackColor = System.Drawing.Color.Thistle
        Me.chkIndustria.Checked = True
        Me.chkIndustria.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIndustria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIndustria.Location = New System.Drawing.Point(198, 6)
        Me.chkIndustria.Name = "chkIndustria"
        Me.chkIndustria.Size = New System.Drawing.Size(45, 17)
        Me.chkIndustria.TabIndex = 6
        Me.chkIndustria.Text = "Ind"
        Me.chkIndustria.UseVisualStyleBackColor = False
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 6)
        Me.ToolStripSeparator1.Visible = False
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 6)
        Me.ToolStripSeparator2.Visible = False
        'ToolStripMenuItem2
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(46, 19)
        Me.ToolStripMenuItem2.Text = "Copiar"
        Me.ToolStripMenuItem2.Visible = False
        'ToolStripMenuItem4
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(39, 19)
        Me.ToolStripMenuItem4.Text = "Colar"
        Me.ToolStripMenuItem4.Visible = False
        'mnuCopiar
        Me.mnuCopiar.Name = "mnuCopiar"
        Me.mnuCopiar.Padding = New System.Windows.Forms.Padding(0)
        Me.mnuCopiar.Size = New System.Drawing.Size(105, 20)
        Me.mnuCopiar.Text = "Copiar"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 6)
        'mnuColar
        Me.mnuColar.Name = "mnuColar"
        Me.mnuColar.Padding = New System.Windows.Forms.Padding(0)
        Me.mnuColar.Size = New System.Drawing.Size(105, 20)
        Me.mnuColar.Text = "Colar"
        'DataGridView1
        Me.DataGridView1.Location = New System.Drawing.Point(0, 170)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1302, 392)
        Me.DataGridView1.TabIndex = 0
        'ToolStrip
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator4, Me.ToolStripLabel3, Me.ToolStripSeparator5, Me.cmbFiltroData, Me.txtData, Me.ToolStripSeparator17, Me.btnPesquisar, Me.ToolStripSeparator7, Me.btnFiltros, Me.ToolStripSeparator13, Me.btnAdicionar, Me.ToolStripSeparator8, Me.btnEditar, Me.ToolStripSeparator10, Me.btnConsistir, Me.ToolStripSeparator14, Me.btnSalvar, Me.ToolStripSeparator15, Me.btnExcluir, Me.ToolStripSeparator6, Me.btnExportExcel, Me.btnUploadExcel, Me.btnAplicarParaProducao})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1302, 25)
        Me.ToolStrip.TabIndex = 8
        Me.ToolStrip.Text = "ToolStrip1"
        'btnSair
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        'ToolStripLabel3
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel3.Text = "Filtros:"
        Me.ToolStripLabel3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        'cmbFiltroData
        Me.cmbFiltroData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroData.Name = "cmbFiltroData"
        Me.cmbFiltroData.Size = New System.Drawing.Size(250, 25)
        'txtData
        Me.txtData.AutoSize = False
        Me.txtData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtData.MaxLength = 10
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(80, 22)
        Me.txtData.Text = "__/__/____"
        'ToolStripSeparator17
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        'btnPesquisar
        Me.btnPesquisar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPesquisar.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(23, 22)
        Me.btnPesquisar.Text = "ToolStripButton1"
        Me.btnPesquisar.ToolTipText = "Listar Arquivos Transmitidos"
        'ToolStripSeparator7
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        'btnFiltros
        Me.btnFiltros.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFiltros.Image = My.Resources.Resources.Filter2HS
        Me.btnFiltros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFiltros.Name = "btnFiltros"
        Me.btnFiltros.Size = New System.Drawing.Size(23, 22)
        Me.btnFiltros.Text = "ToolStripButton1"
        Me.btnFiltros.ToolTipText = "Filtros"
        'ToolStripSeparator13
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        'btnAdicionar
        Me.btnAdicionar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAdicionar.Image = My.Resources.Resources.AddTableHS
        Me.btnAdicionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAdicionar.Name = "btnAdicionar"
        Me.btnAdicionar.Size = New System.Drawing.Size(23, 22)
        Me.btnAdicionar.Text = "ToolStripButton1"
        Me.btnAdicionar.ToolTipText = "Adicionar Registros"
        'ToolStripSeparator8
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        'btnEditar
        Me.btnEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEditar.Image = My.Resources.Resources.EditInformationHS
        Me.btnEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(23, 22)
        Me.btnEditar.Text = "ToolStripButton1"
        Me.btnEditar.ToolTipText = "Editar Registros"
        'ToolStripSeparator10
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        'btnConsistir
        Me.btnConsistir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConsistir.Image = My.Resources.Resources.CheckGrammarHS
        Me.btnConsistir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConsistir.Name = "btnConsistir"
        Me.btnConsistir.Size = New System.Drawing.Size(23, 22)
        Me.btnConsistir.Text = "ToolStripButton1"
        Me.btnConsistir.ToolTipText = "Consistir Registro da GRID"
        'ToolStripSeparator14
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        'btnSalvar
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton1"
        Me.btnSalvar.ToolTipText = "Salvar Registros"
        'ToolStripSeparator15
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        'btnExcluir
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "ToolStripButton1"
        Me.btnExcluir.ToolTipText = "Excluir Registro"
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        'btnExportExcel
        Me.btnExportExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcel.Image = My.Resources.Resources.excel
        Me.btnExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcel.Text = "ToolStripButton2"
        Me.btnExportExcel.ToolTipText = "Exportar para Excel"
        'btnUploadExcel
        Me.btnUploadExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcel.Image = My.Resources.Resources.FillUpHS
        Me.btnUploadExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcel.Name = "btnUploadExcel"
        Me.btnUploadExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcel.Text = "ToolStripButton1"
        Me.btnUploadExcel.ToolTipText = "Importar do Excel"
        'btnAplicarParaProducao
        Me.btnAplicarParaProducao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAplicarParaProducao.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnAplicarParaProducao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAplicarParaProducao.Name = "btnAplicarParaProducao"
        Me.btnAplicarParaProducao.Size = New System.Drawing.Size(23, 22)
        Me.btnAplicarParaProducao.Text = "Aplicar Para Produção"
        'mnuPopup
        Me.mnuPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopiarReferencial, Me.ToolStripMenuItem1, Me.mnuDuplicarLinha})
        Me.mnuPopup.Name = "mnuPopup"
        Me.mnuPopup.Size = New System.Drawing.Size(217, 54)
        'mnuCopiarReferencial
        Me.mnuCopiarReferencial.Name = "mnuCopiarReferencial"
        Me.mnuCopiarReferencial.Size = New System.Drawing.Size(216, 22)
        Me.mnuCopiarReferencial.Text = "Copiar Referencial"
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(213, 6)
        'mnuDuplicarLinha
        Me.mnuDuplicarLinha.Name = "mnuDuplicarLinha"
        Me.mnuDuplicarLinha.Size = New System.Drawing.Size(216, 22)
        Me.mnuDuplicarLinha.Text = "Duplicar Linha Selecionada"
        'Panel1
        Me.Panel1.Controls.Add(Me.chkComuns)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.chkIndustria)
        Me.Panel1.Controls.Add(Me.chkVarejo)
        Me.Panel1.Controls.Add(Me.chkAtacado)
        Me.Panel1.Location = New System.Drawing.Point(848, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(352, 23)
        Me.Panel1.TabIndex = 9
        'txtFiltroTAG
        Me.txtFiltroTAG.Location = New System.Drawing.Point(748, 32)
        Me.txtFiltroTAG.Name = "txtFiltroTAG"
        Me.txtFiltroTAG.Size = New System.Drawing.Size(466, 20)
        Me.txtFiltroTAG.TabIndex = 13
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(677, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Filtrar TAGs:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.DataGridView3)
        Me.GroupBox1.Controls.Add(Me.DataGridView2)
        Me.GroupBox1.Location = New System.Drawing.Point(711, 224)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(257, 81)
        Me.GroupBox1.TabIndex = 133
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Invisiveis"
        Me.GroupBox1.Visible = False
        'DataGridView3
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Location = New System.Drawing.Point(126, 19)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(101, 47)
        Me.DataGridView3.TabIndex = 132
        'DataGridView2
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(6, 19)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(101, 47)
        Me.DataGridView2.TabIndex = 131
        'txtNCM
        Me.txtNCM.Location = New System.Drawing.Point(100, 32)
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(86, 20)
        Me.txtNCM.TabIndex = 136
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 135
        Me.Label2.Text = "NCM Selecionar:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        'btnMultiplos
        Me.btnMultiplos.Location = New System.Drawing.Point(202, 29)
        Me.btnMultiplos.Name = "btnMultiplos"
        Me.btnMultiplos.Size = New System.Drawing.Size(125, 23)
        Me.btnMultiplos.TabIndex = 137
        Me.btnMultiplos.Text = "<- Selecionar Múltiplos"
        Me.btnMultiplos.UseVisualStyleBackColor = True
        'btnDesconsiderar
        Me.btnDesconsiderar.Location = New System.Drawing.Point(521, 30)
        Me.btnDesconsiderar.Name = "btnDesconsiderar"
        Me.btnDesconsiderar.Size = New System.Drawing.Size(140, 23)
        Me.btnDesconsiderar.TabIndex = 140
        Me.btnDesconsiderar.Text = "<- Desconsiderar Múltiplos"
        Me.btnDesconsiderar.UseVisualStyleBackColor = True
        'txtNCMDesconsiderar
        Me.txtNCMDesconsiderar.Location = New System.Drawing.Point(444, 32)
        Me.txtNCMDesconsiderar.Name = "txtNCMDesconsiderar"
        Me.txtNCMDesconsiderar.Size = New System.Drawing.Size(71, 20)
        Me.txtNCMDesconsiderar.TabIndex = 139
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(333, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 138
        Me.Label4.Text = "NCM Desconsiderar:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblDataHoraRevisaoIntegral
        Me.lblDataHoraRevisaoIntegral.Location = New System.Drawing.Point(1178, 89)
        Me.lblDataHoraRevisaoIntegral.Name = "lblDataHoraRevisaoIntegral"
        Me.lblDataHoraRevisaoIntegral.Size = New System.Drawing.Size(118, 13)
        Me.lblDataHoraRevisaoIntegral.TabIndex = 151
        Me.lblDataHoraRevisaoIntegral.Text = "dd/MM/yyyy HH:mm:ss"
        Me.lblDataHoraRevisaoIntegral.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1180, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 13)
        Me.Label8.TabIndex = 150
        Me.Label8.Text = "Última Revisão Integral"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.txtOBS)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblBebida)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lblDescricaoCapitulo)
        Me.GroupBox2.Controls.Add(Me.lblDescricaoItem)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(7, 51)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1167, 113)
        Me.GroupBox2.TabIndex = 149
        Me.GroupBox2.TabStop = False
        'txtOBS
        Me.txtOBS.Location = New System.Drawing.Point(66, 72)
        Me.txtOBS.MaxLength = 0
        Me.txtOBS.Multiline = True
        Me.txtOBS.Name = "txtOBS"
        Me.txtOBS.ReadOnly = True
        Me.txtOBS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOBS.Size = New System.Drawing.Size(1095, 35)
        Me.txtOBS.TabIndex = 137
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Bebida:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "OBS:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblBebida
        Me.lblBebida.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblBebida.Location = New System.Drawing.Point(63, 52)
        Me.lblBebida.Name = "lblBebida"
        Me.lblBebida.Size = New System.Drawing.Size(1094, 15)
        Me.lblBebida.TabIndex = 0
        Me.lblBebida.Text = "lblBebida"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Capítulo:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblDescricaoCapitulo
        Me.lblDescricaoCapitulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescricaoCapitulo.Location = New System.Drawing.Point(63, 13)
        Me.lblDescricaoCapitulo.Name = "lblDescricaoCapitulo"
        Me.lblDescricaoCapitulo.Size = New System.Drawing.Size(1094, 13)
        Me.lblDescricaoCapitulo.TabIndex = 0
        Me.lblDescricaoCapitulo.Text = "lblDescricaoCapitulo"
        'lblDescricaoItem
        Me.lblDescricaoItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescricaoItem.Location = New System.Drawing.Point(63, 32)
        Me.lblDescricaoItem.Name = "lblDescricaoItem"
        Me.lblDescricaoItem.Size = New System.Drawing.Size(1094, 13)
        Me.lblDescricaoItem.TabIndex = 0
        Me.lblDescricaoItem.Text = "lblDescricaoItem"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(24, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Item:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        'frmMatrizFederal
        Me.ClientSize = New System.Drawing.Size(1302, 562)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblDataHoraRevisaoIntegral)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtNCMDesconsiderar)
        Me.Controls.Add(Me.btnDesconsiderar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNCM)
        Me.Controls.Add(Me.btnMultiplos)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtFiltroTAG)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMatrizFederal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(TelriLor) - Manutenção da Matriz de Impostos FEDERAL"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.mnuPopup.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
