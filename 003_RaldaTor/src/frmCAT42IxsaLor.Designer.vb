Partial Class frmCAT42IxsaLor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbModelo = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.txtAno = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnCriarProjeto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAuditarPVA = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExtrairDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOrdenarTransmissao = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepExtrairPlanilhas = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExtrairPlanilhas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnExtrairPlanilhaXLS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExtrairPlanilhaCSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExtrairPlanilhaBCP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.bnGerarCabecalho = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRestart = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnProcessarECF = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnCopyClipboard = New System.Windows.Forms.Button()
        Me.txtLOG = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblQtde = New System.Windows.Forms.ToolStripStatusLabel()
        Me.chkExtracao = New System.Windows.Forms.CheckBox()
        Me.chkTransmissao = New System.Windows.Forms.CheckBox()
        Me.optExecutado = New System.Windows.Forms.RadioButton()
        Me.optPendente = New System.Windows.Forms.RadioButton()
        Me.optTodos = New System.Windows.Forms.RadioButton()
        Me.chkkUltimoUpload = New System.Windows.Forms.CheckBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAndamentoTransf = New System.Windows.Forms.Button()
        Me.btnQtdeRegistro = New System.Windows.Forms.Button()
        Me.chkIgnorarQtdeZero = New System.Windows.Forms.CheckBox()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnProcessarSATXLS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ts.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.ToolStripLabel3, Me.cmbModelo, Me.ToolStripSeparator1, Me.ToolStripLabel4, Me.ToolStripLabel1, Me.ToolStripSeparator3, Me.ToolStripLabel5, Me.ToolStripLabel2, Me.ToolStripSeparator5, Me.ToolStripSeparator7, Me.ToolStripLabel6, Me.txtAno, Me.ToolStripSeparator9, Me.btnRefresh, Me.ToolStripSeparator4, Me.ToolStripSeparator8, Me.ToolStripDropDownButton1, Me.ToolStripSeparator6})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1407, 25)
        Me.ts.TabIndex = 102
        Me.ts.Text = "ToolStrip1"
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripLabel3.Text = "MODELOS:"
        '
        'cmbModelo
        '
        Me.cmbModelo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbModelo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbModelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModelo.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbModelo.MaxDropDownItems = 12
        Me.cmbModelo.Name = "cmbModelo"
        Me.cmbModelo.Size = New System.Drawing.Size(75, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripLabel4.Text = "PROCESSOS:"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(170, 22)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(55, 22)
        Me.ToolStripLabel5.Text = "STATUS:"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(530, 22)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripLabel6.Text = "Ano:"
        '
        'txtAno
        '
        Me.txtAno.MaxLength = 4
        Me.txtAno.Name = "txtAno"
        Me.txtAno.Size = New System.Drawing.Size(40, 25)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Trazer Dados para a Grid"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCriarProjeto, Me.ToolStripMenuItem6, Me.btnAuditarPVA, Me.ToolStripMenuItem1, Me.btnExtrairDocumento, Me.ToolStripMenuItem2, Me.btnOrdenarTransmissao, Me.sepExtrairPlanilhas, Me.btnExtrairPlanilhas, Me.ToolStripMenuItem7, Me.btnRestart, Me.ToolStripMenuItem8, Me.btnProcessarECF, Me.ToolStripMenuItem9, Me.btnProcessarSATXLS})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.OptionsHS
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.ToolTipText = "Opções..."
        '
        'btnCriarProjeto
        '
        Me.btnCriarProjeto.Image = My.Resources.Resources.AddTableHS
        Me.btnCriarProjeto.Name = "btnCriarProjeto"
        Me.btnCriarProjeto.Size = New System.Drawing.Size(364, 22)
        Me.btnCriarProjeto.Text = "Criar Projetos de Extração"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(361, 6)
        '
        'btnAuditarPVA
        '
        Me.btnAuditarPVA.Image = My.Resources.Resources.compareversionsHS
        Me.btnAuditarPVA.Name = "btnAuditarPVA"
        Me.btnAuditarPVA.Size = New System.Drawing.Size(364, 22)
        Me.btnAuditarPVA.Text = "Auditar  PVA x e-Malote"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(361, 6)
        '
        'btnExtrairDocumento
        '
        Me.btnExtrairDocumento.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnExtrairDocumento.Name = "btnExtrairDocumento"
        Me.btnExtrairDocumento.Size = New System.Drawing.Size(364, 22)
        Me.btnExtrairDocumento.Text = "Extrair Documentos Agora"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(361, 6)
        '
        'btnOrdenarTransmissao
        '
        Me.btnOrdenarTransmissao.Image = My.Resources.Resources.NETHOOD
        Me.btnOrdenarTransmissao.Name = "btnOrdenarTransmissao"
        Me.btnOrdenarTransmissao.Size = New System.Drawing.Size(364, 22)
        Me.btnOrdenarTransmissao.Text = "Ordenar Transmissão a Ixsalor"
        '
        'sepExtrairPlanilhas
        '
        Me.sepExtrairPlanilhas.Name = "sepExtrairPlanilhas"
        Me.sepExtrairPlanilhas.Size = New System.Drawing.Size(361, 6)
        Me.sepExtrairPlanilhas.Visible = False
        '
        'btnExtrairPlanilhas
        '
        Me.btnExtrairPlanilhas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnExtrairPlanilhaXLS, Me.ToolStripMenuItem3, Me.btnExtrairPlanilhaCSV, Me.ToolStripMenuItem5, Me.btnExtrairPlanilhaBCP, Me.ToolStripMenuItem4, Me.bnGerarCabecalho})
        Me.btnExtrairPlanilhas.Name = "btnExtrairPlanilhas"
        Me.btnExtrairPlanilhas.Size = New System.Drawing.Size(364, 22)
        Me.btnExtrairPlanilhas.Text = "Extrair Planilihas"
        Me.btnExtrairPlanilhas.Visible = False
        '
        'btnExtrairPlanilhaXLS
        '
        Me.btnExtrairPlanilhaXLS.Image = My.Resources.Resources.excel
        Me.btnExtrairPlanilhaXLS.Name = "btnExtrairPlanilhaXLS"
        Me.btnExtrairPlanilhaXLS.Size = New System.Drawing.Size(273, 22)
        Me.btnExtrairPlanilhaXLS.Text = "Extrair Planilha XLS de Entrega"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(270, 6)
        '
        'btnExtrairPlanilhaCSV
        '
        Me.btnExtrairPlanilhaCSV.Image = My.Resources.Resources.excel
        Me.btnExtrairPlanilhaCSV.Name = "btnExtrairPlanilhaCSV"
        Me.btnExtrairPlanilhaCSV.Size = New System.Drawing.Size(273, 22)
        Me.btnExtrairPlanilhaCSV.Text = "Extrair Planilha CSV de Entrega"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(270, 6)
        '
        'btnExtrairPlanilhaBCP
        '
        Me.btnExtrairPlanilhaBCP.Image = My.Resources.Resources.ShowGridlines2HS
        Me.btnExtrairPlanilhaBCP.Name = "btnExtrairPlanilhaBCP"
        Me.btnExtrairPlanilhaBCP.Size = New System.Drawing.Size(273, 22)
        Me.btnExtrairPlanilhaBCP.Text = "Extrair Planilha CSV por BCP no Server"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(270, 6)
        '
        'bnGerarCabecalho
        '
        Me.bnGerarCabecalho.Name = "bnGerarCabecalho"
        Me.bnGerarCabecalho.Size = New System.Drawing.Size(273, 22)
        Me.bnGerarCabecalho.Text = "Gerar Cabeçalho para CSV"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(361, 6)
        '
        'btnRestart
        '
        Me.btnRestart.Image = My.Resources.Resources.Edit_UndoHS
        Me.btnRestart.Name = "btnRestart"
        Me.btnRestart.Size = New System.Drawing.Size(364, 22)
        Me.btnRestart.Text = "Re-Start  Processo(s) da Competência(s) Selecionada(s)"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(361, 6)
        '
        'btnProcessarECF
        '
        Me.btnProcessarECF.Image = My.Resources.Resources.AddTableHS
        Me.btnProcessarECF.Name = "btnProcessarECF"
        Me.btnProcessarECF.Size = New System.Drawing.Size(364, 22)
        Me.btnProcessarECF.Text = "Processar ECFs dos PVAs SEFAZ"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnCopyClipboard)
        Me.GroupBox4.Controls.Add(Me.txtLOG)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(0, 343)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1407, 202)
        Me.GroupBox4.TabIndex = 117
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Relatório da Auditoria PVA x e-Malote"
        '
        'btnCopyClipboard
        '
        Me.btnCopyClipboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyClipboard.Location = New System.Drawing.Point(1273, 85)
        Me.btnCopyClipboard.Name = "btnCopyClipboard"
        Me.btnCopyClipboard.Size = New System.Drawing.Size(122, 55)
        Me.btnCopyClipboard.TabIndex = 142
        Me.btnCopyClipboard.Text = "Copiar para Área de Transferencia"
        Me.btnCopyClipboard.UseVisualStyleBackColor = True
        '
        'txtLOG
        '
        Me.txtLOG.BackColor = System.Drawing.Color.White
        Me.txtLOG.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLOG.Location = New System.Drawing.Point(6, 19)
        Me.txtLOG.Multiline = True
        Me.txtLOG.Name = "txtLOG"
        Me.txtLOG.ReadOnly = True
        Me.txtLOG.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLOG.Size = New System.Drawing.Size(1247, 177)
        Me.txtLOG.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 30)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1401, 307)
        Me.DataGridView1.TabIndex = 118
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.lblQtde})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 671)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1407, 22)
        Me.StatusStrip1.TabIndex = 133
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(600, 16)
        '
        'lblQtde
        '
        Me.lblQtde.Name = "lblQtde"
        Me.lblQtde.Size = New System.Drawing.Size(132, 17)
        Me.lblQtde.Text = "Qtde Registros na GRID:"
        '
        'chkExtracao
        '
        Me.chkExtracao.AutoSize = True
        Me.chkExtracao.Checked = True
        Me.chkExtracao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExtracao.Location = New System.Drawing.Point(270, 4)
        Me.chkExtracao.Name = "chkExtracao"
        Me.chkExtracao.Size = New System.Drawing.Size(68, 17)
        Me.chkExtracao.TabIndex = 134
        Me.chkExtracao.Text = "Extração"
        Me.chkExtracao.UseVisualStyleBackColor = True
        '
        'chkTransmissao
        '
        Me.chkTransmissao.AutoSize = True
        Me.chkTransmissao.Checked = True
        Me.chkTransmissao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransmissao.Location = New System.Drawing.Point(348, 4)
        Me.chkTransmissao.Name = "chkTransmissao"
        Me.chkTransmissao.Size = New System.Drawing.Size(85, 17)
        Me.chkTransmissao.TabIndex = 135
        Me.chkTransmissao.Text = "Transmissão"
        Me.chkTransmissao.UseVisualStyleBackColor = True
        '
        'optExecutado
        '
        Me.optExecutado.AutoSize = True
        Me.optExecutado.Location = New System.Drawing.Point(644, 3)
        Me.optExecutado.Name = "optExecutado"
        Me.optExecutado.Size = New System.Drawing.Size(76, 17)
        Me.optExecutado.TabIndex = 136
        Me.optExecutado.TabStop = True
        Me.optExecutado.Text = "Executado"
        Me.optExecutado.UseVisualStyleBackColor = True
        '
        'optPendente
        '
        Me.optPendente.AutoSize = True
        Me.optPendente.Location = New System.Drawing.Point(566, 3)
        Me.optPendente.Name = "optPendente"
        Me.optPendente.Size = New System.Drawing.Size(71, 17)
        Me.optPendente.TabIndex = 137
        Me.optPendente.TabStop = True
        Me.optPendente.Text = "Pendente"
        Me.optPendente.UseVisualStyleBackColor = True
        '
        'optTodos
        '
        Me.optTodos.AutoSize = True
        Me.optTodos.Checked = True
        Me.optTodos.Location = New System.Drawing.Point(503, 3)
        Me.optTodos.Name = "optTodos"
        Me.optTodos.Size = New System.Drawing.Size(55, 17)
        Me.optTodos.TabIndex = 138
        Me.optTodos.TabStop = True
        Me.optTodos.Text = "Todos"
        Me.optTodos.UseVisualStyleBackColor = True
        '
        'chkkUltimoUpload
        '
        Me.chkkUltimoUpload.AutoSize = True
        Me.chkkUltimoUpload.Checked = True
        Me.chkkUltimoUpload.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkkUltimoUpload.Location = New System.Drawing.Point(735, 5)
        Me.chkkUltimoUpload.Name = "chkkUltimoUpload"
        Me.chkkUltimoUpload.Size = New System.Drawing.Size(150, 17)
        Me.chkkUltimoUpload.TabIndex = 139
        Me.chkkUltimoUpload.Text = "Trazer Ultimo Upload XML"
        Me.chkkUltimoUpload.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(6, 566)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(1301, 95)
        Me.DataGridView2.TabIndex = 131
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 550)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(239, 13)
        Me.Label1.TabIndex = 140
        Me.Label1.Text = "Andamento do JOB das Transferencias..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAndamentoTransf
        '
        Me.btnAndamentoTransf.Location = New System.Drawing.Point(1313, 579)
        Me.btnAndamentoTransf.Name = "btnAndamentoTransf"
        Me.btnAndamentoTransf.Size = New System.Drawing.Size(85, 55)
        Me.btnAndamentoTransf.TabIndex = 141
        Me.btnAndamentoTransf.Text = "Andamento Transferencias"
        Me.btnAndamentoTransf.UseVisualStyleBackColor = True
        '
        'btnQtdeRegistro
        '
        Me.btnQtdeRegistro.Location = New System.Drawing.Point(1230, 2)
        Me.btnQtdeRegistro.Name = "btnQtdeRegistro"
        Me.btnQtdeRegistro.Size = New System.Drawing.Size(170, 24)
        Me.btnQtdeRegistro.TabIndex = 142
        Me.btnQtdeRegistro.Text = "Qtde Registros Já Entregues"
        Me.btnQtdeRegistro.UseVisualStyleBackColor = True
        '
        'chkIgnorarQtdeZero
        '
        Me.chkIgnorarQtdeZero.AutoSize = True
        Me.chkIgnorarQtdeZero.Checked = True
        Me.chkIgnorarQtdeZero.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnorarQtdeZero.Location = New System.Drawing.Point(894, 5)
        Me.chkIgnorarQtdeZero.Name = "chkIgnorarQtdeZero"
        Me.chkIgnorarQtdeZero.Size = New System.Drawing.Size(110, 17)
        Me.chkIgnorarQtdeZero.TabIndex = 143
        Me.chkIgnorarQtdeZero.Text = "Ignorar Qtde Zero"
        Me.chkIgnorarQtdeZero.UseVisualStyleBackColor = True
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(361, 6)
        '
        'btnProcessarSATXLS
        '
        Me.btnProcessarSATXLS.Image = My.Resources.Resources.excel
        Me.btnProcessarSATXLS.Name = "btnProcessarSATXLS"
        Me.btnProcessarSATXLS.Size = New System.Drawing.Size(364, 22)
        Me.btnProcessarSATXLS.Text = "Processar SATs de Planilha Excel"
        '
        'frmCAT42IxsaLor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1407, 693)
        Me.Controls.Add(Me.chkIgnorarQtdeZero)
        Me.Controls.Add(Me.chkkUltimoUpload)
        Me.Controls.Add(Me.btnQtdeRegistro)
        Me.Controls.Add(Me.btnAndamentoTransf)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.optTodos)
        Me.Controls.Add(Me.optPendente)
        Me.Controls.Add(Me.optExecutado)
        Me.Controls.Add(Me.chkTransmissao)
        Me.Controls.Add(Me.chkExtracao)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCAT42IxsaLor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CAT42IxsaLor - Projeto Ressarcimento IXSALOR"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
