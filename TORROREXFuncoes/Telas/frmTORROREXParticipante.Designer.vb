<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTORROREXParticipante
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
        Me.colCNPJCPF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRazaoSocial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodigoCidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEndereco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComplemento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBairro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCEP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodigoPais = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPais = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSuframa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTelefone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtPesquisa = New System.Windows.Forms.ToolStripTextBox()
        Me.btnPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovo = New System.Windows.Forms.ToolStripButton()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSelecionar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ts.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCNPJCPF, Me.colRazaoSocial, Me.colIE, Me.colUF, Me.colCodigoCidade, Me.colCidade, Me.colEndereco, Me.colNro, Me.colComplemento, Me.colBairro, Me.colCEP, Me.colCodigoPais, Me.colPais, Me.colSuframa, Me.colTelefone})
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
        'colCNPJCPF
        '
        Me.colCNPJCPF.DataPropertyName = "CNPJCPF"
        Me.colCNPJCPF.HeaderText = "CNPJ/CPF"
        Me.colCNPJCPF.Name = "colCNPJCPF"
        Me.colCNPJCPF.Width = 120
        '
        'colRazaoSocial
        '
        Me.colRazaoSocial.DataPropertyName = "RazaoSocial"
        Me.colRazaoSocial.HeaderText = "Razão Social"
        Me.colRazaoSocial.Name = "colRazaoSocial"
        Me.colRazaoSocial.Width = 220
        '
        'colIE
        '
        Me.colIE.DataPropertyName = "IE"
        Me.colIE.HeaderText = "IE"
        Me.colIE.Name = "colIE"
        Me.colIE.Width = 100
        '
        'colUF
        '
        Me.colUF.DataPropertyName = "UF"
        Me.colUF.HeaderText = "UF"
        Me.colUF.Name = "colUF"
        Me.colUF.Width = 35
        '
        'colCodigoCidade
        '
        Me.colCodigoCidade.DataPropertyName = "CodigoCidade"
        Me.colCodigoCidade.HeaderText = "Cód. Município"
        Me.colCodigoCidade.Name = "colCodigoCidade"
        Me.colCodigoCidade.Width = 90
        '
        'colCidade
        '
        Me.colCidade.DataPropertyName = "Cidade"
        Me.colCidade.HeaderText = "Município"
        Me.colCidade.Name = "colCidade"
        Me.colCidade.Width = 130
        '
        'colEndereco
        '
        Me.colEndereco.DataPropertyName = "Endereco"
        Me.colEndereco.HeaderText = "Endereço"
        Me.colEndereco.Name = "colEndereco"
        Me.colEndereco.Width = 180
        '
        'colNro
        '
        Me.colNro.DataPropertyName = "Nro"
        Me.colNro.HeaderText = "Número"
        Me.colNro.Name = "colNro"
        Me.colNro.Width = 60
        '
        'colComplemento
        '
        Me.colComplemento.DataPropertyName = "Complemento"
        Me.colComplemento.HeaderText = "Complemento"
        Me.colComplemento.Name = "colComplemento"
        Me.colComplemento.Width = 100
        '
        'colBairro
        '
        Me.colBairro.DataPropertyName = "Bairro"
        Me.colBairro.HeaderText = "Bairro"
        Me.colBairro.Name = "colBairro"
        Me.colBairro.Width = 110
        '
        'colCEP
        '
        Me.colCEP.DataPropertyName = "CEP"
        Me.colCEP.HeaderText = "CEP"
        Me.colCEP.Name = "colCEP"
        Me.colCEP.Width = 70
        '
        'colCodigoPais
        '
        Me.colCodigoPais.DataPropertyName = "CodigoPais"
        Me.colCodigoPais.HeaderText = "Cód. País"
        Me.colCodigoPais.Name = "colCodigoPais"
        Me.colCodigoPais.Width = 60
        '
        'colPais
        '
        Me.colPais.DataPropertyName = "Pais"
        Me.colPais.HeaderText = "País"
        Me.colPais.Name = "colPais"
        Me.colPais.Width = 90
        '
        'colSuframa
        '
        Me.colSuframa.DataPropertyName = "Suframa"
        Me.colSuframa.HeaderText = "Suframa"
        Me.colSuframa.Name = "colSuframa"
        Me.colSuframa.Width = 80
        '
        'colTelefone
        '
        Me.colTelefone.DataPropertyName = "Telefone"
        Me.colTelefone.HeaderText = "Telefone"
        Me.colTelefone.Name = "colTelefone"
        Me.colTelefone.Width = 90
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.txtPesquisa, Me.btnPesquisar, Me.ToolStripSeparator1, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.ToolStripSeparator2, Me.btnSelecionar, Me.ToolStripSeparator3, Me.btnSair})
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
        'btnSelecionar
        '
        Me.btnSelecionar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSelecionar.Text = "Selecionar"
        Me.btnSelecionar.Name = "btnSelecionar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSair.Text = "Sair"
        Me.btnSair.Name = "btnSair"
        '
        'frmTORROREXParticipante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 561)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmTORROREXParticipante"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Participantes"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colCNPJCPF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRazaoSocial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodigoCidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEndereco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComplemento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBairro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCEP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodigoPais As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPais As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSuframa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTelefone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtPesquisa As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSelecionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
End Class
