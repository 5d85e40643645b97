<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label

    'Required by the designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblSenha As System.Windows.Forms.Label
    Friend WithEvents txtUsuarioLogin As System.Windows.Forms.TextBox
    Friend WithEvents txtSenha As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.lblSenha = New System.Windows.Forms.Label()
        Me.txtUsuarioLogin = New System.Windows.Forms.TextBox()
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.chkReset = New System.Windows.Forms.CheckBox()
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UsernameLabel
        '
        Me.UsernameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameLabel.Location = New System.Drawing.Point(294, 32)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(135, 21)
        Me.UsernameLabel.TabIndex = 0
        Me.UsernameLabel.Text = "Usuário:"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblSenha
        '
        Me.lblSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenha.Location = New System.Drawing.Point(294, 86)
        Me.lblSenha.Name = "lblSenha"
        Me.lblSenha.Size = New System.Drawing.Size(131, 20)
        Me.lblSenha.TabIndex = 2
        Me.lblSenha.Text = "Senha:"
        Me.lblSenha.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtUsuarioLogin
        '
        Me.txtUsuarioLogin.BackColor = System.Drawing.SystemColors.Window
        Me.txtUsuarioLogin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUsuarioLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuarioLogin.Location = New System.Drawing.Point(297, 56)
        Me.txtUsuarioLogin.MaxLength = 30
        Me.txtUsuarioLogin.Name = "txtUsuarioLogin"
        Me.txtUsuarioLogin.Size = New System.Drawing.Size(153, 23)
        Me.txtUsuarioLogin.TabIndex = 0
        '
        'txtSenha
        '
        Me.txtSenha.BackColor = System.Drawing.SystemColors.Window
        Me.txtSenha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSenha.Location = New System.Drawing.Point(297, 109)
        Me.txtSenha.MaxLength = 10
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha.Size = New System.Drawing.Size(153, 20)
        Me.txtSenha.TabIndex = 2
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(300, 190)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(151, 35)
        Me.Cancel.TabIndex = 4
        Me.Cancel.Text = "&Cancel"
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(298, 144)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(153, 38)
        Me.OK.TabIndex = 3
        Me.OK.Text = "&OK"
        '
        'chkReset
        '
        Me.chkReset.AutoSize = True
        Me.chkReset.Location = New System.Drawing.Point(9, 274)
        Me.chkReset.Name = "chkReset"
        Me.chkReset.Size = New System.Drawing.Size(168, 17)
        Me.chkReset.TabIndex = 5
        Me.chkReset.TabStop = False
        Me.chkReset.Text = "Reset ""memoria"" de utilização"
        Me.chkReset.UseVisualStyleBackColor = True
        '
        'btnDownload
        '
        Me.btnDownload.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDownload.Image = Global.TorreNo.My.Resources.Resources.FillDownHS
        Me.btnDownload.Location = New System.Drawing.Point(298, 262)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(153, 29)
        Me.btnDownload.TabIndex = 19
        Me.btnDownload.TabStop = False
        Me.btnDownload.Text = "Download Versão Atual"
        Me.btnDownload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = Global.TorreNo.My.Resources.Resources.logo_turbo_sped
        Me.LogoPictureBox.InitialImage = Nothing
        Me.LogoPictureBox.Location = New System.Drawing.Point(37, 40)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(232, 193)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LogoPictureBox.TabIndex = 21
        Me.LogoPictureBox.TabStop = False
        '
        'frmLogin
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(459, 332)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.btnDownload)
        Me.Controls.Add(Me.chkReset)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.txtSenha)
        Me.Controls.Add(Me.txtUsuarioLogin)
        Me.Controls.Add(Me.lblSenha)
        Me.Controls.Add(Me.UsernameLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RFDMonitor.NET GADGET - Login"
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents chkReset As System.Windows.Forms.CheckBox
	Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox

End Class
