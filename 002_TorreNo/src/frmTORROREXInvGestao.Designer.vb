<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTORROREXInvGestao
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
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOpcoes = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnCalcular = New System.Windows.Forms.ToolStripMenuItem
        Me.btnReabrirCalculo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnVisualizarCalculo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnGerarBlocoH010 = New System.Windows.Forms.ToolStripMenuItem
        Me.btnExcluirBlocoH010 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMarkupGeral = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblAnterior = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFIN = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtINI = New System.Windows.Forms.DateTimePicker
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnHelpUltima = New System.Windows.Forms.Button
        Me.btnHelpMedia = New System.Windows.Forms.Button
        Me.btnHelpCMP = New System.Windows.Forms.Button
        Me.optCMP = New System.Windows.Forms.RadioButton
        Me.btnSalvar = New System.Windows.Forms.Button
        Me.grpMarkup = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMarkupDefault = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.optMarkupSubGrupo = New System.Windows.Forms.RadioButton
        Me.optMarkupGeral = New System.Windows.Forms.RadioButton
        Me.optValUniUltimo = New System.Windows.Forms.RadioButton
        Me.optValUniMedia = New System.Windows.Forms.RadioButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ts.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpMarkup.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator13, Me.btnRefresh, Me.ToolStripSeparator5, Me.btnNovo, Me.ToolStripSeparator1, Me.btnExcluir, Me.ToolStripSeparator2, Me.mnuOpcoes})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(691, 25)
        Me.ts.TabIndex = 102
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = Global.TorreNo.My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = Global.TorreNo.My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.ToolTipText = "Refersh a Grid"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.ToolTipText = "Novo Cálculo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.ToolTipText = "Excluír Cálculo Selecionado"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'mnuOpcoes
        '
        Me.mnuOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCalcular, Me.btnReabrirCalculo, Me.ToolStripMenuItem3, Me.btnVisualizarCalculo, Me.ToolStripMenuItem2, Me.btnGerarBlocoH010, Me.btnExcluirBlocoH010})
        Me.mnuOpcoes.Image = Global.TorreNo.My.Resources.Resources.OptionsHS
        Me.mnuOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuOpcoes.Name = "mnuOpcoes"
        Me.mnuOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.mnuOpcoes.Text = "ToolStripDropDownButton1"
        '
        'btnCalcular
        '
        Me.btnCalcular.Image = Global.TorreNo.My.Resources.Resources.compareversionsHS
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(298, 22)
        Me.btnCalcular.Text = "Efetuar Cálculo Selecionado"
        '
        'btnReabrirCalculo
        '
        Me.btnReabrirCalculo.Name = "btnReabrirCalculo"
        Me.btnReabrirCalculo.Size = New System.Drawing.Size(298, 22)
        Me.btnReabrirCalculo.Text = "Reabrir Cálculo Selecionado"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(295, 6)
        '
        'btnVisualizarCalculo
        '
        Me.btnVisualizarCalculo.Name = "btnVisualizarCalculo"
        Me.btnVisualizarCalculo.Size = New System.Drawing.Size(298, 22)
        Me.btnVisualizarCalculo.Text = "Visualizar Cálculo Selecionado"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(295, 6)
        '
        'btnGerarBlocoH010
        '
        Me.btnGerarBlocoH010.Name = "btnGerarBlocoH010"
        Me.btnGerarBlocoH010.Size = New System.Drawing.Size(298, 22)
        Me.btnGerarBlocoH010.Text = "Gerar Bloco H010 do Cálculo Selecionado"
        '
        'btnExcluirBlocoH010
        '
        Me.btnExcluirBlocoH010.Name = "btnExcluirBlocoH010"
        Me.btnExcluirBlocoH010.Size = New System.Drawing.Size(298, 22)
        Me.btnExcluirBlocoH010.Text = "Excluir Bloco H010 do Cálculo Selecionado"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(65, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 140
        Me.Label4.Text = "Inicial para Cálculo:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMarkupGeral
        '
        Me.txtMarkupGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarkupGeral.Location = New System.Drawing.Point(337, 23)
        Me.txtMarkupGeral.MaxLength = 0
        Me.txtMarkupGeral.Name = "txtMarkupGeral"
        Me.txtMarkupGeral.Size = New System.Drawing.Size(43, 20)
        Me.txtMarkupGeral.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblAnterior)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtFIN)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtINI)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 164)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(667, 107)
        Me.GroupBox1.TabIndex = 106
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Competências para o Cálculo:"
        '
        'lblAnterior
        '
        Me.lblAnterior.AutoSize = True
        Me.lblAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnterior.Location = New System.Drawing.Point(392, 26)
        Me.lblAnterior.Name = "lblAnterior"
        Me.lblAnterior.Size = New System.Drawing.Size(55, 13)
        Me.lblAnterior.TabIndex = 144
        Me.lblAnterior.Text = "99/9999"
        Me.lblAnterior.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(272, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 13)
        Me.Label7.TabIndex = 143
        Me.Label7.Text = "Último H010 Informado:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFIN
        '
        Me.txtFIN.CustomFormat = "MM/yyyy"
        Me.txtFIN.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtFIN.Location = New System.Drawing.Point(171, 48)
        Me.txtFIN.Name = "txtFIN"
        Me.txtFIN.ShowUpDown = True
        Me.txtFIN.Size = New System.Drawing.Size(75, 20)
        Me.txtFIN.TabIndex = 142
        Me.txtFIN.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(71, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 141
        Me.Label1.Text = "Final para Cálculo:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtINI
        '
        Me.txtINI.CustomFormat = "MM/yyyy"
        Me.txtINI.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtINI.Location = New System.Drawing.Point(171, 22)
        Me.txtINI.Name = "txtINI"
        Me.txtINI.ShowUpDown = True
        Me.txtINI.Size = New System.Drawing.Size(75, 20)
        Me.txtINI.TabIndex = 1
        Me.txtINI.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnHelpUltima)
        Me.GroupBox3.Controls.Add(Me.btnHelpMedia)
        Me.GroupBox3.Controls.Add(Me.btnHelpCMP)
        Me.GroupBox3.Controls.Add(Me.optCMP)
        Me.GroupBox3.Controls.Add(Me.btnSalvar)
        Me.GroupBox3.Controls.Add(Me.grpMarkup)
        Me.GroupBox3.Controls.Add(Me.optValUniUltimo)
        Me.GroupBox3.Controls.Add(Me.optValUniMedia)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 277)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(667, 211)
        Me.GroupBox3.TabIndex = 108
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Critério para Determinação do Valor do Estoque:"
        '
        'btnHelpUltima
        '
        Me.btnHelpUltima.AutoSize = True
        Me.btnHelpUltima.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnHelpUltima.Image = Global.TorreNo.My.Resources.Resources.Help
        Me.btnHelpUltima.Location = New System.Drawing.Point(429, 71)
        Me.btnHelpUltima.Name = "btnHelpUltima"
        Me.btnHelpUltima.Size = New System.Drawing.Size(22, 22)
        Me.btnHelpUltima.TabIndex = 145
        Me.btnHelpUltima.UseVisualStyleBackColor = True
        '
        'btnHelpMedia
        '
        Me.btnHelpMedia.AutoSize = True
        Me.btnHelpMedia.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnHelpMedia.Image = Global.TorreNo.My.Resources.Resources.Help
        Me.btnHelpMedia.Location = New System.Drawing.Point(429, 48)
        Me.btnHelpMedia.Name = "btnHelpMedia"
        Me.btnHelpMedia.Size = New System.Drawing.Size(22, 22)
        Me.btnHelpMedia.TabIndex = 144
        Me.btnHelpMedia.UseVisualStyleBackColor = True
        '
        'btnHelpCMP
        '
        Me.btnHelpCMP.AutoSize = True
        Me.btnHelpCMP.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnHelpCMP.Image = Global.TorreNo.My.Resources.Resources.Help
        Me.btnHelpCMP.Location = New System.Drawing.Point(267, 25)
        Me.btnHelpCMP.Name = "btnHelpCMP"
        Me.btnHelpCMP.Size = New System.Drawing.Size(22, 22)
        Me.btnHelpCMP.TabIndex = 143
        Me.btnHelpCMP.UseVisualStyleBackColor = True
        '
        'optCMP
        '
        Me.optCMP.AutoSize = True
        Me.optCMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCMP.Location = New System.Drawing.Point(19, 28)
        Me.optCMP.Name = "optCMP"
        Me.optCMP.Size = New System.Drawing.Size(242, 17)
        Me.optCMP.TabIndex = 142
        Me.optCMP.TabStop = True
        Me.optCMP.Text = "Considerar o Custo Médio das Compras (CMP)"
        Me.optCMP.UseVisualStyleBackColor = True
        '
        'btnSalvar
        '
        Me.btnSalvar.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnSalvar.Location = New System.Drawing.Point(457, 14)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(204, 31)
        Me.btnSalvar.TabIndex = 110
        Me.btnSalvar.Text = "Salvar Parâmetros do Cálculo"
        Me.btnSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'grpMarkup
        '
        Me.grpMarkup.Controls.Add(Me.Label5)
        Me.grpMarkup.Controls.Add(Me.txtMarkupDefault)
        Me.grpMarkup.Controls.Add(Me.Label3)
        Me.grpMarkup.Controls.Add(Me.Label2)
        Me.grpMarkup.Controls.Add(Me.optMarkupSubGrupo)
        Me.grpMarkup.Controls.Add(Me.optMarkupGeral)
        Me.grpMarkup.Controls.Add(Me.txtMarkupGeral)
        Me.grpMarkup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMarkup.Location = New System.Drawing.Point(49, 106)
        Me.grpMarkup.Name = "grpMarkup"
        Me.grpMarkup.Size = New System.Drawing.Size(561, 94)
        Me.grpMarkup.TabIndex = 109
        Me.grpMarkup.TabStop = False
        Me.grpMarkup.Text = "Markup a ser Subtraido do Valor Unitário de Venda:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(466, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 144
        Me.Label5.Text = "(até 4 decimais)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMarkupDefault
        '
        Me.txtMarkupDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarkupDefault.Location = New System.Drawing.Point(417, 63)
        Me.txtMarkupDefault.MaxLength = 0
        Me.txtMarkupDefault.Name = "txtMarkupDefault"
        Me.txtMarkupDefault.Size = New System.Drawing.Size(43, 20)
        Me.txtMarkupDefault.TabIndex = 143
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(29, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(381, 13)
        Me.Label3.TabIndex = 142
        Me.Label3.Text = " Sub-Grupo dos Produtos, usando para produtos não classificados o default de:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(386, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 131
        Me.Label2.Text = "(até 4 decimais)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optMarkupSubGrupo
        '
        Me.optMarkupSubGrupo.AutoSize = True
        Me.optMarkupSubGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMarkupSubGrupo.Location = New System.Drawing.Point(19, 46)
        Me.optMarkupSubGrupo.Name = "optMarkupSubGrupo"
        Me.optMarkupSubGrupo.Size = New System.Drawing.Size(308, 17)
        Me.optMarkupSubGrupo.TabIndex = 1
        Me.optMarkupSubGrupo.TabStop = True
        Me.optMarkupSubGrupo.Text = "Considerar na Base para Custo Acima o Markup Definido no"
        Me.optMarkupSubGrupo.UseVisualStyleBackColor = True
        '
        'optMarkupGeral
        '
        Me.optMarkupGeral.AutoSize = True
        Me.optMarkupGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMarkupGeral.Location = New System.Drawing.Point(19, 23)
        Me.optMarkupGeral.Name = "optMarkupGeral"
        Me.optMarkupGeral.Size = New System.Drawing.Size(297, 17)
        Me.optMarkupGeral.TabIndex = 0
        Me.optMarkupGeral.TabStop = True
        Me.optMarkupGeral.Text = "Considerar na Base para Custo Acima o Markup Geral de:"
        Me.optMarkupGeral.UseVisualStyleBackColor = True
        '
        'optValUniUltimo
        '
        Me.optValUniUltimo.AutoSize = True
        Me.optValUniUltimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValUniUltimo.Location = New System.Drawing.Point(19, 74)
        Me.optValUniUltimo.Name = "optValUniUltimo"
        Me.optValUniUltimo.Size = New System.Drawing.Size(389, 17)
        Me.optValUniUltimo.TabIndex = 1
        Me.optValUniUltimo.TabStop = True
        Me.optValUniUltimo.Text = "Considerar o Último Valor Unitário de Venda no Período Subtraindo o Markup"
        Me.optValUniUltimo.UseVisualStyleBackColor = True
        '
        'optValUniMedia
        '
        Me.optValUniMedia.AutoSize = True
        Me.optValUniMedia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValUniMedia.Location = New System.Drawing.Point(19, 51)
        Me.optValUniMedia.Name = "optValUniMedia"
        Me.optValUniMedia.Size = New System.Drawing.Size(404, 17)
        Me.optValUniMedia.TabIndex = 0
        Me.optValUniMedia.TabStop = True
        Me.optValUniMedia.Text = "Considerar a Média do Valor Unitário de Venda no Período Subtraindo o Markup"
        Me.optValUniMedia.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(691, 120)
        Me.DataGridView1.TabIndex = 142
        '
        'frmTORROREXInvGestao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 496)
        Me.ControlBox = False
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTORROREXInvGestao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(INV) - Gestão do Cálculo do Inventário"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpMarkup.ResumeLayout(False)
        Me.grpMarkup.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtMarkupGeral As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtINI As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optValUniMedia As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optValUniUltimo As System.Windows.Forms.RadioButton
    Friend WithEvents grpMarkup As System.Windows.Forms.GroupBox
    Friend WithEvents optMarkupSubGrupo As System.Windows.Forms.RadioButton
    Friend WithEvents optMarkupGeral As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMarkupDefault As System.Windows.Forms.TextBox
    Friend WithEvents txtFIN As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents optCMP As System.Windows.Forms.RadioButton
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblAnterior As System.Windows.Forms.Label
    Friend WithEvents btnHelpUltima As System.Windows.Forms.Button
    Friend WithEvents btnHelpMedia As System.Windows.Forms.Button
    Friend WithEvents btnHelpCMP As System.Windows.Forms.Button
    Friend WithEvents mnuOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnCalcular As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReabrirCalculo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnVisualizarCalculo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnGerarBlocoH010 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcluirBlocoH010 As System.Windows.Forms.ToolStripMenuItem
End Class
