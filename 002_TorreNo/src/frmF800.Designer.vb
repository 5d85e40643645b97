<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmF800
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
        Me.lblIND_NAT_EVEN = New System.Windows.Forms.Label
        Me.cmbIND_NAT_EVEN = New System.Windows.Forms.ComboBox
        Me.lblDT_EVEN = New System.Windows.Forms.Label
        Me.dtpDT_EVEN = New System.Windows.Forms.DateTimePicker
        Me.lblCNPJ_SUCED = New System.Windows.Forms.Label
        Me.txtCNPJ_SUCED = New System.Windows.Forms.TextBox
        Me.lblPA_CONT_CRED = New System.Windows.Forms.Label
        Me.txtPA_CONT_CRED = New System.Windows.Forms.TextBox
        Me.lblCOD_CRED = New System.Windows.Forms.Label
        Me.cmbCOD_CRED = New System.Windows.Forms.ComboBox
        Me.lblVL_CRED_PIS = New System.Windows.Forms.Label
        Me.txtVL_CRED_PIS = New System.Windows.Forms.TextBox
        Me.lblVL_CRED_COFINS = New System.Windows.Forms.Label
        Me.txtVL_CRED_COFINS = New System.Windows.Forms.TextBox
        Me.lblPER_CRED_CIS = New System.Windows.Forms.Label
        Me.txtPER_CRED_CIS = New System.Windows.Forms.TextBox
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
        Me.gp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblIND_NAT_EVEN, Me.cmbIND_NAT_EVEN, Me.lblDT_EVEN, Me.dtpDT_EVEN, Me.lblCNPJ_SUCED, Me.txtCNPJ_SUCED, Me.lblPA_CONT_CRED, Me.txtPA_CONT_CRED, Me.lblCOD_CRED, Me.cmbCOD_CRED, Me.lblVL_CRED_PIS, Me.txtVL_CRED_PIS, Me.lblVL_CRED_COFINS, Me.txtVL_CRED_COFINS, Me.lblPER_CRED_CIS, Me.txtPER_CRED_CIS})
        Me.gp.Location = New System.Drawing.Point(12, 60)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(736, 216)
        Me.gp.TabIndex = 2
        Me.gp.TabStop = False
        Me.gp.Text = "Registro F800"
        '
        'lblIND_NAT_EVEN
        '
        Me.lblIND_NAT_EVEN.AutoSize = True
        Me.lblIND_NAT_EVEN.Location = New System.Drawing.Point(12, 20)
        Me.lblIND_NAT_EVEN.Name = "lblIND_NAT_EVEN"
        Me.lblIND_NAT_EVEN.Text = "Natureza do Evento de Sucessão"
        '
        'cmbIND_NAT_EVEN
        '
        Me.cmbIND_NAT_EVEN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_NAT_EVEN.Location = New System.Drawing.Point(12, 36)
        Me.cmbIND_NAT_EVEN.Name = "cmbIND_NAT_EVEN"
        Me.cmbIND_NAT_EVEN.Size = New System.Drawing.Size(350, 20)
        Me.cmbIND_NAT_EVEN.TabIndex = 0
        '
        'lblDT_EVEN
        '
        Me.lblDT_EVEN.AutoSize = True
        Me.lblDT_EVEN.Location = New System.Drawing.Point(378, 20)
        Me.lblDT_EVEN.Name = "lblDT_EVEN"
        Me.lblDT_EVEN.Text = "Data do Evento"
        '
        'dtpDT_EVEN
        '
        Me.dtpDT_EVEN.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDT_EVEN.Location = New System.Drawing.Point(378, 36)
        Me.dtpDT_EVEN.Name = "dtpDT_EVEN"
        Me.dtpDT_EVEN.Size = New System.Drawing.Size(150, 20)
        Me.dtpDT_EVEN.TabIndex = 1
        '
        'lblCNPJ_SUCED
        '
        Me.lblCNPJ_SUCED.AutoSize = True
        Me.lblCNPJ_SUCED.Location = New System.Drawing.Point(12, 68)
        Me.lblCNPJ_SUCED.Name = "lblCNPJ_SUCED"
        Me.lblCNPJ_SUCED.Text = "CNPJ da Pessoa Jurídica Sucedida"
        '
        'txtCNPJ_SUCED
        '
        Me.txtCNPJ_SUCED.MaxLength = 18
        Me.txtCNPJ_SUCED.Location = New System.Drawing.Point(12, 84)
        Me.txtCNPJ_SUCED.Name = "txtCNPJ_SUCED"
        Me.txtCNPJ_SUCED.Size = New System.Drawing.Size(150, 20)
        Me.txtCNPJ_SUCED.TabIndex = 2
        '
        'lblPA_CONT_CRED
        '
        Me.lblPA_CONT_CRED.AutoSize = True
        Me.lblPA_CONT_CRED.Location = New System.Drawing.Point(378, 68)
        Me.lblPA_CONT_CRED.Name = "lblPA_CONT_CRED"
        Me.lblPA_CONT_CRED.Text = "Período de Apuração do Crédito (MM/AAAA)"
        '
        'txtPA_CONT_CRED
        '
        Me.txtPA_CONT_CRED.MaxLength = 7
        Me.txtPA_CONT_CRED.Location = New System.Drawing.Point(378, 84)
        Me.txtPA_CONT_CRED.Name = "txtPA_CONT_CRED"
        Me.txtPA_CONT_CRED.Size = New System.Drawing.Size(100, 20)
        Me.txtPA_CONT_CRED.TabIndex = 3
        '
        'lblCOD_CRED
        '
        Me.lblCOD_CRED.AutoSize = True
        Me.lblCOD_CRED.Location = New System.Drawing.Point(12, 116)
        Me.lblCOD_CRED.Name = "lblCOD_CRED"
        Me.lblCOD_CRED.Text = "Código do Crédito Transferido"
        '
        'cmbCOD_CRED
        '
        Me.cmbCOD_CRED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_CRED.Location = New System.Drawing.Point(12, 132)
        Me.cmbCOD_CRED.Name = "cmbCOD_CRED"
        Me.cmbCOD_CRED.Size = New System.Drawing.Size(350, 20)
        Me.cmbCOD_CRED.TabIndex = 4
        '
        'lblVL_CRED_PIS
        '
        Me.lblVL_CRED_PIS.AutoSize = True
        Me.lblVL_CRED_PIS.Location = New System.Drawing.Point(378, 116)
        Me.lblVL_CRED_PIS.Name = "lblVL_CRED_PIS"
        Me.lblVL_CRED_PIS.Text = "Valor do Crédito Transferido de PIS/PASEP"
        '
        'txtVL_CRED_PIS
        '
        Me.txtVL_CRED_PIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_CRED_PIS.Location = New System.Drawing.Point(378, 132)
        Me.txtVL_CRED_PIS.Name = "txtVL_CRED_PIS"
        Me.txtVL_CRED_PIS.Size = New System.Drawing.Size(150, 20)
        Me.txtVL_CRED_PIS.TabIndex = 5
        '
        'lblVL_CRED_COFINS
        '
        Me.lblVL_CRED_COFINS.AutoSize = True
        Me.lblVL_CRED_COFINS.Location = New System.Drawing.Point(12, 164)
        Me.lblVL_CRED_COFINS.Name = "lblVL_CRED_COFINS"
        Me.lblVL_CRED_COFINS.Text = "Valor do Crédito Transferido de COFINS"
        '
        'txtVL_CRED_COFINS
        '
        Me.txtVL_CRED_COFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_CRED_COFINS.Location = New System.Drawing.Point(12, 180)
        Me.txtVL_CRED_COFINS.Name = "txtVL_CRED_COFINS"
        Me.txtVL_CRED_COFINS.Size = New System.Drawing.Size(150, 20)
        Me.txtVL_CRED_COFINS.TabIndex = 6
        '
        'lblPER_CRED_CIS
        '
        Me.lblPER_CRED_CIS.AutoSize = True
        Me.lblPER_CRED_CIS.Location = New System.Drawing.Point(378, 164)
        Me.lblPER_CRED_CIS.Name = "lblPER_CRED_CIS"
        Me.lblPER_CRED_CIS.Text = "Percentual do Crédito Original Transferido (Cisão)"
        '
        'txtPER_CRED_CIS
        '
        Me.txtPER_CRED_CIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPER_CRED_CIS.Location = New System.Drawing.Point(378, 180)
        Me.txtPER_CRED_CIS.Name = "txtPER_CRED_CIS"
        Me.txtPER_CRED_CIS.Size = New System.Drawing.Size(100, 20)
        Me.txtPER_CRED_CIS.TabIndex = 7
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
        'frmF800
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 516)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.lblCompetencia)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmF800"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Créditos Decorrentes de Eventos de Incorporação, Fusão e Cisão"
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
    Friend WithEvents lblIND_NAT_EVEN As System.Windows.Forms.Label
    Friend WithEvents cmbIND_NAT_EVEN As System.Windows.Forms.ComboBox
    Friend WithEvents lblDT_EVEN As System.Windows.Forms.Label
    Friend WithEvents dtpDT_EVEN As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCNPJ_SUCED As System.Windows.Forms.Label
    Friend WithEvents txtCNPJ_SUCED As System.Windows.Forms.TextBox
    Friend WithEvents lblPA_CONT_CRED As System.Windows.Forms.Label
    Friend WithEvents txtPA_CONT_CRED As System.Windows.Forms.TextBox
    Friend WithEvents lblCOD_CRED As System.Windows.Forms.Label
    Friend WithEvents cmbCOD_CRED As System.Windows.Forms.ComboBox
    Friend WithEvents lblVL_CRED_PIS As System.Windows.Forms.Label
    Friend WithEvents txtVL_CRED_PIS As System.Windows.Forms.TextBox
    Friend WithEvents lblVL_CRED_COFINS As System.Windows.Forms.Label
    Friend WithEvents txtVL_CRED_COFINS As System.Windows.Forms.TextBox
    Friend WithEvents lblPER_CRED_CIS As System.Windows.Forms.Label
    Friend WithEvents txtPER_CRED_CIS As System.Windows.Forms.TextBox
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
End Class
