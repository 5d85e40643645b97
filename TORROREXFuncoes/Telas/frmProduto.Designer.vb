<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProduto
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
        Me.colApelido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcapitulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUnidadeEstoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTipoItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodigoServico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProdutoEssencial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContaContabil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContaContabilEntradas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProdutoReferencialSPED = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDesativado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbOpcaoFiltro = New System.Windows.Forms.ToolStripComboBox()
        Me.txtPesquisa = New System.Windows.Forms.ToolStripTextBox()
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
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProduto, Me.colCB, Me.colDescricao, Me.colApelido, Me.colcapitulo, Me.colitem, Me.colUnidadeEstoque, Me.colTipoItem, Me.colCodigoServico, Me.colProdutoEssencial, Me.colContaContabil, Me.colContaContabilEntradas, Me.colProdutoReferencialSPED, Me.colDesativado})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.ReadOnly = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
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
        Me.colDescricao.Width = 260
        '
        'colApelido
        '
        Me.colApelido.DataPropertyName = "Apelido"
        Me.colApelido.HeaderText = "Apelido"
        Me.colApelido.Name = "colApelido"
        Me.colApelido.Width = 120
        '
        'colcapitulo
        '
        Me.colcapitulo.DataPropertyName = "capitulo"
        Me.colcapitulo.HeaderText = "Capítulo NCM"
        Me.colcapitulo.Name = "colcapitulo"
        Me.colcapitulo.Width = 60
        '
        'colitem
        '
        Me.colitem.DataPropertyName = "item"
        Me.colitem.HeaderText = "Item NCM"
        Me.colitem.Name = "colitem"
        Me.colitem.Width = 60
        '
        'colUnidadeEstoque
        '
        Me.colUnidadeEstoque.DataPropertyName = "UnidadeEstoque"
        Me.colUnidadeEstoque.HeaderText = "Unidade"
        Me.colUnidadeEstoque.Name = "colUnidadeEstoque"
        Me.colUnidadeEstoque.Width = 55
        '
        'colTipoItem
        '
        Me.colTipoItem.DataPropertyName = "TipoItem"
        Me.colTipoItem.HeaderText = "Tipo Item"
        Me.colTipoItem.Name = "colTipoItem"
        Me.colTipoItem.Width = 55
        '
        'colCodigoServico
        '
        Me.colCodigoServico.DataPropertyName = "CodigoServico"
        Me.colCodigoServico.HeaderText = "Cód. Serviço"
        Me.colCodigoServico.Name = "colCodigoServico"
        Me.colCodigoServico.Width = 70
        '
        'colProdutoEssencial
        '
        Me.colProdutoEssencial.DataPropertyName = "ProdutoEssencial"
        Me.colProdutoEssencial.HeaderText = "Essencial"
        Me.colProdutoEssencial.Name = "colProdutoEssencial"
        Me.colProdutoEssencial.Width = 55
        '
        'colContaContabil
        '
        Me.colContaContabil.DataPropertyName = "ContaContabil"
        Me.colContaContabil.HeaderText = "Conta Contábil Saídas"
        Me.colContaContabil.Name = "colContaContabil"
        Me.colContaContabil.Width = 110
        '
        'colContaContabilEntradas
        '
        Me.colContaContabilEntradas.DataPropertyName = "ContaContabilEntradas"
        Me.colContaContabilEntradas.HeaderText = "Conta Contábil Entradas"
        Me.colContaContabilEntradas.Name = "colContaContabilEntradas"
        Me.colContaContabilEntradas.Width = 110
        '
        'colProdutoReferencialSPED
        '
        Me.colProdutoReferencialSPED.DataPropertyName = "ProdutoReferencialSPED"
        Me.colProdutoReferencialSPED.HeaderText = "Referencial SPED"
        Me.colProdutoReferencialSPED.Name = "colProdutoReferencialSPED"
        Me.colProdutoReferencialSPED.Width = 110
        '
        'colDesativado
        '
        Me.colDesativado.DataPropertyName = "Desativado"
        Me.colDesativado.HeaderText = "Desativado"
        Me.colDesativado.Name = "colDesativado"
        Me.colDesativado.Width = 60
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cmbOpcaoFiltro, Me.txtPesquisa, Me.btnPesquisar, Me.ToolStripSeparator1, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.ToolStripSeparator2, Me.btnSair})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts.Name = "ts"
        Me.ts.TabIndex = 1
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Text = "Pesquisar:"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        '
        'cmbOpcaoFiltro
        '
        Me.cmbOpcaoFiltro.Items.AddRange(New Object() {"Descrição", "Produto", "EAN", "NCM"})
        Me.cmbOpcaoFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpcaoFiltro.Size = New System.Drawing.Size(130, 25)
        Me.cmbOpcaoFiltro.Name = "cmbOpcaoFiltro"
        '
        'txtPesquisa
        '
        Me.txtPesquisa.Size = New System.Drawing.Size(200, 25)
        Me.txtPesquisa.Name = "txtPesquisa"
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
        'frmProduto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 561)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmProduto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Produtos"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colApelido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcapitulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnidadeEstoque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTipoItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodigoServico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProdutoEssencial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContaContabil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContaContabilEntradas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProdutoReferencialSPED As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDesativado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbOpcaoFiltro As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents txtPesquisa As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
End Class
