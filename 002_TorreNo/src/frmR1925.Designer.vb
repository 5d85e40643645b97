<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmR1925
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
        Me.lblCompetencia = New System.Windows.Forms.Label
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.gp = New System.Windows.Forms.GroupBox
        Me.lblIND_APUR_ICMS = New System.Windows.Forms.Label
        Me.cmbIND_APUR_ICMS = New System.Windows.Forms.ComboBox
        Me.lblCOD_INF_ADIC = New System.Windows.Forms.Label
        Me.txtCOD_INF_ADIC = New System.Windows.Forms.TextBox
        Me.lblVL_INF_ADIC = New System.Windows.Forms.Label
        Me.txtVL_INF_ADIC = New System.Windows.Forms.TextBox
        Me.lblDESCR_COMPL_AJ = New System.Windows.Forms.Label
        Me.txtDESCR_COMPL_AJ = New System.Windows.Forms.TextBox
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
        'lblCompetencia
        '
        Me.lblCompetencia.AutoSize = True
        Me.lblCompetencia.Location = New System.Drawing.Point(12, 36)
        Me.lblCompetencia.Name = "lblCompetencia"
        Me.lblCompetencia.Text = "Competência"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(100, 32)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(90, 20)
        Me.dtpCompetencia.TabIndex = 1
        '
        'gp
        '
        Me.gp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblIND_APUR_ICMS, Me.cmbIND_APUR_ICMS, Me.lblCOD_INF_ADIC, Me.txtCOD_INF_ADIC, Me.lblVL_INF_ADIC, Me.txtVL_INF_ADIC, Me.lblDESCR_COMPL_AJ, Me.txtDESCR_COMPL_AJ})
        Me.gp.Location = New System.Drawing.Point(12, 60)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(736, 120)
        Me.gp.TabIndex = 2
        Me.gp.TabStop = False
        Me.gp.Text = "Registro 1925"
        '
        'lblIND_APUR_ICMS
        '
        Me.lblIND_APUR_ICMS.AutoSize = True
        Me.lblIND_APUR_ICMS.Location = New System.Drawing.Point(12, 20)
        Me.lblIND_APUR_ICMS.Name = "lblIND_APUR_ICMS"
        Me.lblIND_APUR_ICMS.Text = "Indicador da Sub-Apuração"
        '
        'cmbIND_APUR_ICMS
        '
        Me.cmbIND_APUR_ICMS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_APUR_ICMS.Location = New System.Drawing.Point(12, 36)
        Me.cmbIND_APUR_ICMS.Name = "cmbIND_APUR_ICMS"
        Me.cmbIND_APUR_ICMS.Size = New System.Drawing.Size(150, 20)
        Me.cmbIND_APUR_ICMS.TabIndex = 0
        '
        'lblCOD_INF_ADIC
        '
        Me.lblCOD_INF_ADIC.AutoSize = True
        Me.lblCOD_INF_ADIC.Location = New System.Drawing.Point(378, 20)
        Me.lblCOD_INF_ADIC.Name = "lblCOD_INF_ADIC"
        Me.lblCOD_INF_ADIC.Text = "Código da Informação Adicional"
        '
        'txtCOD_INF_ADIC
        '
        Me.txtCOD_INF_ADIC.MaxLength = 8
        Me.txtCOD_INF_ADIC.Location = New System.Drawing.Point(378, 36)
        Me.txtCOD_INF_ADIC.Name = "txtCOD_INF_ADIC"
        Me.txtCOD_INF_ADIC.Size = New System.Drawing.Size(150, 20)
        Me.txtCOD_INF_ADIC.TabIndex = 1
        '
        'lblVL_INF_ADIC
        '
        Me.lblVL_INF_ADIC.AutoSize = True
        Me.lblVL_INF_ADIC.Location = New System.Drawing.Point(12, 68)
        Me.lblVL_INF_ADIC.Name = "lblVL_INF_ADIC"
        Me.lblVL_INF_ADIC.Text = "Valor da Informação Adicional"
        '
        'txtVL_INF_ADIC
        '
        Me.txtVL_INF_ADIC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_INF_ADIC.Location = New System.Drawing.Point(12, 84)
        Me.txtVL_INF_ADIC.Name = "txtVL_INF_ADIC"
        Me.txtVL_INF_ADIC.Size = New System.Drawing.Size(150, 20)
        Me.txtVL_INF_ADIC.TabIndex = 2
        '
        'lblDESCR_COMPL_AJ
        '
        Me.lblDESCR_COMPL_AJ.AutoSize = True
        Me.lblDESCR_COMPL_AJ.Location = New System.Drawing.Point(378, 68)
        Me.lblDESCR_COMPL_AJ.Name = "lblDESCR_COMPL_AJ"
        Me.lblDESCR_COMPL_AJ.Text = "Descrição Complementar"
        '
        'txtDESCR_COMPL_AJ
        '
        Me.txtDESCR_COMPL_AJ.Location = New System.Drawing.Point(378, 84)
        Me.txtDESCR_COMPL_AJ.Name = "txtDESCR_COMPL_AJ"
        Me.txtDESCR_COMPL_AJ.Size = New System.Drawing.Size(350, 20)
        Me.txtDESCR_COMPL_AJ.TabIndex = 3
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtg.Location = New System.Drawing.Point(12, 188)
        Me.dtg.MultiSelect = False
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        Me.dtg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtg.Size = New System.Drawing.Size(736, 220)
        Me.dtg.TabIndex = 3
        '
        'frmR1925
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 420)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.lblCompetencia)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmR1925"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informações Adicionais - Sub-Apuração ICMS"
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
    Friend WithEvents lblCompetencia As System.Windows.Forms.Label
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents gp As System.Windows.Forms.GroupBox
    Friend WithEvents lblIND_APUR_ICMS As System.Windows.Forms.Label
    Friend WithEvents cmbIND_APUR_ICMS As System.Windows.Forms.ComboBox
    Friend WithEvents lblCOD_INF_ADIC As System.Windows.Forms.Label
    Friend WithEvents txtCOD_INF_ADIC As System.Windows.Forms.TextBox
    Friend WithEvents lblVL_INF_ADIC As System.Windows.Forms.Label
    Friend WithEvents txtVL_INF_ADIC As System.Windows.Forms.TextBox
    Friend WithEvents lblDESCR_COMPL_AJ As System.Windows.Forms.Label
    Friend WithEvents txtDESCR_COMPL_AJ As System.Windows.Forms.TextBox
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
End Class
