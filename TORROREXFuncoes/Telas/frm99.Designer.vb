<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm99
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
        Me.colCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlPesquisa = New System.Windows.Forms.Panel()
        Me.lblInstrucao = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPesquisa = New System.Windows.Forms.TextBox()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.pnlBotoes = New System.Windows.Forms.Panel()
        Me.btnSelecionar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPesquisa.SuspendLayout()
        Me.pnlBotoes.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCodigo, Me.colDescricao})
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
        'colCodigo
        '
        Me.colCodigo.DataPropertyName = "Codigo"
        Me.colCodigo.HeaderText = "Código"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.Width = 120
        '
        'colDescricao
        '
        Me.colDescricao.DataPropertyName = "Descricao"
        Me.colDescricao.HeaderText = "Descrição"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'pnlPesquisa
        '
        Me.pnlPesquisa.Controls.Add(Me.lblInstrucao)
        Me.pnlPesquisa.Controls.Add(Me.Label1)
        Me.pnlPesquisa.Controls.Add(Me.txtPesquisa)
        Me.pnlPesquisa.Controls.Add(Me.btnPesquisar)
        Me.pnlPesquisa.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPesquisa.Size = New System.Drawing.Size(800, 58)
        Me.pnlPesquisa.Name = "pnlPesquisa"
        Me.pnlPesquisa.TabIndex = 1
        '
        'lblInstrucao
        '
        Me.lblInstrucao.AutoEllipsis = True
        Me.lblInstrucao.Location = New System.Drawing.Point(12, 6)
        Me.lblInstrucao.Size = New System.Drawing.Size(660, 16)
        Me.lblInstrucao.Name = "lblInstrucao"
        Me.lblInstrucao.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 32)
        Me.Label1.Text = "Pesquisar:"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 3
        '
        'txtPesquisa
        '
        Me.txtPesquisa.Location = New System.Drawing.Point(75, 29)
        Me.txtPesquisa.Size = New System.Drawing.Size(480, 20)
        Me.txtPesquisa.Name = "txtPesquisa"
        Me.txtPesquisa.TabIndex = 4
        '
        'btnPesquisar
        '
        Me.btnPesquisar.Location = New System.Drawing.Point(565, 28)
        Me.btnPesquisar.Size = New System.Drawing.Size(100, 23)
        Me.btnPesquisar.Text = "Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = True
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.TabIndex = 5
        '
        'pnlBotoes
        '
        Me.pnlBotoes.Controls.Add(Me.btnSelecionar)
        Me.pnlBotoes.Controls.Add(Me.btnCancelar)
        Me.pnlBotoes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotoes.Size = New System.Drawing.Size(800, 40)
        Me.pnlBotoes.Name = "pnlBotoes"
        Me.pnlBotoes.TabIndex = 6
        '
        'btnSelecionar
        '
        Me.btnSelecionar.Location = New System.Drawing.Point(466, 8)
        Me.btnSelecionar.Size = New System.Drawing.Size(100, 23)
        Me.btnSelecionar.Text = "Selecionar"
        Me.btnSelecionar.UseVisualStyleBackColor = True
        Me.btnSelecionar.Name = "btnSelecionar"
        Me.btnSelecionar.TabIndex = 7
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(572, 8)
        Me.btnCancelar.Size = New System.Drawing.Size(100, 23)
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.TabIndex = 8
        '
        'frm99
        '
        Me.CancelButton = Me.btnCancelar
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 461)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.pnlPesquisa)
        Me.Controls.Add(Me.pnlBotoes)
        Me.Name = "frm99"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPesquisa.ResumeLayout(False)
        Me.pnlPesquisa.PerformLayout()
        Me.pnlBotoes.ResumeLayout(False)
        Me.pnlBotoes.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlPesquisa As System.Windows.Forms.Panel
    Friend WithEvents lblInstrucao As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPesquisa As System.Windows.Forms.TextBox
    Friend WithEvents btnPesquisar As System.Windows.Forms.Button
    Friend WithEvents pnlBotoes As System.Windows.Forms.Panel
    Friend WithEvents btnSelecionar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
End Class
