<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCAT42IxsaLorECF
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnProcessar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.txtPathCaixaEntrada = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.cmdPathCaixaEntrada = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnCopyClipboard = New System.Windows.Forms.Button()
        Me.txtLOG = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDiretorio = New System.Windows.Forms.TextBox()
        Me.btnBrowseDownload = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator3, Me.btnProcessar, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1096, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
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
        Me.btnRefresh.ToolTipText = "Refresh da Lista de Arquivos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnProcessar
        '
        Me.btnProcessar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnProcessar.Image = Global.RaldaTor.My.Resources.Resources.DoubleRightArrowHS
        Me.btnProcessar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnProcessar.Name = "btnProcessar"
        Me.btnProcessar.Size = New System.Drawing.Size(23, 22)
        Me.btnProcessar.ToolTipText = "Executar o Processamento"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'txtPathCaixaEntrada
        '
        Me.txtPathCaixaEntrada.BackColor = System.Drawing.Color.White
        Me.txtPathCaixaEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathCaixaEntrada.Location = New System.Drawing.Point(6, 45)
        Me.txtPathCaixaEntrada.Name = "txtPathCaixaEntrada"
        Me.txtPathCaixaEntrada.ReadOnly = True
        Me.txtPathCaixaEntrada.Size = New System.Drawing.Size(504, 20)
        Me.txtPathCaixaEntrada.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Pasta Selecionada"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(6, 65)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(540, 381)
        Me.ListView1.TabIndex = 11
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.Gray
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(552, 38)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(540, 30)
        Me.lblTitulo.TabIndex = 13
        Me.lblTitulo.Text = "Arquivos PVA SEFEAZ Selecionados Para a Processamento"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView2
        '
        Me.ListView2.Location = New System.Drawing.Point(552, 65)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(540, 381)
        Me.ListView2.TabIndex = 14
        Me.ListView2.UseCompatibleStateImageBehavior = False
        '
        'btnLimpar
        '
        Me.btnLimpar.Location = New System.Drawing.Point(759, 452)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(142, 24)
        Me.btnLimpar.TabIndex = 15
        Me.btnLimpar.Text = "Limpar Seleção"
        Me.btnLimpar.UseVisualStyleBackColor = True
        '
        'cmdPathCaixaEntrada
        '
        Me.cmdPathCaixaEntrada.Image = Global.RaldaTor.My.Resources.Resources.openHS
        Me.cmdPathCaixaEntrada.Location = New System.Drawing.Point(516, 42)
        Me.cmdPathCaixaEntrada.Name = "cmdPathCaixaEntrada"
        Me.cmdPathCaixaEntrada.Size = New System.Drawing.Size(30, 22)
        Me.cmdPathCaixaEntrada.TabIndex = 10
        Me.cmdPathCaixaEntrada.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnCopyClipboard)
        Me.GroupBox4.Controls.Add(Me.txtLOG)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 482)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1086, 202)
        Me.GroupBox4.TabIndex = 118
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "LOG do Processamento"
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
        Me.txtLOG.Size = New System.Drawing.Size(1072, 177)
        Me.txtLOG.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 462)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 119
        Me.Label3.Text = "Diretório do LOG:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDiretorio
        '
        Me.txtDiretorio.BackColor = System.Drawing.Color.White
        Me.txtDiretorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiretorio.Location = New System.Drawing.Point(119, 459)
        Me.txtDiretorio.Name = "txtDiretorio"
        Me.txtDiretorio.ReadOnly = True
        Me.txtDiretorio.Size = New System.Drawing.Size(427, 20)
        Me.txtDiretorio.TabIndex = 120
        '
        'btnBrowseDownload
        '
        Me.btnBrowseDownload.Image = Global.RaldaTor.My.Resources.Resources.openHS
        Me.btnBrowseDownload.Location = New System.Drawing.Point(555, 459)
        Me.btnBrowseDownload.Name = "btnBrowseDownload"
        Me.btnBrowseDownload.Size = New System.Drawing.Size(30, 22)
        Me.btnBrowseDownload.TabIndex = 121
        Me.btnBrowseDownload.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.lblMsg})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 691)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1096, 22)
        Me.StatusStrip1.TabIndex = 134
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(600, 16)
        '
        'lblMsg
        '
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(69, 17)
        Me.lblMsg.Text = "Mensagem:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(928, 459)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(142, 24)
        Me.Button1.TabIndex = 135
        Me.Button1.Text = "Teste"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'frmCAT42IxsaLorECF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1096, 713)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnBrowseDownload)
        Me.Controls.Add(Me.txtDiretorio)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.cmdPathCaixaEntrada)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPathCaixaEntrada)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCAT42IxsaLorECF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CAT42IxsaLor - Projeto Ressarcimento IXSALOR - ECF"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnProcessar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtPathCaixaEntrada As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdPathCaixaEntrada As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCopyClipboard As System.Windows.Forms.Button
    Friend WithEvents txtLOG As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDiretorio As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseDownload As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
