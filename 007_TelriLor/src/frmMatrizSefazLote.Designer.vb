<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMatrizSefazLote
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkInter = New System.Windows.Forms.CheckBox()
        Me.chkSaidas = New System.Windows.Forms.CheckBox()
        Me.chkEntradas = New System.Windows.Forms.CheckBox()
        Me.chkVarejo = New System.Windows.Forms.CheckBox()
        Me.chkAtacado = New System.Windows.Forms.CheckBox()
        Me.chkIndustria = New System.Windows.Forms.CheckBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopiar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuColar = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbUF = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCarregarPlanilha = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.btnCriarUltimaVigencia = New System.Windows.Forms.Button()
        Me.chkIndustriaInter = New System.Windows.Forms.CheckBox()
        Me.chkVarejoInter = New System.Windows.Forms.CheckBox()
        Me.chkAtacadoInter = New System.Windows.Forms.CheckBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(835, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(149, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Visualização das Colunas:"
        '
        'chkInter
        '
        Me.chkInter.BackColor = System.Drawing.Color.LightYellow
        Me.chkInter.Checked = True
        Me.chkInter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInter.Location = New System.Drawing.Point(990, 5)
        Me.chkInter.Name = "chkInter"
        Me.chkInter.Size = New System.Drawing.Size(66, 17)
        Me.chkInter.TabIndex = 6
        Me.chkInter.Text = "InterEst"
        Me.chkInter.UseVisualStyleBackColor = False
        '
        'chkSaidas
        '
        Me.chkSaidas.BackColor = System.Drawing.Color.LightCyan
        Me.chkSaidas.Checked = True
        Me.chkSaidas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaidas.Location = New System.Drawing.Point(1112, 5)
        Me.chkSaidas.Name = "chkSaidas"
        Me.chkSaidas.Size = New System.Drawing.Size(45, 17)
        Me.chkSaidas.TabIndex = 6
        Me.chkSaidas.Text = "Sai"
        Me.chkSaidas.UseVisualStyleBackColor = False
        '
        'chkEntradas
        '
        Me.chkEntradas.BackColor = System.Drawing.Color.MistyRose
        Me.chkEntradas.Checked = True
        Me.chkEntradas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEntradas.Location = New System.Drawing.Point(1062, 5)
        Me.chkEntradas.Name = "chkEntradas"
        Me.chkEntradas.Size = New System.Drawing.Size(45, 17)
        Me.chkEntradas.TabIndex = 6
        Me.chkEntradas.Text = "Ent"
        Me.chkEntradas.UseVisualStyleBackColor = False
        '
        'chkVarejo
        '
        Me.chkVarejo.Checked = True
        Me.chkVarejo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVarejo.ForeColor = System.Drawing.Color.Blue
        Me.chkVarejo.Location = New System.Drawing.Point(1248, 5)
        Me.chkVarejo.Name = "chkVarejo"
        Me.chkVarejo.Size = New System.Drawing.Size(45, 17)
        Me.chkVarejo.TabIndex = 6
        Me.chkVarejo.Text = "Var"
        '
        'chkAtacado
        '
        Me.chkAtacado.Checked = True
        Me.chkAtacado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtacado.ForeColor = System.Drawing.Color.DarkGreen
        Me.chkAtacado.Location = New System.Drawing.Point(1205, 5)
        Me.chkAtacado.Name = "chkAtacado"
        Me.chkAtacado.Size = New System.Drawing.Size(45, 17)
        Me.chkAtacado.TabIndex = 6
        Me.chkAtacado.Text = "Atc"
        '
        'chkIndustria
        '
        Me.chkIndustria.Checked = True
        Me.chkIndustria.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIndustria.ForeColor = System.Drawing.Color.Red
        Me.chkIndustria.Location = New System.Drawing.Point(1162, 5)
        Me.chkIndustria.Name = "chkIndustria"
        Me.chkIndustria.Size = New System.Drawing.Size(45, 17)
        Me.chkIndustria.TabIndex = 6
        Me.chkIndustria.Text = "Ind"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 6)
        Me.ToolStripSeparator1.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(46, 19)
        Me.ToolStripMenuItem2.Text = "Copiar"
        Me.ToolStripMenuItem2.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(39, 19)
        Me.ToolStripMenuItem4.Text = "Colar"
        Me.ToolStripMenuItem4.Visible = False
        '
        'mnuCopiar
        '
        Me.mnuCopiar.Margin = New System.Windows.Forms.Padding(100, 500, 0, 0)
        Me.mnuCopiar.Name = "mnuCopiar"
        Me.mnuCopiar.Padding = New System.Windows.Forms.Padding(0)
        Me.mnuCopiar.Size = New System.Drawing.Size(105, 20)
        Me.mnuCopiar.Text = "Copiar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 6)
        '
        'mnuColar
        '
        Me.mnuColar.Name = "mnuColar"
        Me.mnuColar.Padding = New System.Windows.Forms.Padding(0)
        Me.mnuColar.Size = New System.Drawing.Size(105, 20)
        Me.mnuColar.Text = "Colar"
        '
        'DataGridView1
        '
        Me.DataGridView1.Location = New System.Drawing.Point(139, 57)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1163, 507)
        Me.DataGridView1.TabIndex = 0
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator4, Me.ToolStripLabel1, Me.cmbUF, Me.ToolStripSeparator18, Me.btnSalvar, Me.ToolStripSeparator5})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1302, 25)
        Me.ToolStrip.TabIndex = 9
        Me.ToolStrip.Text = "ToolStrip1"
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(24, 22)
        Me.ToolStripLabel1.Text = "UF:"
        Me.ToolStripLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'cmbUF
        '
        Me.cmbUF.AutoSize = False
        Me.cmbUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(55, 23)
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton1"
        Me.btnSalvar.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnCarregarPlanilha
        '
        Me.btnCarregarPlanilha.Image = My.Resources.Resources.excel
        Me.btnCarregarPlanilha.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCarregarPlanilha.Location = New System.Drawing.Point(0, 28)
        Me.btnCarregarPlanilha.Name = "btnCarregarPlanilha"
        Me.btnCarregarPlanilha.Size = New System.Drawing.Size(133, 27)
        Me.btnCarregarPlanilha.TabIndex = 132
        Me.btnCarregarPlanilha.Text = "Carregar Planilha"
        Me.btnCarregarPlanilha.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(0, 57)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(133, 507)
        Me.DataGridView2.TabIndex = 130
        '
        'btnCriarUltimaVigencia
        '
        Me.btnCriarUltimaVigencia.Image = My.Resources.Resources.AddTableHS
        Me.btnCriarUltimaVigencia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCriarUltimaVigencia.Location = New System.Drawing.Point(139, 28)
        Me.btnCriarUltimaVigencia.Name = "btnCriarUltimaVigencia"
        Me.btnCriarUltimaVigencia.Size = New System.Drawing.Size(287, 27)
        Me.btnCriarUltimaVigencia.TabIndex = 133
        Me.btnCriarUltimaVigencia.Text = "Criar Ultima Vigencia a Partir da Últiima Existente"
        Me.btnCriarUltimaVigencia.UseVisualStyleBackColor = True
        '
        'chkIndustriaInter
        '
        Me.chkIndustriaInter.AutoSize = True
        Me.chkIndustriaInter.Checked = True
        Me.chkIndustriaInter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIndustriaInter.ForeColor = System.Drawing.Color.Red
        Me.chkIndustriaInter.Location = New System.Drawing.Point(1162, 28)
        Me.chkIndustriaInter.Name = "chkIndustriaInter"
        Me.chkIndustriaInter.Size = New System.Drawing.Size(41, 17)
        Me.chkIndustriaInter.TabIndex = 134
        Me.chkIndustriaInter.Text = "Ind"
        Me.chkIndustriaInter.UseVisualStyleBackColor = True
        '
        'chkVarejoInter
        '
        Me.chkVarejoInter.AutoSize = True
        Me.chkVarejoInter.Checked = True
        Me.chkVarejoInter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVarejoInter.ForeColor = System.Drawing.Color.Green
        Me.chkVarejoInter.Location = New System.Drawing.Point(1205, 28)
        Me.chkVarejoInter.Name = "chkVarejoInter"
        Me.chkVarejoInter.Size = New System.Drawing.Size(42, 17)
        Me.chkVarejoInter.TabIndex = 135
        Me.chkVarejoInter.Text = "Atc"
        Me.chkVarejoInter.UseVisualStyleBackColor = True
        '
        'chkAtacadoInter
        '
        Me.chkAtacadoInter.AutoSize = True
        Me.chkAtacadoInter.Checked = True
        Me.chkAtacadoInter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtacadoInter.ForeColor = System.Drawing.Color.Blue
        Me.chkAtacadoInter.Location = New System.Drawing.Point(1248, 28)
        Me.chkAtacadoInter.Name = "chkAtacadoInter"
        Me.chkAtacadoInter.Size = New System.Drawing.Size(42, 17)
        Me.chkAtacadoInter.TabIndex = 136
        Me.chkAtacadoInter.Text = "Var"
        Me.chkAtacadoInter.UseVisualStyleBackColor = True
        '
        'frmMatrizSefazLote
        '
        Me.ClientSize = New System.Drawing.Size(1302, 562)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkAtacadoInter)
        Me.Controls.Add(Me.chkVarejoInter)
        Me.Controls.Add(Me.chkIndustriaInter)
        Me.Controls.Add(Me.btnCriarUltimaVigencia)
        Me.Controls.Add(Me.btnCarregarPlanilha)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkInter)
        Me.Controls.Add(Me.chkSaidas)
        Me.Controls.Add(Me.chkEntradas)
        Me.Controls.Add(Me.chkVarejo)
        Me.Controls.Add(Me.chkIndustria)
        Me.Controls.Add(Me.chkAtacado)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMatrizSefazLote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = """(TelriLor) - Manutenção da Matriz de Impostos SEFAZ"" em LOTE"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopiar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuColar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents chkInter As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaidas As System.Windows.Forms.CheckBox
    Friend WithEvents chkEntradas As System.Windows.Forms.CheckBox
    Friend WithEvents chkVarejo As System.Windows.Forms.CheckBox
    Friend WithEvents chkAtacado As System.Windows.Forms.CheckBox
    Friend WithEvents chkIndustria As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents openFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbUF As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCarregarPlanilha As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnCriarUltimaVigencia As System.Windows.Forms.Button
    Friend WithEvents chkIndustriaInter As System.Windows.Forms.CheckBox
    Friend WithEvents chkVarejoInter As System.Windows.Forms.CheckBox
    Friend WithEvents chkAtacadoInter As System.Windows.Forms.CheckBox
End Class
