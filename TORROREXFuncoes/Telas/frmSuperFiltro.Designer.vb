<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSuperFiltro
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
        Me.dgvFiltros = New System.Windows.Forms.DataGridView()
        Me.colDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOperador = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlBotoes = New System.Windows.Forms.Panel()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnAplicar = New System.Windows.Forms.Button()
        CType(Me.dgvFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBotoes.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvFiltros
        '
        Me.dgvFiltros.AllowUserToAddRows = False
        Me.dgvFiltros.AllowUserToDeleteRows = False
        Me.dgvFiltros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFiltros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDescricao, Me.colOperador, Me.colValor})
        Me.dgvFiltros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFiltros.Location = New System.Drawing.Point(0, 0)
        Me.dgvFiltros.MultiSelect = False
        Me.dgvFiltros.Name = "dgvFiltros"
        Me.dgvFiltros.RowHeadersVisible = False
        Me.dgvFiltros.Size = New System.Drawing.Size(544, 321)
        Me.dgvFiltros.TabIndex = 0
        '
        'colDescricao
        '
        Me.colDescricao.DataPropertyName = "Descricao"
        Me.colDescricao.HeaderText = "Campo"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.ReadOnly = True
        Me.colDescricao.Width = 200
        '
        'colOperador
        '
        Me.colOperador.DataPropertyName = "Operador"
        Me.colOperador.HeaderText = "Condição"
        Me.colOperador.Items.AddRange(New Object() {"=", "<>", ">", ">=", "<", "<=", "Contém", "Começa com", "Termina com"})
        Me.colOperador.Name = "colOperador"
        Me.colOperador.Width = 110
        '
        'colValor
        '
        Me.colValor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colValor.DataPropertyName = "Valor"
        Me.colValor.HeaderText = "Valor"
        Me.colValor.Name = "colValor"
        '
        'pnlBotoes
        '
        Me.pnlBotoes.Controls.Add(Me.btnLimpar)
        Me.pnlBotoes.Controls.Add(Me.btnCancelar)
        Me.pnlBotoes.Controls.Add(Me.btnAplicar)
        Me.pnlBotoes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotoes.Location = New System.Drawing.Point(0, 321)
        Me.pnlBotoes.Name = "pnlBotoes"
        Me.pnlBotoes.Size = New System.Drawing.Size(544, 40)
        Me.pnlBotoes.TabIndex = 1
        '
        'btnLimpar
        '
        Me.btnLimpar.Location = New System.Drawing.Point(12, 8)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(100, 25)
        Me.btnLimpar.TabIndex = 2
        Me.btnLimpar.Text = "Limpar Filtros"
        Me.btnLimpar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(432, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(100, 25)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnAplicar
        '
        Me.btnAplicar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAplicar.Location = New System.Drawing.Point(326, 8)
        Me.btnAplicar.Name = "btnAplicar"
        Me.btnAplicar.Size = New System.Drawing.Size(100, 25)
        Me.btnAplicar.TabIndex = 0
        Me.btnAplicar.Text = "Aplicar"
        Me.btnAplicar.UseVisualStyleBackColor = True
        '
        'frmSuperFiltro
        '
        Me.AcceptButton = Me.btnAplicar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(544, 361)
        Me.Controls.Add(Me.dgvFiltros)
        Me.Controls.Add(Me.pnlBotoes)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSuperFiltro"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Filtros"
        CType(Me.dgvFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBotoes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvFiltros As System.Windows.Forms.DataGridView
    Friend WithEvents colDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOperador As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlBotoes As System.Windows.Forms.Panel
    Friend WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAplicar As System.Windows.Forms.Button
End Class
