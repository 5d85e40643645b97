<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm08ConvINTE
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.colCFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAplicacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCFOPPara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCSTPara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAplicacaoComportamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodContIntegracao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodContAux1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUsuarioManutencao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDataHoraManutencao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbTipoImposto = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbNomeRegra = New System.Windows.Forms.ToolStripComboBox()
        Me.btnPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovo = New System.Windows.Forms.ToolStripButton()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ts.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCFOP, Me.colCST, Me.colAplicacao, Me.colCFOPPara, Me.colCSTPara, Me.colAplicacaoComportamento, Me.colCodContIntegracao, Me.colCodContAux1, Me.colUsuarioManutencao, Me.colDataHoraManutencao})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.ReadOnly = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.TabIndex = 0
        '
        'colCFOP
        '
        Me.colCFOP.DataPropertyName = "CFOP"
        Me.colCFOP.HeaderText = "CFOP"
        Me.colCFOP.Name = "colCFOP"
        Me.colCFOP.Width = 60
        '
        'colCST
        '
        Me.colCST.DataPropertyName = "CST"
        Me.colCST.HeaderText = "CST"
        Me.colCST.Name = "colCST"
        Me.colCST.Width = 50
        '
        'colAplicacao
        '
        Me.colAplicacao.DataPropertyName = "Aplicacao"
        Me.colAplicacao.HeaderText = "Aplicação (até 9999)"
        Me.colAplicacao.Name = "colAplicacao"
        Me.colAplicacao.Width = 80
        '
        'colCFOPPara
        '
        Me.colCFOPPara.DataPropertyName = "CFOPPara"
        Me.colCFOPPara.HeaderText = "CFOP Para"
        Me.colCFOPPara.Name = "colCFOPPara"
        Me.colCFOPPara.Width = 70
        '
        'colCSTPara
        '
        Me.colCSTPara.DataPropertyName = "CSTPara"
        Me.colCSTPara.HeaderText = "CST Para"
        Me.colCSTPara.Name = "colCSTPara"
        Me.colCSTPara.Width = 60
        '
        'colAplicacaoComportamento
        '
        Me.colAplicacaoComportamento.DataPropertyName = "AplicacaoComportamento"
        Me.colAplicacaoComportamento.HeaderText = "Comportamento"
        Me.colAplicacaoComportamento.Name = "colAplicacaoComportamento"
        Me.colAplicacaoComportamento.Width = 90
        '
        'colCodContIntegracao
        '
        Me.colCodContIntegracao.DataPropertyName = "CodContIntegracao"
        Me.colCodContIntegracao.HeaderText = "Cód. Contábil Integração"
        Me.colCodContIntegracao.Name = "colCodContIntegracao"
        Me.colCodContIntegracao.Width = 120
        '
        'colCodContAux1
        '
        Me.colCodContAux1.DataPropertyName = "CodContAux1"
        Me.colCodContAux1.HeaderText = "Cód. Contábil Auxiliar"
        Me.colCodContAux1.Name = "colCodContAux1"
        Me.colCodContAux1.Width = 120
        '
        'colUsuarioManutencao
        '
        Me.colUsuarioManutencao.DataPropertyName = "UsuarioManutencao"
        Me.colUsuarioManutencao.HeaderText = "Usuário"
        Me.colUsuarioManutencao.Name = "colUsuarioManutencao"
        Me.colUsuarioManutencao.ReadOnly = True
        Me.colUsuarioManutencao.Width = 100
        '
        'colDataHoraManutencao
        '
        Me.colDataHoraManutencao.DataPropertyName = "DataHoraManutencao"
        Me.colDataHoraManutencao.HeaderText = "Data/Hora"
        Me.colDataHoraManutencao.Name = "colDataHoraManutencao"
        Me.colDataHoraManutencao.ReadOnly = True
        Me.colDataHoraManutencao.Width = 120
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cmbTipoImposto, Me.ToolStripLabel2, Me.cmbNomeRegra, Me.btnPesquisar, Me.ToolStripSeparator1, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.ToolStripSeparator2, Me.btnSair})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts.Name = "ts"
        Me.ts.TabIndex = 1
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Text = "Imposto:"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        '
        'cmbTipoImposto
        '
        Me.cmbTipoImposto.Items.AddRange(New Object() {"ICMS", "ICMS-SN", "IPI", "PIS/COFINS"})
        Me.cmbTipoImposto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoImposto.Size = New System.Drawing.Size(100, 25)
        Me.cmbTipoImposto.Name = "cmbTipoImposto"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Text = "Regra:"
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        '
        'cmbNomeRegra
        '
        Me.cmbNomeRegra.Size = New System.Drawing.Size(180, 25)
        Me.cmbNomeRegra.Name = "cmbNomeRegra"
        '
        'btnPesquisar
        '
        Me.btnPesquisar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnPesquisar.Text = "Pesquisar"
        Me.btnPesquisar.Name = "btnPesquisar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnNovo.Text = "Novo"
        Me.btnNovo.Name = "btnNovo"
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.Name = "btnSalvar"
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnExcluir.Text = "Excluir"
        Me.btnExcluir.Name = "btnExcluir"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSair.Text = "Sair"
        Me.btnSair.Name = "btnSair"
        '
        'frm08ConvINTE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1034, 461)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ts)
        Me.Name = "frm08ConvINTE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Regras de Conversão de CFOP/CST da Integração"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colCFOP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAplicacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCFOPPara As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCSTPara As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAplicacaoComportamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodContIntegracao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodContAux1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUsuarioManutencao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDataHoraManutencao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbTipoImposto As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbNomeRegra As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents btnPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
End Class
