<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmR1601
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
        Me.colCOD_PART_IP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCOD_PART_IT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTOT_VS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTOT_ISS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTOT_OUTROS = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCOD_PART_IP, Me.colCOD_PART_IT, Me.colTOT_VS, Me.colTOT_ISS, Me.colTOT_OUTROS})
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
        'colCOD_PART_IP
        '
        Me.colCOD_PART_IP.DataPropertyName = "COD_PART_IP"
        Me.colCOD_PART_IP.HeaderText = "Instituição de Pagamento (CNPJ)"
        Me.colCOD_PART_IP.Name = "colCOD_PART_IP"
        Me.colCOD_PART_IP.Width = 160
        '
        'colCOD_PART_IT
        '
        Me.colCOD_PART_IT.DataPropertyName = "COD_PART_IT"
        Me.colCOD_PART_IT.HeaderText = "Intermediador (CNPJ)"
        Me.colCOD_PART_IT.Name = "colCOD_PART_IT"
        Me.colCOD_PART_IT.Width = 140
        '
        'colTOT_VS
        '
        Me.colTOT_VS.DataPropertyName = "TOT_VS"
        Me.colTOT_VS.HeaderText = "Total Vendas e Prestações"
        Me.colTOT_VS.Name = "colTOT_VS"
        Me.colTOT_VS.DefaultCellStyle.Format = "N2"
        Me.colTOT_VS.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colTOT_VS.Width = 140
        '
        'colTOT_ISS
        '
        Me.colTOT_ISS.DataPropertyName = "TOT_ISS"
        Me.colTOT_ISS.HeaderText = "Total ISS"
        Me.colTOT_ISS.Name = "colTOT_ISS"
        Me.colTOT_ISS.DefaultCellStyle.Format = "N2"
        Me.colTOT_ISS.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colTOT_ISS.Width = 110
        '
        'colTOT_OUTROS
        '
        Me.colTOT_OUTROS.DataPropertyName = "TOT_OUTROS"
        Me.colTOT_OUTROS.HeaderText = "Total Outros"
        Me.colTOT_OUTROS.Name = "colTOT_OUTROS"
        Me.colTOT_OUTROS.DefaultCellStyle.Format = "N2"
        Me.colTOT_OUTROS.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colTOT_OUTROS.Width = 110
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
        'frmR1601
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 461)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmR1601"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Operações com Instrumentos de Pagamentos Eletrônicos (R1601)"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colCOD_PART_IP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCOD_PART_IT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTOT_VS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTOT_ISS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTOT_OUTROS As System.Windows.Forms.DataGridViewTextBoxColumn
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
