<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClassificacaoContabilE111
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClassificacaoContabilE111))
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.gp = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbCodigoAjuste = New System.Windows.Forms.ComboBox
        Me.txtContaDebito = New System.Windows.Forms.TextBox
        Me.txtContaCredito = New System.Windows.Forms.TextBox
        Me.txtOrigemTela = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtHistorico = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkRefletirSalvar = New System.Windows.Forms.CheckBox
        Me.lstCaixasEntrada = New System.Windows.Forms.ListBox
        Me.optRefletirSalvarSomenteParametroSelecionado = New System.Windows.Forms.RadioButton
        Me.optRefletirSalvarTodosParametrosCarregados = New System.Windows.Forms.RadioButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ts.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gp.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnSair})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1058, 25)
        Me.ts.TabIndex = 0
        Me.ts.Text = "ToolStrip1"
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "ToolStripButton1"
        Me.btnNovo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton2"
        Me.btnSalvar.ToolTipText = "Salvar o Registro"
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "ToolStripButton3"
        Me.btnExcluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(10, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(770, 242)
        Me.DataGridView1.TabIndex = 101
        '
        'gp
        '
        Me.gp.Controls.Add(Me.Label5)
        Me.gp.Controls.Add(Me.Label4)
        Me.gp.Controls.Add(Me.cmbCodigoAjuste)
        Me.gp.Controls.Add(Me.txtContaDebito)
        Me.gp.Controls.Add(Me.txtContaCredito)
        Me.gp.Controls.Add(Me.txtOrigemTela)
        Me.gp.Controls.Add(Me.Label2)
        Me.gp.Controls.Add(Me.txtHistorico)
        Me.gp.Controls.Add(Me.Label1)
        Me.gp.Controls.Add(Me.Label3)
        Me.gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp.Location = New System.Drawing.Point(10, 280)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(770, 155)
        Me.gp.TabIndex = 103
        Me.gp.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(60, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 128
        Me.Label5.Text = "Conta Débito"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(42, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 127
        Me.Label4.Text = "Código de Ajuste"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCodigoAjuste
        '
        Me.cmbCodigoAjuste.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodigoAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodigoAjuste.FormattingEnabled = True
        Me.cmbCodigoAjuste.Location = New System.Drawing.Point(137, 45)
        Me.cmbCodigoAjuste.Name = "cmbCodigoAjuste"
        Me.cmbCodigoAjuste.Size = New System.Drawing.Size(627, 21)
        Me.cmbCodigoAjuste.TabIndex = 1
        '
        'txtContaDebito
        '
        Me.txtContaDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaDebito.Location = New System.Drawing.Point(137, 72)
        Me.txtContaDebito.MaxLength = 20
        Me.txtContaDebito.Name = "txtContaDebito"
        Me.txtContaDebito.Size = New System.Drawing.Size(243, 20)
        Me.txtContaDebito.TabIndex = 2
        '
        'txtContaCredito
        '
        Me.txtContaCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCredito.Location = New System.Drawing.Point(137, 99)
        Me.txtContaCredito.MaxLength = 20
        Me.txtContaCredito.Name = "txtContaCredito"
        Me.txtContaCredito.Size = New System.Drawing.Size(243, 20)
        Me.txtContaCredito.TabIndex = 3
        '
        'txtOrigemTela
        '
        Me.txtOrigemTela.Enabled = False
        Me.txtOrigemTela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrigemTela.Location = New System.Drawing.Point(137, 19)
        Me.txtOrigemTela.MaxLength = 3
        Me.txtOrigemTela.Name = "txtOrigemTela"
        Me.txtOrigemTela.Size = New System.Drawing.Size(45, 20)
        Me.txtOrigemTela.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(58, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "Conta Crédito"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHistorico
        '
        Me.txtHistorico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistorico.Location = New System.Drawing.Point(136, 125)
        Me.txtHistorico.MaxLength = 5
        Me.txtHistorico.Name = "txtHistorico"
        Me.txtHistorico.Size = New System.Drawing.Size(244, 20)
        Me.txtHistorico.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(62, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 122
        Me.Label1.Text = "Origem Tela:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(81, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 124
        Me.Label3.Text = "Histórico"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkRefletirSalvar
        '
        Me.chkRefletirSalvar.AutoSize = True
        Me.chkRefletirSalvar.Location = New System.Drawing.Point(789, 8)
        Me.chkRefletirSalvar.Name = "chkRefletirSalvar"
        Me.chkRefletirSalvar.Size = New System.Drawing.Size(222, 17)
        Me.chkRefletirSalvar.TabIndex = 107
        Me.chkRefletirSalvar.Text = "Refletir o Salvar nas Caixas Selecionadas"
        Me.chkRefletirSalvar.UseVisualStyleBackColor = True
        '
        'lstCaixasEntrada
        '
        Me.lstCaixasEntrada.FormattingEnabled = True
        Me.lstCaixasEntrada.Location = New System.Drawing.Point(789, 67)
        Me.lstCaixasEntrada.Name = "lstCaixasEntrada"
        Me.lstCaixasEntrada.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstCaixasEntrada.Size = New System.Drawing.Size(262, 342)
        Me.lstCaixasEntrada.TabIndex = 110
        '
        'optRefletirSalvarSomenteParametroSelecionado
        '
        Me.optRefletirSalvarSomenteParametroSelecionado.AutoSize = True
        Me.optRefletirSalvarSomenteParametroSelecionado.Checked = True
        Me.optRefletirSalvarSomenteParametroSelecionado.Location = New System.Drawing.Point(800, 28)
        Me.optRefletirSalvarSomenteParametroSelecionado.Name = "optRefletirSalvarSomenteParametroSelecionado"
        Me.optRefletirSalvarSomenteParametroSelecionado.Size = New System.Drawing.Size(187, 17)
        Me.optRefletirSalvarSomenteParametroSelecionado.TabIndex = 108
        Me.optRefletirSalvarSomenteParametroSelecionado.TabStop = True
        Me.optRefletirSalvarSomenteParametroSelecionado.Text = "Somente o Parâmetro selecionado"
        Me.ToolTip.SetToolTip(Me.optRefletirSalvarSomenteParametroSelecionado, resources.GetString("optRefletirSalvarSomenteParametroSelecionado.ToolTip"))
        Me.optRefletirSalvarSomenteParametroSelecionado.UseVisualStyleBackColor = True
        '
        'optRefletirSalvarTodosParametrosCarregados
        '
        Me.optRefletirSalvarTodosParametrosCarregados.AutoSize = True
        Me.optRefletirSalvarTodosParametrosCarregados.Location = New System.Drawing.Point(800, 44)
        Me.optRefletirSalvarTodosParametrosCarregados.Name = "optRefletirSalvarTodosParametrosCarregados"
        Me.optRefletirSalvarTodosParametrosCarregados.Size = New System.Drawing.Size(221, 17)
        Me.optRefletirSalvarTodosParametrosCarregados.TabIndex = 109
        Me.optRefletirSalvarTodosParametrosCarregados.Text = "Todos os Parâmetros carregados da Lista"
        Me.ToolTip.SetToolTip(Me.optRefletirSalvarTodosParametrosCarregados, resources.GetString("optRefletirSalvarTodosParametrosCarregados.ToolTip"))
        Me.optRefletirSalvarTodosParametrosCarregados.UseVisualStyleBackColor = True
        '
        'frmClassificacaoContabilE111
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1058, 445)
        Me.Controls.Add(Me.optRefletirSalvarTodosParametrosCarregados)
        Me.Controls.Add(Me.optRefletirSalvarSomenteParametroSelecionado)
        Me.Controls.Add(Me.chkRefletirSalvar)
        Me.Controls.Add(Me.lstCaixasEntrada)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.ts)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmClassificacaoContabilE111"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parâmetros Contábeis E111"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gp.ResumeLayout(False)
        Me.gp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents gp As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtOrigemTela As System.Windows.Forms.TextBox
    Friend WithEvents txtHistorico As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbCodigoAjuste As System.Windows.Forms.ComboBox
    Friend WithEvents txtContaDebito As System.Windows.Forms.TextBox
    Friend WithEvents txtContaCredito As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkRefletirSalvar As System.Windows.Forms.CheckBox
    Friend WithEvents lstCaixasEntrada As System.Windows.Forms.ListBox
    Friend WithEvents optRefletirSalvarSomenteParametroSelecionado As System.Windows.Forms.RadioButton
    Friend WithEvents optRefletirSalvarTodosParametrosCarregados As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
