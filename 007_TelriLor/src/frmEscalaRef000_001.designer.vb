<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEscalaRef000_001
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
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblProdutoReferencialDE = New System.Windows.Forms.Label()
        Me.lblMensagem = New System.Windows.Forms.Label()
        Me.lblProdutoReferencialATE = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.grpEscalar = New System.Windows.Forms.GroupBox()
        Me.optEscalar = New System.Windows.Forms.RadioButton()
        Me.optRenomear = New System.Windows.Forms.RadioButton()
        Me.grpRenomear = New System.Windows.Forms.GroupBox()
        Me.txtDataInicioMudancaLegalNCM = New System.Windows.Forms.DateTimePicker()
        Me.chkMudancaLegalNCM = New System.Windows.Forms.CheckBox()
        Me.chkBacalhau = New System.Windows.Forms.CheckBox()
        Me.btnExpotar = New System.Windows.Forms.Button()
        Me.btnConsistir = New System.Windows.Forms.Button()
        Me.btnCarregarPlanilha = New System.Windows.Forms.Button()
        Me.btnGerarTemplate = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblUltimoRegistro = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ts.SuspendLayout()
        Me.grpEscalar.SuspendLayout()
        Me.grpRenomear.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.btnSair, Me.ToolStripSeparator2, Me.btnSalvar, Me.ToolStripSeparator3, Me.ProgressBar1, Me.lblUltimoRegistro})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(849, 25)
        Me.ts.TabIndex = 102
        Me.ts.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = Global.TelriLor.My.Resources.Resources.sair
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
        Me.btnSalvar.Image = Global.TelriLor.My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton1"
        Me.btnSalvar.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'txtNCM
        '
        Me.txtNCM.BackColor = System.Drawing.Color.White
        Me.txtNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNCM.Location = New System.Drawing.Point(68, 19)
        Me.txtNCM.MaxLength = 8
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(102, 23)
        Me.txtNCM.TabIndex = 112
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 17)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "NCM"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(234, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(151, 17)
        Me.Label9.TabIndex = 119
        Me.Label9.Text = "Mudar Referencial DE:"
        '
        'lblProdutoReferencialDE
        '
        Me.lblProdutoReferencialDE.AutoSize = True
        Me.lblProdutoReferencialDE.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProdutoReferencialDE.Location = New System.Drawing.Point(391, 22)
        Me.lblProdutoReferencialDE.Name = "lblProdutoReferencialDE"
        Me.lblProdutoReferencialDE.Size = New System.Drawing.Size(100, 17)
        Me.lblProdutoReferencialDE.TabIndex = 121
        Me.lblProdutoReferencialDE.Text = "99999999.999"
        '
        'lblMensagem
        '
        Me.lblMensagem.AutoSize = True
        Me.lblMensagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensagem.Location = New System.Drawing.Point(12, 416)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(90, 17)
        Me.lblMensagem.TabIndex = 124
        Me.lblMensagem.Text = "Mensagem:"
        '
        'lblProdutoReferencialATE
        '
        Me.lblProdutoReferencialATE.AutoSize = True
        Me.lblProdutoReferencialATE.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProdutoReferencialATE.Location = New System.Drawing.Point(672, 22)
        Me.lblProdutoReferencialATE.Name = "lblProdutoReferencialATE"
        Me.lblProdutoReferencialATE.Size = New System.Drawing.Size(100, 17)
        Me.lblProdutoReferencialATE.TabIndex = 126
        Me.lblProdutoReferencialATE.Text = "99999999.999"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(497, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(169, 17)
        Me.Label2.TabIndex = 125
        Me.Label2.Text = "Mudar Referencial PARA:"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(176, 19)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(37, 23)
        Me.btnOK.TabIndex = 127
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'grpEscalar
        '
        Me.grpEscalar.Controls.Add(Me.btnOK)
        Me.grpEscalar.Controls.Add(Me.Label5)
        Me.grpEscalar.Controls.Add(Me.lblProdutoReferencialATE)
        Me.grpEscalar.Controls.Add(Me.txtNCM)
        Me.grpEscalar.Controls.Add(Me.Label2)
        Me.grpEscalar.Controls.Add(Me.Label9)
        Me.grpEscalar.Controls.Add(Me.lblProdutoReferencialDE)
        Me.grpEscalar.Location = New System.Drawing.Point(12, 45)
        Me.grpEscalar.Name = "grpEscalar"
        Me.grpEscalar.Size = New System.Drawing.Size(825, 59)
        Me.grpEscalar.TabIndex = 128
        Me.grpEscalar.TabStop = False
        '
        'optEscalar
        '
        Me.optEscalar.AutoSize = True
        Me.optEscalar.Location = New System.Drawing.Point(18, 39)
        Me.optEscalar.Name = "optEscalar"
        Me.optEscalar.Size = New System.Drawing.Size(283, 17)
        Me.optEscalar.TabIndex = 129
        Me.optEscalar.TabStop = True
        Me.optEscalar.Text = "Escalar Produtos Referenciais de "" .000""  para "" .001"""
        Me.optEscalar.UseVisualStyleBackColor = True
        '
        'optRenomear
        '
        Me.optRenomear.AutoSize = True
        Me.optRenomear.Location = New System.Drawing.Point(18, 118)
        Me.optRenomear.Name = "optRenomear"
        Me.optRenomear.Size = New System.Drawing.Size(147, 17)
        Me.optRenomear.TabIndex = 130
        Me.optRenomear.TabStop = True
        Me.optRenomear.Text = "Renomear NCMs em Lote"
        Me.optRenomear.UseVisualStyleBackColor = True
        '
        'grpRenomear
        '
        Me.grpRenomear.Controls.Add(Me.txtDataInicioMudancaLegalNCM)
        Me.grpRenomear.Controls.Add(Me.chkMudancaLegalNCM)
        Me.grpRenomear.Controls.Add(Me.chkBacalhau)
        Me.grpRenomear.Controls.Add(Me.btnExpotar)
        Me.grpRenomear.Controls.Add(Me.btnConsistir)
        Me.grpRenomear.Controls.Add(Me.btnCarregarPlanilha)
        Me.grpRenomear.Controls.Add(Me.btnGerarTemplate)
        Me.grpRenomear.Controls.Add(Me.DataGridView1)
        Me.grpRenomear.Location = New System.Drawing.Point(12, 126)
        Me.grpRenomear.Name = "grpRenomear"
        Me.grpRenomear.Size = New System.Drawing.Size(825, 287)
        Me.grpRenomear.TabIndex = 131
        Me.grpRenomear.TabStop = False
        '
        'txtDataInicioMudancaLegalNCM
        '
        Me.txtDataInicioMudancaLegalNCM.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataInicioMudancaLegalNCM.Location = New System.Drawing.Point(632, 260)
        Me.txtDataInicioMudancaLegalNCM.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.txtDataInicioMudancaLegalNCM.Name = "txtDataInicioMudancaLegalNCM"
        Me.txtDataInicioMudancaLegalNCM.Size = New System.Drawing.Size(79, 20)
        Me.txtDataInicioMudancaLegalNCM.TabIndex = 134
        Me.txtDataInicioMudancaLegalNCM.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'chkMudancaLegalNCM
        '
        Me.chkMudancaLegalNCM.AutoSize = True
        Me.chkMudancaLegalNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMudancaLegalNCM.Location = New System.Drawing.Point(20, 262)
        Me.chkMudancaLegalNCM.Name = "chkMudancaLegalNCM"
        Me.chkMudancaLegalNCM.Size = New System.Drawing.Size(608, 17)
        Me.chkMudancaLegalNCM.TabIndex = 133
        Me.chkMudancaLegalNCM.Text = "Esta Alteração é uma Troca LEGAL de NCM onde os ""DE"" deixam de Existir (Expiram)" & _
            " a partir da data:"
        Me.chkMudancaLegalNCM.UseVisualStyleBackColor = True
        '
        'chkBacalhau
        '
        Me.chkBacalhau.AutoSize = True
        Me.chkBacalhau.Location = New System.Drawing.Point(567, 19)
        Me.chkBacalhau.Name = "chkBacalhau"
        Me.chkBacalhau.Size = New System.Drawing.Size(252, 17)
        Me.chkBacalhau.TabIndex = 132
        Me.chkBacalhau.Text = "Renomear Apenas na Coleção e Bases Clientes"
        Me.chkBacalhau.UseVisualStyleBackColor = True
        '
        'btnExpotar
        '
        Me.btnExpotar.Image = Global.TelriLor.My.Resources.Resources.FillUpHS
        Me.btnExpotar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExpotar.Location = New System.Drawing.Point(386, 16)
        Me.btnExpotar.Name = "btnExpotar"
        Me.btnExpotar.Size = New System.Drawing.Size(173, 23)
        Me.btnExpotar.TabIndex = 131
        Me.btnExpotar.Text = "Exportar Planilha Consistida"
        Me.btnExpotar.UseVisualStyleBackColor = True
        '
        'btnConsistir
        '
        Me.btnConsistir.Image = Global.TelriLor.My.Resources.Resources.CheckGrammarHS
        Me.btnConsistir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsistir.Location = New System.Drawing.Point(286, 15)
        Me.btnConsistir.Name = "btnConsistir"
        Me.btnConsistir.Size = New System.Drawing.Size(94, 23)
        Me.btnConsistir.TabIndex = 130
        Me.btnConsistir.Text = "Consistir"
        Me.btnConsistir.UseVisualStyleBackColor = True
        '
        'btnCarregarPlanilha
        '
        Me.btnCarregarPlanilha.Image = Global.TelriLor.My.Resources.Resources.excel
        Me.btnCarregarPlanilha.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCarregarPlanilha.Location = New System.Drawing.Point(150, 15)
        Me.btnCarregarPlanilha.Name = "btnCarregarPlanilha"
        Me.btnCarregarPlanilha.Size = New System.Drawing.Size(127, 23)
        Me.btnCarregarPlanilha.TabIndex = 129
        Me.btnCarregarPlanilha.Text = "Carregar Planilha"
        Me.btnCarregarPlanilha.UseVisualStyleBackColor = True
        '
        'btnGerarTemplate
        '
        Me.btnGerarTemplate.Image = Global.TelriLor.My.Resources.Resources.NewDocumentHS
        Me.btnGerarTemplate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGerarTemplate.Location = New System.Drawing.Point(20, 16)
        Me.btnGerarTemplate.Name = "btnGerarTemplate"
        Me.btnGerarTemplate.Size = New System.Drawing.Size(124, 23)
        Me.btnGerarTemplate.TabIndex = 128
        Me.btnGerarTemplate.Text = "Gerar Template"
        Me.btnGerarTemplate.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 45)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(813, 210)
        Me.DataGridView1.TabIndex = 0
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(0, 22)
        Me.ProgressBar1.Visible = False
        '
        'lblUltimoRegistro
        '
        Me.lblUltimoRegistro.Name = "lblUltimoRegistro"
        Me.lblUltimoRegistro.Size = New System.Drawing.Size(0, 20)
        Me.lblUltimoRegistro.Visible = False
        '
        'frmEscalaRef000_001
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(849, 442)
        Me.Controls.Add(Me.optEscalar)
        Me.Controls.Add(Me.optRenomear)
        Me.Controls.Add(Me.grpRenomear)
        Me.Controls.Add(Me.grpEscalar)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEscalaRef000_001"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(TelriLor) - Renomear Referenciais"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.grpEscalar.ResumeLayout(False)
        Me.grpEscalar.PerformLayout()
        Me.grpRenomear.ResumeLayout(False)
        Me.grpRenomear.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtNCM As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblProdutoReferencialDE As System.Windows.Forms.Label
    Friend WithEvents lblMensagem As System.Windows.Forms.Label
    Friend WithEvents lblProdutoReferencialATE As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpEscalar As System.Windows.Forms.GroupBox
    Friend WithEvents optEscalar As System.Windows.Forms.RadioButton
    Friend WithEvents optRenomear As System.Windows.Forms.RadioButton
    Friend WithEvents grpRenomear As System.Windows.Forms.GroupBox
    Friend WithEvents btnCarregarPlanilha As System.Windows.Forms.Button
    Friend WithEvents btnGerarTemplate As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnConsistir As System.Windows.Forms.Button
    Friend WithEvents openFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnExpotar As System.Windows.Forms.Button
    Friend WithEvents chkBacalhau As System.Windows.Forms.CheckBox
    Friend WithEvents chkMudancaLegalNCM As System.Windows.Forms.CheckBox
    Friend WithEvents txtDataInicioMudancaLegalNCM As System.Windows.Forms.DateTimePicker
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblUltimoRegistro As System.Windows.Forms.ToolStripStatusLabel
End Class
