<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTORROREXMaloteEntregas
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTORROREXMaloteEntregas))
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.lblCompetencia = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConfirmarValidacao = New System.Windows.Forms.ToolStripButton()
        Me.btnFechar = New System.Windows.Forms.ToolStripButton()
        Me.btnReabrir = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCaixaEntrada = New System.Windows.Forms.Label()
        Me.lblNomeCaixaEntrada = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.txtCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtStatusComplemento = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtOcorrencias = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblEmailNotificacaoTSPED = New System.Windows.Forms.Label()
        Me.btnAtalhoFichaTecnica = New System.Windows.Forms.Button()
        Me.TipbtnAtalhoFichaTecnica = New System.Windows.Forms.ToolTip(Me.components)
        Me.ts.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator3, Me.ToolStripLabel2, Me.lblCompetencia, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnConfirmarValidacao, Me.btnFechar, Me.btnReabrir})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1084, 25)
        Me.ts.TabIndex = 102
        Me.ts.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = Global.RaldaTor.My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel2.Text = "Competência:"
        '
        'lblCompetencia
        '
        Me.lblCompetencia.AutoSize = False
        Me.lblCompetencia.Name = "lblCompetencia"
        Me.lblCompetencia.Size = New System.Drawing.Size(80, 22)
        Me.lblCompetencia.Text = "<espaco>"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = Global.RaldaTor.My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Refresh dos dados Fechados"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnConfirmarValidacao
        '
        Me.btnConfirmarValidacao.Image = Global.RaldaTor.My.Resources.Resources.CheckGrammarHS
        Me.btnConfirmarValidacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConfirmarValidacao.Name = "btnConfirmarValidacao"
        Me.btnConfirmarValidacao.Size = New System.Drawing.Size(135, 22)
        Me.btnConfirmarValidacao.Text = "Confirmar Validação"
        '
        'btnFechar
        '
        Me.btnFechar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnFechar.Image = Global.RaldaTor.My.Resources.Resources.ProtectFormHS
        Me.btnFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(118, 22)
        Me.btnFechar.Text = "Fechar e-Malote"
        Me.btnFechar.ToolTipText = "Fechar a Posição dos Documentos para Escrituração"
        '
        'btnReabrir
        '
        Me.btnReabrir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnReabrir.Image = Global.RaldaTor.My.Resources.Resources.ProtectFormHS
        Me.btnReabrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReabrir.Name = "btnReabrir"
        Me.btnReabrir.Size = New System.Drawing.Size(122, 22)
        Me.btnReabrir.Text = "Reabrir e-Malote"
        Me.btnReabrir.ToolTipText = "Fechar a Posição dos Documentos para Escrituração"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "Caixa de Entrada:"
        '
        'lblCaixaEntrada
        '
        Me.lblCaixaEntrada.AutoSize = True
        Me.lblCaixaEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaixaEntrada.Location = New System.Drawing.Point(109, 32)
        Me.lblCaixaEntrada.Name = "lblCaixaEntrada"
        Me.lblCaixaEntrada.Size = New System.Drawing.Size(95, 13)
        Me.lblCaixaEntrada.TabIndex = 105
        Me.lblCaixaEntrada.Text = "lblCaixaEntrada"
        '
        'lblNomeCaixaEntrada
        '
        Me.lblNomeCaixaEntrada.AutoSize = True
        Me.lblNomeCaixaEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeCaixaEntrada.Location = New System.Drawing.Point(219, 32)
        Me.lblNomeCaixaEntrada.Name = "lblNomeCaixaEntrada"
        Me.lblNomeCaixaEntrada.Size = New System.Drawing.Size(127, 13)
        Me.lblNomeCaixaEntrada.TabIndex = 106
        Me.lblNomeCaixaEntrada.Text = "lblNomeCaixaEntrada"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 77)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1084, 254)
        Me.DataGridView1.TabIndex = 150
        '
        'txtCompetencia
        '
        Me.txtCompetencia.CustomFormat = "MM/yyyy"
        Me.txtCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCompetencia.Location = New System.Drawing.Point(1006, 34)
        Me.txtCompetencia.Name = "txtCompetencia"
        Me.txtCompetencia.ShowUpDown = True
        Me.txtCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.txtCompetencia.TabIndex = 151
        Me.txtCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtStatusComplemento)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 359)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(544, 218)
        Me.GroupBox1.TabIndex = 152
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Detalhamento Complemento Status"
        '
        'txtStatusComplemento
        '
        Me.txtStatusComplemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatusComplemento.Location = New System.Drawing.Point(6, 19)
        Me.txtStatusComplemento.Multiline = True
        Me.txtStatusComplemento.Name = "txtStatusComplemento"
        Me.txtStatusComplemento.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtStatusComplemento.Size = New System.Drawing.Size(532, 197)
        Me.txtStatusComplemento.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtOcorrencias)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(569, 359)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(505, 218)
        Me.GroupBox2.TabIndex = 153
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Detalhamento Ocorrências/Inconsistências"
        '
        'txtOcorrencias
        '
        Me.txtOcorrencias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOcorrencias.Location = New System.Drawing.Point(6, 19)
        Me.txtOcorrencias.Multiline = True
        Me.txtOcorrencias.Name = "txtOcorrencias"
        Me.txtOcorrencias.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtOcorrencias.Size = New System.Drawing.Size(492, 197)
        Me.txtOcorrencias.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ico-ball-red.png")
        Me.ImageList1.Images.SetKeyName(1, "ico-ball-yel.png")
        Me.ImageList1.Images.SetKeyName(2, "ico-ball-green.png")
        Me.ImageList1.Images.SetKeyName(3, "ico-ball-orange.png")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(12, 53)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(92, 13)
        Me.Label30.TabIndex = 158
        Me.Label30.Text = "Email Notificação:"
        '
        'lblEmailNotificacaoTSPED
        '
        Me.lblEmailNotificacaoTSPED.AutoSize = True
        Me.lblEmailNotificacaoTSPED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailNotificacaoTSPED.Location = New System.Drawing.Point(109, 53)
        Me.lblEmailNotificacaoTSPED.Name = "lblEmailNotificacaoTSPED"
        Me.lblEmailNotificacaoTSPED.Size = New System.Drawing.Size(156, 13)
        Me.lblEmailNotificacaoTSPED.TabIndex = 159
        Me.lblEmailNotificacaoTSPED.Text = "lblEmailNotificacaoTSPED"
        '
        'btnAtalhoFichaTecnica
        '
        Me.btnAtalhoFichaTecnica.AccessibleDescription = "Atalho Para Ficha Tecnica Operacional"
        Me.btnAtalhoFichaTecnica.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.btnAtalhoFichaTecnica.Image = Global.RaldaTor.My.Resources.Resources.PrintPreviewHS
        Me.btnAtalhoFichaTecnica.Location = New System.Drawing.Point(1044, 337)
        Me.btnAtalhoFichaTecnica.Name = "btnAtalhoFichaTecnica"
        Me.btnAtalhoFichaTecnica.Size = New System.Drawing.Size(30, 26)
        Me.btnAtalhoFichaTecnica.TabIndex = 160
        Me.btnAtalhoFichaTecnica.UseVisualStyleBackColor = True
        '
        'frmTORROREXMaloteEntregas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 585)
        Me.Controls.Add(Me.btnAtalhoFichaTecnica)
        Me.Controls.Add(Me.lblEmailNotificacaoTSPED)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtCompetencia)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.lblNomeCaixaEntrada)
        Me.Controls.Add(Me.lblCaixaEntrada)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTORROREXMaloteEntregas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fechar Processo das Entregas"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCaixaEntrada As System.Windows.Forms.Label
    Friend WithEvents lblNomeCaixaEntrada As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblCompetencia As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnReabrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtStatusComplemento As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOcorrencias As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblEmailNotificacaoTSPED As System.Windows.Forms.Label
    Friend WithEvents btnAtalhoFichaTecnica As System.Windows.Forms.Button
    Friend WithEvents btnConfirmarValidacao As System.Windows.Forms.ToolStripButton
    Friend WithEvents TipbtnAtalhoFichaTecnica As System.Windows.Forms.ToolTip
End Class
