<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManutencaoCodAjuste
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
        Me.lblUF = New System.Windows.Forms.Label
        Me.cmbUF = New System.Windows.Forms.ComboBox
        Me.gp = New System.Windows.Forms.GroupBox
        Me.lblCOD_AJ_APUR = New System.Windows.Forms.Label
        Me.txtCOD_AJ_APUR = New System.Windows.Forms.TextBox
        Me.lblDescricaoPropria = New System.Windows.Forms.Label
        Me.txtDescricaoPropria = New System.Windows.Forms.TextBox
        Me.lblDESCR_COMPL_AJ = New System.Windows.Forms.Label
        Me.txtDESCR_COMPL_AJ = New System.Windows.Forms.TextBox
        Me.lblObservacao = New System.Windows.Forms.Label
        Me.txtObservacao = New System.Windows.Forms.TextBox
        Me.lblFundamentacaoLegalParaGIA = New System.Windows.Forms.Label
        Me.txtFundamentacaoLegalParaGIA = New System.Windows.Forms.TextBox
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
        Me.ts.Size = New System.Drawing.Size(620, 25)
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
        'lblUF
        '
        Me.lblUF.AutoSize = True
        Me.lblUF.Location = New System.Drawing.Point(12, 36)
        Me.lblUF.Name = "lblUF"
        Me.lblUF.Text = "UF"
        '
        'cmbUF
        '
        Me.cmbUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF.Location = New System.Drawing.Point(40, 32)
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(60, 21)
        Me.cmbUF.TabIndex = 1
        '
        'gp
        '
        Me.gp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCOD_AJ_APUR, Me.txtCOD_AJ_APUR, Me.lblDescricaoPropria, Me.txtDescricaoPropria, Me.lblDESCR_COMPL_AJ, Me.txtDESCR_COMPL_AJ, Me.lblObservacao, Me.txtObservacao, Me.lblFundamentacaoLegalParaGIA, Me.txtFundamentacaoLegalParaGIA})
        Me.gp.Location = New System.Drawing.Point(12, 60)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(596, 196)
        Me.gp.TabIndex = 2
        Me.gp.TabStop = False
        '
        'lblCOD_AJ_APUR
        '
        Me.lblCOD_AJ_APUR.AutoSize = True
        Me.lblCOD_AJ_APUR.Location = New System.Drawing.Point(12, 20)
        Me.lblCOD_AJ_APUR.Name = "lblCOD_AJ_APUR"
        Me.lblCOD_AJ_APUR.Text = "Código de Ajuste (COD_AJ_APUR)"
        '
        'txtCOD_AJ_APUR
        '
        Me.txtCOD_AJ_APUR.MaxLength = 10
        Me.txtCOD_AJ_APUR.Location = New System.Drawing.Point(12, 36)
        Me.txtCOD_AJ_APUR.Name = "txtCOD_AJ_APUR"
        Me.txtCOD_AJ_APUR.Size = New System.Drawing.Size(110, 20)
        Me.txtCOD_AJ_APUR.TabIndex = 0
        '
        'lblDescricaoPropria
        '
        Me.lblDescricaoPropria.AutoSize = True
        Me.lblDescricaoPropria.Location = New System.Drawing.Point(140, 20)
        Me.lblDescricaoPropria.Name = "lblDescricaoPropria"
        Me.lblDescricaoPropria.Text = "Descrição Própria"
        '
        'txtDescricaoPropria
        '
        Me.txtDescricaoPropria.MaxLength = 100
        Me.txtDescricaoPropria.Location = New System.Drawing.Point(140, 36)
        Me.txtDescricaoPropria.Name = "txtDescricaoPropria"
        Me.txtDescricaoPropria.Size = New System.Drawing.Size(440, 20)
        Me.txtDescricaoPropria.TabIndex = 1
        '
        'lblDESCR_COMPL_AJ
        '
        Me.lblDESCR_COMPL_AJ.AutoSize = True
        Me.lblDESCR_COMPL_AJ.Location = New System.Drawing.Point(12, 64)
        Me.lblDESCR_COMPL_AJ.Name = "lblDESCR_COMPL_AJ"
        Me.lblDESCR_COMPL_AJ.Text = "Descrição (DESCR_COMPL_AJ)"
        '
        'txtDESCR_COMPL_AJ
        '
        Me.txtDESCR_COMPL_AJ.MaxLength = 255
        Me.txtDESCR_COMPL_AJ.Location = New System.Drawing.Point(12, 80)
        Me.txtDESCR_COMPL_AJ.Name = "txtDESCR_COMPL_AJ"
        Me.txtDESCR_COMPL_AJ.Size = New System.Drawing.Size(568, 20)
        Me.txtDESCR_COMPL_AJ.TabIndex = 2
        '
        'lblObservacao
        '
        Me.lblObservacao.AutoSize = True
        Me.lblObservacao.Location = New System.Drawing.Point(12, 108)
        Me.lblObservacao.Name = "lblObservacao"
        Me.lblObservacao.Text = "Observação / Complemento Legal"
        '
        'txtObservacao
        '
        Me.txtObservacao.MaxLength = 255
        Me.txtObservacao.Location = New System.Drawing.Point(12, 124)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(568, 20)
        Me.txtObservacao.TabIndex = 3
        '
        'lblFundamentacaoLegalParaGIA
        '
        Me.lblFundamentacaoLegalParaGIA.AutoSize = True
        Me.lblFundamentacaoLegalParaGIA.Location = New System.Drawing.Point(12, 152)
        Me.lblFundamentacaoLegalParaGIA.Name = "lblFundamentacaoLegalParaGIA"
        Me.lblFundamentacaoLegalParaGIA.Text = "Fundamentação Legal para a GIA"
        '
        'txtFundamentacaoLegalParaGIA
        '
        Me.txtFundamentacaoLegalParaGIA.MaxLength = 255
        Me.txtFundamentacaoLegalParaGIA.Location = New System.Drawing.Point(12, 168)
        Me.txtFundamentacaoLegalParaGIA.Name = "txtFundamentacaoLegalParaGIA"
        Me.txtFundamentacaoLegalParaGIA.Size = New System.Drawing.Size(568, 20)
        Me.txtFundamentacaoLegalParaGIA.TabIndex = 4
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtg.Location = New System.Drawing.Point(12, 264)
        Me.dtg.MultiSelect = False
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        Me.dtg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtg.Size = New System.Drawing.Size(596, 220)
        Me.dtg.TabIndex = 3
        '
        'frmManutencaoCodAjuste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 496)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.cmbUF)
        Me.Controls.Add(Me.lblUF)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmManutencaoCodAjuste"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Códigos de Ajuste Apuração ICMS"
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
    Friend WithEvents lblUF As System.Windows.Forms.Label
    Friend WithEvents cmbUF As System.Windows.Forms.ComboBox
    Friend WithEvents gp As System.Windows.Forms.GroupBox
    Friend WithEvents lblCOD_AJ_APUR As System.Windows.Forms.Label
    Friend WithEvents txtCOD_AJ_APUR As System.Windows.Forms.TextBox
    Friend WithEvents lblDescricaoPropria As System.Windows.Forms.Label
    Friend WithEvents txtDescricaoPropria As System.Windows.Forms.TextBox
    Friend WithEvents lblDESCR_COMPL_AJ As System.Windows.Forms.Label
    Friend WithEvents txtDESCR_COMPL_AJ As System.Windows.Forms.TextBox
    Friend WithEvents lblObservacao As System.Windows.Forms.Label
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents lblFundamentacaoLegalParaGIA As System.Windows.Forms.Label
    Friend WithEvents txtFundamentacaoLegalParaGIA As System.Windows.Forms.TextBox
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
End Class
