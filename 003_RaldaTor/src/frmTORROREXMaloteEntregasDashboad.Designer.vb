<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTORROREXMaloteEntregasDashboad
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.lblCompetencia = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkLaranja = New System.Windows.Forms.CheckBox
        Me.txtLaranja = New System.Windows.Forms.Label
        Me.pbxLaranja = New System.Windows.Forms.PictureBox
        Me.barLaranja = New System.Windows.Forms.ProgressBar
        Me.chkVermelho = New System.Windows.Forms.CheckBox
        Me.chkVerde = New System.Windows.Forms.CheckBox
        Me.chkAmarelo = New System.Windows.Forms.CheckBox
        Me.chkAzul = New System.Windows.Forms.CheckBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.txtVermelho = New System.Windows.Forms.Label
        Me.pbxVerde = New System.Windows.Forms.PictureBox
        Me.pbxAmarelo = New System.Windows.Forms.PictureBox
        Me.pbxVermelho = New System.Windows.Forms.PictureBox
        Me.pbxAzul = New System.Windows.Forms.PictureBox
        Me.barVermelho = New System.Windows.Forms.ProgressBar
        Me.txtVerde = New System.Windows.Forms.Label
        Me.txtAmarelo = New System.Windows.Forms.Label
        Me.txtAzul = New System.Windows.Forms.Label
        Me.barVerde = New System.Windows.Forms.ProgressBar
        Me.barAmarelo = New System.Windows.Forms.ProgressBar
        Me.barAzul = New System.Windows.Forms.ProgressBar
        Me.txtCompetencia = New System.Windows.Forms.DateTimePicker
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.cmbCentralizador = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel
        Me.cmbCaixaEntrada = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAtalhoFichaTecnica = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnVisualizarMalote = New System.Windows.Forms.Button
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbxLaranja, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxVerde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxAmarelo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxVermelho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxAzul, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ts.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripLabel2.Text = "Centralizador:"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(78, 22)
        Me.ToolStripLabel3.Text = "CaixaEntrada:"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        '
        'lblCompetencia
        '
        Me.lblCompetencia.AutoSize = False
        Me.lblCompetencia.Name = "lblCompetencia"
        Me.lblCompetencia.Size = New System.Drawing.Size(80, 22)
        Me.lblCompetencia.Text = "<espaco>"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkLaranja)
        Me.GroupBox2.Controls.Add(Me.txtLaranja)
        Me.GroupBox2.Controls.Add(Me.pbxLaranja)
        Me.GroupBox2.Controls.Add(Me.barLaranja)
        Me.GroupBox2.Controls.Add(Me.chkVermelho)
        Me.GroupBox2.Controls.Add(Me.chkVerde)
        Me.GroupBox2.Controls.Add(Me.chkAmarelo)
        Me.GroupBox2.Controls.Add(Me.chkAzul)
        Me.GroupBox2.Controls.Add(Me.DataGridView1)
        Me.GroupBox2.Controls.Add(Me.txtVermelho)
        Me.GroupBox2.Controls.Add(Me.pbxVerde)
        Me.GroupBox2.Controls.Add(Me.pbxAmarelo)
        Me.GroupBox2.Controls.Add(Me.pbxVermelho)
        Me.GroupBox2.Controls.Add(Me.pbxAzul)
        Me.GroupBox2.Controls.Add(Me.barVermelho)
        Me.GroupBox2.Controls.Add(Me.txtVerde)
        Me.GroupBox2.Controls.Add(Me.txtAmarelo)
        Me.GroupBox2.Controls.Add(Me.txtAzul)
        Me.GroupBox2.Controls.Add(Me.barVerde)
        Me.GroupBox2.Controls.Add(Me.barAmarelo)
        Me.GroupBox2.Controls.Add(Me.barAzul)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(686, 568)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "STATUS GERAL CENTRALIZADORES"
        '
        'chkLaranja
        '
        Me.chkLaranja.AutoSize = True
        Me.chkLaranja.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLaranja.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkLaranja.Location = New System.Drawing.Point(6, 118)
        Me.chkLaranja.Name = "chkLaranja"
        Me.chkLaranja.Size = New System.Drawing.Size(156, 17)
        Me.chkLaranja.TabIndex = 164
        Me.chkLaranja.Text = "Em Aberto Sem Recibo"
        Me.chkLaranja.UseVisualStyleBackColor = True
        '
        'txtLaranja
        '
        Me.txtLaranja.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaranja.Location = New System.Drawing.Point(408, 118)
        Me.txtLaranja.Name = "txtLaranja"
        Me.txtLaranja.Size = New System.Drawing.Size(73, 17)
        Me.txtLaranja.TabIndex = 162
        Me.txtLaranja.Text = "(999999)"
        '
        'pbxLaranja
        '
        Me.pbxLaranja.Image = My.Resources.Resources.ico_ball_orange
        Me.pbxLaranja.Location = New System.Drawing.Point(168, 115)
        Me.pbxLaranja.Name = "pbxLaranja"
        Me.pbxLaranja.Size = New System.Drawing.Size(24, 24)
        Me.pbxLaranja.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxLaranja.TabIndex = 163
        Me.pbxLaranja.TabStop = False
        '
        'barLaranja
        '
        Me.barLaranja.Location = New System.Drawing.Point(198, 115)
        Me.barLaranja.Name = "barLaranja"
        Me.barLaranja.Size = New System.Drawing.Size(206, 23)
        Me.barLaranja.TabIndex = 161
        '
        'chkVermelho
        '
        Me.chkVermelho.AutoSize = True
        Me.chkVermelho.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVermelho.Location = New System.Drawing.Point(12, 147)
        Me.chkVermelho.Name = "chkVermelho"
        Me.chkVermelho.Size = New System.Drawing.Size(150, 17)
        Me.chkVermelho.TabIndex = 160
        Me.chkVermelho.Text = "Em Abertos em Atraso"
        Me.chkVermelho.UseVisualStyleBackColor = True
        '
        'chkVerde
        '
        Me.chkVerde.AutoSize = True
        Me.chkVerde.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVerde.Location = New System.Drawing.Point(18, 85)
        Me.chkVerde.Name = "chkVerde"
        Me.chkVerde.Size = New System.Drawing.Size(144, 17)
        Me.chkVerde.TabIndex = 159
        Me.chkVerde.Text = "Em Abertos no Prazo"
        Me.chkVerde.UseVisualStyleBackColor = True
        '
        'chkAmarelo
        '
        Me.chkAmarelo.AutoSize = True
        Me.chkAmarelo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAmarelo.Location = New System.Drawing.Point(21, 56)
        Me.chkAmarelo.Name = "chkAmarelo"
        Me.chkAmarelo.Size = New System.Drawing.Size(141, 17)
        Me.chkAmarelo.TabIndex = 158
        Me.chkAmarelo.Text = "Fechados em Atraso"
        Me.chkAmarelo.UseVisualStyleBackColor = True
        '
        'chkAzul
        '
        Me.chkAzul.AutoSize = True
        Me.chkAzul.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAzul.Location = New System.Drawing.Point(27, 26)
        Me.chkAzul.Name = "chkAzul"
        Me.chkAzul.Size = New System.Drawing.Size(135, 17)
        Me.chkAzul.TabIndex = 157
        Me.chkAzul.Text = "Fechados no Prazo"
        Me.chkAzul.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(15, 173)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(665, 382)
        Me.DataGridView1.TabIndex = 156
        '
        'txtVermelho
        '
        Me.txtVermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVermelho.Location = New System.Drawing.Point(408, 147)
        Me.txtVermelho.Name = "txtVermelho"
        Me.txtVermelho.Size = New System.Drawing.Size(73, 17)
        Me.txtVermelho.TabIndex = 17
        Me.txtVermelho.Text = "(999999)"
        '
        'pbxVerde
        '
        Me.pbxVerde.Image = My.Resources.Resources.ico_ball_green
        Me.pbxVerde.Location = New System.Drawing.Point(168, 83)
        Me.pbxVerde.Name = "pbxVerde"
        Me.pbxVerde.Size = New System.Drawing.Size(24, 24)
        Me.pbxVerde.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxVerde.TabIndex = 121
        Me.pbxVerde.TabStop = False
        '
        'pbxAmarelo
        '
        Me.pbxAmarelo.Image = My.Resources.Resources.ico_ball_yel
        Me.pbxAmarelo.Location = New System.Drawing.Point(168, 53)
        Me.pbxAmarelo.Name = "pbxAmarelo"
        Me.pbxAmarelo.Size = New System.Drawing.Size(24, 24)
        Me.pbxAmarelo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxAmarelo.TabIndex = 153
        Me.pbxAmarelo.TabStop = False
        '
        'pbxVermelho
        '
        Me.pbxVermelho.Image = My.Resources.Resources.ico_ball_red
        Me.pbxVermelho.Location = New System.Drawing.Point(168, 144)
        Me.pbxVermelho.Name = "pbxVermelho"
        Me.pbxVermelho.Size = New System.Drawing.Size(24, 24)
        Me.pbxVermelho.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxVermelho.TabIndex = 120
        Me.pbxVermelho.TabStop = False
        '
        'pbxAzul
        '
        Me.pbxAzul.Image = My.Resources.Resources.ico_ball_blue
        Me.pbxAzul.Location = New System.Drawing.Point(168, 22)
        Me.pbxAzul.Name = "pbxAzul"
        Me.pbxAzul.Size = New System.Drawing.Size(24, 24)
        Me.pbxAzul.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxAzul.TabIndex = 154
        Me.pbxAzul.TabStop = False
        '
        'barVermelho
        '
        Me.barVermelho.Location = New System.Drawing.Point(198, 144)
        Me.barVermelho.Name = "barVermelho"
        Me.barVermelho.Size = New System.Drawing.Size(206, 23)
        Me.barVermelho.TabIndex = 15
        '
        'txtVerde
        '
        Me.txtVerde.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVerde.Location = New System.Drawing.Point(408, 85)
        Me.txtVerde.Name = "txtVerde"
        Me.txtVerde.Size = New System.Drawing.Size(73, 17)
        Me.txtVerde.TabIndex = 14
        Me.txtVerde.Text = "(999999)"
        '
        'txtAmarelo
        '
        Me.txtAmarelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmarelo.Location = New System.Drawing.Point(410, 56)
        Me.txtAmarelo.Name = "txtAmarelo"
        Me.txtAmarelo.Size = New System.Drawing.Size(73, 17)
        Me.txtAmarelo.TabIndex = 13
        Me.txtAmarelo.Text = "(999999)"
        '
        'txtAzul
        '
        Me.txtAzul.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAzul.Location = New System.Drawing.Point(408, 26)
        Me.txtAzul.Name = "txtAzul"
        Me.txtAzul.Size = New System.Drawing.Size(73, 17)
        Me.txtAzul.TabIndex = 10
        Me.txtAzul.Text = "(999999)"
        '
        'barVerde
        '
        Me.barVerde.Location = New System.Drawing.Point(198, 84)
        Me.barVerde.Name = "barVerde"
        Me.barVerde.Size = New System.Drawing.Size(206, 23)
        Me.barVerde.TabIndex = 8
        '
        'barAmarelo
        '
        Me.barAmarelo.Location = New System.Drawing.Point(198, 53)
        Me.barAmarelo.Name = "barAmarelo"
        Me.barAmarelo.Size = New System.Drawing.Size(206, 23)
        Me.barAmarelo.TabIndex = 6
        '
        'barAzul
        '
        Me.barAzul.Location = New System.Drawing.Point(198, 23)
        Me.barAzul.Name = "barAzul"
        Me.barAzul.Size = New System.Drawing.Size(206, 23)
        Me.barAzul.TabIndex = 0
        '
        'txtCompetencia
        '
        Me.txtCompetencia.CustomFormat = "MM/yyyy"
        Me.txtCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCompetencia.Location = New System.Drawing.Point(1191, 11)
        Me.txtCompetencia.Name = "txtCompetencia"
        Me.txtCompetencia.ShowUpDown = True
        Me.txtCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.txtCompetencia.TabIndex = 152
        Me.txtCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator5, Me.ToolStripLabel5, Me.cmbCentralizador, Me.ToolStripSeparator9, Me.ToolStripLabel6, Me.cmbCaixaEntrada, Me.ToolStripSeparator10, Me.ToolStripLabel4, Me.ToolStripLabel7, Me.ToolStripSeparator11, Me.btnRefresh, Me.ToolStripSeparator12, Me.btnAtalhoFichaTecnica})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1354, 25)
        Me.ts.TabIndex = 155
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
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripLabel5.Text = "Centralizador:"
        '
        'cmbCentralizador
        '
        Me.cmbCentralizador.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCentralizador.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCentralizador.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCentralizador.MaxDropDownItems = 12
        Me.cmbCentralizador.Name = "cmbCentralizador"
        Me.cmbCentralizador.Size = New System.Drawing.Size(370, 25)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(78, 22)
        Me.ToolStripLabel6.Text = "CaixaEntrada:"
        '
        'cmbCaixaEntrada
        '
        Me.cmbCaixaEntrada.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCaixaEntrada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCaixaEntrada.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCaixaEntrada.MaxDropDownItems = 12
        Me.cmbCaixaEntrada.Name = "cmbCaixaEntrada"
        Me.cmbCaixaEntrada.Size = New System.Drawing.Size(370, 25)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel4.Text = "Competência:"
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.AutoSize = False
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripLabel7.Text = "<espaco>"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'btnAtalhoFichaTecnica
        '
        Me.btnAtalhoFichaTecnica.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAtalhoFichaTecnica.Image = My.Resources.Resources.PrintPreviewHS
        Me.btnAtalhoFichaTecnica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAtalhoFichaTecnica.Name = "btnAtalhoFichaTecnica"
        Me.btnAtalhoFichaTecnica.Size = New System.Drawing.Size(23, 22)
        Me.btnAtalhoFichaTecnica.Text = "Atalho Ficha Tecinca"
        Me.btnAtalhoFichaTecnica.ToolTipText = "Atalho Ficha Tecnica"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnVisualizarMalote)
        Me.GroupBox1.Controls.Add(Me.DataGridView2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(704, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(638, 566)
        Me.GroupBox1.TabIndex = 158
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "CAIXAS DE ENTRADAS DO CENTRALIZADOR SELECIONADO"
        '
        'btnVisualizarMalote
        '
        Me.btnVisualizarMalote.AutoSize = True
        Me.btnVisualizarMalote.Image = My.Resources.Resources.PrintPreviewHS
        Me.btnVisualizarMalote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVisualizarMalote.Location = New System.Drawing.Point(277, 527)
        Me.btnVisualizarMalote.Name = "btnVisualizarMalote"
        Me.btnVisualizarMalote.Size = New System.Drawing.Size(148, 31)
        Me.btnVisualizarMalote.TabIndex = 160
        Me.btnVisualizarMalote.Text = "Visualizar Processos"
        Me.btnVisualizarMalote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVisualizarMalote.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(6, 19)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(624, 497)
        Me.DataGridView2.TabIndex = 159
        '
        'frmTORROREXMaloteEntregasDashboad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1354, 627)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtCompetencia)
        Me.Controls.Add(Me.ts)
        Me.Controls.Add(Me.GroupBox2)
        Me.MaximizeBox = False
        Me.Name = "frmTORROREXMaloteEntregasDashboad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monitoramento do Processo das Entregas"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbxLaranja, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxVerde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxAmarelo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxVermelho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxAzul, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtVerde As System.Windows.Forms.Label
    Friend WithEvents txtAmarelo As System.Windows.Forms.Label
    Friend WithEvents txtAzul As System.Windows.Forms.Label
    Friend WithEvents barVerde As System.Windows.Forms.ProgressBar
    Friend WithEvents barAmarelo As System.Windows.Forms.ProgressBar
    Friend WithEvents barAzul As System.Windows.Forms.ProgressBar
    Friend WithEvents txtVermelho As System.Windows.Forms.Label
    Friend WithEvents barVermelho As System.Windows.Forms.ProgressBar
    Friend WithEvents pbxVermelho As System.Windows.Forms.PictureBox
    Friend WithEvents pbxVerde As System.Windows.Forms.PictureBox
    Friend WithEvents lblCompetencia As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents pbxAmarelo As System.Windows.Forms.PictureBox
    Friend WithEvents pbxAzul As System.Windows.Forms.PictureBox
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbCentralizador As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbCaixaEntrada As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel7 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents chkVermelho As System.Windows.Forms.CheckBox
    Friend WithEvents chkVerde As System.Windows.Forms.CheckBox
    Friend WithEvents chkAmarelo As System.Windows.Forms.CheckBox
    Friend WithEvents chkAzul As System.Windows.Forms.CheckBox
    Friend WithEvents btnVisualizarMalote As System.Windows.Forms.Button
    Friend WithEvents btnAtalhoFichaTecnica As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkLaranja As System.Windows.Forms.CheckBox
    Friend WithEvents txtLaranja As System.Windows.Forms.Label
    Friend WithEvents pbxLaranja As System.Windows.Forms.PictureBox
    Friend WithEvents barLaranja As System.Windows.Forms.ProgressBar

End Class
