Partial Class frmMonitorCentralSATVisaoSit2
    Inherits System.Windows.Forms.Form

    'NOTA: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMensagem = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabVisao = New System.Windows.Forms.TabPage()
        Me.pnlCalcSAT = New System.Windows.Forms.Panel()
        Me.btnCancelarCalcSAT = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtAteSAT = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDeSAT = New System.Windows.Forms.DateTimePicker()
        Me.btnCalcMapaSAT = New System.Windows.Forms.Button()
        Me.panReserva = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDtFim = New System.Windows.Forms.DateTimePicker()
        Me.txtDtInicio = New System.Windows.Forms.DateTimePicker()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.pnlLegenda = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.txtCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnConsultar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnRecalcularMapa = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnIncluiDesativadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRelatorioQuebraSequencial = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepSemMovimento = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSemPeriodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTirarSem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTirarSemPeriodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepAtalhoInexistente = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAtalhoInexistente = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.pnlLegenda2 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tabGestao = New System.Windows.Forms.TabPage()
        Me.ckbFiltroProtocolo = New System.Windows.Forms.CheckBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.txtDe = New System.Windows.Forms.DateTimePicker()
        Me.txtAte = New System.Windows.Forms.DateTimePicker()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbFiltro = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbFiltroNserieSAT = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.brtOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnConsultarSefaz = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarChavesRecibos = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnExcluirChavesRecibos = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInformarRecibo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDownloadContingenciaSAT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.lblATE = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblSATDataHoraUltimaBaixaChaves = New System.Windows.Forms.ToolStripLabel()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnAdHoc_ProtocoloSAT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.tabVisao.SuspendLayout()
        Me.pnlCalcSAT.SuspendLayout()
        Me.panReserva.SuspendLayout()
        Me.pnlLegenda.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlLegenda2.SuspendLayout()
        Me.tabGestao.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(22, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "0 = Sem Presença de XML"
        Me.Label1.Visible = False
        '
        'lblMensagem
        '
        Me.lblMensagem.AutoSize = True
        Me.lblMensagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensagem.ForeColor = System.Drawing.Color.Blue
        Me.lblMensagem.Location = New System.Drawing.Point(410, 9)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(414, 13)
        Me.lblMensagem.TabIndex = 169
        Me.lblMensagem.Text = "Duplo-Click no Status do Dia de um SAT para Visualizar as Informações"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabVisao)
        Me.TabControl1.Controls.Add(Me.tabGestao)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1196, 538)
        Me.TabControl1.TabIndex = 170
        '
        'tabVisao
        '
        Me.tabVisao.Controls.Add(Me.pnlCalcSAT)
        Me.tabVisao.Controls.Add(Me.panReserva)
        Me.tabVisao.Controls.Add(Me.pnlLegenda)
        Me.tabVisao.Controls.Add(Me.DataGridView1)
        Me.tabVisao.Controls.Add(Me.txtCompetencia)
        Me.tabVisao.Controls.Add(Me.lblMensagem)
        Me.tabVisao.Controls.Add(Me.ToolStrip1)
        Me.tabVisao.Controls.Add(Me.pnlLegenda2)
        Me.tabVisao.Location = New System.Drawing.Point(4, 22)
        Me.tabVisao.Name = "tabVisao"
        Me.tabVisao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabVisao.Size = New System.Drawing.Size(1188, 512)
        Me.tabVisao.TabIndex = 0
        Me.tabVisao.Text = "Visão Situacional"
        Me.tabVisao.UseVisualStyleBackColor = True
        '
        'pnlCalcSAT
        '
        Me.pnlCalcSAT.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pnlCalcSAT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCalcSAT.Controls.Add(Me.btnCancelarCalcSAT)
        Me.pnlCalcSAT.Controls.Add(Me.Label2)
        Me.pnlCalcSAT.Controls.Add(Me.Label19)
        Me.pnlCalcSAT.Controls.Add(Me.txtAteSAT)
        Me.pnlCalcSAT.Controls.Add(Me.Label20)
        Me.pnlCalcSAT.Controls.Add(Me.txtDeSAT)
        Me.pnlCalcSAT.Controls.Add(Me.btnCalcMapaSAT)
        Me.pnlCalcSAT.Location = New System.Drawing.Point(409, 160)
        Me.pnlCalcSAT.Name = "pnlCalcSAT"
        Me.pnlCalcSAT.Size = New System.Drawing.Size(371, 192)
        Me.pnlCalcSAT.TabIndex = 175
        Me.pnlCalcSAT.Visible = False
        '
        'btnCancelarCalcSAT
        '
        Me.btnCancelarCalcSAT.Location = New System.Drawing.Point(186, 130)
        Me.btnCancelarCalcSAT.Name = "btnCancelarCalcSAT"
        Me.btnCancelarCalcSAT.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelarCalcSAT.TabIndex = 9
        Me.btnCancelarCalcSAT.Text = "Cancelar"
        Me.btnCancelarCalcSAT.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(84, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Data Fim:  "
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(84, 70)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(77, 13)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Data Inicio: "
        '
        'txtAteSAT
        '
        Me.txtAteSAT.CustomFormat = "dd/MM/yyyy"
        Me.txtAteSAT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtAteSAT.Location = New System.Drawing.Point(188, 93)
        Me.txtAteSAT.Name = "txtAteSAT"
        Me.txtAteSAT.ShowUpDown = True
        Me.txtAteSAT.Size = New System.Drawing.Size(91, 20)
        Me.txtAteSAT.TabIndex = 6
        Me.txtAteSAT.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(84, 45)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(198, 13)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "Preencha o período para cálculo:"
        '
        'txtDeSAT
        '
        Me.txtDeSAT.CustomFormat = "dd/MM/yyyy"
        Me.txtDeSAT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDeSAT.Location = New System.Drawing.Point(188, 67)
        Me.txtDeSAT.Name = "txtDeSAT"
        Me.txtDeSAT.ShowUpDown = True
        Me.txtDeSAT.Size = New System.Drawing.Size(91, 20)
        Me.txtDeSAT.TabIndex = 5
        Me.txtDeSAT.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'btnCalcMapaSAT
        '
        Me.btnCalcMapaSAT.Location = New System.Drawing.Point(104, 130)
        Me.btnCalcMapaSAT.Name = "btnCalcMapaSAT"
        Me.btnCalcMapaSAT.Size = New System.Drawing.Size(75, 23)
        Me.btnCalcMapaSAT.TabIndex = 0
        Me.btnCalcMapaSAT.Text = "Ok"
        Me.btnCalcMapaSAT.UseVisualStyleBackColor = True
        '
        'panReserva
        '
        Me.panReserva.BackColor = System.Drawing.SystemColors.ControlLight
        Me.panReserva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panReserva.Controls.Add(Me.Label6)
        Me.panReserva.Controls.Add(Me.Label15)
        Me.panReserva.Controls.Add(Me.txtDtFim)
        Me.panReserva.Controls.Add(Me.Label1)
        Me.panReserva.Controls.Add(Me.txtDtInicio)
        Me.panReserva.Controls.Add(Me.btnCancel)
        Me.panReserva.Controls.Add(Me.btnOk)
        Me.panReserva.Location = New System.Drawing.Point(481, 183)
        Me.panReserva.Name = "panReserva"
        Me.panReserva.Size = New System.Drawing.Size(227, 147)
        Me.panReserva.TabIndex = 174
        Me.panReserva.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(29, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Data Fim:  "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(21, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Data Inicio: "
        '
        'txtDtFim
        '
        Me.txtDtFim.CustomFormat = "dd/MM/yyyy"
        Me.txtDtFim.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDtFim.Location = New System.Drawing.Point(104, 64)
        Me.txtDtFim.Name = "txtDtFim"
        Me.txtDtFim.ShowUpDown = True
        Me.txtDtFim.Size = New System.Drawing.Size(91, 20)
        Me.txtDtFim.TabIndex = 6
        Me.txtDtFim.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtDtInicio
        '
        Me.txtDtInicio.CustomFormat = "dd/MM/yyyy"
        Me.txtDtInicio.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDtInicio.Location = New System.Drawing.Point(104, 38)
        Me.txtDtInicio.Name = "txtDtInicio"
        Me.txtDtInicio.ShowUpDown = True
        Me.txtDtInicio.Size = New System.Drawing.Size(91, 20)
        Me.txtDtInicio.TabIndex = 5
        Me.txtDtInicio.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(118, 90)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancela"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(37, 90)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'pnlLegenda
        '
        Me.pnlLegenda.Controls.Add(Me.Label7)
        Me.pnlLegenda.Controls.Add(Me.Label9)
        Me.pnlLegenda.Controls.Add(Me.Label10)
        Me.pnlLegenda.Controls.Add(Me.Label11)
        Me.pnlLegenda.Controls.Add(Me.Label12)
        Me.pnlLegenda.Controls.Add(Me.Label13)
        Me.pnlLegenda.Controls.Add(Me.Label14)
        Me.pnlLegenda.Location = New System.Drawing.Point(9, 402)
        Me.pnlLegenda.Name = "pnlLegenda"
        Me.pnlLegenda.Size = New System.Drawing.Size(1173, 22)
        Me.pnlLegenda.TabIndex = 173
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(554, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(191, 12)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Z = Ausentes entre Primeiro e Último"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(364, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(178, 12)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "P = Divergência no Último Número"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(1055, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 12)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "S = Sem Movimento"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(13, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(136, 12)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "0 = Sem Presença de XML"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(951, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 12)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "M = Manutenção"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(161, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(188, 12)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "A = Divergência no Primeiro Número"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Green
        Me.Label14.Location = New System.Drawing.Point(762, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(183, 12)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "X = Presente XML sem Divergência"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(3, 31)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1182, 433)
        Me.DataGridView1.TabIndex = 172
        '
        'txtCompetencia
        '
        Me.txtCompetencia.CustomFormat = "MM/yyyy"
        Me.txtCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCompetencia.Location = New System.Drawing.Point(165, 5)
        Me.txtCompetencia.Name = "txtCompetencia"
        Me.txtCompetencia.ShowUpDown = True
        Me.txtCompetencia.Size = New System.Drawing.Size(71, 20)
        Me.txtCompetencia.TabIndex = 171
        Me.txtCompetencia.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConsultar, Me.ToolStripSeparator2, Me.btnOpcoes, Me.ToolStripSeparator1, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1182, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnConsultar
        '
        Me.btnConsultar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConsultar.Image = My.Resources.Resources.PrintPreviewHS
        Me.btnConsultar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(23, 22)
        Me.btnConsultar.Text = "ToolStripButton1"
        Me.btnConsultar.ToolTipText = "Listar Visão Situacional"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRecalcularMapa, Me.ToolStripMenuItem1, Me.btnIncluiDesativadas, Me.ToolStripMenuItem5, Me.mnuImprimir, Me.btnRelatorioQuebraSequencial, Me.sepSemMovimento, Me.mnuSem, Me.mnuSemPeriodo, Me.mnuTirarSem, Me.mnuTirarSemPeriodo, Me.sepAtalhoInexistente, Me.mnuAtalhoInexistente})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.btnOpcoes.Text = "ToolStripDropDownButton1"
        Me.btnOpcoes.ToolTipText = "Indicar Status do Equipamento/Dia  Selecionado"
        '
        'btnRecalcularMapa
        '
        Me.btnRecalcularMapa.Image = My.Resources.Resources.compareversionsHS
        Me.btnRecalcularMapa.Name = "btnRecalcularMapa"
        Me.btnRecalcularMapa.Size = New System.Drawing.Size(403, 22)
        Me.btnRecalcularMapa.Text = "1 - Recalcular a Visão Situacional"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(400, 6)
        '
        'btnIncluiDesativadas
        '
        Me.btnIncluiDesativadas.Checked = True
        Me.btnIncluiDesativadas.CheckOnClick = True
        Me.btnIncluiDesativadas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnIncluiDesativadas.Name = "btnIncluiDesativadas"
        Me.btnIncluiDesativadas.Size = New System.Drawing.Size(403, 22)
        Me.btnIncluiDesativadas.Text = "2 - Incluir as SATs Desativadas"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(400, 6)
        '
        'mnuImprimir
        '
        Me.mnuImprimir.Image = My.Resources.Resources.PrintHS
        Me.mnuImprimir.Name = "mnuImprimir"
        Me.mnuImprimir.Size = New System.Drawing.Size(403, 22)
        Me.mnuImprimir.Text = "3 - Imprimir Histograma"
        '
        'btnRelatorioQuebraSequencial
        '
        Me.btnRelatorioQuebraSequencial.Image = My.Resources.Resources.PrintHS
        Me.btnRelatorioQuebraSequencial.Name = "btnRelatorioQuebraSequencial"
        Me.btnRelatorioQuebraSequencial.Size = New System.Drawing.Size(403, 22)
        Me.btnRelatorioQuebraSequencial.Text = "4 - Relatório de Quebra da Sequencial "
        '
        'sepSemMovimento
        '
        Me.sepSemMovimento.Name = "sepSemMovimento"
        Me.sepSemMovimento.Size = New System.Drawing.Size(400, 6)
        '
        'mnuSem
        '
        Me.mnuSem.Image = My.Resources.Resources.ProtectFormHS
        Me.mnuSem.Name = "mnuSem"
        Me.mnuSem.Size = New System.Drawing.Size(403, 22)
        Me.mnuSem.Text = "Sem Movimentação"
        '
        'mnuSemPeriodo
        '
        Me.mnuSemPeriodo.Image = My.Resources.Resources.ProtectFormHS
        Me.mnuSemPeriodo.Name = "mnuSemPeriodo"
        Me.mnuSemPeriodo.Size = New System.Drawing.Size(403, 22)
        Me.mnuSemPeriodo.Text = "Colocar o Equipamento em 'Sem Movimento' Por Um Período"
        '
        'mnuTirarSem
        '
        Me.mnuTirarSem.Image = My.Resources.Resources.PlayHS
        Me.mnuTirarSem.Name = "mnuTirarSem"
        Me.mnuTirarSem.Size = New System.Drawing.Size(403, 22)
        Me.mnuTirarSem.Text = "Tirar de Sem Movimentação"
        '
        'mnuTirarSemPeriodo
        '
        Me.mnuTirarSemPeriodo.Image = My.Resources.Resources.PlayHS
        Me.mnuTirarSemPeriodo.Name = "mnuTirarSemPeriodo"
        Me.mnuTirarSemPeriodo.Size = New System.Drawing.Size(403, 22)
        Me.mnuTirarSemPeriodo.Text = "Tirar de 'Sem Movimento' em Todo um Período"
        '
        'sepAtalhoInexistente
        '
        Me.sepAtalhoInexistente.Name = "sepAtalhoInexistente"
        Me.sepAtalhoInexistente.Size = New System.Drawing.Size(400, 6)
        '
        'mnuAtalhoInexistente
        '
        Me.mnuAtalhoInexistente.Name = "mnuAtalhoInexistente"
        Me.mnuAtalhoInexistente.Size = New System.Drawing.Size(403, 22)
        Me.mnuAtalhoInexistente.Text = "5 - Atalho para Inexistente Sefaz - Para Informar Chave"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        '
        'pnlLegenda2
        '
        Me.pnlLegenda2.Controls.Add(Me.Label17)
        Me.pnlLegenda2.Controls.Add(Me.Label16)
        Me.pnlLegenda2.Controls.Add(Me.Label4)
        Me.pnlLegenda2.Controls.Add(Me.Label5)
        Me.pnlLegenda2.Controls.Add(Me.Label18)
        Me.pnlLegenda2.Controls.Add(Me.Label8)
        Me.pnlLegenda2.Controls.Add(Me.Label3)
        Me.pnlLegenda2.Location = New System.Drawing.Point(6, 467)
        Me.pnlLegenda2.Name = "pnlLegenda2"
        Me.pnlLegenda2.Size = New System.Drawing.Size(1173, 39)
        Me.pnlLegenda2.TabIndex = 168
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(707, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(165, 13)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "W = Divergências na SEFAZ"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(178, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(190, 13)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "Y = 'X' c/ Digitação de Protocolo"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(467, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(223, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "D = Sem Chaves Retornadas da Sefaz"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(468, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(198, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Z = Chaves Ausentes no e-Malote"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(6, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(164, 13)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "O - Sem Cupons no Sistema"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(7, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "S = Sem Movimento"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(178, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(260, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "X = XML Presente sem Divergência da Sefaz"
        '
        'tabGestao
        '
        Me.tabGestao.Controls.Add(Me.ckbFiltroProtocolo)
        Me.tabGestao.Controls.Add(Me.lblStatus)
        Me.tabGestao.Controls.Add(Me.txtDe)
        Me.tabGestao.Controls.Add(Me.txtAte)
        Me.tabGestao.Controls.Add(Me.DataGridView2)
        Me.tabGestao.Controls.Add(Me.ToolStrip2)
        Me.tabGestao.Location = New System.Drawing.Point(4, 22)
        Me.tabGestao.Name = "tabGestao"
        Me.tabGestao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGestao.Size = New System.Drawing.Size(1188, 512)
        Me.tabGestao.TabIndex = 1
        Me.tabGestao.Text = "Gestão das Chaves"
        Me.tabGestao.UseVisualStyleBackColor = True
        '
        'ckbFiltroProtocolo
        '
        Me.ckbFiltroProtocolo.AutoSize = True
        Me.ckbFiltroProtocolo.Location = New System.Drawing.Point(976, 491)
        Me.ckbFiltroProtocolo.Name = "ckbFiltroProtocolo"
        Me.ckbFiltroProtocolo.Size = New System.Drawing.Size(209, 17)
        Me.ckbFiltroProtocolo.TabIndex = 175
        Me.ckbFiltroProtocolo.Text = "Mostrar cupons com protocolo digitado"
        Me.ckbFiltroProtocolo.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(9, 492)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(47, 13)
        Me.lblStatus.TabIndex = 174
        Me.lblStatus.Text = "lblStatus"
        '
        'txtDe
        '
        Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDe.Location = New System.Drawing.Point(621, 5)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(89, 20)
        Me.txtDe.TabIndex = 8
        Me.txtDe.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtAte
        '
        Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAte.Location = New System.Drawing.Point(753, 5)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(89, 20)
        Me.txtAte.TabIndex = 9
        Me.txtAte.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(3, 34)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(1182, 452)
        Me.DataGridView2.TabIndex = 173
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.cmbFiltro, Me.ToolStripSeparator7, Me.ToolStripLabel4, Me.cmbFiltroNserieSAT, Me.ToolStripSeparator3, Me.btnRefresh, Me.ToolStripSeparator4, Me.brtOpcoes, Me.ToolStripSeparator6, Me.ToolStripLabel3, Me.lblATE, Me.ToolStripSeparator5, Me.lblSATDataHoraUltimaBaixaChaves})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1182, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(82, 22)
        Me.ToolStripLabel2.Text = "Tipo Pesquisa:"
        '
        'cmbFiltro
        '
        Me.cmbFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltro.Name = "cmbFiltro"
        Me.cmbFiltro.Size = New System.Drawing.Size(275, 25)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripLabel4.Text = "SAT:"
        '
        'cmbFiltroNserieSAT
        '
        Me.cmbFiltroNserieSAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroNserieSAT.Name = "cmbFiltroNserieSAT"
        Me.cmbFiltroNserieSAT.Size = New System.Drawing.Size(85, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'brtOpcoes
        '
        Me.brtOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.brtOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConsultarSefaz, Me.ToolStripMenuItem9, Me.btnExcel, Me.ToolStripMenuItem2, Me.btnSalvarChavesRecibos, Me.btnExcluirChavesRecibos, Me.btnInformarRecibo, Me.btnDownloadContingenciaSAT, Me.btnAdHoc_ProtocoloSAT})
        Me.brtOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.brtOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.brtOpcoes.Name = "brtOpcoes"
        Me.brtOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.brtOpcoes.Text = "ToolStripDropDownButton1"
        Me.brtOpcoes.ToolTipText = "Opções..."
        '
        'btnConsultarSefaz
        '
        Me.btnConsultarSefaz.Image = My.Resources.Resources.SychronizeListHS
        Me.btnConsultarSefaz.Name = "btnConsultarSefaz"
        Me.btnConsultarSefaz.Size = New System.Drawing.Size(408, 22)
        Me.btnConsultarSefaz.Text = "6 - Buscar Chaves do SATs na SEFAZ"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(405, 6)
        '
        'btnExcel
        '
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(408, 22)
        Me.btnExcel.Text = "7 - Exportar Grid Para Excel"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(405, 6)
        '
        'btnSalvarChavesRecibos
        '
        Me.btnSalvarChavesRecibos.Image = My.Resources.Resources.SaveAllHS
        Me.btnSalvarChavesRecibos.Name = "btnSalvarChavesRecibos"
        Me.btnSalvarChavesRecibos.Size = New System.Drawing.Size(408, 22)
        Me.btnSalvarChavesRecibos.Text = "8 - Salvar Chaves Inexistentes com Dados de Recibos Digitados"
        '
        'btnExcluirChavesRecibos
        '
        Me.btnExcluirChavesRecibos.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirChavesRecibos.Name = "btnExcluirChavesRecibos"
        Me.btnExcluirChavesRecibos.Size = New System.Drawing.Size(408, 22)
        Me.btnExcluirChavesRecibos.Text = "9 - Excluir Chaves Inexistentes com Dados de Recibos Digitados"
        '
        'btnInformarRecibo
        '
        Me.btnInformarRecibo.Image = My.Resources.Resources.EditInformationHS
        Me.btnInformarRecibo.Name = "btnInformarRecibo"
        Me.btnInformarRecibo.Size = New System.Drawing.Size(408, 22)
        Me.btnInformarRecibo.Text = "10 - Informar Mesmo Recibo para as Linhas Selecioanadas"
        '
        'btnDownloadContingenciaSAT
        '
        Me.btnDownloadContingenciaSAT.Image = My.Resources.Resources.SychronizeListHS
        Me.btnDownloadContingenciaSAT.Name = "btnDownloadContingenciaSAT"
        Me.btnDownloadContingenciaSAT.Size = New System.Drawing.Size(408, 22)
        Me.btnDownloadContingenciaSAT.Text = "11 - Download de  XML SAT - Contingência"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel3.Text = "Período:"
        '
        'lblATE
        '
        Me.lblATE.AutoSize = False
        Me.lblATE.Name = "lblATE"
        Me.lblATE.Size = New System.Drawing.Size(230, 22)
        Me.lblATE.Text = "ATÉ"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'lblSATDataHoraUltimaBaixaChaves
        '
        Me.lblSATDataHoraUltimaBaixaChaves.Name = "lblSATDataHoraUltimaBaixaChaves"
        Me.lblSATDataHoraUltimaBaixaChaves.Size = New System.Drawing.Size(146, 22)
        Me.lblSATDataHoraUltimaBaixaChaves.Text = "Ultima Execução do Robo:"
        '
        'btnAdHoc_ProtocoloSAT
        '
        Me.btnAdHoc_ProtocoloSAT.Image = My.Resources.Resources.SychronizeListHS
        Me.btnAdHoc_ProtocoloSAT.Name = "btnAdHoc_ProtocoloSAT"
        Me.btnAdHoc_ProtocoloSAT.Size = New System.Drawing.Size(408, 22)
        Me.btnAdHoc_ProtocoloSAT.Text = "12 - Subida de XML de Protocolos - Ad-Hoc "
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'frmMonitorCentralSATVisaoSit2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1197, 539)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMonitorCentralSATVisaoSit2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RFDMonitor.NET Central - Visão Situacional das SAT"
        Me.TabControl1.ResumeLayout(False)
        Me.tabVisao.ResumeLayout(False)
        Me.tabVisao.PerformLayout()
        Me.pnlCalcSAT.ResumeLayout(False)
        Me.pnlCalcSAT.PerformLayout()
        Me.panReserva.ResumeLayout(False)
        Me.panReserva.PerformLayout()
        Me.pnlLegenda.ResumeLayout(False)
        Me.pnlLegenda.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlLegenda2.ResumeLayout(False)
        Me.pnlLegenda2.PerformLayout()
        Me.tabGestao.ResumeLayout(False)
        Me.tabGestao.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
