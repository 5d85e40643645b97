<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmObservacoes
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
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.gp = New System.Windows.Forms.GroupBox
        Me.lblCOD_OBS = New System.Windows.Forms.Label
        Me.txtCOD_OBS = New System.Windows.Forms.TextBox
        Me.lblTXT = New System.Windows.Forms.Label
        Me.txtTXT = New System.Windows.Forms.TextBox
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.ts.SuspendLayout()
        Me.gp.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.sep1, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.sep2, Me.btnRefresh})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(760, 25)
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
        'btnNovo
        '
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnNovo.Text = "Novo"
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
        Me.btnExcluir.Text = "Excluir"
        '
        'sep2
        '
        Me.sep2.Name = "sep2"
        '
        'btnRefresh
        '
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnRefresh.Text = "Atualizar"
        '
        'gp
        '
        Me.gp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCOD_OBS, Me.txtCOD_OBS, Me.lblTXT, Me.txtTXT})
        Me.gp.Location = New System.Drawing.Point(12, 32)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(736, 72)
        Me.gp.TabIndex = 2
        Me.gp.TabStop = False
        Me.gp.Text = "Registro 0460"
        '
        'lblCOD_OBS
        '
        Me.lblCOD_OBS.AutoSize = True
        Me.lblCOD_OBS.Location = New System.Drawing.Point(12, 20)
        Me.lblCOD_OBS.Name = "lblCOD_OBS"
        Me.lblCOD_OBS.Text = "Código da Observação"
        '
        'txtCOD_OBS
        '
        Me.txtCOD_OBS.MaxLength = 6
        Me.txtCOD_OBS.Location = New System.Drawing.Point(12, 36)
        Me.txtCOD_OBS.Name = "txtCOD_OBS"
        Me.txtCOD_OBS.Size = New System.Drawing.Size(100, 20)
        Me.txtCOD_OBS.TabIndex = 0
        '
        'lblTXT
        '
        Me.lblTXT.AutoSize = True
        Me.lblTXT.Location = New System.Drawing.Point(378, 20)
        Me.lblTXT.Name = "lblTXT"
        Me.lblTXT.Text = "Descrição da Observação"
        '
        'txtTXT
        '
        Me.txtTXT.Location = New System.Drawing.Point(378, 36)
        Me.txtTXT.Name = "txtTXT"
        Me.txtTXT.Size = New System.Drawing.Size(350, 20)
        Me.txtTXT.TabIndex = 1
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtg.Location = New System.Drawing.Point(12, 112)
        Me.dtg.MultiSelect = False
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        Me.dtg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtg.Size = New System.Drawing.Size(736, 220)
        Me.dtg.TabIndex = 3
        '
        'frmObservacoes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 344)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmObservacoes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabela de Observações do Lançamento Fiscal"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.gp.ResumeLayout(False)
        Me.gp.PerformLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents gp As System.Windows.Forms.GroupBox
    Friend WithEvents lblCOD_OBS As System.Windows.Forms.Label
    Friend WithEvents txtCOD_OBS As System.Windows.Forms.TextBox
    Friend WithEvents lblTXT As System.Windows.Forms.Label
    Friend WithEvents txtTXT As System.Windows.Forms.TextBox
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
End Class
