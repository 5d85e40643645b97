<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMudancaAplicar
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
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbCentralizador = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnIniciar = New System.Windows.Forms.Button()
        Me.btnSelecionarTodas = New System.Windows.Forms.Button()
        Me.txtMudanca = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescricaoMudanca = New System.Windows.Forms.TextBox()
        Me.chkMudancaLegalNCM = New System.Windows.Forms.CheckBox()
        Me.txtDataInicioMudancaLegalNCM = New System.Windows.Forms.TextBox()
        Me.BarraStatus = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblInicio = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTermino = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pgbar = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblProgressBarRef2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatusProd = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkPularOK = New System.Windows.Forms.CheckBox()
        Me.ts.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BarraStatus.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.ToolStripLabel2, Me.cmbCentralizador, Me.ToolStripSeparator4})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1246, 25)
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
        'cmbCentralizador
        '
        Me.cmbCentralizador.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCentralizador.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCentralizador.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCentralizador.MaxDropDownItems = 12
        Me.cmbCentralizador.Name = "cmbCentralizador"
        Me.cmbCentralizador.Size = New System.Drawing.Size(405, 25)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 63)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1246, 430)
        Me.DataGridView1.TabIndex = 101
        '
        'btnIniciar
        '
        Me.btnIniciar.Location = New System.Drawing.Point(1083, 32)
        Me.btnIniciar.Name = "btnIniciar"
        Me.btnIniciar.Size = New System.Drawing.Size(151, 25)
        Me.btnIniciar.TabIndex = 142
        Me.btnIniciar.Text = "Iniciar Processamento"
        Me.btnIniciar.UseVisualStyleBackColor = True
        '
        'btnSelecionarTodas
        '
        Me.btnSelecionarTodas.Location = New System.Drawing.Point(959, 32)
        Me.btnSelecionarTodas.Name = "btnSelecionarTodas"
        Me.btnSelecionarTodas.Size = New System.Drawing.Size(108, 25)
        Me.btnSelecionarTodas.TabIndex = 143
        Me.btnSelecionarTodas.Text = "Selecionar Todas"
        Me.btnSelecionarTodas.UseVisualStyleBackColor = True
        '
        'txtMudanca
        '
        Me.txtMudanca.BackColor = System.Drawing.Color.White
        Me.txtMudanca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMudanca.Location = New System.Drawing.Point(168, 35)
        Me.txtMudanca.MaxLength = 11
        Me.txtMudanca.Name = "txtMudanca"
        Me.txtMudanca.ReadOnly = True
        Me.txtMudanca.Size = New System.Drawing.Size(147, 20)
        Me.txtMudanca.TabIndex = 144
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 145
        Me.Label3.Text = "Data Hora Abertura Mudança:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescricaoMudanca
        '
        Me.txtDescricaoMudanca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoMudanca.Location = New System.Drawing.Point(321, 35)
        Me.txtDescricaoMudanca.MaxLength = 70
        Me.txtDescricaoMudanca.Name = "txtDescricaoMudanca"
        Me.txtDescricaoMudanca.ReadOnly = True
        Me.txtDescricaoMudanca.Size = New System.Drawing.Size(590, 20)
        Me.txtDescricaoMudanca.TabIndex = 146
        '
        'chkMudancaLegalNCM
        '
        Me.chkMudancaLegalNCM.AutoSize = True
        Me.chkMudancaLegalNCM.Enabled = False
        Me.chkMudancaLegalNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMudancaLegalNCM.Location = New System.Drawing.Point(18, 30)
        Me.chkMudancaLegalNCM.Name = "chkMudancaLegalNCM"
        Me.chkMudancaLegalNCM.Size = New System.Drawing.Size(552, 17)
        Me.chkMudancaLegalNCM.TabIndex = 151
        Me.chkMudancaLegalNCM.Text = "Esta Alteração é uma Troca LEGAL de NCM onde os ""DE"" deixam de Existir a partir da" & _
    " data:"
        Me.chkMudancaLegalNCM.UseVisualStyleBackColor = True
        '
        'txtDataInicioMudancaLegalNCM
        '
        Me.txtDataInicioMudancaLegalNCM.BackColor = System.Drawing.Color.White
        Me.txtDataInicioMudancaLegalNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataInicioMudancaLegalNCM.Location = New System.Drawing.Point(102, 46)
        Me.txtDataInicioMudancaLegalNCM.MaxLength = 11
        Me.txtDataInicioMudancaLegalNCM.Name = "txtDataInicioMudancaLegalNCM"
        Me.txtDataInicioMudancaLegalNCM.ReadOnly = True
        Me.txtDataInicioMudancaLegalNCM.Size = New System.Drawing.Size(100, 20)
        Me.txtDataInicioMudancaLegalNCM.TabIndex = 152
        '
        'BarraStatus
        '
        Me.BarraStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.lblInicio, Me.ToolStripStatusLabel1, Me.lblTermino, Me.pgbar, Me.lblProgressBarRef2})
        Me.BarraStatus.Location = New System.Drawing.Point(0, 521)
        Me.BarraStatus.Name = "BarraStatus"
        Me.BarraStatus.Size = New System.Drawing.Size(1246, 24)
        Me.BarraStatus.TabIndex = 153
        Me.BarraStatus.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(43, 19)
        Me.ToolStripStatusLabel2.Text = "Inicio:"
        '
        'lblInicio
        '
        Me.lblInicio.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblInicio.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblInicio.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblInicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblInicio.Name = "lblInicio"
        Me.lblInicio.Size = New System.Drawing.Size(123, 19)
        Me.lblInicio.Text = "99/99/9999 HH:mm"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(59, 19)
        Me.ToolStripStatusLabel1.Text = "Término:"
        '
        'lblTermino
        '
        Me.lblTermino.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblTermino.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblTermino.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblTermino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTermino.Name = "lblTermino"
        Me.lblTermino.Size = New System.Drawing.Size(123, 19)
        Me.lblTermino.Text = "99/99/9999 HH:mm"
        '
        'pgbar
        '
        Me.pgbar.Name = "pgbar"
        Me.pgbar.Size = New System.Drawing.Size(350, 18)
        '
        'lblProgressBarRef2
        '
        Me.lblProgressBarRef2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblProgressBarRef2.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblProgressBarRef2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblProgressBarRef2.Name = "lblProgressBarRef2"
        Me.lblProgressBarRef2.Size = New System.Drawing.Size(109, 19)
        Me.lblProgressBarRef2.Text = "lblProgressBarRef2"
        '
        'lblStatusProd
        '
        Me.lblStatusProd.AutoSize = True
        Me.lblStatusProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusProd.Location = New System.Drawing.Point(7, 505)
        Me.lblStatusProd.Name = "lblStatusProd"
        Me.lblStatusProd.Size = New System.Drawing.Size(40, 13)
        Me.lblStatusProd.TabIndex = 154
        Me.lblStatusProd.Text = "Status:"
        Me.lblStatusProd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkMudancaLegalNCM)
        Me.GroupBox1.Controls.Add(Me.txtDataInicioMudancaLegalNCM)
        Me.GroupBox1.Location = New System.Drawing.Point(374, 401)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(589, 72)
        Me.GroupBox1.TabIndex = 155
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Invisiveis"
        Me.GroupBox1.Visible = False
        '
        'chkPularOK
        '
        Me.chkPularOK.AutoSize = True
        Me.chkPularOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPularOK.Location = New System.Drawing.Point(594, 8)
        Me.chkPularOK.Name = "chkPularOK"
        Me.chkPularOK.Size = New System.Drawing.Size(483, 17)
        Me.chkPularOK.TabIndex = 156
        Me.chkPularOK.Text = "Ignorar os que Ja estão com o Status '""Processamento Concluido com Sucesso!'"
        Me.chkPularOK.UseVisualStyleBackColor = True
        '
        'frmMudancaAplicar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1246, 545)
        Me.Controls.Add(Me.chkPularOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblStatusProd)
        Me.Controls.Add(Me.BarraStatus)
        Me.Controls.Add(Me.txtDescricaoMudanca)
        Me.Controls.Add(Me.txtMudanca)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnSelecionarTodas)
        Me.Controls.Add(Me.btnIniciar)
        Me.Controls.Add(Me.ts)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMudancaAplicar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TelriLor (CAT) - Gestão de Mudanças - Aplicar"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BarraStatus.ResumeLayout(False)
        Me.BarraStatus.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmbCentralizador As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents btnIniciar As System.Windows.Forms.Button
    Friend WithEvents btnSelecionarTodas As System.Windows.Forms.Button
    Friend WithEvents txtMudanca As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescricaoMudanca As System.Windows.Forms.TextBox
    Friend WithEvents chkMudancaLegalNCM As System.Windows.Forms.CheckBox
    Friend WithEvents txtDataInicioMudancaLegalNCM As System.Windows.Forms.TextBox
    Friend WithEvents BarraStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents pgbar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblProgressBarRef2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblInicio As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblTermino As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatusProd As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPularOK As System.Windows.Forms.CheckBox
End Class
