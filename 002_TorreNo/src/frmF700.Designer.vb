<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmF700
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
        Me.lblIND_ORI_DED = New System.Windows.Forms.Label
        Me.cmbIND_ORI_DED = New System.Windows.Forms.ComboBox
        Me.lblIND_NAT_DED = New System.Windows.Forms.Label
        Me.cmbIND_NAT_DED = New System.Windows.Forms.ComboBox
        Me.lblVL_DED_PIS = New System.Windows.Forms.Label
        Me.txtVL_DED_PIS = New System.Windows.Forms.TextBox
        Me.lblVL_DED_COFINS = New System.Windows.Forms.Label
        Me.txtVL_DED_COFINS = New System.Windows.Forms.TextBox
        Me.lblVL_BC_OPER = New System.Windows.Forms.Label
        Me.txtVL_BC_OPER = New System.Windows.Forms.TextBox
        Me.lblCNPJ = New System.Windows.Forms.Label
        Me.txtCNPJ = New System.Windows.Forms.TextBox
        Me.lblINF_COMP = New System.Windows.Forms.Label
        Me.txtINF_COMP = New System.Windows.Forms.TextBox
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
        Me.gp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblIND_ORI_DED, Me.cmbIND_ORI_DED, Me.lblIND_NAT_DED, Me.cmbIND_NAT_DED, Me.lblVL_DED_PIS, Me.txtVL_DED_PIS, Me.lblVL_DED_COFINS, Me.txtVL_DED_COFINS, Me.lblVL_BC_OPER, Me.txtVL_BC_OPER, Me.lblCNPJ, Me.txtCNPJ, Me.lblINF_COMP, Me.txtINF_COMP})
        Me.gp.Location = New System.Drawing.Point(12, 60)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(736, 216)
        Me.gp.TabIndex = 2
        Me.gp.TabStop = False
        Me.gp.Text = "Registro F700"
        '
        'lblIND_ORI_DED
        '
        Me.lblIND_ORI_DED.AutoSize = True
        Me.lblIND_ORI_DED.Location = New System.Drawing.Point(12, 20)
        Me.lblIND_ORI_DED.Name = "lblIND_ORI_DED"
        Me.lblIND_ORI_DED.Text = "Indicador de Origem da Dedução"
        '
        'cmbIND_ORI_DED
        '
        Me.cmbIND_ORI_DED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_ORI_DED.Location = New System.Drawing.Point(12, 36)
        Me.cmbIND_ORI_DED.Name = "cmbIND_ORI_DED"
        Me.cmbIND_ORI_DED.Size = New System.Drawing.Size(350, 20)
        Me.cmbIND_ORI_DED.TabIndex = 0
        '
        'lblIND_NAT_DED
        '
        Me.lblIND_NAT_DED.AutoSize = True
        Me.lblIND_NAT_DED.Location = New System.Drawing.Point(378, 20)
        Me.lblIND_NAT_DED.Name = "lblIND_NAT_DED"
        Me.lblIND_NAT_DED.Text = "Indicador da Natureza da Dedução"
        '
        'cmbIND_NAT_DED
        '
        Me.cmbIND_NAT_DED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_NAT_DED.Location = New System.Drawing.Point(378, 36)
        Me.cmbIND_NAT_DED.Name = "cmbIND_NAT_DED"
        Me.cmbIND_NAT_DED.Size = New System.Drawing.Size(350, 20)
        Me.cmbIND_NAT_DED.TabIndex = 1
        '
        'lblVL_DED_PIS
        '
        Me.lblVL_DED_PIS.AutoSize = True
        Me.lblVL_DED_PIS.Location = New System.Drawing.Point(12, 68)
        Me.lblVL_DED_PIS.Name = "lblVL_DED_PIS"
        Me.lblVL_DED_PIS.Text = "Valor a Deduzir - PIS/PASEP"
        '
        'txtVL_DED_PIS
        '
        Me.txtVL_DED_PIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_DED_PIS.Location = New System.Drawing.Point(12, 84)
        Me.txtVL_DED_PIS.Name = "txtVL_DED_PIS"
        Me.txtVL_DED_PIS.Size = New System.Drawing.Size(150, 20)
        Me.txtVL_DED_PIS.TabIndex = 2
        '
        'lblVL_DED_COFINS
        '
        Me.lblVL_DED_COFINS.AutoSize = True
        Me.lblVL_DED_COFINS.Location = New System.Drawing.Point(378, 68)
        Me.lblVL_DED_COFINS.Name = "lblVL_DED_COFINS"
        Me.lblVL_DED_COFINS.Text = "Valor a Deduzir - COFINS"
        '
        'txtVL_DED_COFINS
        '
        Me.txtVL_DED_COFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_DED_COFINS.Location = New System.Drawing.Point(378, 84)
        Me.txtVL_DED_COFINS.Name = "txtVL_DED_COFINS"
        Me.txtVL_DED_COFINS.Size = New System.Drawing.Size(150, 20)
        Me.txtVL_DED_COFINS.TabIndex = 3
        '
        'lblVL_BC_OPER
        '
        Me.lblVL_BC_OPER.AutoSize = True
        Me.lblVL_BC_OPER.Location = New System.Drawing.Point(12, 116)
        Me.lblVL_BC_OPER.Name = "lblVL_BC_OPER"
        Me.lblVL_BC_OPER.Text = "Base de Cálculo da Operação"
        '
        'txtVL_BC_OPER
        '
        Me.txtVL_BC_OPER.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_BC_OPER.Location = New System.Drawing.Point(12, 132)
        Me.txtVL_BC_OPER.Name = "txtVL_BC_OPER"
        Me.txtVL_BC_OPER.Size = New System.Drawing.Size(150, 20)
        Me.txtVL_BC_OPER.TabIndex = 4
        '
        'lblCNPJ
        '
        Me.lblCNPJ.AutoSize = True
        Me.lblCNPJ.Location = New System.Drawing.Point(378, 116)
        Me.lblCNPJ.Name = "lblCNPJ"
        Me.lblCNPJ.Text = "CNPJ"
        '
        'txtCNPJ
        '
        Me.txtCNPJ.MaxLength = 14
        Me.txtCNPJ.Location = New System.Drawing.Point(378, 132)
        Me.txtCNPJ.Name = "txtCNPJ"
        Me.txtCNPJ.Size = New System.Drawing.Size(150, 20)
        Me.txtCNPJ.TabIndex = 5
        '
        'lblINF_COMP
        '
        Me.lblINF_COMP.AutoSize = True
        Me.lblINF_COMP.Location = New System.Drawing.Point(12, 164)
        Me.lblINF_COMP.Name = "lblINF_COMP"
        Me.lblINF_COMP.Text = "Informações Complementares"
        '
        'txtINF_COMP
        '
        Me.txtINF_COMP.MaxLength = 90
        Me.txtINF_COMP.Location = New System.Drawing.Point(12, 180)
        Me.txtINF_COMP.Name = "txtINF_COMP"
        Me.txtINF_COMP.Size = New System.Drawing.Size(350, 20)
        Me.txtINF_COMP.TabIndex = 6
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
        'frmF700
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 516)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.lblCompetencia)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmF700"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Deduções Diversas"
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
    Friend WithEvents lblIND_ORI_DED As System.Windows.Forms.Label
    Friend WithEvents cmbIND_ORI_DED As System.Windows.Forms.ComboBox
    Friend WithEvents lblIND_NAT_DED As System.Windows.Forms.Label
    Friend WithEvents cmbIND_NAT_DED As System.Windows.Forms.ComboBox
    Friend WithEvents lblVL_DED_PIS As System.Windows.Forms.Label
    Friend WithEvents txtVL_DED_PIS As System.Windows.Forms.TextBox
    Friend WithEvents lblVL_DED_COFINS As System.Windows.Forms.Label
    Friend WithEvents txtVL_DED_COFINS As System.Windows.Forms.TextBox
    Friend WithEvents lblVL_BC_OPER As System.Windows.Forms.Label
    Friend WithEvents txtVL_BC_OPER As System.Windows.Forms.TextBox
    Friend WithEvents lblCNPJ As System.Windows.Forms.Label
    Friend WithEvents txtCNPJ As System.Windows.Forms.TextBox
    Friend WithEvents lblINF_COMP As System.Windows.Forms.Label
    Friend WithEvents txtINF_COMP As System.Windows.Forms.TextBox
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
End Class
