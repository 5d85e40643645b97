<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPRD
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
        Me.colProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUnidadeEstoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlFabricante = New System.Windows.Forms.Panel()
        Me.lblFabricante = New System.Windows.Forms.Label()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtFiltroDesc = New System.Windows.Forms.ToolStripTextBox()
        Me.btnPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSelecionar = New System.Windows.Forms.ToolStripButton()
        Me.btnCadastrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFabricante.SuspendLayout()
        Me.ts.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProduto, Me.colCB, Me.colDescricao, Me.colNCM, Me.colUnidadeEstoque})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.TabIndex = 0
        '
        'colProduto
        '
        Me.colProduto.DataPropertyName = "Produto"
        Me.colProduto.HeaderText = "Produto"
        Me.colProduto.Name = "colProduto"
        Me.colProduto.Width = 110
        '
        'colCB
        '
        Me.colCB.DataPropertyName = "CB"
        Me.colCB.HeaderText = "EAN"
        Me.colCB.Name = "colCB"
        Me.colCB.Width = 110
        '
        'colDescricao
        '
        Me.colDescricao.DataPropertyName = "Descricao"
        Me.colDescricao.HeaderText = "Descrição"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'colNCM
        '
        Me.colNCM.DataPropertyName = "NCM"
        Me.colNCM.HeaderText = "NCM"
        Me.colNCM.Name = "colNCM"
        Me.colNCM.Width = 80
        '
        'colUnidadeEstoque
        '
        Me.colUnidadeEstoque.DataPropertyName = "UnidadeEstoque"
        Me.colUnidadeEstoque.HeaderText = "Unidade"
        Me.colUnidadeEstoque.Name = "colUnidadeEstoque"
        Me.colUnidadeEstoque.Width = 60
        '
        'pnlFabricante
        '
        Me.pnlFabricante.Controls.Add(Me.lblFabricante)
        Me.pnlFabricante.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFabricante.Size = New System.Drawing.Size(800, 50)
        Me.pnlFabricante.Name = "pnlFabricante"
        Me.pnlFabricante.TabIndex = 1
        '
        'lblFabricante
        '
        Me.lblFabricante.AutoEllipsis = True
        Me.lblFabricante.Location = New System.Drawing.Point(12, 6)
        Me.lblFabricante.Size = New System.Drawing.Size(860, 38)
        Me.lblFabricante.Name = "lblFabricante"
        Me.lblFabricante.TabIndex = 2
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.txtFiltroDesc, Me.btnPesquisar, Me.ToolStripSeparator1, Me.btnSelecionar, Me.btnCadastrar, Me.ToolStripSeparator2, Me.btnSair})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts.Name = "ts"
        Me.ts.TabIndex = 3
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Text = "Descrição:"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        '
        'txtFiltroDesc
        '
        Me.txtFiltroDesc.Size = New System.Drawing.Size(220, 25)
        Me.txtFiltroDesc.Name = "txtFiltroDesc"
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
        'btnSelecionar
        '
        Me.btnSelecionar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSelecionar.Text = "Selecionar"
        Me.btnSelecionar.Name = "btnSelecionar"
        '
        'btnCadastrar
        '
        Me.btnCadastrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnCadastrar.Text = "Cadastrar Produto"
        Me.btnCadastrar.Name = "btnCadastrar"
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
        'frmPRD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 461)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.pnlFabricante)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmPRD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Produtos Cadastrados"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFabricante.ResumeLayout(False)
        Me.pnlFabricante.PerformLayout()
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNCM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnidadeEstoque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlFabricante As System.Windows.Forms.Panel
    Friend WithEvents lblFabricante As System.Windows.Forms.Label
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtFiltroDesc As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSelecionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCadastrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
End Class
