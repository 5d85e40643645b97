<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTORROREXMonitorLMC1310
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
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator
        Me.lblProduto = New System.Windows.Forms.ToolStripLabel
        Me.cmbProduto = New System.Windows.Forms.ToolStripComboBox
        Me.lblTanque = New System.Windows.Forms.ToolStripLabel
        Me.cmbTanque = New System.Windows.Forms.ToolStripComboBox
        Me.sep3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.lblCompetencia = New System.Windows.Forms.Label
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ts.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.sep1, Me.btnSalvar, Me.sep2, Me.lblProduto, Me.cmbProduto, Me.lblTanque, Me.cmbTanque, Me.sep3, Me.btnRefresh})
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
        'sep2
        '
        Me.sep2.Name = "sep2"
        '
        'lblProduto
        '
        Me.lblProduto.Name = "lblProduto"
        Me.lblProduto.Text = "Produto"
        '
        'cmbProduto
        '
        Me.cmbProduto.Name = "cmbProduto"
        Me.cmbProduto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblTanque
        '
        Me.lblTanque.Name = "lblTanque"
        Me.lblTanque.Text = "Tanque"
        '
        'cmbTanque
        '
        Me.cmbTanque.Name = "cmbTanque"
        Me.cmbTanque.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'sep3
        '
        Me.sep3.Name = "sep3"
        '
        'btnRefresh
        '
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnRefresh.Text = "Consultar"
        '
        'lblCompetencia
        '
        Me.lblCompetencia.AutoSize = True
        Me.lblCompetencia.Location = New System.Drawing.Point(12, 36)
        Me.lblCompetencia.Text = "Competência"
        Me.lblCompetencia.Name = "lblCompetencia"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Location = New System.Drawing.Point(100, 32)
        Me.dtpCompetencia.Size = New System.Drawing.Size(90, 20)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.TabIndex = 2
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.Location = New System.Drawing.Point(12, 64)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(876, 484)
        Me.DataGridView1.TabIndex = 3
        '
        'frmTORROREXMonitorLMC1310
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.lblCompetencia)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmTORROREXMonitorLMC1310"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimentação Diária de Combustíveis por Tanque (R1310)"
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
    Friend WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblProduto As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbProduto As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lblTanque As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbTanque As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents sep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCompetencia As System.Windows.Forms.Label
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
End Class
