<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRFDLerProdutosXML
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
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.txtPathCaixaEntrada = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.btnLimpar = New System.Windows.Forms.Button
        Me.cmdPathCaixaEntrada = New System.Windows.Forms.Button
        Me.btnProcessar = New System.Windows.Forms.Button
        Me.chkAtivarFiltroXML = New System.Windows.Forms.CheckBox
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCNPJ = New System.Windows.Forms.TextBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'txtPathCaixaEntrada
        '
        Me.txtPathCaixaEntrada.BackColor = System.Drawing.Color.White
        Me.txtPathCaixaEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathCaixaEntrada.Location = New System.Drawing.Point(6, 21)
        Me.txtPathCaixaEntrada.Name = "txtPathCaixaEntrada"
        Me.txtPathCaixaEntrada.ReadOnly = True
        Me.txtPathCaixaEntrada.Size = New System.Drawing.Size(504, 20)
        Me.txtPathCaixaEntrada.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Pasta Selecionada"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(6, 41)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(540, 384)
        Me.ListView1.TabIndex = 11
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'btnLimpar
        '
        Me.btnLimpar.Location = New System.Drawing.Point(745, 433)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(142, 34)
        Me.btnLimpar.TabIndex = 15
        Me.btnLimpar.Text = "Limpar Seleção"
        Me.btnLimpar.UseVisualStyleBackColor = True
        '
        'cmdPathCaixaEntrada
        '
        Me.cmdPathCaixaEntrada.Location = New System.Drawing.Point(516, 18)
        Me.cmdPathCaixaEntrada.Name = "cmdPathCaixaEntrada"
        Me.cmdPathCaixaEntrada.Size = New System.Drawing.Size(30, 22)
        Me.cmdPathCaixaEntrada.TabIndex = 10
        Me.cmdPathCaixaEntrada.Text = "..."
        Me.cmdPathCaixaEntrada.UseVisualStyleBackColor = True
        '
        'btnProcessar
        '
        Me.btnProcessar.Location = New System.Drawing.Point(906, 433)
        Me.btnProcessar.Name = "btnProcessar"
        Me.btnProcessar.Size = New System.Drawing.Size(142, 34)
        Me.btnProcessar.TabIndex = 160
        Me.btnProcessar.Text = "Processar"
        Me.btnProcessar.UseVisualStyleBackColor = True
        '
        'chkAtivarFiltroXML
        '
        Me.chkAtivarFiltroXML.AutoSize = True
        Me.chkAtivarFiltroXML.Checked = True
        Me.chkAtivarFiltroXML.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtivarFiltroXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtivarFiltroXML.Location = New System.Drawing.Point(12, 443)
        Me.chkAtivarFiltroXML.Name = "chkAtivarFiltroXML"
        Me.chkAtivarFiltroXML.Size = New System.Drawing.Size(310, 17)
        Me.chkAtivarFiltroXML.TabIndex = 181
        Me.chkAtivarFiltroXML.Text = "Ativar o Filtro para ler apenas arquivos com extensão ""XML"""
        Me.chkAtivarFiltroXML.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Refresh da Lista de Arquivos"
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
        'ListView2
        '
        Me.ListView2.Location = New System.Drawing.Point(552, 41)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(540, 384)
        Me.ListView2.TabIndex = 14
        Me.ListView2.UseCompatibleStateImageBehavior = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(552, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(540, 24)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Arquivos Selecionados Para a Processamento"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(355, 444)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(191, 13)
        Me.Label3.TabIndex = 182
        Me.Label3.Text = "Considerar Apenas os XMLs do CNPJ: "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCNPJ
        '
        Me.txtCNPJ.BackColor = System.Drawing.Color.White
        Me.txtCNPJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJ.Location = New System.Drawing.Point(552, 441)
        Me.txtCNPJ.MaxLength = 14
        Me.txtCNPJ.Name = "txtCNPJ"
        Me.txtCNPJ.Size = New System.Drawing.Size(116, 20)
        Me.txtCNPJ.TabIndex = 183
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 481)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1096, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 185
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(540, 16)
        '
        'frmRFDLerProdutosXML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1096, 503)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtCNPJ)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkAtivarFiltroXML)
        Me.Controls.Add(Me.btnProcessar)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.cmdPathCaixaEntrada)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPathCaixaEntrada)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRFDLerProdutosXML"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Validar Valores Tributação para Simples Nacional"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtPathCaixaEntrada As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdPathCaixaEntrada As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnProcessar As System.Windows.Forms.Button
    Friend WithEvents chkAtivarFiltroXML As System.Windows.Forms.CheckBox
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCNPJ As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
End Class
