<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R4099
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
        Me.btnSalvarEvento = New System.Windows.Forms.ToolStripButton()
        Me.dtpperApur = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbfechRet = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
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
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpInfoContrib.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnSalvarEvento})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(467, 25)
        Me.ToolStrip1.TabIndex = 18
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = Global.TorreNo.My.Resources.Resources.sair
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
        'btnSalvarEvento
        '
        Me.btnSalvarEvento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarEvento.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnSalvarEvento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarEvento.Name = "btnSalvarEvento"
        Me.btnSalvarEvento.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarEvento.Text = "Gerar"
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
        Me.GroupBox1.Controls.Add(Me.cmbfechRet)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.dtpperApur)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(443, 168)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações do evento"
        '
        'cmbfechRet
        '
        Me.cmbfechRet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbfechRet.Enabled = False
        Me.cmbfechRet.FormattingEnabled = True
        Me.cmbfechRet.Location = New System.Drawing.Point(9, 119)
        Me.cmbfechRet.Name = "cmbfechRet"
        Me.cmbfechRet.Size = New System.Drawing.Size(260, 21)
        Me.cmbfechRet.TabIndex = 29
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(262, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Indicativo de fechamento ou reabertura de movimento"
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
        Me.grpInfoContrib.Location = New System.Drawing.Point(12, 202)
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
        Me.txttpInsc.Text = "1 - CNPJ"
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
        Me.GroupBox2.Location = New System.Drawing.Point(12, 274)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(443, 121)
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
        'R4099
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(467, 408)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpInfoContrib)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "R4099"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "R-4099 - Fechamento/reabertura dos eventos da série R-4000"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpInfoContrib.ResumeLayout(False)
        Me.grpInfoContrib.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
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
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvarEvento As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbfechRet As System.Windows.Forms.ComboBox
End Class
