<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RaldaTorCopiaRegraDePara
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cmbCentralizadorDestino = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbCaixaEntradaDestino = New System.Windows.Forms.ComboBox()
        Me.txtICMS = New System.Windows.Forms.TextBox()
        Me.txtPISCOFINS = New System.Windows.Forms.TextBox()
        Me.txtIPI = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnNovo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblICMS = New System.Windows.Forms.Label()
        Me.lblIPI = New System.Windows.Forms.Label()
        Me.lblPISCOFINS = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Centralizador Destino"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(186, 217)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(99, 41)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cmbCentralizadorDestino
        '
        Me.cmbCentralizadorDestino.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCentralizadorDestino.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCentralizadorDestino.FormattingEnabled = True
        Me.cmbCentralizadorDestino.Location = New System.Drawing.Point(25, 60)
        Me.cmbCentralizadorDestino.Name = "cmbCentralizadorDestino"
        Me.cmbCentralizadorDestino.Size = New System.Drawing.Size(452, 21)
        Me.cmbCentralizadorDestino.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Caixa Entrada Destino"
        '
        'cmbCaixaEntradaDestino
        '
        Me.cmbCaixaEntradaDestino.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCaixaEntradaDestino.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCaixaEntradaDestino.FormattingEnabled = True
        Me.cmbCaixaEntradaDestino.Location = New System.Drawing.Point(25, 111)
        Me.cmbCaixaEntradaDestino.Name = "cmbCaixaEntradaDestino"
        Me.cmbCaixaEntradaDestino.Size = New System.Drawing.Size(452, 21)
        Me.cmbCaixaEntradaDestino.TabIndex = 1
        '
        'txtICMS
        '
        Me.txtICMS.Location = New System.Drawing.Point(25, 188)
        Me.txtICMS.Name = "txtICMS"
        Me.txtICMS.Size = New System.Drawing.Size(135, 20)
        Me.txtICMS.TabIndex = 2
        '
        'txtPISCOFINS
        '
        Me.txtPISCOFINS.Location = New System.Drawing.Point(342, 188)
        Me.txtPISCOFINS.Name = "txtPISCOFINS"
        Me.txtPISCOFINS.Size = New System.Drawing.Size(135, 20)
        Me.txtPISCOFINS.TabIndex = 4
        '
        'txtIPI
        '
        Me.txtIPI.Location = New System.Drawing.Point(186, 188)
        Me.txtIPI.Name = "txtIPI"
        Me.txtIPI.Size = New System.Drawing.Size(135, 20)
        Me.txtIPI.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(183, 172)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "IPI"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "ICMS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(339, 172)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "PIS/COFINS"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNovo, Me.ToolStripSeparator1, Me.btnSair, Me.ToolStripSeparator4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(494, 25)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = Global.RaldaTor.My.Resources.Resources.NewDocumentHS
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "ToolStripButton1"
        Me.btnNovo.ToolTipText = "Entrar com Novo Registro"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'lblICMS
        '
        Me.lblICMS.Location = New System.Drawing.Point(22, 149)
        Me.lblICMS.Name = "lblICMS"
        Me.lblICMS.Size = New System.Drawing.Size(138, 13)
        Me.lblICMS.TabIndex = 0
        Me.lblICMS.Text = " "
        '
        'lblIPI
        '
        Me.lblIPI.Location = New System.Drawing.Point(183, 149)
        Me.lblIPI.Name = "lblIPI"
        Me.lblIPI.Size = New System.Drawing.Size(138, 13)
        Me.lblIPI.TabIndex = 0
        Me.lblIPI.Text = " "
        '
        'lblPISCOFINS
        '
        Me.lblPISCOFINS.Location = New System.Drawing.Point(339, 149)
        Me.lblPISCOFINS.Name = "lblPISCOFINS"
        Me.lblPISCOFINS.Size = New System.Drawing.Size(138, 13)
        Me.lblPISCOFINS.TabIndex = 50
        '
        'RaldaTorCopiaRegraDePara
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 270)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtIPI)
        Me.Controls.Add(Me.txtPISCOFINS)
        Me.Controls.Add(Me.txtICMS)
        Me.Controls.Add(Me.cmbCaixaEntradaDestino)
        Me.Controls.Add(Me.cmbCentralizadorDestino)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblPISCOFINS)
        Me.Controls.Add(Me.lblIPI)
        Me.Controls.Add(Me.lblICMS)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "RaldaTorCopiaRegraDePara"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RaldaTorCopiaRegraDePara"
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cmbCentralizadorDestino As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbCaixaEntradaDestino As System.Windows.Forms.ComboBox
    Friend WithEvents txtICMS As System.Windows.Forms.TextBox
    Friend WithEvents txtPISCOFINS As System.Windows.Forms.TextBox
    Friend WithEvents txtIPI As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblICMS As System.Windows.Forms.Label
    Friend WithEvents lblIPI As System.Windows.Forms.Label
    Friend WithEvents lblPISCOFINS As System.Windows.Forms.Label
End Class
