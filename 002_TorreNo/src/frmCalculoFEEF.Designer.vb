<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculoFEEF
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbCalculo = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnCaclcularFEEF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.dtg = New System.Windows.Forms.DataGridView()
        Me.GbTrimestreAnt = New System.Windows.Forms.GroupBox()
        Me.txtTotaldtgTrimestreAnterior = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtgTrimestreAnterior = New System.Windows.Forms.DataGridView()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.txtTotaldtg = New System.Windows.Forms.TextBox()
        Me.GbTrimestreAtual = New System.Windows.Forms.GroupBox()
        Me.txtTotaldtgTrimestreAtual = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtgTrimestreAtual = New System.Windows.Forms.DataGridView()
        Me.GbCalculoFEEF = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtICMS = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFeef = New System.Windows.Forms.TextBox()
        Me.GdFeefTrimestre = New System.Windows.Forms.GroupBox()
        Me.txtTotalTrimestreFeef = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtgFEEFTrimestreAtual = New System.Windows.Forms.DataGridView()
        Me.gbFeef = New System.Windows.Forms.GroupBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnCadProd = New System.Windows.Forms.Button()
        Me.ToolBar1.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbTrimestreAnt.SuspendLayout()
        CType(Me.dtgTrimestreAnterior, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbTrimestreAtual.SuspendLayout()
        CType(Me.dtgTrimestreAtual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbCalculoFEEF.SuspendLayout()
        Me.GdFeefTrimestre.SuspendLayout()
        CType(Me.dtgFEEFTrimestreAtual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFeef.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.cmbCalculo, Me.ToolStripSeparator2, Me.btnRefresh, Me.ToolStripSeparator3, Me.BtnCaclcularFEEF, Me.ToolStripSeparator4, Me.btnSalvar, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.ToolStripSeparator6, Me.ToolStripSplitButton1})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(1230, 25)
        Me.ToolBar1.TabIndex = 128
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripLabel2.Text = "Opção de Cálculo :"
        '
        'cmbCalculo
        '
        Me.cmbCalculo.Name = "cmbCalculo"
        Me.cmbCalculo.Size = New System.Drawing.Size(121, 25)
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
        Me.btnRefresh.ToolTipText = "Visualizar Movimento Importado/Filtrado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'BtnCaclcularFEEF
        '
        Me.BtnCaclcularFEEF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnCaclcularFEEF.Image = My.Resources.Resources.compareversionsHS
        Me.BtnCaclcularFEEF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnCaclcularFEEF.Name = "BtnCaclcularFEEF"
        Me.BtnCaclcularFEEF.Size = New System.Drawing.Size(23, 22)
        Me.BtnCaclcularFEEF.Text = "Calcular FEEF"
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
        Me.btnSalvar.Text = "Salvar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImprimir, Me.btnExcel})
        Me.ToolStripSplitButton1.Image = My.Resources.Resources.OptionsHS
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        '
        'btnImprimir
        '
        Me.btnImprimir.Image = My.Resources.Resources.PrintHS
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(187, 22)
        Me.btnImprimir.Text = "1 - Imprimir Relatório"
        '
        'btnExcel
        '
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(187, 22)
        Me.btnExcel.Text = "Exportar para Excel"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(444, 3)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(67, 20)
        Me.dtpCompetencia.TabIndex = 184
        Me.dtpCompetencia.Value = New Date(2017, 2, 1, 0, 0, 0, 0)
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.AllowUserToOrderColumns = True
        Me.dtg.AllowUserToResizeColumns = False
        Me.dtg.AllowUserToResizeRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtg.DefaultCellStyle = DataGridViewCellStyle1
        Me.dtg.Location = New System.Drawing.Point(1, 29)
        Me.dtg.Name = "dtg"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtg.Size = New System.Drawing.Size(1229, 372)
        Me.dtg.TabIndex = 185
        '
        'GbTrimestreAnt
        '
        Me.GbTrimestreAnt.Controls.Add(Me.txtTotaldtgTrimestreAnterior)
        Me.GbTrimestreAnt.Controls.Add(Me.Label4)
        Me.GbTrimestreAnt.Controls.Add(Me.dtgTrimestreAnterior)
        Me.GbTrimestreAnt.Location = New System.Drawing.Point(76, 425)
        Me.GbTrimestreAnt.Name = "GbTrimestreAnt"
        Me.GbTrimestreAnt.Size = New System.Drawing.Size(225, 169)
        Me.GbTrimestreAnt.TabIndex = 186
        Me.GbTrimestreAnt.TabStop = False
        Me.GbTrimestreAnt.Text = "ICMS Trimestre Ano Anteriror"
        '
        'txtTotaldtgTrimestreAnterior
        '
        Me.txtTotaldtgTrimestreAnterior.Location = New System.Drawing.Point(48, 138)
        Me.txtTotaldtgTrimestreAnterior.Name = "txtTotaldtgTrimestreAnterior"
        Me.txtTotaldtgTrimestreAnterior.Size = New System.Drawing.Size(171, 20)
        Me.txtTotaldtgTrimestreAnterior.TabIndex = 192
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 191
        Me.Label4.Text = "Total :"
        '
        'dtgTrimestreAnterior
        '
        Me.dtgTrimestreAnterior.AllowUserToAddRows = False
        Me.dtgTrimestreAnterior.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgTrimestreAnterior.Location = New System.Drawing.Point(8, 36)
        Me.dtgTrimestreAnterior.Name = "dtgTrimestreAnterior"
        Me.dtgTrimestreAnterior.Size = New System.Drawing.Size(211, 96)
        Me.dtgTrimestreAnterior.TabIndex = 1
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(994, 410)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(37, 13)
        Me.lblTotal.TabIndex = 187
        Me.lblTotal.Text = "Total :"
        '
        'txtTotaldtg
        '
        Me.txtTotaldtg.Location = New System.Drawing.Point(1039, 407)
        Me.txtTotaldtg.Name = "txtTotaldtg"
        Me.txtTotaldtg.Size = New System.Drawing.Size(191, 20)
        Me.txtTotaldtg.TabIndex = 188
        '
        'GbTrimestreAtual
        '
        Me.GbTrimestreAtual.Controls.Add(Me.txtTotaldtgTrimestreAtual)
        Me.GbTrimestreAtual.Controls.Add(Me.Label5)
        Me.GbTrimestreAtual.Controls.Add(Me.dtgTrimestreAtual)
        Me.GbTrimestreAtual.Location = New System.Drawing.Point(307, 425)
        Me.GbTrimestreAtual.Name = "GbTrimestreAtual"
        Me.GbTrimestreAtual.Size = New System.Drawing.Size(222, 169)
        Me.GbTrimestreAtual.TabIndex = 187
        Me.GbTrimestreAtual.TabStop = False
        Me.GbTrimestreAtual.Text = "ICMS Trimestre Atual"
        '
        'txtTotaldtgTrimestreAtual
        '
        Me.txtTotaldtgTrimestreAtual.Location = New System.Drawing.Point(45, 138)
        Me.txtTotaldtgTrimestreAtual.Name = "txtTotaldtgTrimestreAtual"
        Me.txtTotaldtgTrimestreAtual.Size = New System.Drawing.Size(171, 20)
        Me.txtTotaldtgTrimestreAtual.TabIndex = 192
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(2, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 191
        Me.Label5.Text = "Total :"
        '
        'dtgTrimestreAtual
        '
        Me.dtgTrimestreAtual.AllowUserToAddRows = False
        Me.dtgTrimestreAtual.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgTrimestreAtual.Location = New System.Drawing.Point(5, 36)
        Me.dtgTrimestreAtual.Name = "dtgTrimestreAtual"
        Me.dtgTrimestreAtual.Size = New System.Drawing.Size(211, 96)
        Me.dtgTrimestreAtual.TabIndex = 0
        '
        'GbCalculoFEEF
        '
        Me.GbCalculoFEEF.Controls.Add(Me.Label1)
        Me.GbCalculoFEEF.Controls.Add(Me.txtICMS)
        Me.GbCalculoFEEF.Location = New System.Drawing.Point(763, 425)
        Me.GbCalculoFEEF.Name = "GbCalculoFEEF"
        Me.GbCalculoFEEF.Size = New System.Drawing.Size(210, 169)
        Me.GbCalculoFEEF.TabIndex = 188
        Me.GbCalculoFEEF.TabStop = False
        Me.GbCalculoFEEF.Text = "Cálculo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 45)
        Me.Label1.TabIndex = 190
        Me.Label1.Text = "(ICMS Trimestre Anterior) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "(FEEF Trimestre)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtICMS
        '
        Me.txtICMS.Location = New System.Drawing.Point(20, 98)
        Me.txtICMS.Name = "txtICMS"
        Me.txtICMS.Size = New System.Drawing.Size(162, 20)
        Me.txtICMS.TabIndex = 189
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(83, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 15)
        Me.Label2.TabIndex = 192
        Me.Label2.Text = "FEEF"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFeef
        '
        Me.txtFeef.Location = New System.Drawing.Point(27, 96)
        Me.txtFeef.Name = "txtFeef"
        Me.txtFeef.Size = New System.Drawing.Size(162, 20)
        Me.txtFeef.TabIndex = 191
        '
        'GdFeefTrimestre
        '
        Me.GdFeefTrimestre.Controls.Add(Me.txtTotalTrimestreFeef)
        Me.GdFeefTrimestre.Controls.Add(Me.Label3)
        Me.GdFeefTrimestre.Controls.Add(Me.dtgFEEFTrimestreAtual)
        Me.GdFeefTrimestre.Location = New System.Drawing.Point(535, 425)
        Me.GdFeefTrimestre.Name = "GdFeefTrimestre"
        Me.GdFeefTrimestre.Size = New System.Drawing.Size(222, 169)
        Me.GdFeefTrimestre.TabIndex = 191
        Me.GdFeefTrimestre.TabStop = False
        Me.GdFeefTrimestre.Text = "FEEF Trimestre"
        '
        'txtTotalTrimestreFeef
        '
        Me.txtTotalTrimestreFeef.Location = New System.Drawing.Point(45, 138)
        Me.txtTotalTrimestreFeef.Name = "txtTotalTrimestreFeef"
        Me.txtTotalTrimestreFeef.Size = New System.Drawing.Size(171, 20)
        Me.txtTotalTrimestreFeef.TabIndex = 190
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 141)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 189
        Me.Label3.Text = "Total :"
        '
        'dtgFEEFTrimestreAtual
        '
        Me.dtgFEEFTrimestreAtual.AllowUserToAddRows = False
        Me.dtgFEEFTrimestreAtual.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgFEEFTrimestreAtual.Location = New System.Drawing.Point(5, 34)
        Me.dtgFEEFTrimestreAtual.Name = "dtgFEEFTrimestreAtual"
        Me.dtgFEEFTrimestreAtual.Size = New System.Drawing.Size(211, 96)
        Me.dtgFEEFTrimestreAtual.TabIndex = 0
        '
        'gbFeef
        '
        Me.gbFeef.Controls.Add(Me.btnHelp)
        Me.gbFeef.Controls.Add(Me.Label2)
        Me.gbFeef.Controls.Add(Me.txtFeef)
        Me.gbFeef.Location = New System.Drawing.Point(979, 427)
        Me.gbFeef.Name = "gbFeef"
        Me.gbFeef.Size = New System.Drawing.Size(210, 163)
        Me.gbFeef.TabIndex = 191
        Me.gbFeef.TabStop = False
        Me.gbFeef.Text = "Valor a Recolher"
        '
        'btnHelp
        '
        Me.btnHelp.Image = My.Resources.Resources.Help
        Me.btnHelp.Location = New System.Drawing.Point(130, 46)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(22, 22)
        Me.btnHelp.TabIndex = 193
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnCadProd
        '
        Me.btnCadProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCadProd.Image = My.Resources.Resources.GotoShortcutsHS
        Me.btnCadProd.Location = New System.Drawing.Point(1107, 1)
        Me.btnCadProd.Name = "btnCadProd"
        Me.btnCadProd.Size = New System.Drawing.Size(115, 26)
        Me.btnCadProd.TabIndex = 192
        Me.btnCadProd.Text = "Cadastro Produto"
        Me.btnCadProd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCadProd.UseVisualStyleBackColor = True
        '
        'frmCalculoFEEF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1230, 602)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCadProd)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.gbFeef)
        Me.Controls.Add(Me.GdFeefTrimestre)
        Me.Controls.Add(Me.GbCalculoFEEF)
        Me.Controls.Add(Me.GbTrimestreAtual)
        Me.Controls.Add(Me.txtTotaldtg)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.GbTrimestreAnt)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.ToolBar1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalculoFEEF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fundo Estadual de Equilíbrio Fiscal (FEEF)"
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbTrimestreAnt.ResumeLayout(False)
        Me.GbTrimestreAnt.PerformLayout()
        CType(Me.dtgTrimestreAnterior, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbTrimestreAtual.ResumeLayout(False)
        Me.GbTrimestreAtual.PerformLayout()
        CType(Me.dtgTrimestreAtual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbCalculoFEEF.ResumeLayout(False)
        Me.GbCalculoFEEF.PerformLayout()
        Me.GdFeefTrimestre.ResumeLayout(False)
        Me.GdFeefTrimestre.PerformLayout()
        CType(Me.dtgFEEFTrimestreAtual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFeef.ResumeLayout(False)
        Me.gbFeef.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbCalculo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents GbTrimestreAnt As System.Windows.Forms.GroupBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtTotaldtg As System.Windows.Forms.TextBox
    Friend WithEvents GbTrimestreAtual As System.Windows.Forms.GroupBox
    Friend WithEvents GbCalculoFEEF As System.Windows.Forms.GroupBox
    Friend WithEvents dtgTrimestreAnterior As System.Windows.Forms.DataGridView
    Friend WithEvents dtgTrimestreAtual As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtICMS As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFeef As System.Windows.Forms.TextBox
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BtnCaclcularFEEF As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtTotaldtgTrimestreAnterior As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTotaldtgTrimestreAtual As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GdFeefTrimestre As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalTrimestreFeef As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtgFEEFTrimestreAtual As System.Windows.Forms.DataGridView
    Friend WithEvents gbFeef As System.Windows.Forms.GroupBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCadProd As System.Windows.Forms.Button
End Class
