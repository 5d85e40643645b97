<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDivergeciasProdutorRuralNovo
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.relatoriorural = New System.Windows.Forms.ToolStripButton()
        Me.brtnExcel = New System.Windows.Forms.ToolStripButton()
        Me.mnuREINF = New System.Windows.Forms.ToolStripButton()
        Me.mnuCadastros = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuRelConsolidado = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabelaDeVigênciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAssocciaCaixaEntradaAPDATA = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblCompetencia = New System.Windows.Forms.Label()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.chkRefletirSalvar = New System.Windows.Forms.CheckBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.lstCaixasEntrada = New System.Windows.Forms.ListBox()
        Me.lblCNPJ = New System.Windows.Forms.Label()
        Me.txtCNPJ = New System.Windows.Forms.TextBox()
        Me.lblRazaoSocial = New System.Windows.Forms.Label()
        Me.txtRazaoSocial = New System.Windows.Forms.TextBox()
        Me.lblValor = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.lblNotas = New System.Windows.Forms.Label()
        Me.dgvNotas = New System.Windows.Forms.DataGridView()
        Me.lblNotasDevolucoes = New System.Windows.Forms.Label()
        Me.dgvNotasDevolucoes = New System.Windows.Forms.DataGridView()
        Me.dgvNotasExcel = New System.Windows.Forms.DataGridView()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.ts.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvNotas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvNotasDevolucoes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvNotasExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRefresh, Me.relatoriorural, Me.brtnExcel, Me.mnuREINF, Me.mnuCadastros})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1184, 25)
        Me.ts.TabIndex = 0
        '
        'btnRefresh
        '
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Text = "Atualizar"
        Me.btnRefresh.ToolTipText = "Atualiza os saldos dos produtores rurais da competência (com as devoluções)"
        '
        'relatoriorural
        '
        Me.relatoriorural.Name = "relatoriorural"
        Me.relatoriorural.Text = "Relatório APDATA"
        Me.relatoriorural.ToolTipText = "Gera os arquivos do produtor rural para o APDATA"
        '
        'brtnExcel
        '
        Me.brtnExcel.Name = "brtnExcel"
        Me.brtnExcel.Text = "Excel"
        Me.brtnExcel.ToolTipText = "Exporta as notas dos participantes selecionados"
        '
        'mnuREINF
        '
        Me.mnuREINF.Name = "mnuREINF"
        Me.mnuREINF.Text = "Enviar REINF"
        Me.mnuREINF.ToolTipText = "Envia os participantes selecionados para o REINF (R2055)"
        '
        'mnuCadastros
        '
        Me.mnuCadastros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRelConsolidado, Me.TabelaDeVigênciaToolStripMenuItem, Me.btnAssocciaCaixaEntradaAPDATA})
        Me.mnuCadastros.Name = "mnuCadastros"
        Me.mnuCadastros.Text = "Opções"
        '
        'mnuRelConsolidado
        '
        Me.mnuRelConsolidado.Name = "mnuRelConsolidado"
        Me.mnuRelConsolidado.Text = "Relatório Consolidado"
        '
        'TabelaDeVigênciaToolStripMenuItem
        '
        Me.TabelaDeVigênciaToolStripMenuItem.Name = "TabelaDeVigênciaToolStripMenuItem"
        Me.TabelaDeVigênciaToolStripMenuItem.Text = "Tabela de Vigência"
        '
        'btnAssocciaCaixaEntradaAPDATA
        '
        Me.btnAssocciaCaixaEntradaAPDATA.Name = "btnAssocciaCaixaEntradaAPDATA"
        Me.btnAssocciaCaixaEntradaAPDATA.Text = "Associar Caixa de Entrada APDATA"
        '
        'lblCompetencia
        '
        Me.lblCompetencia.AutoSize = True
        Me.lblCompetencia.Location = New System.Drawing.Point(10, 38)
        Me.lblCompetencia.Name = "lblCompetencia"
        Me.lblCompetencia.Text = "Competência:"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(95, 35)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.Size = New System.Drawing.Size(90, 20)
        Me.dtpCompetencia.TabIndex = 1
        '
        'chkRefletirSalvar
        '
        Me.chkRefletirSalvar.AutoSize = True
        Me.chkRefletirSalvar.Location = New System.Drawing.Point(205, 37)
        Me.chkRefletirSalvar.Name = "chkRefletirSalvar"
        Me.chkRefletirSalvar.Text = "Gerar o relatório APDATA das caixas de entrada selecionadas"
        Me.chkRefletirSalvar.TabIndex = 2
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(784, 35)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(390, 20)
        Me.ProgressBar1.TabIndex = 3
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.Location = New System.Drawing.Point(10, 65)
        Me.DataGridView1.MultiSelect = True
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(764, 300)
        Me.DataGridView1.TabIndex = 4
        '
        'lstCaixasEntrada
        '
        Me.lstCaixasEntrada.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCaixasEntrada.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.lstCaixasEntrada.Location = New System.Drawing.Point(784, 65)
        Me.lstCaixasEntrada.Name = "lstCaixasEntrada"
        Me.lstCaixasEntrada.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstCaixasEntrada.Size = New System.Drawing.Size(390, 300)
        Me.lstCaixasEntrada.TabIndex = 5
        '
        'lblCNPJ
        '
        Me.lblCNPJ.AutoSize = True
        Me.lblCNPJ.Location = New System.Drawing.Point(10, 378)
        Me.lblCNPJ.Name = "lblCNPJ"
        Me.lblCNPJ.Text = "Participante:"
        '
        'txtCNPJ
        '
        Me.txtCNPJ.Location = New System.Drawing.Point(90, 375)
        Me.txtCNPJ.Name = "txtCNPJ"
        Me.txtCNPJ.ReadOnly = True
        Me.txtCNPJ.Size = New System.Drawing.Size(130, 20)
        Me.txtCNPJ.TabIndex = 6
        '
        'lblRazaoSocial
        '
        Me.lblRazaoSocial.AutoSize = True
        Me.lblRazaoSocial.Location = New System.Drawing.Point(230, 378)
        Me.lblRazaoSocial.Name = "lblRazaoSocial"
        Me.lblRazaoSocial.Text = "Razão Social:"
        '
        'txtRazaoSocial
        '
        Me.txtRazaoSocial.Location = New System.Drawing.Point(310, 375)
        Me.txtRazaoSocial.Name = "txtRazaoSocial"
        Me.txtRazaoSocial.ReadOnly = True
        Me.txtRazaoSocial.Size = New System.Drawing.Size(330, 20)
        Me.txtRazaoSocial.TabIndex = 7
        '
        'lblValor
        '
        Me.lblValor.AutoSize = True
        Me.lblValor.Location = New System.Drawing.Point(650, 378)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Text = "Valor Líquido:"
        '
        'txtValor
        '
        Me.txtValor.Location = New System.Drawing.Point(735, 375)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.ReadOnly = True
        Me.txtValor.Size = New System.Drawing.Size(110, 20)
        Me.txtValor.TabIndex = 8
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNotas
        '
        Me.lblNotas.AutoSize = True
        Me.lblNotas.Location = New System.Drawing.Point(10, 405)
        Me.lblNotas.Name = "lblNotas"
        Me.lblNotas.Text = "Notas de Entrada"
        '
        'dgvNotas
        '
        Me.dgvNotas.AllowUserToAddRows = False
        Me.dgvNotas.AllowUserToDeleteRows = False
        Me.dgvNotas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvNotas.Location = New System.Drawing.Point(10, 422)
        Me.dgvNotas.Name = "dgvNotas"
        Me.dgvNotas.ReadOnly = True
        Me.dgvNotas.Size = New System.Drawing.Size(580, 330)
        Me.dgvNotas.TabIndex = 9
        '
        'lblNotasDevolucoes
        '
        Me.lblNotasDevolucoes.AutoSize = True
        Me.lblNotasDevolucoes.Location = New System.Drawing.Point(596, 405)
        Me.lblNotasDevolucoes.Name = "lblNotasDevolucoes"
        Me.lblNotasDevolucoes.Text = "Notas de Devolução"
        '
        'dgvNotasDevolucoes
        '
        Me.dgvNotasDevolucoes.AllowUserToAddRows = False
        Me.dgvNotasDevolucoes.AllowUserToDeleteRows = False
        Me.dgvNotasDevolucoes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvNotasDevolucoes.Location = New System.Drawing.Point(596, 422)
        Me.dgvNotasDevolucoes.Name = "dgvNotasDevolucoes"
        Me.dgvNotasDevolucoes.ReadOnly = True
        Me.dgvNotasDevolucoes.Size = New System.Drawing.Size(578, 330)
        Me.dgvNotasDevolucoes.TabIndex = 10
        '
        'dgvNotasExcel
        '
        Me.dgvNotasExcel.Location = New System.Drawing.Point(10, 700)
        Me.dgvNotasExcel.Name = "dgvNotasExcel"
        Me.dgvNotasExcel.Size = New System.Drawing.Size(100, 40)
        Me.dgvNotasExcel.TabIndex = 11
        Me.dgvNotasExcel.Visible = False
        '
        'frmDivergeciasProdutorRuralNovo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 761)
        Me.Controls.Add(Me.dgvNotasExcel)
        Me.Controls.Add(Me.dgvNotasDevolucoes)
        Me.Controls.Add(Me.lblNotasDevolucoes)
        Me.Controls.Add(Me.dgvNotas)
        Me.Controls.Add(Me.lblNotas)
        Me.Controls.Add(Me.txtValor)
        Me.Controls.Add(Me.lblValor)
        Me.Controls.Add(Me.txtRazaoSocial)
        Me.Controls.Add(Me.lblRazaoSocial)
        Me.Controls.Add(Me.txtCNPJ)
        Me.Controls.Add(Me.lblCNPJ)
        Me.Controls.Add(Me.lstCaixasEntrada)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.chkRefletirSalvar)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.lblCompetencia)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmDivergeciasProdutorRuralNovo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Divergências - Produtor Rural"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvNotas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvNotasDevolucoes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvNotasExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents relatoriorural As System.Windows.Forms.ToolStripButton
    Friend WithEvents brtnExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuREINF As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuCadastros As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuRelConsolidado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaDeVigênciaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAssocciaCaixaEntradaAPDATA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCompetencia As System.Windows.Forms.Label
    Friend WithEvents chkRefletirSalvar As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lstCaixasEntrada As System.Windows.Forms.ListBox
    Friend WithEvents lblCNPJ As System.Windows.Forms.Label
    Friend WithEvents lblRazaoSocial As System.Windows.Forms.Label
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents lblNotas As System.Windows.Forms.Label
    Friend WithEvents lblNotasDevolucoes As System.Windows.Forms.Label
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
End Class
