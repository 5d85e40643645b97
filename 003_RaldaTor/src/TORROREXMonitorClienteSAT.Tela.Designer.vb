Partial Class TORROREXMonitorClienteSAT

    ' The designer of this form is lost. This one creates the controls that the form's code uses:
    ' the toolbar, the period, the grid of CF-e and the grid of items.

    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNumero As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRelatorioGrid As System.Windows.Forms.ToolStripButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.btnNumero = New System.Windows.Forms.ToolStripButton()
        Me.btnRelatorioGrid = New System.Windows.Forms.ToolStripButton()
        Me.cmbStatus = New System.Windows.Forms.ToolStripComboBox()
        Me.txtDe = New System.Windows.Forms.DateTimePicker()
        Me.txtAte = New System.Windows.Forms.DateTimePicker()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridItens = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.btnRefresh, Me.btnNumero, Me.btnRelatorioGrid, Me.cmbStatus})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1075, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'btnSair
        '
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Text = "Sair"
        '
        'btnRefresh
        '
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Text = "Atualizar"
        '
        'btnNumero
        '
        Me.btnNumero.Name = "btnNumero"
        Me.btnNumero.Text = "Número"
        '
        'btnRelatorioGrid
        '
        Me.btnRelatorioGrid.Name = "btnRelatorioGrid"
        Me.btnRelatorioGrid.Text = "Relatório da Grid"
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(180, 25)
        '
        'txtDe
        '
        Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtDe.Location = New System.Drawing.Point(880, 2)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(85, 20)
        Me.txtDe.TabIndex = 1
        '
        'txtAte
        '
        Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtAte.Location = New System.Drawing.Point(970, 2)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(85, 20)
        Me.txtAte.TabIndex = 2
        '
        'DataGridView1
        '
        Me.DataGridView1.Location = New System.Drawing.Point(8, 30)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1059, 330)
        Me.DataGridView1.TabIndex = 3
        '
        'DataGridItens
        '
        Me.DataGridItens.AllowUserToAddRows = False
        Me.DataGridItens.AllowUserToDeleteRows = False
        Me.DataGridItens.Location = New System.Drawing.Point(8, 366)
        Me.DataGridItens.Name = "DataGridItens"
        Me.DataGridItens.ReadOnly = True
        Me.DataGridItens.Size = New System.Drawing.Size(1059, 260)
        Me.DataGridItens.TabIndex = 4
        '
        'TORROREXMonitorClienteSAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1075, 634)
        Me.Controls.Add(Me.txtAte)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.DataGridItens)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TORROREXMonitorClienteSAT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(SAT) - Visualização dos CF-e SAT"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
