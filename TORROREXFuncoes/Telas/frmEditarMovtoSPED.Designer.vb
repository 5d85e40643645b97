<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditarMovtoSPED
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
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtMes = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.txtAno = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbTipoOperacao = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.txtNumero = New System.Windows.Forms.ToolStripTextBox()
        Me.btnPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.txtMesNovo = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.txtAnoNovo = New System.Windows.Forms.ToolStripTextBox()
        Me.btnMover = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ts.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.MultiSelect = True
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.TabIndex = 0
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.txtMes, Me.ToolStripLabel2, Me.txtAno, Me.ToolStripLabel3, Me.cmbTipoOperacao, Me.ToolStripLabel4, Me.txtNumero, Me.btnPesquisar, Me.ToolStripSeparator1, Me.ToolStripLabel5, Me.txtMesNovo, Me.ToolStripLabel6, Me.txtAnoNovo, Me.btnMover, Me.ToolStripSeparator2, Me.btnSair})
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
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Text = "Operação:"
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        '
        'cmbTipoOperacao
        '
        Me.cmbTipoOperacao.Items.AddRange(New Object() {"<todas>", "0-Entradas", "1-Saídas"})
        Me.cmbTipoOperacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoOperacao.Size = New System.Drawing.Size(110, 25)
        Me.cmbTipoOperacao.Name = "cmbTipoOperacao"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Text = "Nº Documento:"
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        '
        'txtNumero
        '
        Me.txtNumero.Size = New System.Drawing.Size(80, 25)
        Me.txtNumero.Name = "txtNumero"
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
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Text = "Mover Para (Mês/Ano):"
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        '
        'txtMesNovo
        '
        Me.txtMesNovo.Size = New System.Drawing.Size(30, 25)
        Me.txtMesNovo.Name = "txtMesNovo"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Text = "/"
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        '
        'txtAnoNovo
        '
        Me.txtAnoNovo.Size = New System.Drawing.Size(45, 25)
        Me.txtAnoNovo.Name = "txtAnoNovo"
        '
        'btnMover
        '
        Me.btnMover.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnMover.Text = "Mover Documentos"
        Me.btnMover.Name = "btnMover"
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
        'frmEditarMovtoSPED
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 561)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmEditarMovtoSPED"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(T191) - Movimentação de Documentos Escriturados no SPED"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtMes As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtAno As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbTipoOperacao As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtNumero As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtMesNovo As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtAnoNovo As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnMover As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
End Class
