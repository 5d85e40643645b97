<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnZoonMais = New System.Windows.Forms.Button()
        Me.btnZoonZero = New System.Windows.Forms.Button()
        Me.btnZoonMenos = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.WebBrowser1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(993, 573)
        Me.Panel1.TabIndex = 28
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnSair)
        Me.Panel2.Controls.Add(Me.btnZoonMais)
        Me.Panel2.Controls.Add(Me.btnZoonZero)
        Me.Panel2.Controls.Add(Me.btnZoonMenos)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(993, 35)
        Me.Panel2.TabIndex = 28
        '
        'btnSair
        '
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.Location = New System.Drawing.Point(37, 10)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(33, 21)
        Me.btnSair.TabIndex = 31
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnZoonMais
        '
        Me.btnZoonMais.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZoonMais.Image = My.Resources.Resources.zoom_in_16
        Me.btnZoonMais.Location = New System.Drawing.Point(154, 10)
        Me.btnZoonMais.Name = "btnZoonMais"
        Me.btnZoonMais.Size = New System.Drawing.Size(33, 21)
        Me.btnZoonMais.TabIndex = 28
        Me.btnZoonMais.UseVisualStyleBackColor = True
        '
        'btnZoonZero
        '
        Me.btnZoonZero.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZoonZero.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnZoonZero.Location = New System.Drawing.Point(76, 10)
        Me.btnZoonZero.Name = "btnZoonZero"
        Me.btnZoonZero.Size = New System.Drawing.Size(33, 21)
        Me.btnZoonZero.TabIndex = 30
        Me.btnZoonZero.UseVisualStyleBackColor = True
        '
        'btnZoonMenos
        '
        Me.btnZoonMenos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZoonMenos.Image = My.Resources.Resources.zoom_out_16
        Me.btnZoonMenos.Location = New System.Drawing.Point(115, 10)
        Me.btnZoonMenos.Name = "btnZoonMenos"
        Me.btnZoonMenos.Size = New System.Drawing.Size(33, 21)
        Me.btnZoonMenos.TabIndex = 27
        Me.btnZoonMenos.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(12, 65)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(301, 226)
        Me.WebBrowser1.TabIndex = 26
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(993, 573)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnZoonMais As System.Windows.Forms.Button
    Friend WithEvents btnZoonZero As System.Windows.Forms.Button
    Friend WithEvents btnZoonMenos As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
