<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmR1926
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
        Me.lblCOD_OR = New System.Windows.Forms.Label
        Me.cmbCOD_OR = New System.Windows.Forms.ComboBox
        Me.lblVL_OR = New System.Windows.Forms.Label
        Me.txtVL_OR = New System.Windows.Forms.TextBox
        Me.lblDT_VCTO = New System.Windows.Forms.Label
        Me.dtpDT_VCTO = New System.Windows.Forms.DateTimePicker
        Me.lblCOD_REC = New System.Windows.Forms.Label
        Me.txtCOD_REC = New System.Windows.Forms.TextBox
        Me.lblNUM_PROC = New System.Windows.Forms.Label
        Me.txtNUM_PROC = New System.Windows.Forms.TextBox
        Me.lblIND_PROC = New System.Windows.Forms.Label
        Me.cmbIND_PROC = New System.Windows.Forms.ComboBox
        Me.lblPROCESSO = New System.Windows.Forms.Label
        Me.txtPROCESSO = New System.Windows.Forms.TextBox
        Me.lblTXT_COMPL = New System.Windows.Forms.Label
        Me.txtTXT_COMPL = New System.Windows.Forms.TextBox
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
        Me.gp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblIND_APUR_ICMS, Me.cmbIND_APUR_ICMS, Me.lblCOD_OR, Me.cmbCOD_OR, Me.lblVL_OR, Me.txtVL_OR, Me.lblDT_VCTO, Me.dtpDT_VCTO, Me.lblCOD_REC, Me.txtCOD_REC, Me.lblNUM_PROC, Me.txtNUM_PROC, Me.lblIND_PROC, Me.cmbIND_PROC, Me.lblPROCESSO, Me.txtPROCESSO, Me.lblTXT_COMPL, Me.txtTXT_COMPL})
        Me.gp.Location = New System.Drawing.Point(12, 60)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(736, 264)
        Me.gp.TabIndex = 2
        Me.gp.TabStop = False
        Me.gp.Text = "Registro 1926"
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
        'lblCOD_OR
        '
        Me.lblCOD_OR.AutoSize = True
        Me.lblCOD_OR.Location = New System.Drawing.Point(378, 20)
        Me.lblCOD_OR.Name = "lblCOD_OR"
        Me.lblCOD_OR.Text = "Código da Obrigação a Recolher"
        '
        'cmbCOD_OR
        '
        Me.cmbCOD_OR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_OR.Location = New System.Drawing.Point(378, 36)
        Me.cmbCOD_OR.Name = "cmbCOD_OR"
        Me.cmbCOD_OR.Size = New System.Drawing.Size(350, 20)
        Me.cmbCOD_OR.TabIndex = 1
        '
        'lblVL_OR
        '
        Me.lblVL_OR.AutoSize = True
        Me.lblVL_OR.Location = New System.Drawing.Point(12, 68)
        Me.lblVL_OR.Name = "lblVL_OR"
        Me.lblVL_OR.Text = "Valor da Obrigação a Recolher"
        '
        'txtVL_OR
        '
        Me.txtVL_OR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_OR.Location = New System.Drawing.Point(12, 84)
        Me.txtVL_OR.Name = "txtVL_OR"
        Me.txtVL_OR.Size = New System.Drawing.Size(150, 20)
        Me.txtVL_OR.TabIndex = 2
        '
        'lblDT_VCTO
        '
        Me.lblDT_VCTO.AutoSize = True
        Me.lblDT_VCTO.Location = New System.Drawing.Point(378, 68)
        Me.lblDT_VCTO.Name = "lblDT_VCTO"
        Me.lblDT_VCTO.Text = "Data de Vencimento da Obrigação"
        '
        'dtpDT_VCTO
        '
        Me.dtpDT_VCTO.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDT_VCTO.Location = New System.Drawing.Point(378, 84)
        Me.dtpDT_VCTO.Name = "dtpDT_VCTO"
        Me.dtpDT_VCTO.Size = New System.Drawing.Size(150, 20)
        Me.dtpDT_VCTO.TabIndex = 3
        '
        'lblCOD_REC
        '
        Me.lblCOD_REC.AutoSize = True
        Me.lblCOD_REC.Location = New System.Drawing.Point(12, 116)
        Me.lblCOD_REC.Name = "lblCOD_REC"
        Me.lblCOD_REC.Text = "Código de Receita"
        '
        'txtCOD_REC
        '
        Me.txtCOD_REC.Location = New System.Drawing.Point(12, 132)
        Me.txtCOD_REC.Name = "txtCOD_REC"
        Me.txtCOD_REC.Size = New System.Drawing.Size(150, 20)
        Me.txtCOD_REC.TabIndex = 4
        '
        'lblNUM_PROC
        '
        Me.lblNUM_PROC.AutoSize = True
        Me.lblNUM_PROC.Location = New System.Drawing.Point(378, 116)
        Me.lblNUM_PROC.Name = "lblNUM_PROC"
        Me.lblNUM_PROC.Text = "Número do Processo ou Auto de Infração"
        '
        'txtNUM_PROC
        '
        Me.txtNUM_PROC.MaxLength = 15
        Me.txtNUM_PROC.Location = New System.Drawing.Point(378, 132)
        Me.txtNUM_PROC.Name = "txtNUM_PROC"
        Me.txtNUM_PROC.Size = New System.Drawing.Size(250, 20)
        Me.txtNUM_PROC.TabIndex = 5
        '
        'lblIND_PROC
        '
        Me.lblIND_PROC.AutoSize = True
        Me.lblIND_PROC.Location = New System.Drawing.Point(12, 164)
        Me.lblIND_PROC.Name = "lblIND_PROC"
        Me.lblIND_PROC.Text = "Origem do Processo"
        '
        'cmbIND_PROC
        '
        Me.cmbIND_PROC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_PROC.Location = New System.Drawing.Point(12, 180)
        Me.cmbIND_PROC.Name = "cmbIND_PROC"
        Me.cmbIND_PROC.Size = New System.Drawing.Size(250, 20)
        Me.cmbIND_PROC.TabIndex = 6
        '
        'lblPROCESSO
        '
        Me.lblPROCESSO.AutoSize = True
        Me.lblPROCESSO.Location = New System.Drawing.Point(378, 164)
        Me.lblPROCESSO.Name = "lblPROCESSO"
        Me.lblPROCESSO.Text = "Descrição Resumida do Processo"
        '
        'txtPROCESSO
        '
        Me.txtPROCESSO.Location = New System.Drawing.Point(378, 180)
        Me.txtPROCESSO.Name = "txtPROCESSO"
        Me.txtPROCESSO.Size = New System.Drawing.Size(350, 20)
        Me.txtPROCESSO.TabIndex = 7
        '
        'lblTXT_COMPL
        '
        Me.lblTXT_COMPL.AutoSize = True
        Me.lblTXT_COMPL.Location = New System.Drawing.Point(12, 212)
        Me.lblTXT_COMPL.Name = "lblTXT_COMPL"
        Me.lblTXT_COMPL.Text = "Descrição Complementar das Obrigações a Recolher"
        '
        'txtTXT_COMPL
        '
        Me.txtTXT_COMPL.Location = New System.Drawing.Point(12, 228)
        Me.txtTXT_COMPL.Name = "txtTXT_COMPL"
        Me.txtTXT_COMPL.Size = New System.Drawing.Size(350, 20)
        Me.txtTXT_COMPL.TabIndex = 8
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtg.Location = New System.Drawing.Point(12, 332)
        Me.dtg.MultiSelect = False
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        Me.dtg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtg.Size = New System.Drawing.Size(736, 220)
        Me.dtg.TabIndex = 3
        '
        'frmR1926
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 564)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.lblCompetencia)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmR1926"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Obrigações do ICMS a Recolher - Sub-Apuração ICMS"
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
    Friend WithEvents lblCOD_OR As System.Windows.Forms.Label
    Friend WithEvents cmbCOD_OR As System.Windows.Forms.ComboBox
    Friend WithEvents lblVL_OR As System.Windows.Forms.Label
    Friend WithEvents txtVL_OR As System.Windows.Forms.TextBox
    Friend WithEvents lblDT_VCTO As System.Windows.Forms.Label
    Friend WithEvents dtpDT_VCTO As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCOD_REC As System.Windows.Forms.Label
    Friend WithEvents txtCOD_REC As System.Windows.Forms.TextBox
    Friend WithEvents lblNUM_PROC As System.Windows.Forms.Label
    Friend WithEvents txtNUM_PROC As System.Windows.Forms.TextBox
    Friend WithEvents lblIND_PROC As System.Windows.Forms.Label
    Friend WithEvents cmbIND_PROC As System.Windows.Forms.ComboBox
    Friend WithEvents lblPROCESSO As System.Windows.Forms.Label
    Friend WithEvents txtPROCESSO As System.Windows.Forms.TextBox
    Friend WithEvents lblTXT_COMPL As System.Windows.Forms.Label
    Friend WithEvents txtTXT_COMPL As System.Windows.Forms.TextBox
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
End Class
