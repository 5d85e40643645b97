<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTORROREXMonitorCFOP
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
        Me.colDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContaContabilDebito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContaContabilCredito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodigoHistoricoPadrao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComplementoHistoricoPadrao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMovimentaEstoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtFiltroCFOP = New System.Windows.Forms.ToolStripTextBox()
        Me.btnPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ts.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCFOP, Me.colDescricao, Me.colContaContabilDebito, Me.colContaContabilCredito, Me.colCodigoHistoricoPadrao, Me.colComplementoHistoricoPadrao, Me.colMovimentaEstoque})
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
        Me.colCFOP.ReadOnly = True
        Me.colCFOP.Width = 60
        '
        'colDescricao
        '
        Me.colDescricao.DataPropertyName = "Descricao"
        Me.colDescricao.HeaderText = "Descrição"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.ReadOnly = True
        Me.colDescricao.Width = 300
        '
        'colContaContabilDebito
        '
        Me.colContaContabilDebito.DataPropertyName = "ContaContabilDebito"
        Me.colContaContabilDebito.HeaderText = "Conta Débito"
        Me.colContaContabilDebito.Name = "colContaContabilDebito"
        Me.colContaContabilDebito.Width = 120
        '
        'colContaContabilCredito
        '
        Me.colContaContabilCredito.DataPropertyName = "ContaContabilCredito"
        Me.colContaContabilCredito.HeaderText = "Conta Crédito"
        Me.colContaContabilCredito.Name = "colContaContabilCredito"
        Me.colContaContabilCredito.Width = 120
        '
        'colCodigoHistoricoPadrao
        '
        Me.colCodigoHistoricoPadrao.DataPropertyName = "CodigoHistoricoPadrao"
        Me.colCodigoHistoricoPadrao.HeaderText = "Histórico Padrão"
        Me.colCodigoHistoricoPadrao.Name = "colCodigoHistoricoPadrao"
        Me.colCodigoHistoricoPadrao.Width = 90
        '
        'colComplementoHistoricoPadrao
        '
        Me.colComplementoHistoricoPadrao.DataPropertyName = "ComplementoHistoricoPadrao"
        Me.colComplementoHistoricoPadrao.HeaderText = "Complemento do Histórico"
        Me.colComplementoHistoricoPadrao.Name = "colComplementoHistoricoPadrao"
        Me.colComplementoHistoricoPadrao.Width = 220
        '
        'colMovimentaEstoque
        '
        Me.colMovimentaEstoque.DataPropertyName = "MovimentaEstoque"
        Me.colMovimentaEstoque.HeaderText = "Movimenta Estoque"
        Me.colMovimentaEstoque.Name = "colMovimentaEstoque"
        Me.colMovimentaEstoque.Width = 70
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.txtFiltroCFOP, Me.btnPesquisar, Me.ToolStripSeparator1, Me.btnSalvar, Me.ToolStripSeparator2, Me.btnSair})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts.Name = "ts"
        Me.ts.TabIndex = 1
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Text = "CFOP:"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        '
        'txtFiltroCFOP
        '
        Me.txtFiltroCFOP.Size = New System.Drawing.Size(60, 25)
        Me.txtFiltroCFOP.Name = "txtFiltroCFOP"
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
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.Name = "btnSalvar"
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
        'frmTORROREXMonitorCFOP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 561)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmTORROREXMonitorCFOP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(C302) - Contas Contábeis das CFOPs para Escrituração SPED"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colCFOP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContaContabilDebito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContaContabilCredito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodigoHistoricoPadrao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComplementoHistoricoPadrao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMovimentaEstoque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtFiltroCFOP As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
End Class
