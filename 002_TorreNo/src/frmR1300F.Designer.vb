<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmR1300F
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
        Me.lblIND_NAT_RET = New System.Windows.Forms.Label
        Me.cmbIND_NAT_RET = New System.Windows.Forms.ComboBox
        Me.lblPR_REC_RET = New System.Windows.Forms.Label
        Me.txtPR_REC_RET = New System.Windows.Forms.TextBox
        Me.lblVL_RET_APU = New System.Windows.Forms.Label
        Me.txtVL_RET_APU = New System.Windows.Forms.TextBox
        Me.lblVL_RET_DED = New System.Windows.Forms.Label
        Me.txtVL_RET_DED = New System.Windows.Forms.TextBox
        Me.lblVL_RET_PER = New System.Windows.Forms.Label
        Me.txtVL_RET_PER = New System.Windows.Forms.TextBox
        Me.lblVL_RET_DCOMP = New System.Windows.Forms.Label
        Me.txtVL_RET_DCOMP = New System.Windows.Forms.TextBox
        Me.lblSLD_RET = New System.Windows.Forms.Label
        Me.txtSLD_RET = New System.Windows.Forms.TextBox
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
        Me.gp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblIND_NAT_RET, Me.cmbIND_NAT_RET, Me.lblPR_REC_RET, Me.txtPR_REC_RET, Me.lblVL_RET_APU, Me.txtVL_RET_APU, Me.lblVL_RET_DED, Me.txtVL_RET_DED, Me.lblVL_RET_PER, Me.txtVL_RET_PER, Me.lblVL_RET_DCOMP, Me.txtVL_RET_DCOMP, Me.lblSLD_RET, Me.txtSLD_RET})
        Me.gp.Location = New System.Drawing.Point(12, 60)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(736, 216)
        Me.gp.TabIndex = 2
        Me.gp.TabStop = False
        Me.gp.Text = "Retenção na Fonte"
        '
        'lblIND_NAT_RET
        '
        Me.lblIND_NAT_RET.AutoSize = True
        Me.lblIND_NAT_RET.Location = New System.Drawing.Point(12, 20)
        Me.lblIND_NAT_RET.Name = "lblIND_NAT_RET"
        Me.lblIND_NAT_RET.Text = "Natureza da Retenção na Fonte"
        '
        'cmbIND_NAT_RET
        '
        Me.cmbIND_NAT_RET.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_NAT_RET.Location = New System.Drawing.Point(12, 36)
        Me.cmbIND_NAT_RET.Name = "cmbIND_NAT_RET"
        Me.cmbIND_NAT_RET.Size = New System.Drawing.Size(350, 20)
        Me.cmbIND_NAT_RET.TabIndex = 0
        '
        'lblPR_REC_RET
        '
        Me.lblPR_REC_RET.AutoSize = True
        Me.lblPR_REC_RET.Location = New System.Drawing.Point(378, 20)
        Me.lblPR_REC_RET.Name = "lblPR_REC_RET"
        Me.lblPR_REC_RET.Text = "Período do Recebimento e da Retenção (MM/AAAA)"
        '
        'txtPR_REC_RET
        '
        Me.txtPR_REC_RET.MaxLength = 7
        Me.txtPR_REC_RET.Location = New System.Drawing.Point(378, 36)
        Me.txtPR_REC_RET.Name = "txtPR_REC_RET"
        Me.txtPR_REC_RET.Size = New System.Drawing.Size(100, 20)
        Me.txtPR_REC_RET.TabIndex = 1
        '
        'lblVL_RET_APU
        '
        Me.lblVL_RET_APU.AutoSize = True
        Me.lblVL_RET_APU.Location = New System.Drawing.Point(12, 68)
        Me.lblVL_RET_APU.Name = "lblVL_RET_APU"
        Me.lblVL_RET_APU.Text = "Valor Total da Retenção"
        '
        'txtVL_RET_APU
        '
        Me.txtVL_RET_APU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_RET_APU.Location = New System.Drawing.Point(12, 84)
        Me.txtVL_RET_APU.Name = "txtVL_RET_APU"
        Me.txtVL_RET_APU.Size = New System.Drawing.Size(150, 20)
        Me.txtVL_RET_APU.TabIndex = 2
        '
        'lblVL_RET_DED
        '
        Me.lblVL_RET_DED.AutoSize = True
        Me.lblVL_RET_DED.Location = New System.Drawing.Point(378, 68)
        Me.lblVL_RET_DED.Name = "lblVL_RET_DED"
        Me.lblVL_RET_DED.Text = "Valor Deduzido da Contribuição no Período"
        '
        'txtVL_RET_DED
        '
        Me.txtVL_RET_DED.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_RET_DED.Location = New System.Drawing.Point(378, 84)
        Me.txtVL_RET_DED.Name = "txtVL_RET_DED"
        Me.txtVL_RET_DED.Size = New System.Drawing.Size(150, 20)
        Me.txtVL_RET_DED.TabIndex = 3
        '
        'lblVL_RET_PER
        '
        Me.lblVL_RET_PER.AutoSize = True
        Me.lblVL_RET_PER.Location = New System.Drawing.Point(12, 116)
        Me.lblVL_RET_PER.Name = "lblVL_RET_PER"
        Me.lblVL_RET_PER.Text = "Valor Utilizado em Pedido de Restituição"
        '
        'txtVL_RET_PER
        '
        Me.txtVL_RET_PER.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_RET_PER.Location = New System.Drawing.Point(12, 132)
        Me.txtVL_RET_PER.Name = "txtVL_RET_PER"
        Me.txtVL_RET_PER.Size = New System.Drawing.Size(150, 20)
        Me.txtVL_RET_PER.TabIndex = 4
        '
        'lblVL_RET_DCOMP
        '
        Me.lblVL_RET_DCOMP.AutoSize = True
        Me.lblVL_RET_DCOMP.Location = New System.Drawing.Point(378, 116)
        Me.lblVL_RET_DCOMP.Name = "lblVL_RET_DCOMP"
        Me.lblVL_RET_DCOMP.Text = "Valor Utilizado em Declaração de Compensação"
        '
        'txtVL_RET_DCOMP
        '
        Me.txtVL_RET_DCOMP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_RET_DCOMP.Location = New System.Drawing.Point(378, 132)
        Me.txtVL_RET_DCOMP.Name = "txtVL_RET_DCOMP"
        Me.txtVL_RET_DCOMP.Size = New System.Drawing.Size(150, 20)
        Me.txtVL_RET_DCOMP.TabIndex = 5
        '
        'lblSLD_RET
        '
        Me.lblSLD_RET.AutoSize = True
        Me.lblSLD_RET.Location = New System.Drawing.Point(12, 164)
        Me.lblSLD_RET.Name = "lblSLD_RET"
        Me.lblSLD_RET.Text = "Saldo de Retenção a Utilizar"
        '
        'txtSLD_RET
        '
        Me.txtSLD_RET.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSLD_RET.Location = New System.Drawing.Point(12, 180)
        Me.txtSLD_RET.Name = "txtSLD_RET"
        Me.txtSLD_RET.Size = New System.Drawing.Size(150, 20)
        Me.txtSLD_RET.TabIndex = 6
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtg.Location = New System.Drawing.Point(12, 284)
        Me.dtg.MultiSelect = False
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        Me.dtg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtg.Size = New System.Drawing.Size(736, 220)
        Me.dtg.TabIndex = 3
        '
        'frmR1300F
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 516)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.lblCompetencia)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmR1300F"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Valores Retidos na Fonte"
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
    Friend WithEvents lblIND_NAT_RET As System.Windows.Forms.Label
    Friend WithEvents cmbIND_NAT_RET As System.Windows.Forms.ComboBox
    Friend WithEvents lblPR_REC_RET As System.Windows.Forms.Label
    Friend WithEvents txtPR_REC_RET As System.Windows.Forms.TextBox
    Friend WithEvents lblVL_RET_APU As System.Windows.Forms.Label
    Friend WithEvents txtVL_RET_APU As System.Windows.Forms.TextBox
    Friend WithEvents lblVL_RET_DED As System.Windows.Forms.Label
    Friend WithEvents txtVL_RET_DED As System.Windows.Forms.TextBox
    Friend WithEvents lblVL_RET_PER As System.Windows.Forms.Label
    Friend WithEvents txtVL_RET_PER As System.Windows.Forms.TextBox
    Friend WithEvents lblVL_RET_DCOMP As System.Windows.Forms.Label
    Friend WithEvents txtVL_RET_DCOMP As System.Windows.Forms.TextBox
    Friend WithEvents lblSLD_RET As System.Windows.Forms.Label
    Friend WithEvents txtSLD_RET As System.Windows.Forms.TextBox
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
End Class
