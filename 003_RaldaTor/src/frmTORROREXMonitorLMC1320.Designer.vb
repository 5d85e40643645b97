<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTORROREXMonitorLMC1320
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.btnDesdobrar = New System.Windows.Forms.ToolStripButton
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.lblDT_FECH = New System.Windows.Forms.Label
        Me.dtpDT_FECH = New System.Windows.Forms.DateTimePicker
        Me.rdbDetalhada = New System.Windows.Forms.RadioButton
        Me.rdbBico = New System.Windows.Forms.RadioButton
        Me.txtBico = New System.Windows.Forms.TextBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ts.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.sep1, Me.btnSalvar, Me.btnExcluir, Me.btnDesdobrar, Me.sep2, Me.btnRefresh})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(900, 25)
        Me.ts.TabIndex = 0
        '
        'btnSair
        '
        Me.btnSair.Name = "btnSair"
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSair.Text = "Sair"
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        '
        'btnSalvar
        '
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSalvar.Text = "Salvar"
        '
        'btnExcluir
        '
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnExcluir.Text = "Excluir Data"
        '
        'btnDesdobrar
        '
        Me.btnDesdobrar.Name = "btnDesdobrar"
        Me.btnDesdobrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnDesdobrar.Text = "Desdobrar"
        '
        'sep2
        '
        Me.sep2.Name = "sep2"
        '
        'btnRefresh
        '
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnRefresh.Text = "Consultar"
        '
        'lblDT_FECH
        '
        Me.lblDT_FECH.AutoSize = True
        Me.lblDT_FECH.Location = New System.Drawing.Point(12, 36)
        Me.lblDT_FECH.Text = "Data Fechamento"
        Me.lblDT_FECH.Name = "lblDT_FECH"
        '
        'dtpDT_FECH
        '
        Me.dtpDT_FECH.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDT_FECH.Location = New System.Drawing.Point(110, 32)
        Me.dtpDT_FECH.Size = New System.Drawing.Size(100, 20)
        Me.dtpDT_FECH.Name = "dtpDT_FECH"
        Me.dtpDT_FECH.TabIndex = 2
        '
        'rdbDetalhada
        '
        Me.rdbDetalhada.AutoSize = True
        Me.rdbDetalhada.Checked = True
        Me.rdbDetalhada.Location = New System.Drawing.Point(230, 34)
        Me.rdbDetalhada.Text = "Todos os Bicos da Data"
        Me.rdbDetalhada.Name = "rdbDetalhada"
        Me.rdbDetalhada.TabIndex = 3
        '
        'rdbBico
        '
        Me.rdbBico.AutoSize = True
        Me.rdbBico.Location = New System.Drawing.Point(390, 34)
        Me.rdbBico.Text = "Bico no Mês"
        Me.rdbBico.Name = "rdbBico"
        Me.rdbBico.TabIndex = 4
        '
        'txtBico
        '
        Me.txtBico.Enabled = False
        Me.txtBico.MaxLength = 3
        Me.txtBico.Location = New System.Drawing.Point(480, 32)
        Me.txtBico.Size = New System.Drawing.Size(50, 20)
        Me.txtBico.Name = "txtBico"
        Me.txtBico.TabIndex = 5
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.Location = New System.Drawing.Point(12, 64)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(876, 484)
        Me.DataGridView1.TabIndex = 6
        '
        'frmTORROREXMonitorLMC1320
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.txtBico)
        Me.Controls.Add(Me.rdbBico)
        Me.Controls.Add(Me.rdbDetalhada)
        Me.Controls.Add(Me.dtpDT_FECH)
        Me.Controls.Add(Me.lblDT_FECH)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmTORROREXMonitorLMC1320"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimentação Diária de Vendas Combustíveis - Encerrantes (R1320)"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDesdobrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblDT_FECH As System.Windows.Forms.Label
    Friend WithEvents dtpDT_FECH As System.Windows.Forms.DateTimePicker
    Friend WithEvents rdbDetalhada As System.Windows.Forms.RadioButton
    Friend WithEvents rdbBico As System.Windows.Forms.RadioButton
    Friend WithEvents txtBico As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
End Class
