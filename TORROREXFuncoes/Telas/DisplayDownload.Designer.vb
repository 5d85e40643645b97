<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DisplayDownload
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblArquivo = New System.Windows.Forms.Label()
        Me.barProgresso = New System.Windows.Forms.ProgressBar()
        Me.lblBytes = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblArquivo
        '
        Me.lblArquivo.AutoEllipsis = True
        Me.lblArquivo.Location = New System.Drawing.Point(12, 12)
        Me.lblArquivo.Name = "lblArquivo"
        Me.lblArquivo.Size = New System.Drawing.Size(496, 18)
        Me.lblArquivo.TabIndex = 0
        '
        'barProgresso
        '
        Me.barProgresso.Location = New System.Drawing.Point(12, 36)
        Me.barProgresso.Name = "barProgresso"
        Me.barProgresso.Size = New System.Drawing.Size(496, 23)
        Me.barProgresso.TabIndex = 1
        '
        'lblBytes
        '
        Me.lblBytes.Location = New System.Drawing.Point(12, 66)
        Me.lblBytes.Name = "lblBytes"
        Me.lblBytes.Size = New System.Drawing.Size(496, 18)
        Me.lblBytes.TabIndex = 2
        Me.lblBytes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DisplayDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 94)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblBytes)
        Me.Controls.Add(Me.barProgresso)
        Me.Controls.Add(Me.lblArquivo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DisplayDownload"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AGUARDE! Baixando Arquivo"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblArquivo As System.Windows.Forms.Label
    Friend WithEvents barProgresso As System.Windows.Forms.ProgressBar
    Friend WithEvents lblBytes As System.Windows.Forms.Label
End Class
