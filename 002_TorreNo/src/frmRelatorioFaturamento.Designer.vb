<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatorioFaturamento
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
    Me.ToolBar1 = New System.Windows.Forms.ToolStrip()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.gbRelatorioFaturamento = New System.Windows.Forms.GroupBox()
    Me.txtAte = New System.Windows.Forms.DateTimePicker()
    Me.txtDe = New System.Windows.Forms.DateTimePicker()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.cmbUsuario = New System.Windows.Forms.ComboBox()
    Me.ChkSomarValoresFiliais = New System.Windows.Forms.CheckBox()
    Me.btnSair = New System.Windows.Forms.ToolStripButton()
    Me.BtnProcessar = New System.Windows.Forms.ToolStripButton()
    Me.cmnuVisualizarMensagem = New System.Windows.Forms.ToolStripMenuItem()
    Me.btnHelp = New System.Windows.Forms.ToolStripButton()
    Me.ToolBar1.SuspendLayout()
    Me.ContextMenuStrip1.SuspendLayout()
    Me.gbRelatorioFaturamento.SuspendLayout()
    Me.SuspendLayout()
    '
    'ToolBar1
    '
    Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.BtnProcessar, Me.btnHelp})
    Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
    Me.ToolBar1.Name = "ToolBar1"
    Me.ToolBar1.Size = New System.Drawing.Size(634, 25)
    Me.ToolBar1.TabIndex = 128
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
    '
    'ContextMenuStrip1
    '
    Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuVisualizarMensagem})
    Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
    Me.ContextMenuStrip1.Size = New System.Drawing.Size(186, 26)
    '
    'StatusStrip1
    '
    Me.StatusStrip1.Location = New System.Drawing.Point(0, 355)
    Me.StatusStrip1.Name = "StatusStrip1"
    Me.StatusStrip1.Size = New System.Drawing.Size(634, 22)
    Me.StatusStrip1.TabIndex = 183
    Me.StatusStrip1.Text = "StatusStrip1"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(280, 64)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(76, 13)
    Me.Label8.TabIndex = 185
    Me.Label8.Text = "Período ( Até )"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(186, 64)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(74, 13)
    Me.Label7.TabIndex = 184
    Me.Label7.Text = "Período ( De )"
    '
    'gbRelatorioFaturamento
    '
    Me.gbRelatorioFaturamento.Controls.Add(Me.ChkSomarValoresFiliais)
    Me.gbRelatorioFaturamento.Controls.Add(Me.txtAte)
    Me.gbRelatorioFaturamento.Controls.Add(Me.txtDe)
    Me.gbRelatorioFaturamento.Controls.Add(Me.Label1)
    Me.gbRelatorioFaturamento.Controls.Add(Me.cmbUsuario)
    Me.gbRelatorioFaturamento.Controls.Add(Me.Label7)
    Me.gbRelatorioFaturamento.Controls.Add(Me.Label8)
    Me.gbRelatorioFaturamento.Location = New System.Drawing.Point(12, 28)
    Me.gbRelatorioFaturamento.Name = "gbRelatorioFaturamento"
    Me.gbRelatorioFaturamento.Size = New System.Drawing.Size(599, 312)
    Me.gbRelatorioFaturamento.TabIndex = 188
    Me.gbRelatorioFaturamento.TabStop = False
    '
    'txtAte
    '
    Me.txtAte.CustomFormat = "MM/yyyy"
    Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.txtAte.Location = New System.Drawing.Point(285, 80)
    Me.txtAte.Name = "txtAte"
    Me.txtAte.ShowUpDown = True
    Me.txtAte.Size = New System.Drawing.Size(71, 20)
    Me.txtAte.TabIndex = 191
    Me.txtAte.Value = New Date(2016, 6, 2, 0, 0, 0, 0)
    '
    'txtDe
    '
    Me.txtDe.CustomFormat = "MM/yyyy"
    Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.txtDe.Location = New System.Drawing.Point(189, 80)
    Me.txtDe.Name = "txtDe"
    Me.txtDe.ShowUpDown = True
    Me.txtDe.Size = New System.Drawing.Size(71, 20)
    Me.txtDe.TabIndex = 190
    Me.txtDe.Value = New Date(2016, 6, 2, 0, 0, 0, 0)
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(186, 159)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(100, 13)
    Me.Label1.TabIndex = 189
    Me.Label1.Text = "Usuário Contabilista"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'cmbUsuario
    '
    Me.cmbUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbUsuario.FormattingEnabled = True
    Me.cmbUsuario.Location = New System.Drawing.Point(189, 185)
    Me.cmbUsuario.Name = "cmbUsuario"
    Me.cmbUsuario.Size = New System.Drawing.Size(190, 21)
    Me.cmbUsuario.TabIndex = 188
    '
    'ChkSomarValoresFiliais
    '
    Me.ChkSomarValoresFiliais.AutoSize = True
    Me.ChkSomarValoresFiliais.Location = New System.Drawing.Point(189, 123)
    Me.ChkSomarValoresFiliais.Name = "ChkSomarValoresFiliais"
    Me.ChkSomarValoresFiliais.Size = New System.Drawing.Size(182, 17)
    Me.ChkSomarValoresFiliais.TabIndex = 192
    Me.ChkSomarValoresFiliais.Text = "Somar valores de filiais na Matriz."
    Me.ChkSomarValoresFiliais.UseVisualStyleBackColor = True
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
    'BtnProcessar
    '
    Me.BtnProcessar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.BtnProcessar.Image = My.Resources.Resources.PrintHS
    Me.BtnProcessar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.BtnProcessar.Name = "BtnProcessar"
    Me.BtnProcessar.Size = New System.Drawing.Size(23, 22)
    Me.BtnProcessar.Text = "Processar"
    '
    'cmnuVisualizarMensagem
    '
    Me.cmnuVisualizarMensagem.Image = My.Resources.Resources.WarningHS
    Me.cmnuVisualizarMensagem.Name = "cmnuVisualizarMensagem"
    Me.cmnuVisualizarMensagem.Size = New System.Drawing.Size(185, 22)
    Me.cmnuVisualizarMensagem.Text = "Visualizar Mensagem"
    Me.cmnuVisualizarMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    '
    'btnHelp
    '
    Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.btnHelp.Image = My.Resources.Resources.Help
    Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnHelp.Name = "btnHelp"
    Me.btnHelp.Size = New System.Drawing.Size(23, 22)
    Me.btnHelp.Text = "Help"
    '
    'frmRelatorioFaturamento
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.ClientSize = New System.Drawing.Size(634, 377)
    Me.ControlBox = False
    Me.Controls.Add(Me.gbRelatorioFaturamento)
    Me.Controls.Add(Me.StatusStrip1)
    Me.Controls.Add(Me.ToolBar1)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmRelatorioFaturamento"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Relatorio de Faturamento "
    Me.ToolBar1.ResumeLayout(False)
    Me.ToolBar1.PerformLayout()
    Me.ContextMenuStrip1.ResumeLayout(False)
    Me.gbRelatorioFaturamento.ResumeLayout(False)
    Me.gbRelatorioFaturamento.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuVisualizarMensagem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents BtnProcessar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents gbRelatorioFaturamento As System.Windows.Forms.GroupBox
    Friend WithEvents cmbUsuario As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAte As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDe As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkSomarValoresFiliais As System.Windows.Forms.CheckBox
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
End Class
