<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TORROREXDetalhamento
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
        Me.dataGridDet = New System.Windows.Forms.DataGridView()
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblVisualizar = New System.Windows.Forms.ToolStripLabel()
        Me.cmbTipo = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcel = New System.Windows.Forms.ToolStripButton()
        Me.Filtros = New System.Windows.Forms.ToolStripSplitButton()
        Me.NUMDOC = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbxNumDoc = New System.Windows.Forms.ToolStripTextBox()
        Me.DTDOC = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbDatas = New System.Windows.Forms.ToolStripComboBox()
        Me.COD_ITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCodItem = New System.Windows.Forms.ToolStripTextBox()
        Me.CFOP = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbCFOP = New System.Windows.Forms.ToolStripComboBox()
        Me.CST_ICMS_DOC = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbICMS = New System.Windows.Forms.ToolStripComboBox()
        Me.CST_PISCOFINS = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbPISCOFINS = New System.Windows.Forms.ToolStripComboBox()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.btnLimparFiltro = New System.Windows.Forms.ToolStripButton()
        Me.ckbDevolucoes = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTotalLinhas = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        CType(Me.dataGridDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dataGridDet
        '
        Me.dataGridDet.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.dataGridDet.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dataGridDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridDet.Location = New System.Drawing.Point(12, 56)
        Me.dataGridDet.Name = "dataGridDet"
        Me.dataGridDet.Size = New System.Drawing.Size(1011, 329)
        Me.dataGridDet.TabIndex = 1
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.lblVisualizar, Me.cmbTipo, Me.ToolStripSeparator2, Me.btnExcel, Me.Filtros, Me.btnRefresh, Me.btnLimparFiltro})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(1035, 25)
        Me.ToolBar1.TabIndex = 131
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "Sair"
        Me.btnSair.ToolTipText = "Sair "
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'lblVisualizar
        '
        Me.lblVisualizar.Name = "lblVisualizar"
        Me.lblVisualizar.Size = New System.Drawing.Size(59, 22)
        Me.lblVisualizar.Text = "Visualizar:"
        '
        'cmbTipo
        '
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.Items.AddRange(New Object() {"ECF", "SAT", "NFE", "NFC-e", "CTE", "NF1"})
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcel
        '
        Me.btnExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExcel.Text = "Exportar para Excel"
        Me.btnExcel.ToolTipText = "Exportar para Excel"
        '
        'Filtros
        '
        Me.Filtros.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Filtros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NUMDOC, Me.DTDOC, Me.COD_ITEM, Me.CFOP, Me.CST_ICMS_DOC, Me.CST_PISCOFINS})
        Me.Filtros.Image = My.Resources.Resources.PropertiesHS
        Me.Filtros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Filtros.Name = "Filtros"
        Me.Filtros.Size = New System.Drawing.Size(32, 22)
        Me.Filtros.Text = "Filtros"
        '
        'NUMDOC
        '
        Me.NUMDOC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbxNumDoc})
        Me.NUMDOC.Name = "NUMDOC"
        Me.NUMDOC.Size = New System.Drawing.Size(158, 22)
        Me.NUMDOC.Text = "NUM_DOC"
        '
        'tbxNumDoc
        '
        Me.tbxNumDoc.Name = "tbxNumDoc"
        Me.tbxNumDoc.Size = New System.Drawing.Size(100, 23)
        '
        'DTDOC
        '
        Me.DTDOC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmbDatas})
        Me.DTDOC.Name = "DTDOC"
        Me.DTDOC.Size = New System.Drawing.Size(158, 22)
        Me.DTDOC.Text = "DT_DOC"
        '
        'cmbDatas
        '
        Me.cmbDatas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDatas.Name = "cmbDatas"
        Me.cmbDatas.Size = New System.Drawing.Size(121, 23)
        '
        'COD_ITEM
        '
        Me.COD_ITEM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCodItem})
        Me.COD_ITEM.Name = "COD_ITEM"
        Me.COD_ITEM.Size = New System.Drawing.Size(158, 22)
        Me.COD_ITEM.Text = "COD_ITEM"
        '
        'txtCodItem
        '
        Me.txtCodItem.Name = "txtCodItem"
        Me.txtCodItem.Size = New System.Drawing.Size(100, 23)
        '
        'CFOP
        '
        Me.CFOP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmbCFOP})
        Me.CFOP.Name = "CFOP"
        Me.CFOP.Size = New System.Drawing.Size(158, 22)
        Me.CFOP.Text = "CFOP"
        '
        'cmbCFOP
        '
        Me.cmbCFOP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCFOP.Name = "cmbCFOP"
        Me.cmbCFOP.Size = New System.Drawing.Size(121, 23)
        '
        'CST_ICMS_DOC
        '
        Me.CST_ICMS_DOC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmbICMS})
        Me.CST_ICMS_DOC.Name = "CST_ICMS_DOC"
        Me.CST_ICMS_DOC.Size = New System.Drawing.Size(158, 22)
        Me.CST_ICMS_DOC.Text = "CST_ICMS_DOC"
        '
        'cmbICMS
        '
        Me.cmbICMS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbICMS.Name = "cmbICMS"
        Me.cmbICMS.Size = New System.Drawing.Size(121, 23)
        '
        'CST_PISCOFINS
        '
        Me.CST_PISCOFINS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmbPISCOFINS})
        Me.CST_PISCOFINS.Name = "CST_PISCOFINS"
        Me.CST_PISCOFINS.Size = New System.Drawing.Size(158, 22)
        Me.CST_PISCOFINS.Text = "CST_PISCOFINS"
        '
        'cmbPISCOFINS
        '
        Me.cmbPISCOFINS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPISCOFINS.Name = "cmbPISCOFINS"
        Me.cmbPISCOFINS.Size = New System.Drawing.Size(121, 23)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Atualizar"
        '
        'btnLimparFiltro
        '
        Me.btnLimparFiltro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLimparFiltro.Image = My.Resources.Resources.Edit_UndoHS
        Me.btnLimparFiltro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLimparFiltro.Name = "btnLimparFiltro"
        Me.btnLimparFiltro.Size = New System.Drawing.Size(23, 22)
        Me.btnLimparFiltro.Text = "Limpar Filtros"
        '
        'ckbDevolucoes
        '
        Me.ckbDevolucoes.AutoSize = True
        Me.ckbDevolucoes.Location = New System.Drawing.Point(12, 33)
        Me.ckbDevolucoes.Name = "ckbDevolucoes"
        Me.ckbDevolucoes.Size = New System.Drawing.Size(83, 17)
        Me.ckbDevolucoes.TabIndex = 132
        Me.ckbDevolucoes.Text = "Devoluções"
        Me.ckbDevolucoes.UseVisualStyleBackColor = True
        Me.ckbDevolucoes.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 394)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 16)
        Me.Label1.TabIndex = 133
        Me.Label1.Text = "Total de linhas:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 415)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(194, 16)
        Me.Label2.TabIndex = 134
        Me.Label2.Text = "Total do filtro selecionado:"
        '
        'lblTotalLinhas
        '
        Me.lblTotalLinhas.AutoSize = True
        Me.lblTotalLinhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalLinhas.Location = New System.Drawing.Point(257, 394)
        Me.lblTotalLinhas.Name = "lblTotalLinhas"
        Me.lblTotalLinhas.Size = New System.Drawing.Size(59, 16)
        Me.lblTotalLinhas.TabIndex = 135
        Me.lblTotalLinhas.Text = "R$ 0,00"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(257, 415)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(59, 16)
        Me.lblTotal.TabIndex = 136
        Me.lblTotal.Text = "R$ 0,00"
        '
        'TORROREXDetalhamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1035, 440)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblTotalLinhas)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ckbDevolucoes)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.dataGridDet)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TORROREXDetalhamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Detalhamento de Itens"
        CType(Me.dataGridDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dataGridDet As DataGridView
    Friend WithEvents ToolBar1 As ToolStrip
    Friend WithEvents btnSair As ToolStripButton
    Friend WithEvents lblVisualizar As ToolStripLabel
    Friend WithEvents cmbTipo As ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btnExcel As ToolStripButton
    Friend WithEvents ckbDevolucoes As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblTotalLinhas As Label
    Friend WithEvents lblTotal As Label
    Friend WithEvents btnLimparFiltro As ToolStripButton
    Friend WithEvents Filtros As ToolStripSplitButton
    Friend WithEvents NUMDOC As ToolStripMenuItem
    Friend WithEvents tbxNumDoc As ToolStripTextBox
    Friend WithEvents DTDOC As ToolStripMenuItem
    Friend WithEvents cmbDatas As ToolStripComboBox
    Friend WithEvents COD_ITEM As ToolStripMenuItem
    Friend WithEvents txtCodItem As ToolStripTextBox
    Friend WithEvents CFOP As ToolStripMenuItem
    Friend WithEvents cmbCFOP As ToolStripComboBox
    Friend WithEvents CST_ICMS_DOC As ToolStripMenuItem
    Friend WithEvents cmbICMS As ToolStripComboBox
    Friend WithEvents CST_PISCOFINS As ToolStripMenuItem
    Friend WithEvents cmbPISCOFINS As ToolStripComboBox
    Friend WithEvents btnRefresh As ToolStripButton
End Class
