<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTORROREXBrowseIE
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
        Me.txtConteudo = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtConteudo
        '
        Me.txtConteudo.BackColor = System.Drawing.SystemColors.Window
        Me.txtConteudo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtConteudo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConteudo.Location = New System.Drawing.Point(0, 0)
        Me.txtConteudo.MaxLength = 0
        Me.txtConteudo.Multiline = True
        Me.txtConteudo.Name = "txtConteudo"
        Me.txtConteudo.ReadOnly = True
        Me.txtConteudo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtConteudo.Size = New System.Drawing.Size(884, 561)
        Me.txtConteudo.TabIndex = 0
        Me.txtConteudo.WordWrap = False
        '
        'frmTORROREXBrowseIE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 561)
        Me.Controls.Add(Me.txtConteudo)
        Me.Name = "frmTORROREXBrowseIE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visualizar XML"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtConteudo As System.Windows.Forms.TextBox
End Class
