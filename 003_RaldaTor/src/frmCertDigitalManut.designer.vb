<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCertDigitalManut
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
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPathCertificado = New System.Windows.Forms.TextBox
        Me.btnLerA1 = New System.Windows.Forms.Button
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSerialNumber = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtEmissor = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtChavePrivada = New System.Windows.Forms.TextBox
        Me.txtDataInicioValidade = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDataFinalValidade = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSenhaCertificado = New System.Windows.Forms.TextBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.txtVerificacao = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblPIS = New System.Windows.Forms.Label
        Me.txtCNPJ = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtNome = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnLerA3 = New System.Windows.Forms.Button
        Me.txtTipoCertificado = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnVerSenha = New System.Windows.Forms.Button
        Me.btnVerificarNSUZero = New System.Windows.Forms.Button
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'btnBrowse
        '
        Me.btnBrowse.Image = My.Resources.Resources.openHS
        Me.btnBrowse.Location = New System.Drawing.Point(614, 38)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(30, 22)
        Me.btnBrowse.TabIndex = 0
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Certificado Digital (A1):"
        '
        'txtPathCertificado
        '
        Me.txtPathCertificado.Location = New System.Drawing.Point(128, 38)
        Me.txtPathCertificado.Name = "txtPathCertificado"
        Me.txtPathCertificado.ReadOnly = True
        Me.txtPathCertificado.Size = New System.Drawing.Size(480, 20)
        Me.txtPathCertificado.TabIndex = 2
        '
        'btnLerA1
        '
        Me.btnLerA1.Location = New System.Drawing.Point(440, 69)
        Me.btnLerA1.Name = "btnLerA1"
        Me.btnLerA1.Size = New System.Drawing.Size(99, 23)
        Me.btnLerA1.TabIndex = 3
        Me.btnLerA1.Text = "Ler Certificado A1"
        Me.btnLerA1.UseVisualStyleBackColor = True
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(119, 214)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.ReadOnly = True
        Me.txtSubject.Size = New System.Drawing.Size(525, 20)
        Me.txtSubject.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(71, 217)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Subject:"
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(119, 135)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.ReadOnly = True
        Me.txtSerialNumber.Size = New System.Drawing.Size(525, 20)
        Me.txtSerialNumber.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(57, 138)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Nro. Serial:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(71, 241)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Emissor:"
        '
        'txtEmissor
        '
        Me.txtEmissor.Location = New System.Drawing.Point(119, 238)
        Me.txtEmissor.Name = "txtEmissor"
        Me.txtEmissor.ReadOnly = True
        Me.txtEmissor.Size = New System.Drawing.Size(525, 20)
        Me.txtEmissor.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 271)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Possui Chave Privada:"
        '
        'txtChavePrivada
        '
        Me.txtChavePrivada.Location = New System.Drawing.Point(119, 268)
        Me.txtChavePrivada.Name = "txtChavePrivada"
        Me.txtChavePrivada.ReadOnly = True
        Me.txtChavePrivada.Size = New System.Drawing.Size(90, 20)
        Me.txtChavePrivada.TabIndex = 11
        '
        'txtDataInicioValidade
        '
        Me.txtDataInicioValidade.BackColor = System.Drawing.Color.White
        Me.txtDataInicioValidade.ForeColor = System.Drawing.Color.Blue
        Me.txtDataInicioValidade.Location = New System.Drawing.Point(119, 297)
        Me.txtDataInicioValidade.Name = "txtDataInicioValidade"
        Me.txtDataInicioValidade.ReadOnly = True
        Me.txtDataInicioValidade.Size = New System.Drawing.Size(202, 20)
        Me.txtDataInicioValidade.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 297)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Data Validade Inicial:"
        '
        'txtDataFinalValidade
        '
        Me.txtDataFinalValidade.BackColor = System.Drawing.Color.White
        Me.txtDataFinalValidade.ForeColor = System.Drawing.Color.Blue
        Me.txtDataFinalValidade.Location = New System.Drawing.Point(452, 297)
        Me.txtDataFinalValidade.Name = "txtDataFinalValidade"
        Me.txtDataFinalValidade.ReadOnly = True
        Me.txtDataFinalValidade.Size = New System.Drawing.Size(192, 20)
        Me.txtDataFinalValidade.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(344, 300)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Data Validade Final:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(109, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Senha do Certificado:"
        '
        'txtSenhaCertificado
        '
        Me.txtSenhaCertificado.Location = New System.Drawing.Point(128, 69)
        Me.txtSenhaCertificado.MaxLength = 30
        Me.txtSenhaCertificado.Name = "txtSenhaCertificado"
        Me.txtSenhaCertificado.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenhaCertificado.Size = New System.Drawing.Size(193, 20)
        Me.txtSenhaCertificado.TabIndex = 17
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.btnSalvar, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(654, 25)
        Me.ToolStrip1.TabIndex = 19
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton2"
        Me.btnSalvar.ToolTipText = "Salvar o Certificado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'txtVerificacao
        '
        Me.txtVerificacao.Location = New System.Drawing.Point(453, 268)
        Me.txtVerificacao.Name = "txtVerificacao"
        Me.txtVerificacao.ReadOnly = True
        Me.txtVerificacao.Size = New System.Drawing.Size(191, 20)
        Me.txtVerificacao.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(230, 271)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(217, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Verificação Básica da Cadeia do Certifivado:"
        '
        'lblPIS
        '
        Me.lblPIS.BackColor = System.Drawing.Color.Gray
        Me.lblPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPIS.Location = New System.Drawing.Point(15, 105)
        Me.lblPIS.Name = "lblPIS"
        Me.lblPIS.Size = New System.Drawing.Size(629, 20)
        Me.lblPIS.TabIndex = 139
        Me.lblPIS.Text = "Dados do Certificado Digital"
        Me.lblPIS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCNPJ
        '
        Me.txtCNPJ.Location = New System.Drawing.Point(119, 188)
        Me.txtCNPJ.Name = "txtCNPJ"
        Me.txtCNPJ.ReadOnly = True
        Me.txtCNPJ.Size = New System.Drawing.Size(525, 20)
        Me.txtCNPJ.TabIndex = 141
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(79, 191)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 140
        Me.Label10.Text = "CNPJ:"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(119, 161)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(525, 20)
        Me.txtNome.TabIndex = 143
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(78, 164)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 142
        Me.Label11.Text = "Nome:"
        '
        'btnLerA3
        '
        Me.btnLerA3.Location = New System.Drawing.Point(545, 69)
        Me.btnLerA3.Name = "btnLerA3"
        Me.btnLerA3.Size = New System.Drawing.Size(99, 23)
        Me.btnLerA3.TabIndex = 148
        Me.btnLerA3.Text = "Ler Certificado A3"
        Me.btnLerA3.UseVisualStyleBackColor = True
        '
        'txtTipoCertificado
        '
        Me.txtTipoCertificado.Location = New System.Drawing.Point(119, 323)
        Me.txtTipoCertificado.Name = "txtTipoCertificado"
        Me.txtTipoCertificado.ReadOnly = True
        Me.txtTipoCertificado.Size = New System.Drawing.Size(90, 20)
        Me.txtTipoCertificado.TabIndex = 150
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(33, 323)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 13)
        Me.Label14.TabIndex = 149
        Me.Label14.Text = "Tipo Certificado:"
        '
        'btnVerSenha
        '
        Me.btnVerSenha.Location = New System.Drawing.Point(327, 69)
        Me.btnVerSenha.Name = "btnVerSenha"
        Me.btnVerSenha.Size = New System.Drawing.Size(46, 21)
        Me.btnVerSenha.TabIndex = 155
        Me.btnVerSenha.Text = "<- Ver"
        Me.btnVerSenha.UseVisualStyleBackColor = True
        '
        'btnVerificarNSUZero
        '
        Me.btnVerificarNSUZero.Location = New System.Drawing.Point(444, 332)
        Me.btnVerificarNSUZero.Name = "btnVerificarNSUZero"
        Me.btnVerificarNSUZero.Size = New System.Drawing.Size(200, 23)
        Me.btnVerificarNSUZero.TabIndex = 156
        Me.btnVerificarNSUZero.Text = "Verificar 1o. XML do NSU Zero"
        Me.btnVerificarNSUZero.UseVisualStyleBackColor = True
        '
        'frmCertDigitalManut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 358)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnVerificarNSUZero)
        Me.Controls.Add(Me.btnVerSenha)
        Me.Controls.Add(Me.txtTipoCertificado)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.btnLerA3)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtCNPJ)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblPIS)
        Me.Controls.Add(Me.txtVerificacao)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtSenhaCertificado)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDataFinalValidade)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtDataInicioValidade)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtChavePrivada)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtEmissor)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnLerA1)
        Me.Controls.Add(Me.txtPathCertificado)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnBrowse)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCertDigitalManut"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(e-Malote) - Incluir Certificados Digitais  na Biblioteca"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPathCertificado As System.Windows.Forms.TextBox
    Friend WithEvents btnLerA1 As System.Windows.Forms.Button
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEmissor As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtChavePrivada As System.Windows.Forms.TextBox
    Friend WithEvents txtDataInicioValidade As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDataFinalValidade As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSenhaCertificado As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtVerificacao As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblPIS As System.Windows.Forms.Label
    Friend WithEvents txtCNPJ As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnLerA3 As System.Windows.Forms.Button
    Friend WithEvents txtTipoCertificado As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnVerSenha As System.Windows.Forms.Button
    Friend WithEvents btnVerificarNSUZero As System.Windows.Forms.Button
End Class
