<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClassificacaoProdutorRural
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnEcluir = New System.Windows.Forms.ToolStripButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.lstCaixasEntrada = New System.Windows.Forms.ListBox
        Me.chkRefletirSalvar = New System.Windows.Forms.CheckBox
        Me.gp1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAliquota = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtVigenciaFinal = New System.Windows.Forms.DateTimePicker
        Me.txtVigenciaInicio = New System.Windows.Forms.DateTimePicker
        Me.cmbCNPJCPF = New System.Windows.Forms.ComboBox
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gp1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator3, Me.btnSalvar, Me.ToolStripSeparator6, Me.btRefresh, Me.ToolStripSeparator1, Me.btnNovo, Me.ToolStripSeparator2, Me.btnEcluir})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(733, 25)
        Me.ToolStrip1.TabIndex = 1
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton2"
        Me.btnSalvar.ToolTipText = "Salvar o Registro"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btRefresh
        '
        Me.btRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btRefresh.Name = "btRefresh"
        Me.btRefresh.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "ToolStripButton1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnEcluir
        '
        Me.btnEcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnEcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEcluir.Name = "btnEcluir"
        Me.btnEcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnEcluir.Text = "ToolStripButton1"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(11, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(446, 316)
        Me.DataGridView1.TabIndex = 3
        '
        'lstCaixasEntrada
        '
        Me.lstCaixasEntrada.FormattingEnabled = True
        Me.lstCaixasEntrada.HorizontalScrollbar = True
        Me.lstCaixasEntrada.Location = New System.Drawing.Point(463, 25)
        Me.lstCaixasEntrada.Name = "lstCaixasEntrada"
        Me.lstCaixasEntrada.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstCaixasEntrada.Size = New System.Drawing.Size(262, 394)
        Me.lstCaixasEntrada.TabIndex = 6
        '
        'chkRefletirSalvar
        '
        Me.chkRefletirSalvar.AutoSize = True
        Me.chkRefletirSalvar.Location = New System.Drawing.Point(463, 2)
        Me.chkRefletirSalvar.Name = "chkRefletirSalvar"
        Me.chkRefletirSalvar.Size = New System.Drawing.Size(222, 17)
        Me.chkRefletirSalvar.TabIndex = 7
        Me.chkRefletirSalvar.Text = "Refletir o Salvar nas Caixas Selecionadas"
        Me.chkRefletirSalvar.UseVisualStyleBackColor = True
        '
        'gp1
        '
        Me.gp1.Controls.Add(Me.cmbCNPJCPF)
        Me.gp1.Controls.Add(Me.txtVigenciaFinal)
        Me.gp1.Controls.Add(Me.txtVigenciaInicio)
        Me.gp1.Controls.Add(Me.Label4)
        Me.gp1.Controls.Add(Me.Label3)
        Me.gp1.Controls.Add(Me.Label2)
        Me.gp1.Controls.Add(Me.txtAliquota)
        Me.gp1.Controls.Add(Me.Label1)
        Me.gp1.Location = New System.Drawing.Point(11, 350)
        Me.gp1.Name = "gp1"
        Me.gp1.Size = New System.Drawing.Size(446, 69)
        Me.gp1.TabIndex = 8
        Me.gp1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "CNPJ/CPF :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Aliquota:"
        '
        'txtAliquota
        '
        Me.txtAliquota.Location = New System.Drawing.Point(78, 40)
        Me.txtAliquota.Name = "txtAliquota"
        Me.txtAliquota.Size = New System.Drawing.Size(54, 20)
        Me.txtAliquota.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(218, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Vigência Inicio:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(218, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Vigência Final:"
        '
        'txtVigenciaFinal
        '
        Me.txtVigenciaFinal.CustomFormat = "dd/MM/yyyy"
        Me.txtVigenciaFinal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtVigenciaFinal.Location = New System.Drawing.Point(303, 40)
        Me.txtVigenciaFinal.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.txtVigenciaFinal.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.txtVigenciaFinal.Name = "txtVigenciaFinal"
        Me.txtVigenciaFinal.Size = New System.Drawing.Size(108, 20)
        Me.txtVigenciaFinal.TabIndex = 9
        '
        'txtVigenciaInicio
        '
        Me.txtVigenciaInicio.CustomFormat = "dd/MM/yyyy"
        Me.txtVigenciaInicio.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtVigenciaInicio.Location = New System.Drawing.Point(303, 16)
        Me.txtVigenciaInicio.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.txtVigenciaInicio.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.txtVigenciaInicio.Name = "txtVigenciaInicio"
        Me.txtVigenciaInicio.Size = New System.Drawing.Size(108, 20)
        Me.txtVigenciaInicio.TabIndex = 8
        '
        'cmbCNPJCPF
        '
        Me.cmbCNPJCPF.FormattingEnabled = True
        Me.cmbCNPJCPF.Location = New System.Drawing.Point(78, 13)
        Me.cmbCNPJCPF.Name = "cmbCNPJCPF"
        Me.cmbCNPJCPF.Size = New System.Drawing.Size(121, 21)
        Me.cmbCNPJCPF.TabIndex = 10
        '
        'frmClassificacaoProdutorRural
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(733, 429)
        Me.Controls.Add(Me.gp1)
        Me.Controls.Add(Me.chkRefletirSalvar)
        Me.Controls.Add(Me.lstCaixasEntrada)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClassificacaoProdutorRural"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(TORROREX)  - Tabela de Manuteção de Alíquotas de Produtor Rural"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gp1.ResumeLayout(False)
        Me.gp1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lstCaixasEntrada As System.Windows.Forms.ListBox
    Friend WithEvents chkRefletirSalvar As System.Windows.Forms.CheckBox
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnEcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents gp1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAliquota As System.Windows.Forms.TextBox
    Friend WithEvents txtVigenciaFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtVigenciaInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbCNPJCPF As System.Windows.Forms.ComboBox

End Class
