Partial Class frmTORROREXGestaoBens
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTORROREXGestaoBens))
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.lblTipoMovimento = New System.Windows.Forms.ToolStripLabel
        Me.cmbFiltroTipoMovimento = New System.Windows.Forms.ToolStripComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtContaContabil = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCentroCusto = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.dtpDtImobilizacao = New System.Windows.Forms.DateTimePicker
        Me.ddlTipo = New System.Windows.Forms.ComboBox
        Me.txtDescricaoUso = New System.Windows.Forms.TextBox
        Me.txtMesesVidaUtil = New System.Windows.Forms.TextBox
        Me.txtNrParcelas = New System.Windows.Forms.TextBox
        Me.txtDescricaoBem = New System.Windows.Forms.TextBox
        Me.txtCodigoBem = New System.Windows.Forms.TextBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.gp0300 = New System.Windows.Forms.GroupBox
        Me.btnAjudaUsoCIAP = New System.Windows.Forms.Button
        Me.pnlDataImobilizacao = New System.Windows.Forms.Panel
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtUsoCIAP = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.btnAjudaData = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtTipoMovInicial = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtUltimoMesCalculado = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtParcelaInicial = New System.Windows.Forms.TextBox
        Me.cmbTipoMovimento = New System.Windows.Forms.ComboBox
        Me.lblTipoMov = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtUltimaParcelaAproriada = New System.Windows.Forms.TextBox
        Me.txtAlteracao = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBemPrincipal = New System.Windows.Forms.TextBox
        Me.gp0305 = New System.Windows.Forms.GroupBox
        Me.gpG125 = New System.Windows.Forms.GroupBox
        Me.txtG125VL_PARC_PASS = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtG125VL_IMOB_ICMS_OP = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtG125VL_IMOB_ICMS_ST = New System.Windows.Forms.TextBox
        Me.txtG125VL_IMOB_ICMS_DIF = New System.Windows.Forms.TextBox
        Me.txtG125VL_IMOB_ICMS_FRT = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.gpG130G140 = New System.Windows.Forms.GroupBox
        Me.btnDataEntradaSaida = New System.Windows.Forms.Button
        Me.dtpG130DT_E_S = New System.Windows.Forms.DateTimePicker
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtNUM_DA = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtFolhaLRE = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtNroLRE = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.lnkCadParticipante = New System.Windows.Forms.LinkLabel
        Me.lblCOD_PART = New System.Windows.Forms.Label
        Me.txtG130CHV_NFE_CTE = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbG130IND_EMIT = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbG130COD_MOD = New System.Windows.Forms.ComboBox
        Me.txtG130SERIE = New System.Windows.Forms.TextBox
        Me.txtG130COD_PART = New System.Windows.Forms.TextBox
        Me.dtpG130DT_DOC = New System.Windows.Forms.DateTimePicker
        Me.txtG130NUM_DOC = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.pnlDataEntradaSaida = New System.Windows.Forms.Panel
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtG140VL_IMOB_ICMS_OP = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtG140VL_IMOB_ICMS_ST = New System.Windows.Forms.TextBox
        Me.txtG140VL_IMOB_ICMS_DIF = New System.Windows.Forms.TextBox
        Me.txtUNID = New System.Windows.Forms.TextBox
        Me.txtG140VL_IMOB_ICMS_FRT = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtQTDE = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.lblCOD_ITEM = New System.Windows.Forms.Label
        Me.txtG130COD_ITEM = New System.Windows.Forms.TextBox
        Me.txtG130NUM_ITEM = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.gp0600 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtCentroCusto0600 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.dtpInclusaoCentroCusto = New System.Windows.Forms.DateTimePicker
        Me.txtDescricaoCentroCusto = New System.Windows.Forms.TextBox
        Me.gpG126 = New System.Windows.Forms.GroupBox
        Me.txtG126VL_PARC_PASS = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtG126VL_PARC_APROP = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtG126IND_PER_SAI = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtG126VL_TOTAL = New System.Windows.Forms.TextBox
        Me.txtG126VL_TRIB_OC = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.btnBaixaBem = New System.Windows.Forms.Button
        Me.pnlDataUsoCIAP = New System.Windows.Forms.Panel
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.ckbSomenteMovimento = New System.Windows.Forms.CheckBox
        Me.gpG140 = New System.Windows.Forms.GroupBox
        Me.ts.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gp0300.SuspendLayout()
        Me.pnlDataImobilizacao.SuspendLayout()
        Me.gp0305.SuspendLayout()
        Me.gpG125.SuspendLayout()
        Me.gpG130G140.SuspendLayout()
        Me.pnlDataEntradaSaida.SuspendLayout()
        Me.gp0600.SuspendLayout()
        Me.gpG126.SuspendLayout()
        Me.pnlDataUsoCIAP.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpG140.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator13, Me.btnExcel, Me.ToolStripSeparator2, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator11, Me.lblTipoMovimento, Me.cmbFiltroTipoMovimento})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1120, 25)
        Me.ts.TabIndex = 103
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcel
        '
        Me.btnExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExcel.Text = "Exportar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "ToolStripButton1"
        Me.btnNovo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton2"
        Me.btnSalvar.ToolTipText = "Salvar o Registro"
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "ToolStripButton3"
        Me.btnExcluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'lblTipoMovimento
        '
        Me.lblTipoMovimento.Name = "lblTipoMovimento"
        Me.lblTipoMovimento.Size = New System.Drawing.Size(116, 22)
        Me.lblTipoMovimento.Text = "Tipo do Movimento:"
        '
        'cmbFiltroTipoMovimento
        '
        Me.cmbFiltroTipoMovimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroTipoMovimento.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmbFiltroTipoMovimento.Name = "cmbFiltroTipoMovimento"
        Me.cmbFiltroTipoMovimento.Size = New System.Drawing.Size(250, 25)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(23, 131)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 13)
        Me.Label21.TabIndex = 122
        Me.Label21.Text = "Conta Contábil:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtContaContabil
        '
        Me.txtContaContabil.Location = New System.Drawing.Point(103, 128)
        Me.txtContaContabil.Name = "txtContaContabil"
        Me.txtContaContabil.Size = New System.Drawing.Size(265, 20)
        Me.txtContaContabil.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(19, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 13)
        Me.Label13.TabIndex = 112
        Me.Label13.Text = "Centro de Custo:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCentroCusto
        '
        Me.txtCentroCusto.Location = New System.Drawing.Point(106, 18)
        Me.txtCentroCusto.Name = "txtCentroCusto"
        Me.txtCentroCusto.Size = New System.Drawing.Size(100, 20)
        Me.txtCentroCusto.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 13)
        Me.Label8.TabIndex = 111
        Me.Label8.Text = "Descrição do Uso:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "Vida Útil (Meses):"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 156)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 13)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "Nº Total Parcelas:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 107
        Me.Label4.Text = "Data Imobilização:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(267, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Descrição:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(69, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "Tipo:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(57, 21)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 13)
        Me.Label24.TabIndex = 103
        Me.Label24.Text = "Código:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDtImobilizacao
        '
        Me.dtpDtImobilizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDtImobilizacao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDtImobilizacao.Location = New System.Drawing.Point(103, 70)
        Me.dtpDtImobilizacao.Name = "dtpDtImobilizacao"
        Me.dtpDtImobilizacao.ShowUpDown = True
        Me.dtpDtImobilizacao.Size = New System.Drawing.Size(80, 20)
        Me.dtpDtImobilizacao.TabIndex = 5
        Me.dtpDtImobilizacao.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'ddlTipo
        '
        Me.ddlTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlTipo.FormattingEnabled = True
        Me.ddlTipo.Location = New System.Drawing.Point(103, 43)
        Me.ddlTipo.Name = "ddlTipo"
        Me.ddlTipo.Size = New System.Drawing.Size(121, 21)
        Me.ddlTipo.TabIndex = 3
        '
        'txtDescricaoUso
        '
        Me.txtDescricaoUso.Location = New System.Drawing.Point(106, 41)
        Me.txtDescricaoUso.Name = "txtDescricaoUso"
        Me.txtDescricaoUso.Size = New System.Drawing.Size(361, 20)
        Me.txtDescricaoUso.TabIndex = 11
        '
        'txtMesesVidaUtil
        '
        Me.txtMesesVidaUtil.Location = New System.Drawing.Point(106, 64)
        Me.txtMesesVidaUtil.Name = "txtMesesVidaUtil"
        Me.txtMesesVidaUtil.Size = New System.Drawing.Size(100, 20)
        Me.txtMesesVidaUtil.TabIndex = 12
        '
        'txtNrParcelas
        '
        Me.txtNrParcelas.Enabled = False
        Me.txtNrParcelas.Location = New System.Drawing.Point(103, 153)
        Me.txtNrParcelas.Name = "txtNrParcelas"
        Me.txtNrParcelas.Size = New System.Drawing.Size(61, 20)
        Me.txtNrParcelas.TabIndex = 8
        '
        'txtDescricaoBem
        '
        Me.txtDescricaoBem.Location = New System.Drawing.Point(326, 18)
        Me.txtDescricaoBem.Name = "txtDescricaoBem"
        Me.txtDescricaoBem.Size = New System.Drawing.Size(290, 20)
        Me.txtDescricaoBem.TabIndex = 4
        '
        'txtCodigoBem
        '
        Me.txtCodigoBem.Location = New System.Drawing.Point(103, 18)
        Me.txtCodigoBem.Name = "txtCodigoBem"
        Me.txtCodigoBem.Size = New System.Drawing.Size(61, 20)
        Me.txtCodigoBem.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 28)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1110, 171)
        Me.DataGridView1.TabIndex = 106
        '
        'gp0300
        '
        Me.gp0300.Controls.Add(Me.btnAjudaUsoCIAP)
        Me.gp0300.Controls.Add(Me.pnlDataImobilizacao)
        Me.gp0300.Controls.Add(Me.txtUsoCIAP)
        Me.gp0300.Controls.Add(Me.Label46)
        Me.gp0300.Controls.Add(Me.btnAjudaData)
        Me.gp0300.Controls.Add(Me.Label40)
        Me.gp0300.Controls.Add(Me.txtTipoMovInicial)
        Me.gp0300.Controls.Add(Me.Label39)
        Me.gp0300.Controls.Add(Me.txtUltimoMesCalculado)
        Me.gp0300.Controls.Add(Me.Label35)
        Me.gp0300.Controls.Add(Me.txtParcelaInicial)
        Me.gp0300.Controls.Add(Me.cmbTipoMovimento)
        Me.gp0300.Controls.Add(Me.lblTipoMov)
        Me.gp0300.Controls.Add(Me.Label12)
        Me.gp0300.Controls.Add(Me.txtUltimaParcelaAproriada)
        Me.gp0300.Controls.Add(Me.Label21)
        Me.gp0300.Controls.Add(Me.txtContaContabil)
        Me.gp0300.Controls.Add(Me.txtAlteracao)
        Me.gp0300.Controls.Add(Me.Label24)
        Me.gp0300.Controls.Add(Me.txtCodigoBem)
        Me.gp0300.Controls.Add(Me.Label6)
        Me.gp0300.Controls.Add(Me.ddlTipo)
        Me.gp0300.Controls.Add(Me.Label2)
        Me.gp0300.Controls.Add(Me.txtDescricaoBem)
        Me.gp0300.Controls.Add(Me.Label5)
        Me.gp0300.Controls.Add(Me.txtNrParcelas)
        Me.gp0300.Controls.Add(Me.Label3)
        Me.gp0300.Controls.Add(Me.Label4)
        Me.gp0300.Controls.Add(Me.dtpDtImobilizacao)
        Me.gp0300.Controls.Add(Me.txtBemPrincipal)
        Me.gp0300.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp0300.Location = New System.Drawing.Point(6, 213)
        Me.gp0300.Name = "gp0300"
        Me.gp0300.Size = New System.Drawing.Size(622, 182)
        Me.gp0300.TabIndex = 124
        Me.gp0300.TabStop = False
        Me.gp0300.Text = "Registro 0300"
        '
        'btnAjudaUsoCIAP
        '
        Me.btnAjudaUsoCIAP.Image = My.Resources.Resources.Help
        Me.btnAjudaUsoCIAP.Location = New System.Drawing.Point(593, 124)
        Me.btnAjudaUsoCIAP.Name = "btnAjudaUsoCIAP"
        Me.btnAjudaUsoCIAP.Size = New System.Drawing.Size(23, 23)
        Me.btnAjudaUsoCIAP.TabIndex = 138
        Me.btnAjudaUsoCIAP.UseVisualStyleBackColor = True
        '
        'pnlDataImobilizacao
        '
        Me.pnlDataImobilizacao.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pnlDataImobilizacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDataImobilizacao.Controls.Add(Me.Label42)
        Me.pnlDataImobilizacao.ForeColor = System.Drawing.Color.Maroon
        Me.pnlDataImobilizacao.Location = New System.Drawing.Point(214, 69)
        Me.pnlDataImobilizacao.Name = "pnlDataImobilizacao"
        Me.pnlDataImobilizacao.Size = New System.Drawing.Size(276, 52)
        Me.pnlDataImobilizacao.TabIndex = 135
        Me.pnlDataImobilizacao.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(3, 5)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(269, 39)
        Me.Label42.TabIndex = 104
        Me.Label42.Text = "A data apresentada no IM e AT é a Data da Apuração;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "no SI e demais Tipos de Movimento, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "é informad" & _
            "o primeiro dia da competência selecionada."
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUsoCIAP
        '
        Me.txtUsoCIAP.Location = New System.Drawing.Point(519, 125)
        Me.txtUsoCIAP.Name = "txtUsoCIAP"
        Me.txtUsoCIAP.ReadOnly = True
        Me.txtUsoCIAP.Size = New System.Drawing.Size(68, 20)
        Me.txtUsoCIAP.TabIndex = 137
        Me.txtUsoCIAP.Text = "12/2021"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(414, 128)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(103, 13)
        Me.Label46.TabIndex = 136
        Me.Label46.Text = "Uso no CIAP desde:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAjudaData
        '
        Me.btnAjudaData.Image = My.Resources.Resources.Help
        Me.btnAjudaData.Location = New System.Drawing.Point(188, 69)
        Me.btnAjudaData.Name = "btnAjudaData"
        Me.btnAjudaData.Size = New System.Drawing.Size(23, 23)
        Me.btnAjudaData.TabIndex = 134
        Me.btnAjudaData.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(448, 101)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(105, 13)
        Me.Label40.TabIndex = 133
        Me.Label40.Text = "Tipo de Mov.: inicial:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTipoMovInicial
        '
        Me.txtTipoMovInicial.Location = New System.Drawing.Point(555, 98)
        Me.txtTipoMovInicial.Name = "txtTipoMovInicial"
        Me.txtTipoMovInicial.ReadOnly = True
        Me.txtTipoMovInicial.Size = New System.Drawing.Size(61, 20)
        Me.txtTipoMovInicial.TabIndex = 132
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(435, 73)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(112, 13)
        Me.Label39.TabIndex = 131
        Me.Label39.Text = "Último Mês Calculado:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUltimoMesCalculado
        '
        Me.txtUltimoMesCalculado.Location = New System.Drawing.Point(548, 70)
        Me.txtUltimoMesCalculado.Name = "txtUltimoMesCalculado"
        Me.txtUltimoMesCalculado.ReadOnly = True
        Me.txtUltimoMesCalculado.Size = New System.Drawing.Size(68, 20)
        Me.txtUltimoMesCalculado.TabIndex = 130
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(411, 156)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(140, 13)
        Me.Label35.TabIndex = 129
        Me.Label35.Text = "Primeira Parcela Apropriada:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtParcelaInicial
        '
        Me.txtParcelaInicial.Location = New System.Drawing.Point(553, 153)
        Me.txtParcelaInicial.Name = "txtParcelaInicial"
        Me.txtParcelaInicial.ReadOnly = True
        Me.txtParcelaInicial.Size = New System.Drawing.Size(61, 20)
        Me.txtParcelaInicial.TabIndex = 128
        '
        'cmbTipoMovimento
        '
        Me.cmbTipoMovimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoMovimento.FormattingEnabled = True
        Me.cmbTipoMovimento.Location = New System.Drawing.Point(103, 98)
        Me.cmbTipoMovimento.Name = "cmbTipoMovimento"
        Me.cmbTipoMovimento.Size = New System.Drawing.Size(322, 21)
        Me.cmbTipoMovimento.TabIndex = 2
        '
        'lblTipoMov
        '
        Me.lblTipoMov.AutoSize = True
        Me.lblTipoMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoMov.Location = New System.Drawing.Point(16, 101)
        Me.lblTipoMov.Name = "lblTipoMov"
        Me.lblTipoMov.Size = New System.Drawing.Size(86, 13)
        Me.lblTipoMov.TabIndex = 127
        Me.lblTipoMov.Text = "Tipo Movimento:"
        Me.lblTipoMov.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(231, 156)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 125
        Me.Label12.Text = "Parcela atual:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUltimaParcelaAproriada
        '
        Me.txtUltimaParcelaAproriada.Location = New System.Drawing.Point(305, 153)
        Me.txtUltimaParcelaAproriada.Name = "txtUltimaParcelaAproriada"
        Me.txtUltimaParcelaAproriada.Size = New System.Drawing.Size(61, 20)
        Me.txtUltimaParcelaAproriada.TabIndex = 9
        Me.txtUltimaParcelaAproriada.Text = "0"
        '
        'txtAlteracao
        '
        Me.txtAlteracao.Location = New System.Drawing.Point(170, 18)
        Me.txtAlteracao.Name = "txtAlteracao"
        Me.txtAlteracao.Size = New System.Drawing.Size(54, 20)
        Me.txtAlteracao.TabIndex = 123
        Me.txtAlteracao.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(392, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 13)
        Me.Label5.TabIndex = 108
        Me.Label5.Text = "Código do bem principal:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBemPrincipal
        '
        Me.txtBemPrincipal.Location = New System.Drawing.Point(516, 44)
        Me.txtBemPrincipal.Name = "txtBemPrincipal"
        Me.txtBemPrincipal.Size = New System.Drawing.Size(100, 20)
        Me.txtBemPrincipal.TabIndex = 6
        '
        'gp0305
        '
        Me.gp0305.Controls.Add(Me.Label8)
        Me.gp0305.Controls.Add(Me.txtDescricaoUso)
        Me.gp0305.Controls.Add(Me.Label13)
        Me.gp0305.Controls.Add(Me.txtCentroCusto)
        Me.gp0305.Controls.Add(Me.Label7)
        Me.gp0305.Controls.Add(Me.txtMesesVidaUtil)
        Me.gp0305.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp0305.Location = New System.Drawing.Point(634, 213)
        Me.gp0305.Name = "gp0305"
        Me.gp0305.Size = New System.Drawing.Size(482, 91)
        Me.gp0305.TabIndex = 125
        Me.gp0305.TabStop = False
        Me.gp0305.Text = "Registro 0305"
        '
        'gpG125
        '
        Me.gpG125.Controls.Add(Me.txtG125VL_PARC_PASS)
        Me.gpG125.Controls.Add(Me.Label29)
        Me.gpG125.Controls.Add(Me.Label28)
        Me.gpG125.Controls.Add(Me.txtG125VL_IMOB_ICMS_OP)
        Me.gpG125.Controls.Add(Me.Label25)
        Me.gpG125.Controls.Add(Me.Label26)
        Me.gpG125.Controls.Add(Me.txtG125VL_IMOB_ICMS_ST)
        Me.gpG125.Controls.Add(Me.txtG125VL_IMOB_ICMS_DIF)
        Me.gpG125.Controls.Add(Me.txtG125VL_IMOB_ICMS_FRT)
        Me.gpG125.Controls.Add(Me.Label31)
        Me.gpG125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpG125.Location = New System.Drawing.Point(6, 568)
        Me.gpG125.Name = "gpG125"
        Me.gpG125.Size = New System.Drawing.Size(622, 100)
        Me.gpG125.TabIndex = 126
        Me.gpG125.TabStop = False
        Me.gpG125.Text = "Registro G125"
        '
        'txtG125VL_PARC_PASS
        '
        Me.txtG125VL_PARC_PASS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125VL_PARC_PASS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG125VL_PARC_PASS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125VL_PARC_PASS.Location = New System.Drawing.Point(370, 69)
        Me.txtG125VL_PARC_PASS.MaxLength = 15
        Me.txtG125VL_PARC_PASS.Name = "txtG125VL_PARC_PASS"
        Me.txtG125VL_PARC_PASS.ReadOnly = True
        Me.txtG125VL_PARC_PASS.Size = New System.Drawing.Size(70, 20)
        Me.txtG125VL_PARC_PASS.TabIndex = 118
        Me.txtG125VL_PARC_PASS.Text = "0,00"
        Me.txtG125VL_PARC_PASS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(280, 73)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 13)
        Me.Label29.TabIndex = 119
        Me.Label29.Text = "Valor da Parcela:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(246, 48)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(122, 13)
        Me.Label28.TabIndex = 117
        Me.Label28.Text = "Valor do ICMS Frete CT:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG125VL_IMOB_ICMS_OP
        '
        Me.txtG125VL_IMOB_ICMS_OP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125VL_IMOB_ICMS_OP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG125VL_IMOB_ICMS_OP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125VL_IMOB_ICMS_OP.Location = New System.Drawing.Point(155, 18)
        Me.txtG125VL_IMOB_ICMS_OP.MaxLength = 15
        Me.txtG125VL_IMOB_ICMS_OP.Name = "txtG125VL_IMOB_ICMS_OP"
        Me.txtG125VL_IMOB_ICMS_OP.Size = New System.Drawing.Size(70, 20)
        Me.txtG125VL_IMOB_ICMS_OP.TabIndex = 16
        Me.txtG125VL_IMOB_ICMS_OP.Text = "0,00"
        Me.txtG125VL_IMOB_ICMS_OP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(10, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(143, 13)
        Me.Label25.TabIndex = 114
        Me.Label25.Text = "Valor do ICMS Oper. Própria:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(244, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(124, 13)
        Me.Label26.TabIndex = 115
        Me.Label26.Text = "Valor do ICMS Oper. ST:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG125VL_IMOB_ICMS_ST
        '
        Me.txtG125VL_IMOB_ICMS_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125VL_IMOB_ICMS_ST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG125VL_IMOB_ICMS_ST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125VL_IMOB_ICMS_ST.Location = New System.Drawing.Point(370, 18)
        Me.txtG125VL_IMOB_ICMS_ST.MaxLength = 15
        Me.txtG125VL_IMOB_ICMS_ST.Name = "txtG125VL_IMOB_ICMS_ST"
        Me.txtG125VL_IMOB_ICMS_ST.Size = New System.Drawing.Size(70, 20)
        Me.txtG125VL_IMOB_ICMS_ST.TabIndex = 17
        Me.txtG125VL_IMOB_ICMS_ST.Text = "0,00"
        Me.txtG125VL_IMOB_ICMS_ST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG125VL_IMOB_ICMS_DIF
        '
        Me.txtG125VL_IMOB_ICMS_DIF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125VL_IMOB_ICMS_DIF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG125VL_IMOB_ICMS_DIF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125VL_IMOB_ICMS_DIF.Location = New System.Drawing.Point(155, 44)
        Me.txtG125VL_IMOB_ICMS_DIF.MaxLength = 15
        Me.txtG125VL_IMOB_ICMS_DIF.Name = "txtG125VL_IMOB_ICMS_DIF"
        Me.txtG125VL_IMOB_ICMS_DIF.Size = New System.Drawing.Size(70, 20)
        Me.txtG125VL_IMOB_ICMS_DIF.TabIndex = 18
        Me.txtG125VL_IMOB_ICMS_DIF.Text = "0,00"
        Me.txtG125VL_IMOB_ICMS_DIF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG125VL_IMOB_ICMS_FRT
        '
        Me.txtG125VL_IMOB_ICMS_FRT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125VL_IMOB_ICMS_FRT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG125VL_IMOB_ICMS_FRT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125VL_IMOB_ICMS_FRT.Location = New System.Drawing.Point(370, 44)
        Me.txtG125VL_IMOB_ICMS_FRT.MaxLength = 15
        Me.txtG125VL_IMOB_ICMS_FRT.Name = "txtG125VL_IMOB_ICMS_FRT"
        Me.txtG125VL_IMOB_ICMS_FRT.Size = New System.Drawing.Size(70, 20)
        Me.txtG125VL_IMOB_ICMS_FRT.TabIndex = 19
        Me.txtG125VL_IMOB_ICMS_FRT.Text = "0,00"
        Me.txtG125VL_IMOB_ICMS_FRT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(4, 48)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(149, 13)
        Me.Label31.TabIndex = 116
        Me.Label31.Text = "Valor do ICMS Difer. Alíquota:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gpG130G140
        '
        Me.gpG130G140.Controls.Add(Me.btnDataEntradaSaida)
        Me.gpG130G140.Controls.Add(Me.dtpG130DT_E_S)
        Me.gpG130G140.Controls.Add(Me.Label41)
        Me.gpG130G140.Controls.Add(Me.txtNUM_DA)
        Me.gpG130G140.Controls.Add(Me.Label64)
        Me.gpG130G140.Controls.Add(Me.txtFolhaLRE)
        Me.gpG130G140.Controls.Add(Me.Label61)
        Me.gpG130G140.Controls.Add(Me.txtNroLRE)
        Me.gpG130G140.Controls.Add(Me.Label60)
        Me.gpG130G140.Controls.Add(Me.lnkCadParticipante)
        Me.gpG130G140.Controls.Add(Me.lblCOD_PART)
        Me.gpG130G140.Controls.Add(Me.txtG130CHV_NFE_CTE)
        Me.gpG130G140.Controls.Add(Me.Label11)
        Me.gpG130G140.Controls.Add(Me.cmbG130IND_EMIT)
        Me.gpG130G140.Controls.Add(Me.Label1)
        Me.gpG130G140.Controls.Add(Me.cmbG130COD_MOD)
        Me.gpG130G140.Controls.Add(Me.txtG130SERIE)
        Me.gpG130G140.Controls.Add(Me.txtG130COD_PART)
        Me.gpG130G140.Controls.Add(Me.dtpG130DT_DOC)
        Me.gpG130G140.Controls.Add(Me.txtG130NUM_DOC)
        Me.gpG130G140.Controls.Add(Me.Label9)
        Me.gpG130G140.Controls.Add(Me.Label10)
        Me.gpG130G140.Controls.Add(Me.Label14)
        Me.gpG130G140.Controls.Add(Me.Label19)
        Me.gpG130G140.Controls.Add(Me.Label20)
        Me.gpG130G140.Controls.Add(Me.Label38)
        Me.gpG130G140.Controls.Add(Me.Label16)
        Me.gpG130G140.Controls.Add(Me.Label15)
        Me.gpG130G140.Controls.Add(Me.Label22)
        Me.gpG130G140.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpG130G140.Location = New System.Drawing.Point(6, 401)
        Me.gpG130G140.Name = "gpG130G140"
        Me.gpG130G140.Size = New System.Drawing.Size(622, 158)
        Me.gpG130G140.TabIndex = 127
        Me.gpG130G140.TabStop = False
        Me.gpG130G140.Text = "Registro G130"
        '
        'btnDataEntradaSaida
        '
        Me.btnDataEntradaSaida.Image = My.Resources.Resources.Help
        Me.btnDataEntradaSaida.Location = New System.Drawing.Point(593, 45)
        Me.btnDataEntradaSaida.Name = "btnDataEntradaSaida"
        Me.btnDataEntradaSaida.Size = New System.Drawing.Size(23, 23)
        Me.btnDataEntradaSaida.TabIndex = 232
        Me.btnDataEntradaSaida.UseVisualStyleBackColor = True
        '
        'dtpG130DT_E_S
        '
        Me.dtpG130DT_E_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpG130DT_E_S.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpG130DT_E_S.Location = New System.Drawing.Point(511, 46)
        Me.dtpG130DT_E_S.Name = "dtpG130DT_E_S"
        Me.dtpG130DT_E_S.ShowUpDown = True
        Me.dtpG130DT_E_S.Size = New System.Drawing.Size(80, 20)
        Me.dtpG130DT_E_S.TabIndex = 230
        Me.dtpG130DT_E_S.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(403, 49)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(107, 13)
        Me.Label41.TabIndex = 231
        Me.Label41.Text = "Data Entrada/Saída:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNUM_DA
        '
        Me.txtNUM_DA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNUM_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNUM_DA.Location = New System.Drawing.Point(540, 76)
        Me.txtNUM_DA.MaxLength = 10
        Me.txtNUM_DA.Name = "txtNUM_DA"
        Me.txtNUM_DA.Size = New System.Drawing.Size(51, 20)
        Me.txtNUM_DA.TabIndex = 224
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(479, 80)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(59, 13)
        Me.Label64.TabIndex = 225
        Me.Label64.Text = "Num. D.A.:"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFolhaLRE
        '
        Me.txtFolhaLRE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolhaLRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolhaLRE.Location = New System.Drawing.Point(540, 124)
        Me.txtFolhaLRE.MaxLength = 3
        Me.txtFolhaLRE.Name = "txtFolhaLRE"
        Me.txtFolhaLRE.Size = New System.Drawing.Size(51, 20)
        Me.txtFolhaLRE.TabIndex = 222
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(478, 128)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(60, 13)
        Me.Label61.TabIndex = 223
        Me.Label61.Text = "Folha LRE:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNroLRE
        '
        Me.txtNroLRE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNroLRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroLRE.Location = New System.Drawing.Point(540, 100)
        Me.txtNroLRE.MaxLength = 10
        Me.txtNroLRE.Name = "txtNroLRE"
        Me.txtNroLRE.Size = New System.Drawing.Size(51, 20)
        Me.txtNroLRE.TabIndex = 220
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(484, 104)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(54, 13)
        Me.Label60.TabIndex = 221
        Me.Label60.Text = "Nro. LRE:"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkCadParticipante
        '
        Me.lnkCadParticipante.AutoSize = True
        Me.lnkCadParticipante.BackColor = System.Drawing.Color.Transparent
        Me.lnkCadParticipante.Location = New System.Drawing.Point(185, 103)
        Me.lnkCadParticipante.Name = "lnkCadParticipante"
        Me.lnkCadParticipante.Size = New System.Drawing.Size(51, 13)
        Me.lnkCadParticipante.TabIndex = 217
        Me.lnkCadParticipante.TabStop = True
        Me.lnkCadParticipante.Text = "(Atalho)"
        Me.lnkCadParticipante.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCOD_PART
        '
        Me.lblCOD_PART.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblCOD_PART.Location = New System.Drawing.Point(243, 104)
        Me.lblCOD_PART.Name = "lblCOD_PART"
        Me.lblCOD_PART.Size = New System.Drawing.Size(371, 14)
        Me.lblCOD_PART.TabIndex = 216
        Me.lblCOD_PART.Text = "lblCOD_PART"
        '
        'txtG130CHV_NFE_CTE
        '
        Me.txtG130CHV_NFE_CTE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG130CHV_NFE_CTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG130CHV_NFE_CTE.Location = New System.Drawing.Point(79, 124)
        Me.txtG130CHV_NFE_CTE.MaxLength = 44
        Me.txtG130CHV_NFE_CTE.Name = "txtG130CHV_NFE_CTE"
        Me.txtG130CHV_NFE_CTE.Size = New System.Drawing.Size(310, 20)
        Me.txtG130CHV_NFE_CTE.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(13, 127)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 215
        Me.Label11.Text = "Chave NFe:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbG130IND_EMIT
        '
        Me.cmbG130IND_EMIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbG130IND_EMIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbG130IND_EMIT.FormattingEnabled = True
        Me.cmbG130IND_EMIT.Location = New System.Drawing.Point(79, 19)
        Me.cmbG130IND_EMIT.Name = "cmbG130IND_EMIT"
        Me.cmbG130IND_EMIT.Size = New System.Drawing.Size(100, 21)
        Me.cmbG130IND_EMIT.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 214
        Me.Label1.Text = "Emitente:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbG130COD_MOD
        '
        Me.cmbG130COD_MOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbG130COD_MOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbG130COD_MOD.FormattingEnabled = True
        Me.cmbG130COD_MOD.Location = New System.Drawing.Point(79, 72)
        Me.cmbG130COD_MOD.Name = "cmbG130COD_MOD"
        Me.cmbG130COD_MOD.Size = New System.Drawing.Size(310, 21)
        Me.cmbG130COD_MOD.TabIndex = 24
        '
        'txtG130SERIE
        '
        Me.txtG130SERIE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG130SERIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG130SERIE.Location = New System.Drawing.Point(79, 46)
        Me.txtG130SERIE.MaxLength = 3
        Me.txtG130SERIE.Name = "txtG130SERIE"
        Me.txtG130SERIE.Size = New System.Drawing.Size(40, 20)
        Me.txtG130SERIE.TabIndex = 21
        '
        'txtG130COD_PART
        '
        Me.txtG130COD_PART.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG130COD_PART.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG130COD_PART.Location = New System.Drawing.Point(79, 98)
        Me.txtG130COD_PART.MaxLength = 14
        Me.txtG130COD_PART.Name = "txtG130COD_PART"
        Me.txtG130COD_PART.Size = New System.Drawing.Size(100, 20)
        Me.txtG130COD_PART.TabIndex = 201
        '
        'dtpG130DT_DOC
        '
        Me.dtpG130DT_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpG130DT_DOC.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpG130DT_DOC.Location = New System.Drawing.Point(511, 20)
        Me.dtpG130DT_DOC.Name = "dtpG130DT_DOC"
        Me.dtpG130DT_DOC.ShowUpDown = True
        Me.dtpG130DT_DOC.Size = New System.Drawing.Size(80, 20)
        Me.dtpG130DT_DOC.TabIndex = 23
        Me.dtpG130DT_DOC.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtG130NUM_DOC
        '
        Me.txtG130NUM_DOC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG130NUM_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG130NUM_DOC.Location = New System.Drawing.Point(270, 46)
        Me.txtG130NUM_DOC.MaxLength = 9
        Me.txtG130NUM_DOC.Name = "txtG130NUM_DOC"
        Me.txtG130NUM_DOC.Size = New System.Drawing.Size(75, 20)
        Me.txtG130NUM_DOC.TabIndex = 22
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(435, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 13)
        Me.Label9.TabIndex = 210
        Me.Label9.Text = "Data Emissão:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(203, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 209
        Me.Label10.Text = "Documento:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(11, 103)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 13)
        Me.Label14.TabIndex = 206
        Me.Label14.Text = "Participante:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(32, 76)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 13)
        Me.Label19.TabIndex = 207
        Me.Label19.Text = "Modelo:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(43, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 13)
        Me.Label20.TabIndex = 208
        Me.Label20.Text = "Série:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(245, -11)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(54, 13)
        Me.Label38.TabIndex = 197
        Me.Label38.Text = "Emitente :"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(640, -11)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 13)
        Me.Label16.TabIndex = 193
        Me.Label16.Text = "Data Doc :"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(505, -11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 192
        Me.Label15.Text = "No. Doc :"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(405, -11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 13)
        Me.Label22.TabIndex = 191
        Me.Label22.Text = "Série :"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(273, 105)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(122, 13)
        Me.Label48.TabIndex = 127
        Me.Label48.Text = "Valor do ICMS Frete CT:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDataEntradaSaida
        '
        Me.pnlDataEntradaSaida.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pnlDataEntradaSaida.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDataEntradaSaida.Controls.Add(Me.Label47)
        Me.pnlDataEntradaSaida.ForeColor = System.Drawing.Color.Maroon
        Me.pnlDataEntradaSaida.Location = New System.Drawing.Point(625, 445)
        Me.pnlDataEntradaSaida.Name = "pnlDataEntradaSaida"
        Me.pnlDataEntradaSaida.Size = New System.Drawing.Size(231, 25)
        Me.pnlDataEntradaSaida.TabIndex = 233
        Me.pnlDataEntradaSaida.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(3, 5)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(221, 13)
        Me.Label47.TabIndex = 104
        Me.Label47.Text = "Campo válido a partir de 01/01/2022."
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG140VL_IMOB_ICMS_OP
        '
        Me.txtG140VL_IMOB_ICMS_OP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG140VL_IMOB_ICMS_OP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG140VL_IMOB_ICMS_OP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG140VL_IMOB_ICMS_OP.Location = New System.Drawing.Point(397, 53)
        Me.txtG140VL_IMOB_ICMS_OP.MaxLength = 15
        Me.txtG140VL_IMOB_ICMS_OP.Name = "txtG140VL_IMOB_ICMS_OP"
        Me.txtG140VL_IMOB_ICMS_OP.Size = New System.Drawing.Size(70, 20)
        Me.txtG140VL_IMOB_ICMS_OP.TabIndex = 120
        Me.txtG140VL_IMOB_ICMS_OP.Text = "0,00"
        Me.txtG140VL_IMOB_ICMS_OP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(252, 57)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(143, 13)
        Me.Label49.TabIndex = 124
        Me.Label49.Text = "Valor do ICMS Oper. Própria:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(271, 81)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(124, 13)
        Me.Label50.TabIndex = 125
        Me.Label50.Text = "Valor do ICMS Oper. ST:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG140VL_IMOB_ICMS_ST
        '
        Me.txtG140VL_IMOB_ICMS_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG140VL_IMOB_ICMS_ST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG140VL_IMOB_ICMS_ST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG140VL_IMOB_ICMS_ST.Location = New System.Drawing.Point(397, 77)
        Me.txtG140VL_IMOB_ICMS_ST.MaxLength = 15
        Me.txtG140VL_IMOB_ICMS_ST.Name = "txtG140VL_IMOB_ICMS_ST"
        Me.txtG140VL_IMOB_ICMS_ST.Size = New System.Drawing.Size(70, 20)
        Me.txtG140VL_IMOB_ICMS_ST.TabIndex = 121
        Me.txtG140VL_IMOB_ICMS_ST.Text = "0,00"
        Me.txtG140VL_IMOB_ICMS_ST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG140VL_IMOB_ICMS_DIF
        '
        Me.txtG140VL_IMOB_ICMS_DIF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG140VL_IMOB_ICMS_DIF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG140VL_IMOB_ICMS_DIF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG140VL_IMOB_ICMS_DIF.Location = New System.Drawing.Point(397, 125)
        Me.txtG140VL_IMOB_ICMS_DIF.MaxLength = 15
        Me.txtG140VL_IMOB_ICMS_DIF.Name = "txtG140VL_IMOB_ICMS_DIF"
        Me.txtG140VL_IMOB_ICMS_DIF.Size = New System.Drawing.Size(70, 20)
        Me.txtG140VL_IMOB_ICMS_DIF.TabIndex = 122
        Me.txtG140VL_IMOB_ICMS_DIF.Text = "0,00"
        Me.txtG140VL_IMOB_ICMS_DIF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUNID
        '
        Me.txtUNID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUNID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUNID.Location = New System.Drawing.Point(135, 92)
        Me.txtUNID.MaxLength = 10
        Me.txtUNID.Name = "txtUNID"
        Me.txtUNID.Size = New System.Drawing.Size(57, 20)
        Me.txtUNID.TabIndex = 228
        '
        'txtG140VL_IMOB_ICMS_FRT
        '
        Me.txtG140VL_IMOB_ICMS_FRT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG140VL_IMOB_ICMS_FRT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG140VL_IMOB_ICMS_FRT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG140VL_IMOB_ICMS_FRT.Location = New System.Drawing.Point(397, 101)
        Me.txtG140VL_IMOB_ICMS_FRT.MaxLength = 15
        Me.txtG140VL_IMOB_ICMS_FRT.Name = "txtG140VL_IMOB_ICMS_FRT"
        Me.txtG140VL_IMOB_ICMS_FRT.Size = New System.Drawing.Size(70, 20)
        Me.txtG140VL_IMOB_ICMS_FRT.TabIndex = 123
        Me.txtG140VL_IMOB_ICMS_FRT.Text = "0,00"
        Me.txtG140VL_IMOB_ICMS_FRT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(83, 96)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(50, 13)
        Me.Label66.TabIndex = 229
        Me.Label66.Text = "Unidade:"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(246, 129)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(149, 13)
        Me.Label51.TabIndex = 126
        Me.Label51.Text = "Valor do ICMS Difer. Alíquota:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQTDE
        '
        Me.txtQTDE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQTDE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQTDE.Location = New System.Drawing.Point(135, 68)
        Me.txtQTDE.MaxLength = 10
        Me.txtQTDE.Name = "txtQTDE"
        Me.txtQTDE.Size = New System.Drawing.Size(57, 20)
        Me.txtQTDE.TabIndex = 226
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(68, 72)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(65, 13)
        Me.Label65.TabIndex = 227
        Me.Label65.Text = "Quantidade:"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(194, 22)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(51, 13)
        Me.LinkLabel1.TabIndex = 219
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "(Atalho)"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCOD_ITEM
        '
        Me.lblCOD_ITEM.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblCOD_ITEM.Location = New System.Drawing.Point(248, 23)
        Me.lblCOD_ITEM.Name = "lblCOD_ITEM"
        Me.lblCOD_ITEM.Size = New System.Drawing.Size(227, 18)
        Me.lblCOD_ITEM.TabIndex = 218
        Me.lblCOD_ITEM.Text = "lblCOD_ITEM"
        '
        'txtG130COD_ITEM
        '
        Me.txtG130COD_ITEM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG130COD_ITEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG130COD_ITEM.Location = New System.Drawing.Point(92, 19)
        Me.txtG130COD_ITEM.MaxLength = 60
        Me.txtG130COD_ITEM.Name = "txtG130COD_ITEM"
        Me.txtG130COD_ITEM.Size = New System.Drawing.Size(100, 20)
        Me.txtG130COD_ITEM.TabIndex = 22
        '
        'txtG130NUM_ITEM
        '
        Me.txtG130NUM_ITEM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG130NUM_ITEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG130NUM_ITEM.Location = New System.Drawing.Point(135, 44)
        Me.txtG130NUM_ITEM.MaxLength = 3
        Me.txtG130NUM_ITEM.Name = "txtG130NUM_ITEM"
        Me.txtG130NUM_ITEM.Size = New System.Drawing.Size(57, 20)
        Me.txtG130NUM_ITEM.TabIndex = 21
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 13)
        Me.Label18.TabIndex = 212
        Me.Label18.Text = "Código do Item:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(103, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 211
        Me.Label17.Text = "Item:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gp0600
        '
        Me.gp0600.Controls.Add(Me.Label23)
        Me.gp0600.Controls.Add(Me.txtCentroCusto0600)
        Me.gp0600.Controls.Add(Me.Label27)
        Me.gp0600.Controls.Add(Me.Label30)
        Me.gp0600.Controls.Add(Me.dtpInclusaoCentroCusto)
        Me.gp0600.Controls.Add(Me.txtDescricaoCentroCusto)
        Me.gp0600.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp0600.Location = New System.Drawing.Point(634, 304)
        Me.gp0600.Name = "gp0600"
        Me.gp0600.Size = New System.Drawing.Size(482, 91)
        Me.gp0600.TabIndex = 128
        Me.gp0600.TabStop = False
        Me.gp0600.Text = "Registro 0600"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(33, 18)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 13)
        Me.Label23.TabIndex = 114
        Me.Label23.Text = "Centro Custo:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCentroCusto0600
        '
        Me.txtCentroCusto0600.Enabled = False
        Me.txtCentroCusto0600.Location = New System.Drawing.Point(106, 15)
        Me.txtCentroCusto0600.Name = "txtCentroCusto0600"
        Me.txtCentroCusto0600.Size = New System.Drawing.Size(100, 20)
        Me.txtCentroCusto0600.TabIndex = 13
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(13, 68)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(91, 13)
        Me.Label27.TabIndex = 120
        Me.Label27.Text = "Data de Inclusão:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(46, 44)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(58, 13)
        Me.Label30.TabIndex = 115
        Me.Label30.Text = "Descrição:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpInclusaoCentroCusto
        '
        Me.dtpInclusaoCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpInclusaoCentroCusto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpInclusaoCentroCusto.Location = New System.Drawing.Point(106, 65)
        Me.dtpInclusaoCentroCusto.Name = "dtpInclusaoCentroCusto"
        Me.dtpInclusaoCentroCusto.ShowUpDown = True
        Me.dtpInclusaoCentroCusto.Size = New System.Drawing.Size(87, 20)
        Me.dtpInclusaoCentroCusto.TabIndex = 14
        Me.dtpInclusaoCentroCusto.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtDescricaoCentroCusto
        '
        Me.txtDescricaoCentroCusto.Location = New System.Drawing.Point(106, 41)
        Me.txtDescricaoCentroCusto.Name = "txtDescricaoCentroCusto"
        Me.txtDescricaoCentroCusto.Size = New System.Drawing.Size(361, 20)
        Me.txtDescricaoCentroCusto.TabIndex = 15
        '
        'gpG126
        '
        Me.gpG126.Controls.Add(Me.txtG126VL_PARC_PASS)
        Me.gpG126.Controls.Add(Me.Label33)
        Me.gpG126.Controls.Add(Me.txtG126VL_PARC_APROP)
        Me.gpG126.Controls.Add(Me.Label34)
        Me.gpG126.Controls.Add(Me.txtG126IND_PER_SAI)
        Me.gpG126.Controls.Add(Me.Label32)
        Me.gpG126.Controls.Add(Me.Label37)
        Me.gpG126.Controls.Add(Me.txtG126VL_TOTAL)
        Me.gpG126.Controls.Add(Me.txtG126VL_TRIB_OC)
        Me.gpG126.Controls.Add(Me.Label36)
        Me.gpG126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpG126.Location = New System.Drawing.Point(633, 568)
        Me.gpG126.Name = "gpG126"
        Me.gpG126.Size = New System.Drawing.Size(482, 100)
        Me.gpG126.TabIndex = 129
        Me.gpG126.TabStop = False
        Me.gpG126.Text = "Registro G126"
        '
        'txtG126VL_PARC_PASS
        '
        Me.txtG126VL_PARC_PASS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG126VL_PARC_PASS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG126VL_PARC_PASS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG126VL_PARC_PASS.Location = New System.Drawing.Point(129, 69)
        Me.txtG126VL_PARC_PASS.MaxLength = 15
        Me.txtG126VL_PARC_PASS.Name = "txtG126VL_PARC_PASS"
        Me.txtG126VL_PARC_PASS.ReadOnly = True
        Me.txtG126VL_PARC_PASS.Size = New System.Drawing.Size(70, 20)
        Me.txtG126VL_PARC_PASS.TabIndex = 120
        Me.txtG126VL_PARC_PASS.Text = "0,00"
        Me.txtG126VL_PARC_PASS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(39, 73)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(88, 13)
        Me.Label33.TabIndex = 121
        Me.Label33.Text = "Valor da Parcela:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG126VL_PARC_APROP
        '
        Me.txtG126VL_PARC_APROP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG126VL_PARC_APROP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG126VL_PARC_APROP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG126VL_PARC_APROP.Location = New System.Drawing.Point(397, 44)
        Me.txtG126VL_PARC_APROP.MaxLength = 15
        Me.txtG126VL_PARC_APROP.Name = "txtG126VL_PARC_APROP"
        Me.txtG126VL_PARC_APROP.Size = New System.Drawing.Size(70, 20)
        Me.txtG126VL_PARC_APROP.TabIndex = 114
        Me.txtG126VL_PARC_APROP.Text = "0,00"
        Me.txtG126VL_PARC_APROP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(289, 48)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(106, 13)
        Me.Label34.TabIndex = 115
        Me.Label34.Text = "Valor outros créditos:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG126IND_PER_SAI
        '
        Me.txtG126IND_PER_SAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG126IND_PER_SAI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG126IND_PER_SAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG126IND_PER_SAI.Location = New System.Drawing.Point(129, 44)
        Me.txtG126IND_PER_SAI.MaxLength = 15
        Me.txtG126IND_PER_SAI.Name = "txtG126IND_PER_SAI"
        Me.txtG126IND_PER_SAI.Size = New System.Drawing.Size(70, 20)
        Me.txtG126IND_PER_SAI.TabIndex = 112
        Me.txtG126IND_PER_SAI.Text = "0,00"
        Me.txtG126IND_PER_SAI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(12, 48)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(115, 13)
        Me.Label32.TabIndex = 113
        Me.Label32.Text = "Índice de participação:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(15, 22)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(112, 13)
        Me.Label37.TabIndex = 111
        Me.Label37.Text = "Valor total das saídas:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG126VL_TOTAL
        '
        Me.txtG126VL_TOTAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG126VL_TOTAL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG126VL_TOTAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG126VL_TOTAL.Location = New System.Drawing.Point(129, 18)
        Me.txtG126VL_TOTAL.MaxLength = 15
        Me.txtG126VL_TOTAL.Name = "txtG126VL_TOTAL"
        Me.txtG126VL_TOTAL.Size = New System.Drawing.Size(70, 20)
        Me.txtG126VL_TOTAL.TabIndex = 110
        Me.txtG126VL_TOTAL.Text = "0,00"
        Me.txtG126VL_TOTAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG126VL_TRIB_OC
        '
        Me.txtG126VL_TRIB_OC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG126VL_TRIB_OC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG126VL_TRIB_OC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG126VL_TRIB_OC.Location = New System.Drawing.Point(397, 18)
        Me.txtG126VL_TRIB_OC.MaxLength = 15
        Me.txtG126VL_TRIB_OC.Name = "txtG126VL_TRIB_OC"
        Me.txtG126VL_TRIB_OC.Size = New System.Drawing.Size(70, 20)
        Me.txtG126VL_TRIB_OC.TabIndex = 108
        Me.txtG126VL_TRIB_OC.Text = "0,00"
        Me.txtG126VL_TRIB_OC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(237, 22)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(158, 13)
        Me.Label36.TabIndex = 109
        Me.Label36.Text = "Saídas tributadas e exportação:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBaixaBem
        '
        Me.btnBaixaBem.Image = My.Resources.Resources.PropertiesHS
        Me.btnBaixaBem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBaixaBem.Location = New System.Drawing.Point(887, 2)
        Me.btnBaixaBem.Name = "btnBaixaBem"
        Me.btnBaixaBem.Size = New System.Drawing.Size(223, 23)
        Me.btnBaixaBem.TabIndex = 130
        Me.btnBaixaBem.Text = "Lançamento de Baixa do Bem"
        Me.btnBaixaBem.UseVisualStyleBackColor = True
        '
        'pnlDataUsoCIAP
        '
        Me.pnlDataUsoCIAP.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pnlDataUsoCIAP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDataUsoCIAP.Controls.Add(Me.Label45)
        Me.pnlDataUsoCIAP.Controls.Add(Me.Label44)
        Me.pnlDataUsoCIAP.Controls.Add(Me.Label43)
        Me.pnlDataUsoCIAP.ForeColor = System.Drawing.Color.Maroon
        Me.pnlDataUsoCIAP.Location = New System.Drawing.Point(625, 337)
        Me.pnlDataUsoCIAP.Name = "pnlDataUsoCIAP"
        Me.pnlDataUsoCIAP.Size = New System.Drawing.Size(387, 67)
        Me.pnlDataUsoCIAP.TabIndex = 136
        Me.pnlDataUsoCIAP.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(3, 18)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(140, 13)
        Me.Label45.TabIndex = 106
        Me.Label45.Text = "Período Extemporâneo:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(3, 31)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(89, 13)
        Me.Label44.TabIndex = 105
        Me.Label44.Text = "Período Atual:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(3, 5)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(383, 52)
        Me.Label43.TabIndex = 104
        Me.Label43.Text = resources.GetString("Label43.Text")
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(961, 154)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(149, 76)
        Me.DataGridView2.TabIndex = 137
        Me.DataGridView2.Visible = False
        '
        'ckbSomenteMovimento
        '
        Me.ckbSomenteMovimento.AutoSize = True
        Me.ckbSomenteMovimento.Location = New System.Drawing.Point(547, 5)
        Me.ckbSomenteMovimento.Name = "ckbSomenteMovimento"
        Me.ckbSomenteMovimento.Size = New System.Drawing.Size(170, 17)
        Me.ckbSomenteMovimento.TabIndex = 138
        Me.ckbSomenteMovimento.Text = "Somente bens em apropriação"
        Me.ckbSomenteMovimento.UseVisualStyleBackColor = True
        '
        'gpG140
        '
        Me.gpG140.Controls.Add(Me.Label48)
        Me.gpG140.Controls.Add(Me.txtG130COD_ITEM)
        Me.gpG140.Controls.Add(Me.Label17)
        Me.gpG140.Controls.Add(Me.txtG140VL_IMOB_ICMS_OP)
        Me.gpG140.Controls.Add(Me.Label18)
        Me.gpG140.Controls.Add(Me.txtG130NUM_ITEM)
        Me.gpG140.Controls.Add(Me.Label49)
        Me.gpG140.Controls.Add(Me.lblCOD_ITEM)
        Me.gpG140.Controls.Add(Me.LinkLabel1)
        Me.gpG140.Controls.Add(Me.Label50)
        Me.gpG140.Controls.Add(Me.Label65)
        Me.gpG140.Controls.Add(Me.txtQTDE)
        Me.gpG140.Controls.Add(Me.txtG140VL_IMOB_ICMS_ST)
        Me.gpG140.Controls.Add(Me.Label51)
        Me.gpG140.Controls.Add(Me.txtG140VL_IMOB_ICMS_DIF)
        Me.gpG140.Controls.Add(Me.Label66)
        Me.gpG140.Controls.Add(Me.txtUNID)
        Me.gpG140.Controls.Add(Me.txtG140VL_IMOB_ICMS_FRT)
        Me.gpG140.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gpG140.Location = New System.Drawing.Point(634, 401)
        Me.gpG140.Name = "gpG140"
        Me.gpG140.Size = New System.Drawing.Size(480, 158)
        Me.gpG140.TabIndex = 234
        Me.gpG140.TabStop = False
        Me.gpG140.Text = "Registro G140"
        '
        'frmTORROREXGestaoBens
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1120, 673)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlDataUsoCIAP)
        Me.Controls.Add(Me.pnlDataEntradaSaida)
        Me.Controls.Add(Me.gpG140)
        Me.Controls.Add(Me.ckbSomenteMovimento)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.btnBaixaBem)
        Me.Controls.Add(Me.gpG126)
        Me.Controls.Add(Me.gp0600)
        Me.Controls.Add(Me.gpG130G140)
        Me.Controls.Add(Me.gpG125)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.gp0300)
        Me.Controls.Add(Me.ts)
        Me.Controls.Add(Me.gp0305)
        Me.Name = "frmTORROREXGestaoBens"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Bens"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gp0300.ResumeLayout(False)
        Me.gp0300.PerformLayout()
        Me.pnlDataImobilizacao.ResumeLayout(False)
        Me.pnlDataImobilizacao.PerformLayout()
        Me.gp0305.ResumeLayout(False)
        Me.gp0305.PerformLayout()
        Me.gpG125.ResumeLayout(False)
        Me.gpG125.PerformLayout()
        Me.gpG130G140.ResumeLayout(False)
        Me.gpG130G140.PerformLayout()
        Me.pnlDataEntradaSaida.ResumeLayout(False)
        Me.pnlDataEntradaSaida.PerformLayout()
        Me.gp0600.ResumeLayout(False)
        Me.gp0600.PerformLayout()
        Me.gpG126.ResumeLayout(False)
        Me.gpG126.PerformLayout()
        Me.pnlDataUsoCIAP.ResumeLayout(False)
        Me.pnlDataUsoCIAP.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpG140.ResumeLayout(False)
        Me.gpG140.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
