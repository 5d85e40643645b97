<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R2099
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
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.dtpperApur = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpInfoContrib = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txttpInsc = New System.Windows.Forms.TextBox()
        Me.txtnrInsc = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtemail = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.msktelefone = New System.Windows.Forms.MaskedTextBox()
        Me.mskcpfResp = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtnmResp = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbevtAquis = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlcompSemMovto = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dtpcompSemMovto = New System.Windows.Forms.DateTimePicker()
        Me.cmbevtPgtos = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbevtCPRB = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbevtComProd = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbevtAssDespRep = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbevtAssDespRec = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbevtServPr = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbevtServTm = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpInfoContrib.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlcompSemMovto.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnSalvar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(916, 25)
        Me.ToolStrip1.TabIndex = 18
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "Sair"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "Gerar"
        '
        'dtpperApur
        '
        Me.dtpperApur.CustomFormat = "MM/yyyy"
        Me.dtpperApur.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpperApur.Location = New System.Drawing.Point(9, 38)
        Me.dtpperApur.Name = "dtpperApur"
        Me.dtpperApur.ShowUpDown = True
        Me.dtpperApur.Size = New System.Drawing.Size(65, 20)
        Me.dtpperApur.TabIndex = 26
        Me.dtpperApur.Value = New Date(2018, 6, 4, 0, 0, 0, 0)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.dtpperApur)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(443, 147)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações do evento"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Mês/ano das informações"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(9, 80)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(379, 20)
        Me.txtID.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ID"
        '
        'grpInfoContrib
        '
        Me.grpInfoContrib.Controls.Add(Me.Label6)
        Me.grpInfoContrib.Controls.Add(Me.Label5)
        Me.grpInfoContrib.Controls.Add(Me.txttpInsc)
        Me.grpInfoContrib.Controls.Add(Me.txtnrInsc)
        Me.grpInfoContrib.Location = New System.Drawing.Point(12, 185)
        Me.grpInfoContrib.Name = "grpInfoContrib"
        Me.grpInfoContrib.Size = New System.Drawing.Size(443, 62)
        Me.grpInfoContrib.TabIndex = 29
        Me.grpInfoContrib.TabStop = False
        Me.grpInfoContrib.Text = "Informações do contribuinte"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(155, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "CNPJ/CPF"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Tipo de inscrição"
        '
        'txttpInsc
        '
        Me.txttpInsc.Location = New System.Drawing.Point(9, 34)
        Me.txttpInsc.Name = "txttpInsc"
        Me.txttpInsc.ReadOnly = True
        Me.txttpInsc.Size = New System.Drawing.Size(124, 20)
        Me.txttpInsc.TabIndex = 9
        '
        'txtnrInsc
        '
        Me.txtnrInsc.Location = New System.Drawing.Point(158, 34)
        Me.txtnrInsc.Name = "txtnrInsc"
        Me.txtnrInsc.ReadOnly = True
        Me.txtnrInsc.Size = New System.Drawing.Size(230, 20)
        Me.txtnrInsc.TabIndex = 11
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtemail)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.msktelefone)
        Me.GroupBox2.Controls.Add(Me.mskcpfResp)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtnmResp)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 257)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(443, 296)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Responsável pelas informações"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(157, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "E-mail"
        '
        'txtemail
        '
        Me.txtemail.Location = New System.Drawing.Point(158, 86)
        Me.txtemail.MaxLength = 60
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(159, 20)
        Me.txtemail.TabIndex = 23
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 70)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 13)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Telefone"
        '
        'msktelefone
        '
        Me.msktelefone.Location = New System.Drawing.Point(9, 86)
        Me.msktelefone.Mask = "(99) 0000-0000"
        Me.msktelefone.Name = "msktelefone"
        Me.msktelefone.Size = New System.Drawing.Size(124, 20)
        Me.msktelefone.TabIndex = 21
        '
        'mskcpfResp
        '
        Me.mskcpfResp.Location = New System.Drawing.Point(293, 37)
        Me.mskcpfResp.Mask = "000.000.000-00"
        Me.mskcpfResp.Name = "mskcpfResp"
        Me.mskcpfResp.Size = New System.Drawing.Size(120, 20)
        Me.mskcpfResp.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(290, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "CPF"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(198, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Nome do responsável pelas informações"
        '
        'txtnmResp
        '
        Me.txtnmResp.Location = New System.Drawing.Point(9, 37)
        Me.txtnmResp.MaxLength = 70
        Me.txtnmResp.Name = "txtnmResp"
        Me.txtnmResp.Size = New System.Drawing.Size(260, 20)
        Me.txtnmResp.TabIndex = 13
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.pnlcompSemMovto)
        Me.GroupBox3.Controls.Add(Me.cmbevtAquis)
        Me.GroupBox3.Controls.Add(Me.cmbevtPgtos)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.cmbevtCPRB)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.cmbevtComProd)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.cmbevtAssDespRep)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.cmbevtAssDespRec)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.cmbevtServPr)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.cmbevtServTm)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Location = New System.Drawing.Point(461, 28)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(443, 525)
        Me.GroupBox3.TabIndex = 31
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Informações do fechamento"
        '
        'cmbevtAquis
        '
        Me.cmbevtAquis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbevtAquis.FormattingEnabled = True
        Me.cmbevtAquis.Location = New System.Drawing.Point(9, 381)
        Me.cmbevtAquis.Name = "cmbevtAquis"
        Me.cmbevtAquis.Size = New System.Drawing.Size(89, 21)
        Me.cmbevtAquis.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 365)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(358, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Possui informações sobre aquisição de produção rural de pessoas físicas?"
        '
        'pnlcompSemMovto
        '
        Me.pnlcompSemMovto.Controls.Add(Me.Label19)
        Me.pnlcompSemMovto.Controls.Add(Me.dtpcompSemMovto)
        Me.pnlcompSemMovto.Location = New System.Drawing.Point(0, 416)
        Me.pnlcompSemMovto.Name = "pnlcompSemMovto"
        Me.pnlcompSemMovto.Size = New System.Drawing.Size(426, 63)
        Me.pnlcompSemMovto.TabIndex = 14
        Me.pnlcompSemMovto.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(6, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(410, 26)
        Me.Label19.TabIndex = 29
        Me.Label19.Text = "Informar a primeira competência a partir da qual não houve movimento, cuja situaç" & _
    "ão " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "perdura até a competência atual. "
        '
        'dtpcompSemMovto
        '
        Me.dtpcompSemMovto.CustomFormat = "MM/yyyy"
        Me.dtpcompSemMovto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpcompSemMovto.Location = New System.Drawing.Point(9, 33)
        Me.dtpcompSemMovto.Name = "dtpcompSemMovto"
        Me.dtpcompSemMovto.ShowUpDown = True
        Me.dtpcompSemMovto.Size = New System.Drawing.Size(65, 20)
        Me.dtpcompSemMovto.TabIndex = 28
        Me.dtpcompSemMovto.Value = New Date(2018, 2, 1, 0, 0, 0, 0)
        '
        'cmbevtPgtos
        '
        Me.cmbevtPgtos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbevtPgtos.FormattingEnabled = True
        Me.cmbevtPgtos.Location = New System.Drawing.Point(9, 335)
        Me.cmbevtPgtos.Name = "cmbevtPgtos"
        Me.cmbevtPgtos.Size = New System.Drawing.Size(89, 21)
        Me.cmbevtPgtos.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 319)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(420, 13)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "O produtor rural PJ/Agroindústria possui informações de comercialização de produçã" & _
    "o? "
        '
        'cmbevtCPRB
        '
        Me.cmbevtCPRB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbevtCPRB.FormattingEnabled = True
        Me.cmbevtCPRB.Location = New System.Drawing.Point(9, 291)
        Me.cmbevtCPRB.Name = "cmbevtCPRB"
        Me.cmbevtCPRB.Size = New System.Drawing.Size(89, 21)
        Me.cmbevtCPRB.TabIndex = 11
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 262)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(334, 26)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Possui informações sobre a apuração da Contribuição Previdenciária " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sobre a Receita Bruta? "
        '
        'cmbevtComProd
        '
        Me.cmbevtComProd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbevtComProd.FormattingEnabled = True
        Me.cmbevtComProd.Location = New System.Drawing.Point(9, 235)
        Me.cmbevtComProd.Name = "cmbevtComProd"
        Me.cmbevtComProd.Size = New System.Drawing.Size(89, 21)
        Me.cmbevtComProd.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 219)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(420, 13)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "O produtor rural PJ/Agroindústria possui informações de comercialização de produçã" & _
    "o? "
        '
        'cmbevtAssDespRep
        '
        Me.cmbevtAssDespRep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbevtAssDespRep.FormattingEnabled = True
        Me.cmbevtAssDespRep.Location = New System.Drawing.Point(9, 192)
        Me.cmbevtAssDespRep.Name = "cmbevtAssDespRep"
        Me.cmbevtAssDespRep.Size = New System.Drawing.Size(89, 21)
        Me.cmbevtAssDespRep.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 163)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(364, 26)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Possui informações sobre repasses efetuados à associação desportiva que " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mantém equipe de fut" & _
    "ebol profissional? "
        '
        'cmbevtAssDespRec
        '
        Me.cmbevtAssDespRec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbevtAssDespRec.FormattingEnabled = True
        Me.cmbevtAssDespRec.Location = New System.Drawing.Point(9, 136)
        Me.cmbevtAssDespRec.Name = "cmbevtAssDespRec"
        Me.cmbevtAssDespRec.Size = New System.Drawing.Size(89, 21)
        Me.cmbevtAssDespRec.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(330, 26)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "A associação desportiva que mantém equipe de futebol profissional, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "possui informações sobre r" & _
    "ecursos recebidos? "
        '
        'cmbevtServPr
        '
        Me.cmbevtServPr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbevtServPr.FormattingEnabled = True
        Me.cmbevtServPr.Location = New System.Drawing.Point(9, 80)
        Me.cmbevtServPr.Name = "cmbevtServPr"
        Me.cmbevtServPr.Size = New System.Drawing.Size(89, 21)
        Me.cmbevtServPr.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(328, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Prestou serviços sujeitos à retenção de contribuição previdenciária?"
        '
        'cmbevtServTm
        '
        Me.cmbevtServTm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbevtServTm.FormattingEnabled = True
        Me.cmbevtServTm.Location = New System.Drawing.Point(9, 37)
        Me.cmbevtServTm.Name = "cmbevtServTm"
        Me.cmbevtServTm.Size = New System.Drawing.Size(89, 21)
        Me.cmbevtServTm.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(338, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Contratou serviços sujeitos à retenção de contribuição previdenciária?"
        '
        'R2099
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(916, 565)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpInfoContrib)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "R2099"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "R-2099 - Fechamento dos Eventos Periódicos"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpInfoContrib.ResumeLayout(False)
        Me.grpInfoContrib.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnlcompSemMovto.ResumeLayout(False)
        Me.pnlcompSemMovto.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dtpperApur As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpInfoContrib As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txttpInsc As System.Windows.Forms.TextBox
    Friend WithEvents txtnrInsc As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtnmResp As System.Windows.Forms.TextBox
    Friend WithEvents mskcpfResp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents msktelefone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtemail As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbevtServTm As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbevtServPr As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbevtAssDespRep As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbevtAssDespRec As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbevtComProd As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbevtPgtos As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbevtCPRB As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents pnlcompSemMovto As System.Windows.Forms.Panel
    Friend WithEvents dtpcompSemMovto As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbevtAquis As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
