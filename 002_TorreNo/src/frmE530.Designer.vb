<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmE530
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
        Me.sep3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnE531 = New System.Windows.Forms.ToolStripButton
        Me.lblCompetencia = New System.Windows.Forms.Label
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.gp = New System.Windows.Forms.GroupBox
        Me.lblIND_AJ = New System.Windows.Forms.Label
        Me.cmbIND_AJ = New System.Windows.Forms.ComboBox
        Me.lblCOD_AJ = New System.Windows.Forms.Label
        Me.txtCOD_AJ = New System.Windows.Forms.TextBox
        Me.lblVL_AJ = New System.Windows.Forms.Label
        Me.txtVL_AJ = New System.Windows.Forms.TextBox
        Me.lblIND_DOC = New System.Windows.Forms.Label
        Me.cmbIND_DOC = New System.Windows.Forms.ComboBox
        Me.lblNUM_DOC = New System.Windows.Forms.Label
        Me.txtNUM_DOC = New System.Windows.Forms.TextBox
        Me.lblDESCR_AJ = New System.Windows.Forms.Label
        Me.txtDESCR_AJ = New System.Windows.Forms.TextBox
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.ts.SuspendLayout()
        Me.gp.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.sep1, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.sep2, Me.btnRefresh, Me.sep3, Me.btnE531})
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
        'sep3
        '
        Me.sep3.Name = "sep3"
        '
        'btnE531
        '
        Me.btnE531.Name = "btnE531"
        Me.btnE531.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnE531.Text = "Documentos (E531)"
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
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Location = New System.Drawing.Point(100, 32)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.Size = New System.Drawing.Size(90, 20)
        Me.dtpCompetencia.TabIndex = 2
        '
        'gp
        '
        Me.gp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblIND_AJ, Me.cmbIND_AJ, Me.lblCOD_AJ, Me.txtCOD_AJ, Me.lblVL_AJ, Me.txtVL_AJ, Me.lblIND_DOC, Me.cmbIND_DOC, Me.lblNUM_DOC, Me.txtNUM_DOC, Me.lblDESCR_AJ, Me.txtDESCR_AJ})
        Me.gp.Location = New System.Drawing.Point(12, 60)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(736, 168)
        Me.gp.TabIndex = 10
        Me.gp.TabStop = False
        Me.gp.Text = "Registro E530"
        '
        'lblIND_AJ
        '
        Me.lblIND_AJ.AutoSize = True
        Me.lblIND_AJ.Location = New System.Drawing.Point(12, 20)
        Me.lblIND_AJ.Name = "lblIND_AJ"
        Me.lblIND_AJ.Text = "Indicador do Tipo de Ajuste"
        '
        'cmbIND_AJ
        '
        Me.cmbIND_AJ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_AJ.Location = New System.Drawing.Point(12, 36)
        Me.cmbIND_AJ.Name = "cmbIND_AJ"
        Me.cmbIND_AJ.Size = New System.Drawing.Size(200, 20)
        Me.cmbIND_AJ.TabIndex = 0
        '
        'lblCOD_AJ
        '
        Me.lblCOD_AJ.AutoSize = True
        Me.lblCOD_AJ.Location = New System.Drawing.Point(230, 20)
        Me.lblCOD_AJ.Name = "lblCOD_AJ"
        Me.lblCOD_AJ.Text = "Código do Ajuste"
        '
        'txtCOD_AJ
        '
        Me.txtCOD_AJ.MaxLength = 3
        Me.txtCOD_AJ.Location = New System.Drawing.Point(230, 36)
        Me.txtCOD_AJ.Name = "txtCOD_AJ"
        Me.txtCOD_AJ.Size = New System.Drawing.Size(80, 20)
        Me.txtCOD_AJ.TabIndex = 1
        '
        'lblVL_AJ
        '
        Me.lblVL_AJ.AutoSize = True
        Me.lblVL_AJ.Location = New System.Drawing.Point(330, 20)
        Me.lblVL_AJ.Name = "lblVL_AJ"
        Me.lblVL_AJ.Text = "Valor do Ajuste"
        '
        'txtVL_AJ
        '
        Me.txtVL_AJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_AJ.Location = New System.Drawing.Point(330, 36)
        Me.txtVL_AJ.Name = "txtVL_AJ"
        Me.txtVL_AJ.Size = New System.Drawing.Size(150, 20)
        Me.txtVL_AJ.TabIndex = 2
        '
        'lblIND_DOC
        '
        Me.lblIND_DOC.AutoSize = True
        Me.lblIND_DOC.Location = New System.Drawing.Point(12, 68)
        Me.lblIND_DOC.Name = "lblIND_DOC"
        Me.lblIND_DOC.Text = "Indicador da Origem do Documento"
        '
        'cmbIND_DOC
        '
        Me.cmbIND_DOC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_DOC.Location = New System.Drawing.Point(12, 84)
        Me.cmbIND_DOC.Name = "cmbIND_DOC"
        Me.cmbIND_DOC.Size = New System.Drawing.Size(200, 20)
        Me.cmbIND_DOC.TabIndex = 3
        '
        'lblNUM_DOC
        '
        Me.lblNUM_DOC.AutoSize = True
        Me.lblNUM_DOC.Location = New System.Drawing.Point(230, 68)
        Me.lblNUM_DOC.Name = "lblNUM_DOC"
        Me.lblNUM_DOC.Text = "Número do Documento / Processo"
        '
        'txtNUM_DOC
        '
        Me.txtNUM_DOC.Location = New System.Drawing.Point(230, 84)
        Me.txtNUM_DOC.Name = "txtNUM_DOC"
        Me.txtNUM_DOC.Size = New System.Drawing.Size(250, 20)
        Me.txtNUM_DOC.TabIndex = 4
        '
        'lblDESCR_AJ
        '
        Me.lblDESCR_AJ.AutoSize = True
        Me.lblDESCR_AJ.Location = New System.Drawing.Point(12, 116)
        Me.lblDESCR_AJ.Name = "lblDESCR_AJ"
        Me.lblDESCR_AJ.Text = "Descrição do Ajuste"
        '
        'txtDESCR_AJ
        '
        Me.txtDESCR_AJ.Location = New System.Drawing.Point(12, 132)
        Me.txtDESCR_AJ.Name = "txtDESCR_AJ"
        Me.txtDESCR_AJ.Size = New System.Drawing.Size(712, 20)
        Me.txtDESCR_AJ.TabIndex = 5
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtg.Location = New System.Drawing.Point(12, 236)
        Me.dtg.MultiSelect = False
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        Me.dtg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtg.Size = New System.Drawing.Size(736, 268)
        Me.dtg.TabIndex = 20
        '
        'frmE530
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 516)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.lblCompetencia)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmE530"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ajuste da Apuração do IPI (E530)"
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
    Friend WithEvents sep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnE531 As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCompetencia As System.Windows.Forms.Label
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents gp As System.Windows.Forms.GroupBox
    Friend WithEvents lblIND_AJ As System.Windows.Forms.Label
    Friend WithEvents cmbIND_AJ As System.Windows.Forms.ComboBox
    Friend WithEvents lblCOD_AJ As System.Windows.Forms.Label
    Friend WithEvents txtCOD_AJ As System.Windows.Forms.TextBox
    Friend WithEvents lblVL_AJ As System.Windows.Forms.Label
    Friend WithEvents txtVL_AJ As System.Windows.Forms.TextBox
    Friend WithEvents lblIND_DOC As System.Windows.Forms.Label
    Friend WithEvents cmbIND_DOC As System.Windows.Forms.ComboBox
    Friend WithEvents lblNUM_DOC As System.Windows.Forms.Label
    Friend WithEvents txtNUM_DOC As System.Windows.Forms.TextBox
    Friend WithEvents lblDESCR_AJ As System.Windows.Forms.Label
    Friend WithEvents txtDESCR_AJ As System.Windows.Forms.TextBox
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
End Class
