<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFilasAPP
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dgvServidores = New System.Windows.Forms.DataGridView()
        Me.colIDServidorAPP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDataHoraAtualizacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colObservacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.colIDSolicitacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTarefa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOrigemSolicitacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSituacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDataHoraStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNomeCentralizador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNomeCaixaentrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMsgErro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbStatus = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnReiniciar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        CType(Me.dgvServidores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ts.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgvServidores)
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.Size = New System.Drawing.Size(984, 536)
        Me.SplitContainer1.SplitterDistance = 170
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.TabIndex = 0
        '
        'dgvServidores
        '
        Me.dgvServidores.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDServidorAPP, Me.colStatus, Me.colDataHoraAtualizacao, Me.colObservacao})
        Me.dgvServidores.AllowUserToAddRows = False
        Me.dgvServidores.AllowUserToDeleteRows = False
        Me.dgvServidores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvServidores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvServidores.MultiSelect = False
        Me.dgvServidores.ReadOnly = True
        Me.dgvServidores.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvServidores.Name = "dgvServidores"
        Me.dgvServidores.TabIndex = 1
        '
        'colIDServidorAPP
        '
        Me.colIDServidorAPP.DataPropertyName = "IDServidorAPP"
        Me.colIDServidorAPP.HeaderText = "Servidor APP"
        Me.colIDServidorAPP.Name = "colIDServidorAPP"
        Me.colIDServidorAPP.Width = 160
        '
        'colStatus
        '
        Me.colStatus.DataPropertyName = "Status"
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.Width = 80
        '
        'colDataHoraAtualizacao
        '
        Me.colDataHoraAtualizacao.DataPropertyName = "DataHoraAtualizacao"
        Me.colDataHoraAtualizacao.HeaderText = "Última Atualização"
        Me.colDataHoraAtualizacao.Name = "colDataHoraAtualizacao"
        Me.colDataHoraAtualizacao.DefaultCellStyle.Format = "dd/MM/yyyy HH:mm:ss"
        Me.colDataHoraAtualizacao.Width = 130
        '
        'colObservacao
        '
        Me.colObservacao.DataPropertyName = "Observacao"
        Me.colObservacao.HeaderText = "Observação"
        Me.colObservacao.Name = "colObservacao"
        Me.colObservacao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'DataGridView1
        '
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDSolicitacao, Me.colTarefa, Me.colOrigemSolicitacao, Me.colSituacao, Me.colDataHoraStatus, Me.colNomeCentralizador, Me.colNomeCaixaentrada, Me.colMsgErro})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.TabIndex = 2
        '
        'colIDSolicitacao
        '
        Me.colIDSolicitacao.DataPropertyName = "IDSolicitacao"
        Me.colIDSolicitacao.HeaderText = "Solicitação"
        Me.colIDSolicitacao.Name = "colIDSolicitacao"
        Me.colIDSolicitacao.Width = 80
        '
        'colTarefa
        '
        Me.colTarefa.DataPropertyName = "Tarefa"
        Me.colTarefa.HeaderText = "Tarefa"
        Me.colTarefa.Name = "colTarefa"
        Me.colTarefa.Width = 140
        '
        'colOrigemSolicitacao
        '
        Me.colOrigemSolicitacao.DataPropertyName = "OrigemSolicitacao"
        Me.colOrigemSolicitacao.HeaderText = "Origem"
        Me.colOrigemSolicitacao.Name = "colOrigemSolicitacao"
        Me.colOrigemSolicitacao.Width = 90
        '
        'colSituacao
        '
        Me.colSituacao.DataPropertyName = "Situacao"
        Me.colSituacao.HeaderText = "Situação"
        Me.colSituacao.Name = "colSituacao"
        Me.colSituacao.Width = 110
        '
        'colDataHoraStatus
        '
        Me.colDataHoraStatus.DataPropertyName = "DataHoraStatus"
        Me.colDataHoraStatus.HeaderText = "Data/Hora Status"
        Me.colDataHoraStatus.Name = "colDataHoraStatus"
        Me.colDataHoraStatus.DefaultCellStyle.Format = "dd/MM/yyyy HH:mm:ss"
        Me.colDataHoraStatus.Width = 130
        '
        'colNomeCentralizador
        '
        Me.colNomeCentralizador.DataPropertyName = "NomeCentralizador"
        Me.colNomeCentralizador.HeaderText = "Centralizador"
        Me.colNomeCentralizador.Name = "colNomeCentralizador"
        Me.colNomeCentralizador.Width = 140
        '
        'colNomeCaixaentrada
        '
        Me.colNomeCaixaentrada.DataPropertyName = "NomeCaixaentrada"
        Me.colNomeCaixaentrada.HeaderText = "Caixa de Entrada"
        Me.colNomeCaixaentrada.Name = "colNomeCaixaentrada"
        Me.colNomeCaixaentrada.Width = 160
        '
        'colMsgErro
        '
        Me.colMsgErro.DataPropertyName = "MsgErro"
        Me.colMsgErro.HeaderText = "Mensagem"
        Me.colMsgErro.Name = "colMsgErro"
        Me.colMsgErro.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRefresh, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.cmbStatus, Me.ToolStripSeparator2, Me.btnReiniciar, Me.ToolStripSeparator3, Me.btnSair})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts.Name = "ts"
        Me.ts.TabIndex = 3
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnRefresh.Text = "Atualizar"
        Me.btnRefresh.Name = "btnRefresh"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Text = "Situação:"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        '
        'cmbStatus
        '
        Me.cmbStatus.Items.AddRange(New Object() {"<todas>", "1-Pendente", "2-Em Andamento", "3-Com Erro", "4-Sucesso", "8-Abortado", "9-Cancelado"})
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Size = New System.Drawing.Size(150, 25)
        Me.cmbStatus.Name = "cmbStatus"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btnReiniciar
        '
        Me.btnReiniciar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnReiniciar.Text = "Reiniciar Tarefa"
        Me.btnReiniciar.Name = "btnReiniciar"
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
        'frmFilasAPP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmFilasAPP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acompanhamento das Filas dos Servidores APP"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvServidores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvServidores As System.Windows.Forms.DataGridView
    Friend WithEvents colIDServidorAPP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDataHoraAtualizacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colObservacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colIDSolicitacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTarefa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOrigemSolicitacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSituacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDataHoraStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNomeCentralizador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNomeCaixaentrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMsgErro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbStatus As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnReiniciar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
End Class
