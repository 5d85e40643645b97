<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TORROREXMatrizProtocolos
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
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.lblPesquisarProtocolo = New System.Windows.Forms.ToolStripLabel
        Me.txtPesquisarProtocolo = New System.Windows.Forms.ToolStripTextBox
        Me.lblProtocolo = New System.Windows.Forms.Label
        Me.txtProtocolo = New System.Windows.Forms.TextBox
        Me.lblFundamentacao = New System.Windows.Forms.Label
        Me.txtLeiICMSOpeInterEstProtoc = New System.Windows.Forms.TextBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.gbProtocolo = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtLinkWeb = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtVigenciaFinal = New System.Windows.Forms.DateTimePicker
        Me.txtVigenciaInicio = New System.Windows.Forms.DateTimePicker
        Me.ToolBar1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbProtocolo.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnNovo, Me.ToolStripSeparator2, Me.btnRefresh, Me.ToolStripSeparator3, Me.btnExcluir, Me.ToolStripSeparator4, Me.btnSalvar, Me.ToolStripSeparator5, Me.lblPesquisarProtocolo, Me.txtPesquisarProtocolo})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(791, 25)
        Me.ToolBar1.TabIndex = 7
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "Sair da Tela"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "Novo Registro"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Buscar Registros"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "Exclusão de Registro"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "Salvar Registro"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'lblPesquisarProtocolo
        '
        Me.lblPesquisarProtocolo.Name = "lblPesquisarProtocolo"
        Me.lblPesquisarProtocolo.Size = New System.Drawing.Size(65, 22)
        Me.lblPesquisarProtocolo.Text = "Protocolo :"
        '
        'txtPesquisarProtocolo
        '
        Me.txtPesquisarProtocolo.Name = "txtPesquisarProtocolo"
        Me.txtPesquisarProtocolo.Size = New System.Drawing.Size(100, 25)
        '
        'lblProtocolo
        '
        Me.lblProtocolo.AutoSize = True
        Me.lblProtocolo.Location = New System.Drawing.Point(48, 22)
        Me.lblProtocolo.Name = "lblProtocolo"
        Me.lblProtocolo.Size = New System.Drawing.Size(58, 13)
        Me.lblProtocolo.TabIndex = 8
        Me.lblProtocolo.Text = "Protocolo :"
        '
        'txtProtocolo
        '
        Me.txtProtocolo.Location = New System.Drawing.Point(113, 19)
        Me.txtProtocolo.MaxLength = 15
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.Size = New System.Drawing.Size(141, 20)
        Me.txtProtocolo.TabIndex = 0
        '
        'lblFundamentacao
        '
        Me.lblFundamentacao.AutoSize = True
        Me.lblFundamentacao.Location = New System.Drawing.Point(45, 48)
        Me.lblFundamentacao.Name = "lblFundamentacao"
        Me.lblFundamentacao.Size = New System.Drawing.Size(61, 13)
        Me.lblFundamentacao.TabIndex = 9
        Me.lblFundamentacao.Text = "Descrição :"
        '
        'txtLeiICMSOpeInterEstProtoc
        '
        Me.txtLeiICMSOpeInterEstProtoc.Location = New System.Drawing.Point(113, 45)
        Me.txtLeiICMSOpeInterEstProtoc.MaxLength = 250
        Me.txtLeiICMSOpeInterEstProtoc.Name = "txtLeiICMSOpeInterEstProtoc"
        Me.txtLeiICMSOpeInterEstProtoc.Size = New System.Drawing.Size(221, 20)
        Me.txtLeiICMSOpeInterEstProtoc.TabIndex = 3
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(9, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(770, 470)
        Me.DataGridView1.TabIndex = 15
        '
        'gbProtocolo
        '
        Me.gbProtocolo.Controls.Add(Me.Label3)
        Me.gbProtocolo.Controls.Add(Me.txtLinkWeb)
        Me.gbProtocolo.Controls.Add(Me.Label2)
        Me.gbProtocolo.Controls.Add(Me.Label1)
        Me.gbProtocolo.Controls.Add(Me.TxtVigenciaFinal)
        Me.gbProtocolo.Controls.Add(Me.txtVigenciaInicio)
        Me.gbProtocolo.Controls.Add(Me.lblProtocolo)
        Me.gbProtocolo.Controls.Add(Me.txtProtocolo)
        Me.gbProtocolo.Controls.Add(Me.lblFundamentacao)
        Me.gbProtocolo.Controls.Add(Me.txtLeiICMSOpeInterEstProtoc)
        Me.gbProtocolo.Location = New System.Drawing.Point(9, 504)
        Me.gbProtocolo.Name = "gbProtocolo"
        Me.gbProtocolo.Size = New System.Drawing.Size(770, 106)
        Me.gbProtocolo.TabIndex = 16
        Me.gbProtocolo.TabStop = False
        Me.gbProtocolo.Text = "Protocolo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(48, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Link Web :"
        '
        'txtLinkWeb
        '
        Me.txtLinkWeb.Location = New System.Drawing.Point(113, 71)
        Me.txtLinkWeb.MaxLength = 120
        Me.txtLinkWeb.Name = "txtLinkWeb"
        Me.txtLinkWeb.Size = New System.Drawing.Size(221, 20)
        Me.txtLinkWeb.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(346, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Vigência Final :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(346, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Vigência Inicio:"
        '
        'TxtVigenciaFinal
        '
        Me.TxtVigenciaFinal.CustomFormat = "DD/MM/YYYY"
        Me.TxtVigenciaFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TxtVigenciaFinal.Location = New System.Drawing.Point(467, 45)
        Me.TxtVigenciaFinal.Name = "TxtVigenciaFinal"
        Me.TxtVigenciaFinal.Size = New System.Drawing.Size(110, 20)
        Me.TxtVigenciaFinal.TabIndex = 2
        '
        'txtVigenciaInicio
        '
        Me.txtVigenciaInicio.CustomFormat = "DD/MM/YYYY"
        Me.txtVigenciaInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicio.Location = New System.Drawing.Point(467, 19)
        Me.txtVigenciaInicio.Name = "txtVigenciaInicio"
        Me.txtVigenciaInicio.Size = New System.Drawing.Size(110, 20)
        Me.txtVigenciaInicio.TabIndex = 1
        '
        'TORROREXMatrizProtocolos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(791, 622)
        Me.Controls.Add(Me.gbProtocolo)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ToolBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TORROREXMatrizProtocolos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastros de Protocolos "
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbProtocolo.ResumeLayout(False)
        Me.gbProtocolo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblProtocolo As System.Windows.Forms.Label
    Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents lblFundamentacao As System.Windows.Forms.Label
    Friend WithEvents txtLeiICMSOpeInterEstProtoc As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblPesquisarProtocolo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtPesquisarProtocolo As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents gbProtocolo As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtVigenciaFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtVigenciaInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLinkWeb As System.Windows.Forms.TextBox
End Class
