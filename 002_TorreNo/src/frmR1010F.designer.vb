<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmR1010F
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovo = New System.Windows.Forms.ToolStripButton()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.gpR1010 = New System.Windows.Forms.GroupBox()
        Me.txtR1010VigenciaInicial = New System.Windows.Forms.MaskedTextBox()
        Me.txtR1010VigenciaFinal = New System.Windows.Forms.MaskedTextBox()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.txtDESC_DEC_JUD = New System.Windows.Forms.TextBox()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.cmbR1010NatAcaoJudicial = New System.Windows.Forms.ComboBox()
        Me.txtID_VARA = New System.Windows.Forms.TextBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.txtID_SEC_JUD = New System.Windows.Forms.TextBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.txtNUM_PROC = New System.Windows.Forms.TextBox()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpR1010.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator3, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(11, 5)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(745, 230)
        Me.DataGridView1.TabIndex = 62
        '
        'gpR1010
        '
        Me.gpR1010.Controls.Add(Me.txtR1010VigenciaInicial)
        Me.gpR1010.Controls.Add(Me.txtR1010VigenciaFinal)
        Me.gpR1010.Controls.Add(Me.Label142)
        Me.gpR1010.Controls.Add(Me.Label143)
        Me.gpR1010.Controls.Add(Me.txtDESC_DEC_JUD)
        Me.gpR1010.Controls.Add(Me.Label141)
        Me.gpR1010.Controls.Add(Me.Label140)
        Me.gpR1010.Controls.Add(Me.cmbR1010NatAcaoJudicial)
        Me.gpR1010.Controls.Add(Me.txtID_VARA)
        Me.gpR1010.Controls.Add(Me.Label139)
        Me.gpR1010.Controls.Add(Me.txtID_SEC_JUD)
        Me.gpR1010.Controls.Add(Me.Label138)
        Me.gpR1010.Controls.Add(Me.txtNUM_PROC)
        Me.gpR1010.Controls.Add(Me.Label137)
        Me.gpR1010.Location = New System.Drawing.Point(11, 241)
        Me.gpR1010.Name = "gpR1010"
        Me.gpR1010.Size = New System.Drawing.Size(408, 189)
        Me.gpR1010.TabIndex = 157
        Me.gpR1010.TabStop = False
        Me.gpR1010.Text = "Dados do Processo - Ação Judicial"
        '
        'txtR1010VigenciaInicial
        '
        Me.txtR1010VigenciaInicial.Location = New System.Drawing.Point(130, 159)
        Me.txtR1010VigenciaInicial.Mask = "00/00/0000"
        Me.txtR1010VigenciaInicial.Name = "txtR1010VigenciaInicial"
        Me.txtR1010VigenciaInicial.Size = New System.Drawing.Size(81, 20)
        Me.txtR1010VigenciaInicial.TabIndex = 151
        Me.txtR1010VigenciaInicial.ValidatingType = GetType(Date)
        '
        'txtR1010VigenciaFinal
        '
        Me.txtR1010VigenciaFinal.Location = New System.Drawing.Point(256, 159)
        Me.txtR1010VigenciaFinal.Mask = "00/00/0000"
        Me.txtR1010VigenciaFinal.Name = "txtR1010VigenciaFinal"
        Me.txtR1010VigenciaFinal.Size = New System.Drawing.Size(81, 20)
        Me.txtR1010VigenciaFinal.TabIndex = 152
        Me.txtR1010VigenciaFinal.ValidatingType = GetType(Date)
        Me.txtR1010VigenciaFinal.Visible = False
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(215, 163)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(35, 13)
        Me.Label142.TabIndex = 149
        Me.Label142.Text = "Final :"
        Me.Label142.Visible = False
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(27, 163)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(97, 13)
        Me.Label143.TabIndex = 150
        Me.Label143.Text = "Data da Sentença:"
        '
        'txtDESC_DEC_JUD
        '
        Me.txtDESC_DEC_JUD.Location = New System.Drawing.Point(103, 133)
        Me.txtDESC_DEC_JUD.MaxLength = 255
        Me.txtDESC_DEC_JUD.Name = "txtDESC_DEC_JUD"
        Me.txtDESC_DEC_JUD.Size = New System.Drawing.Size(260, 20)
        Me.txtDESC_DEC_JUD.TabIndex = 148
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(39, 136)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(58, 13)
        Me.Label141.TabIndex = 147
        Me.Label141.Text = "Descrição:"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(42, 92)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(134, 13)
        Me.Label140.TabIndex = 146
        Me.Label140.Text = "Natureza da Ação Judicial:"
        '
        'cmbR1010NatAcaoJudicial
        '
        Me.cmbR1010NatAcaoJudicial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbR1010NatAcaoJudicial.FormattingEnabled = True
        Me.cmbR1010NatAcaoJudicial.Location = New System.Drawing.Point(42, 108)
        Me.cmbR1010NatAcaoJudicial.Name = "cmbR1010NatAcaoJudicial"
        Me.cmbR1010NatAcaoJudicial.Size = New System.Drawing.Size(321, 21)
        Me.cmbR1010NatAcaoJudicial.TabIndex = 145
        '
        'txtID_VARA
        '
        Me.txtID_VARA.Location = New System.Drawing.Point(163, 67)
        Me.txtID_VARA.MaxLength = 255
        Me.txtID_VARA.Name = "txtID_VARA"
        Me.txtID_VARA.Size = New System.Drawing.Size(200, 20)
        Me.txtID_VARA.TabIndex = 10
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(46, 70)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(111, 13)
        Me.Label139.TabIndex = 9
        Me.Label139.Text = "Identificação da Vara:"
        '
        'txtID_SEC_JUD
        '
        Me.txtID_SEC_JUD.Location = New System.Drawing.Point(163, 41)
        Me.txtID_SEC_JUD.MaxLength = 255
        Me.txtID_SEC_JUD.Name = "txtID_SEC_JUD"
        Me.txtID_SEC_JUD.Size = New System.Drawing.Size(200, 20)
        Me.txtID_SEC_JUD.TabIndex = 8
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(39, 44)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(120, 13)
        Me.Label138.TabIndex = 7
        Me.Label138.Text = "Identificação da Seção:"
        '
        'txtNUM_PROC
        '
        Me.txtNUM_PROC.Location = New System.Drawing.Point(163, 15)
        Me.txtNUM_PROC.MaxLength = 255
        Me.txtNUM_PROC.Name = "txtNUM_PROC"
        Me.txtNUM_PROC.Size = New System.Drawing.Size(200, 20)
        Me.txtNUM_PROC.TabIndex = 6
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(49, 18)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(109, 13)
        Me.Label137.TabIndex = 5
        Me.Label137.Text = "Número do Processo:"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(222, 3)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 158
        Me.dtpCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(772, 459)
        Me.TabControl1.TabIndex = 159
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Controls.Add(Me.gpR1010)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(764, 433)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "1010"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataGridView2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(764, 433)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "1011"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(6, 6)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(752, 419)
        Me.DataGridView2.TabIndex = 63
        '
        'frmR1010F
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 487)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmR1010F"
        Me.Text = "(1010) - Processo Referenciado – Ação Judicial"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpR1010.ResumeLayout(False)
        Me.gpR1010.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents gpR1010 As System.Windows.Forms.GroupBox
    Friend WithEvents txtR1010VigenciaInicial As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtR1010VigenciaFinal As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents txtDESC_DEC_JUD As System.Windows.Forms.TextBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents cmbR1010NatAcaoJudicial As System.Windows.Forms.ComboBox
    Friend WithEvents txtID_VARA As System.Windows.Forms.TextBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents txtID_SEC_JUD As System.Windows.Forms.TextBox
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents txtNUM_PROC As System.Windows.Forms.TextBox
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
End Class
