<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMTrocaCentralizador2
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
        Me.lblCentralizadores = New System.Windows.Forms.Label
        Me.lstCentralizadores = New System.Windows.Forms.ListView
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblCentralizadores
        '
        Me.lblCentralizadores.AutoSize = True
        Me.lblCentralizadores.Location = New System.Drawing.Point(12, 9)
        Me.lblCentralizadores.Name = "lblCentralizadores"
        Me.lblCentralizadores.Size = New System.Drawing.Size(180, 13)
        Me.lblCentralizadores.TabIndex = 0
        Me.lblCentralizadores.Text = "Selecione o Centralizador de Trabalho:"
        '
        'lstCentralizadores
        '
        Me.lstCentralizadores.FullRowSelect = True
        Me.lstCentralizadores.HideSelection = False
        Me.lstCentralizadores.Location = New System.Drawing.Point(12, 28)
        Me.lstCentralizadores.MultiSelect = False
        Me.lstCentralizadores.Name = "lstCentralizadores"
        Me.lstCentralizadores.Size = New System.Drawing.Size(460, 260)
        Me.lstCentralizadores.TabIndex = 1
        Me.lstCentralizadores.UseCompatibleStateImageBehavior = False
        Me.lstCentralizadores.View = System.Windows.Forms.View.Details
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(316, 297)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(397, 297)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.TabIndex = 3
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'FRMTrocaCentralizador2
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(484, 332)
        Me.Controls.Add(Me.lblCentralizadores)
        Me.Controls.Add(Me.lstCentralizadores)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRMTrocaCentralizador2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Troca de Centralizador"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCentralizadores As System.Windows.Forms.Label
    Friend WithEvents lstCentralizadores As System.Windows.Forms.ListView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
End Class
