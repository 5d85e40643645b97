<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmF600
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
        Me.colIND_NAT_RET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDT_RET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVL_BC_RET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVL_RET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCOD_REC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIND_NAT_REC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCNPJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVL_RET_PIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVL_RET_COFINS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIND_DEC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtMes = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.txtAno = New System.Windows.Forms.ToolStripTextBox()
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
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIND_NAT_RET, Me.colDT_RET, Me.colVL_BC_RET, Me.colVL_RET, Me.colCOD_REC, Me.colIND_NAT_REC, Me.colCNPJ, Me.colVL_RET_PIS, Me.colVL_RET_COFINS, Me.colIND_DEC})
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
        'colIND_NAT_RET
        '
        Me.colIND_NAT_RET.DataPropertyName = "IND_NAT_RET"
        Me.colIND_NAT_RET.HeaderText = "Natureza Retenção"
        Me.colIND_NAT_RET.Name = "colIND_NAT_RET"
        Me.colIND_NAT_RET.Width = 70
        '
        'colDT_RET
        '
        Me.colDT_RET.DataPropertyName = "DT_RET"
        Me.colDT_RET.HeaderText = "Data Retenção"
        Me.colDT_RET.Name = "colDT_RET"
        Me.colDT_RET.DefaultCellStyle.Format = "dd/MM/yyyy"
        Me.colDT_RET.Width = 85
        '
        'colVL_BC_RET
        '
        Me.colVL_BC_RET.DataPropertyName = "VL_BC_RET"
        Me.colVL_BC_RET.HeaderText = "Base de Cálculo"
        Me.colVL_BC_RET.Name = "colVL_BC_RET"
        Me.colVL_BC_RET.DefaultCellStyle.Format = "N2"
        Me.colVL_BC_RET.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colVL_BC_RET.Width = 100
        '
        'colVL_RET
        '
        Me.colVL_RET.DataPropertyName = "VL_RET"
        Me.colVL_RET.HeaderText = "Valor Retido"
        Me.colVL_RET.Name = "colVL_RET"
        Me.colVL_RET.DefaultCellStyle.Format = "N2"
        Me.colVL_RET.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colVL_RET.Width = 100
        '
        'colCOD_REC
        '
        Me.colCOD_REC.DataPropertyName = "COD_REC"
        Me.colCOD_REC.HeaderText = "Cód. Receita"
        Me.colCOD_REC.Name = "colCOD_REC"
        Me.colCOD_REC.Width = 70
        '
        'colIND_NAT_REC
        '
        Me.colIND_NAT_REC.DataPropertyName = "IND_NAT_REC"
        Me.colIND_NAT_REC.HeaderText = "Natureza Receita"
        Me.colIND_NAT_REC.Name = "colIND_NAT_REC"
        Me.colIND_NAT_REC.Width = 70
        '
        'colCNPJ
        '
        Me.colCNPJ.DataPropertyName = "CNPJ"
        Me.colCNPJ.HeaderText = "CNPJ Fonte Pagadora"
        Me.colCNPJ.Name = "colCNPJ"
        Me.colCNPJ.Width = 120
        '
        'colVL_RET_PIS
        '
        Me.colVL_RET_PIS.DataPropertyName = "VL_RET_PIS"
        Me.colVL_RET_PIS.HeaderText = "PIS Retido"
        Me.colVL_RET_PIS.Name = "colVL_RET_PIS"
        Me.colVL_RET_PIS.DefaultCellStyle.Format = "N2"
        Me.colVL_RET_PIS.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colVL_RET_PIS.Width = 90
        '
        'colVL_RET_COFINS
        '
        Me.colVL_RET_COFINS.DataPropertyName = "VL_RET_COFINS"
        Me.colVL_RET_COFINS.HeaderText = "COFINS Retida"
        Me.colVL_RET_COFINS.Name = "colVL_RET_COFINS"
        Me.colVL_RET_COFINS.DefaultCellStyle.Format = "N2"
        Me.colVL_RET_COFINS.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colVL_RET_COFINS.Width = 90
        '
        'colIND_DEC
        '
        Me.colIND_DEC.DataPropertyName = "IND_DEC"
        Me.colIND_DEC.HeaderText = "Declarante"
        Me.colIND_DEC.Name = "colIND_DEC"
        Me.colIND_DEC.Width = 65
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.txtMes, Me.ToolStripLabel2, Me.txtAno, Me.btnPesquisar, Me.ToolStripSeparator1, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.ToolStripSeparator2, Me.btnSair})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts.Name = "ts"
        Me.ts.TabIndex = 1
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Text = "Competência (Mês/Ano):"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        '
        'txtMes
        '
        Me.txtMes.Size = New System.Drawing.Size(30, 25)
        Me.txtMes.Name = "txtMes"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Text = "/"
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        '
        'txtAno
        '
        Me.txtAno.Size = New System.Drawing.Size(45, 25)
        Me.txtAno.Name = "txtAno"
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
        'frmF600
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1034, 461)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmF600"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(F600) - Contribuição Retida na Fonte"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colIND_NAT_RET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDT_RET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVL_BC_RET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVL_RET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCOD_REC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIND_NAT_REC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCNPJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVL_RET_PIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVL_RET_COFINS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIND_DEC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtMes As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtAno As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
End Class
