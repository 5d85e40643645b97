<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmR1400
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
        Me.btnCalcular = New System.Windows.Forms.ToolStripButton
        Me.lblCompetencia = New System.Windows.Forms.Label
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.gp = New System.Windows.Forms.GroupBox
        Me.lblCOD_ITEM_IPM = New System.Windows.Forms.Label
        Me.txtCOD_ITEM_IPM = New System.Windows.Forms.TextBox
        Me.lblMUN = New System.Windows.Forms.Label
        Me.txtMUN = New System.Windows.Forms.TextBox
        Me.lblVALOR = New System.Windows.Forms.Label
        Me.txtVALOR = New System.Windows.Forms.TextBox
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.lblNotas = New System.Windows.Forms.Label
        Me.dtgNotas = New System.Windows.Forms.DataGridView
        Me.lblDevolucoes = New System.Windows.Forms.Label
        Me.dtgDevolucoes = New System.Windows.Forms.DataGridView
        Me.ts.SuspendLayout()
        Me.gp.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgNotas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgDevolucoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.sep1, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.sep2, Me.btnRefresh, Me.sep3, Me.btnCalcular})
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
        'btnCalcular
        '
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnCalcular.Text = "Calcular"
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
        Me.gp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCOD_ITEM_IPM, Me.txtCOD_ITEM_IPM, Me.lblMUN, Me.txtMUN, Me.lblVALOR, Me.txtVALOR})
        Me.gp.Location = New System.Drawing.Point(12, 60)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(736, 120)
        Me.gp.TabIndex = 2
        Me.gp.TabStop = False
        Me.gp.Text = "Registro 1400"
        '
        'lblCOD_ITEM_IPM
        '
        Me.lblCOD_ITEM_IPM.AutoSize = True
        Me.lblCOD_ITEM_IPM.Location = New System.Drawing.Point(12, 20)
        Me.lblCOD_ITEM_IPM.Name = "lblCOD_ITEM_IPM"
        Me.lblCOD_ITEM_IPM.Text = "Código do Item (Tabela de Itens UF Índice de Participação dos Municípios)"
        '
        'txtCOD_ITEM_IPM
        '
        Me.txtCOD_ITEM_IPM.MaxLength = 10
        Me.txtCOD_ITEM_IPM.Location = New System.Drawing.Point(12, 36)
        Me.txtCOD_ITEM_IPM.Name = "txtCOD_ITEM_IPM"
        Me.txtCOD_ITEM_IPM.Size = New System.Drawing.Size(150, 20)
        Me.txtCOD_ITEM_IPM.TabIndex = 0
        '
        'lblMUN
        '
        Me.lblMUN.AutoSize = True
        Me.lblMUN.Location = New System.Drawing.Point(378, 20)
        Me.lblMUN.Name = "lblMUN"
        Me.lblMUN.Text = "Código do Município (IBGE)"
        '
        'txtMUN
        '
        Me.txtMUN.MaxLength = 7
        Me.txtMUN.Location = New System.Drawing.Point(378, 36)
        Me.txtMUN.Name = "txtMUN"
        Me.txtMUN.Size = New System.Drawing.Size(100, 20)
        Me.txtMUN.TabIndex = 1
        '
        'lblVALOR
        '
        Me.lblVALOR.AutoSize = True
        Me.lblVALOR.Location = New System.Drawing.Point(12, 68)
        Me.lblVALOR.Name = "lblVALOR"
        Me.lblVALOR.Text = "Valor Mensal Correspondente ao Município"
        '
        'txtVALOR
        '
        Me.txtVALOR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVALOR.Location = New System.Drawing.Point(12, 84)
        Me.txtVALOR.Name = "txtVALOR"
        Me.txtVALOR.Size = New System.Drawing.Size(150, 20)
        Me.txtVALOR.TabIndex = 2
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.Location = New System.Drawing.Point(12, 188)
        Me.dtg.MultiSelect = False
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        Me.dtg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtg.Size = New System.Drawing.Size(736, 220)
        Me.dtg.TabIndex = 3
        '
        'lblNotas
        '
        Me.lblNotas.AutoSize = True
        Me.lblNotas.Location = New System.Drawing.Point(12, 416)
        Me.lblNotas.Name = "lblNotas"
        Me.lblNotas.Text = "Notas de Entrada do Município (duplo clique tira ou põe a nota no cálculo)"
        '
        'dtgNotas
        '
        Me.dtgNotas.AllowUserToAddRows = False
        Me.dtgNotas.AllowUserToDeleteRows = False
        Me.dtgNotas.Location = New System.Drawing.Point(12, 432)
        Me.dtgNotas.Name = "dtgNotas"
        Me.dtgNotas.ReadOnly = True
        Me.dtgNotas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgNotas.Size = New System.Drawing.Size(736, 150)
        Me.dtgNotas.TabIndex = 4
        '
        'lblDevolucoes
        '
        Me.lblDevolucoes.AutoSize = True
        Me.lblDevolucoes.Location = New System.Drawing.Point(12, 588)
        Me.lblDevolucoes.Name = "lblDevolucoes"
        Me.lblDevolucoes.Text = "Notas de Devolução do Município (duplo clique tira ou põe a nota no cálculo)"
        '
        'dtgDevolucoes
        '
        Me.dtgDevolucoes.AllowUserToAddRows = False
        Me.dtgDevolucoes.AllowUserToDeleteRows = False
        Me.dtgDevolucoes.Location = New System.Drawing.Point(12, 604)
        Me.dtgDevolucoes.Name = "dtgDevolucoes"
        Me.dtgDevolucoes.ReadOnly = True
        Me.dtgDevolucoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgDevolucoes.Size = New System.Drawing.Size(736, 150)
        Me.dtgDevolucoes.TabIndex = 5
        '
        'frmR1400
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 764)
        Me.Controls.Add(Me.dtgNotas)
        Me.Controls.Add(Me.lblNotas)
        Me.Controls.Add(Me.dtgDevolucoes)
        Me.Controls.Add(Me.lblDevolucoes)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.lblCompetencia)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmR1400"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informação sobre valores agregados"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.gp.ResumeLayout(False)
        Me.gp.PerformLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgNotas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgDevolucoes, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents btnCalcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCompetencia As System.Windows.Forms.Label
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents gp As System.Windows.Forms.GroupBox
    Friend WithEvents lblCOD_ITEM_IPM As System.Windows.Forms.Label
    Friend WithEvents txtCOD_ITEM_IPM As System.Windows.Forms.TextBox
    Friend WithEvents lblMUN As System.Windows.Forms.Label
    Friend WithEvents txtMUN As System.Windows.Forms.TextBox
    Friend WithEvents lblVALOR As System.Windows.Forms.Label
    Friend WithEvents txtVALOR As System.Windows.Forms.TextBox
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
    Friend WithEvents lblNotas As System.Windows.Forms.Label
    Friend WithEvents dtgNotas As System.Windows.Forms.DataGridView
    Friend WithEvents lblDevolucoes As System.Windows.Forms.Label
    Friend WithEvents dtgDevolucoes As System.Windows.Forms.DataGridView
End Class
