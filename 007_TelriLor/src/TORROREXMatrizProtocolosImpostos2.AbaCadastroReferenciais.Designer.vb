Partial Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer. 
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TORROREXMatrizProtocolosImpostos2))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'cmbTipoAcordo
        '
        Me.cmbTipoAcordo.FormattingEnabled = True
        Me.cmbTipoAcordo.Location = New System.Drawing.Point(401, 20)
        Me.cmbTipoAcordo.Name = "cmbTipoAcordo"
        Me.cmbTipoAcordo.Size = New System.Drawing.Size(121, 21)
        Me.cmbTipoAcordo.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(326, 27)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(71, 13)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "Tipo Acordo :"
        '
        'txtVigenciaFinal
        '
        Me.txtVigenciaFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaFinal.Location = New System.Drawing.Point(627, 48)
        Me.txtVigenciaFinal.Name = "txtVigenciaFinal"
        Me.txtVigenciaFinal.Size = New System.Drawing.Size(155, 20)
        Me.txtVigenciaFinal.TabIndex = 10
        '
        'txtVigenciaInicio
        '
        Me.txtVigenciaInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicio.Location = New System.Drawing.Point(627, 21)
        Me.txtVigenciaInicio.Name = "txtVigenciaInicio"
        Me.txtVigenciaInicio.Size = New System.Drawing.Size(155, 20)
        Me.txtVigenciaInicio.TabIndex = 9
        '
        'txtLinkWeb
        '
        Me.txtLinkWeb.Location = New System.Drawing.Point(45, 74)
        Me.txtLinkWeb.Name = "txtLinkWeb"
        Me.txtLinkWeb.Size = New System.Drawing.Size(737, 20)
        Me.txtLinkWeb.TabIndex = 7
        '
        'txtLeiICMSOpeInterEstProtoc
        '
        Me.txtLeiICMSOpeInterEstProtoc.Location = New System.Drawing.Point(70, 47)
        Me.txtLeiICMSOpeInterEstProtoc.Name = "txtLeiICMSOpeInterEstProtoc"
        Me.txtLeiICMSOpeInterEstProtoc.Size = New System.Drawing.Size(452, 20)
        Me.txtLeiICMSOpeInterEstProtoc.TabIndex = 6
        '
        'txtProtocolo
        '
        Me.txtProtocolo.Location = New System.Drawing.Point(70, 20)
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.Size = New System.Drawing.Size(224, 20)
        Me.txtProtocolo.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(539, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Vigência Final :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(539, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Vigência Inicio :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Link :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Descrição :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Protocolo :"
        '
        'TabCadastroUF
        '
        Me.TabCadastroUF.Controls.Add(Me.lblContUF)
        Me.TabCadastroUF.Controls.Add(Me.GroupBox7)
        Me.TabCadastroUF.Controls.Add(Me.ToolStrip1)
        Me.TabCadastroUF.Controls.Add(Me.dtgProtocolos)
        Me.TabCadastroUF.Location = New System.Drawing.Point(4, 22)
        Me.TabCadastroUF.Name = "TabCadastroUF"
        Me.TabCadastroUF.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastroUF.Size = New System.Drawing.Size(1262, 658)
        Me.TabCadastroUF.TabIndex = 1
        Me.TabCadastroUF.Text = "Cadastro UF"
        Me.TabCadastroUF.UseVisualStyleBackColor = True
        '
        'lblContUF
        '
        Me.lblContUF.AutoSize = True
        Me.lblContUF.Location = New System.Drawing.Point(1093, 15)
        Me.lblContUF.Name = "lblContUF"
        Me.lblContUF.Size = New System.Drawing.Size(83, 13)
        Me.lblContUF.TabIndex = 155
        Me.lblContUF.Text = "Qtde Registros :"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.LBMultiplos)
        Me.GroupBox7.Controls.Add(Me.DataGridView6)
        Me.GroupBox7.Controls.Add(Me.DataGridView2)
        Me.GroupBox7.Location = New System.Drawing.Point(758, 170)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(447, 342)
        Me.GroupBox7.TabIndex = 135
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Invisiveis"
        Me.GroupBox7.Visible = False
        '
        'LBMultiplos
        '
        Me.LBMultiplos.FormattingEnabled = True
        Me.LBMultiplos.Location = New System.Drawing.Point(6, 232)
        Me.LBMultiplos.Name = "LBMultiplos"
        Me.LBMultiplos.Size = New System.Drawing.Size(426, 95)
        Me.LBMultiplos.TabIndex = 133
        '
        'DataGridView6
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView6.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView6.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView6.Location = New System.Drawing.Point(6, 114)
        Me.DataGridView6.Name = "DataGridView6"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView6.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView6.Size = New System.Drawing.Size(426, 112)
        Me.DataGridView6.TabIndex = 132
        '
        'DataGridView2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView2.Location = New System.Drawing.Point(6, 19)
        Me.DataGridView2.Name = "DataGridView2"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView2.Size = New System.Drawing.Size(426, 89)
        Me.DataGridView2.TabIndex = 131
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSairUF, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.txtPesquisarProtocoloUF, Me.ToolStripSeparator2, Me.btnRefreshUF, Me.ToolStripSeparator3, Me.btnNovoUF, Me.ToolStripSeparator5, Me.btnSalvarUF, Me.ToolStripSeparator8, Me.btnExcluirUF, Me.ToolStripSeparator9, Me.btnTemplateUF, Me.btnExportExcelUF, Me.btnUploadExcelUF})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(498, 25)
        Me.ToolStrip1.TabIndex = 11
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSairUF
        '
        Me.btnSairUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairUF.Image = CType(resources.GetObject("btnSairUF.Image"), System.Drawing.Image)
        Me.btnSairUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairUF.Name = "btnSairUF"
        Me.btnSairUF.Size = New System.Drawing.Size(23, 22)
        Me.btnSairUF.Text = "ToolStripButton4"
        Me.btnSairUF.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripLabel2.Text = "Pesquisa Protocolo :"
        Me.ToolStripLabel2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtPesquisarProtocoloUF
        '
        Me.txtPesquisarProtocoloUF.AutoSize = False
        Me.txtPesquisarProtocoloUF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisarProtocoloUF.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPesquisarProtocoloUF.MaxLength = 18
        Me.txtPesquisarProtocoloUF.Name = "txtPesquisarProtocoloUF"
        Me.txtPesquisarProtocoloUF.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshUF
        '
        Me.btnRefreshUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshUF.Image = CType(resources.GetObject("btnRefreshUF.Image"), System.Drawing.Image)
        Me.btnRefreshUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshUF.Name = "btnRefreshUF"
        Me.btnRefreshUF.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshUF.Text = "ToolStripButton1"
        Me.btnRefreshUF.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoUF
        '
        Me.btnNovoUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoUF.Image = CType(resources.GetObject("btnNovoUF.Image"), System.Drawing.Image)
        Me.btnNovoUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoUF.Name = "btnNovoUF"
        Me.btnNovoUF.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoUF.Text = "Novo Registro"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvarUF
        '
        Me.btnSalvarUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarUF.Image = CType(resources.GetObject("btnSalvarUF.Image"), System.Drawing.Image)
        Me.btnSalvarUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarUF.Name = "btnSalvarUF"
        Me.btnSalvarUF.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarUF.Text = "ToolStripButton1"
        Me.btnSalvarUF.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluirUF
        '
        Me.btnExcluirUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirUF.Image = CType(resources.GetObject("btnExcluirUF.Image"), System.Drawing.Image)
        Me.btnExcluirUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirUF.Name = "btnExcluirUF"
        Me.btnExcluirUF.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirUF.Text = "ToolStripButton1"
        Me.btnExcluirUF.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'btnTemplateUF
        '
        Me.btnTemplateUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTemplateUF.Image = Global.TelriLor.My.Resources.Resources.PageUpHS1
        Me.btnTemplateUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTemplateUF.Name = "btnTemplateUF"
        Me.btnTemplateUF.Size = New System.Drawing.Size(23, 22)
        Me.btnTemplateUF.Text = "Template para Importação"
        '
        'btnExportExcelUF
        '
        Me.btnExportExcelUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcelUF.Image = CType(resources.GetObject("btnExportExcelUF.Image"), System.Drawing.Image)
        Me.btnExportExcelUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcelUF.Name = "btnExportExcelUF"
        Me.btnExportExcelUF.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcelUF.Text = "ToolStripButton2"
        Me.btnExportExcelUF.ToolTipText = "Exportar para Excel"
        '
        'btnUploadExcelUF
        '
        Me.btnUploadExcelUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcelUF.Image = CType(resources.GetObject("btnUploadExcelUF.Image"), System.Drawing.Image)
        Me.btnUploadExcelUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcelUF.Name = "btnUploadExcelUF"
        Me.btnUploadExcelUF.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcelUF.Text = "ToolStripButton1"
        Me.btnUploadExcelUF.ToolTipText = "Importar do Excel"
        '
        'dtgProtocolos
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgProtocolos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dtgProtocolos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgProtocolos.DefaultCellStyle = DataGridViewCellStyle8
        Me.dtgProtocolos.Location = New System.Drawing.Point(16, 155)
        Me.dtgProtocolos.Name = "dtgProtocolos"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgProtocolos.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dtgProtocolos.Size = New System.Drawing.Size(360, 371)
        Me.dtgProtocolos.TabIndex = 1
        '
        'TabCadastroReferenciais
        '
        Me.TabCadastroReferenciais.Controls.Add(Me.lblContReferenciais)
        Me.TabCadastroReferenciais.Controls.Add(Me.chkRefAssociados)
        Me.TabCadastroReferenciais.Controls.Add(Me.ToolStrip2)
        Me.TabCadastroReferenciais.Controls.Add(Me.DataGridView4)
        Me.TabCadastroReferenciais.Controls.Add(Me.dtgProtocolosRef)
        Me.TabCadastroReferenciais.Controls.Add(Me.GroupBox1)
        Me.TabCadastroReferenciais.Location = New System.Drawing.Point(4, 22)
        Me.TabCadastroReferenciais.Name = "TabCadastroReferenciais"
        Me.TabCadastroReferenciais.Size = New System.Drawing.Size(1262, 658)
        Me.TabCadastroReferenciais.TabIndex = 2
        Me.TabCadastroReferenciais.Text = "Cadastro Referenciais"
        Me.TabCadastroReferenciais.UseVisualStyleBackColor = True
        '
        'lblContReferenciais
        '
        Me.lblContReferenciais.AutoSize = True
        Me.lblContReferenciais.Location = New System.Drawing.Point(1093, 15)
        Me.lblContReferenciais.Name = "lblContReferenciais"
        Me.lblContReferenciais.Size = New System.Drawing.Size(83, 13)
        Me.lblContReferenciais.TabIndex = 156
        Me.lblContReferenciais.Text = "Qtde Registros :"
        '
        'chkRefAssociados
        '
        Me.chkRefAssociados.AutoSize = True
        Me.chkRefAssociados.Location = New System.Drawing.Point(527, 8)
        Me.chkRefAssociados.Name = "chkRefAssociados"
        Me.chkRefAssociados.Size = New System.Drawing.Size(193, 17)
        Me.chkRefAssociados.TabIndex = 12
        Me.chkRefAssociados.Text = "Exibir Referenciais Não Associados"
        Me.chkRefAssociados.UseVisualStyleBackColor = True
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSairRef, Me.ToolStripSeparator12, Me.ToolStripLabel3, Me.txtPesquisaProtocoloRef, Me.ToolStripSeparator13, Me.btnRefreshRef, Me.ToolStripSeparator14, Me.btnNovoRef, Me.ToolStripSeparator15, Me.btnSalvarRef, Me.ToolStripSeparator16, Me.btnExcluirRef, Me.ToolStripSeparator17, Me.btnTemplateRef, Me.btnExportExcelRef, Me.btnUploadExcelRef})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(498, 25)
        Me.ToolStrip2.TabIndex = 11
        Me.ToolStrip2.Text = "ToolStrip1"
        '
        'btnSairRef
        '
        Me.btnSairRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairRef.Image = CType(resources.GetObject("btnSairRef.Image"), System.Drawing.Image)
        Me.btnSairRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairRef.Name = "btnSairRef"
        Me.btnSairRef.Size = New System.Drawing.Size(23, 22)
        Me.btnSairRef.Text = "ToolStripButton4"
        Me.btnSairRef.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripLabel3.Text = "Pesquisa Protocolo :"
        Me.ToolStripLabel3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtPesquisaProtocoloRef
        '
        Me.txtPesquisaProtocoloRef.AutoSize = False
        Me.txtPesquisaProtocoloRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisaProtocoloRef.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPesquisaProtocoloRef.MaxLength = 18
        Me.txtPesquisaProtocoloRef.Name = "txtPesquisaProtocoloRef"
        Me.txtPesquisaProtocoloRef.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshRef
        '
        Me.btnRefreshRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshRef.Image = CType(resources.GetObject("btnRefreshRef.Image"), System.Drawing.Image)
        Me.btnRefreshRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshRef.Name = "btnRefreshRef"
        Me.btnRefreshRef.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshRef.Text = "ToolStripButton1"
        Me.btnRefreshRef.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoRef
        '
        Me.btnNovoRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoRef.Image = CType(resources.GetObject("btnNovoRef.Image"), System.Drawing.Image)
        Me.btnNovoRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoRef.Name = "btnNovoRef"
        Me.btnNovoRef.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoRef.Text = "Novo Registro"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvarRef
        '
        Me.btnSalvarRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarRef.Image = CType(resources.GetObject("btnSalvarRef.Image"), System.Drawing.Image)
        Me.btnSalvarRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarRef.Name = "btnSalvarRef"
        Me.btnSalvarRef.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarRef.Text = "ToolStripButton1"
        Me.btnSalvarRef.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluirRef
        '
        Me.btnExcluirRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirRef.Image = CType(resources.GetObject("btnExcluirRef.Image"), System.Drawing.Image)
        Me.btnExcluirRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirRef.Name = "btnExcluirRef"
        Me.btnExcluirRef.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirRef.Text = "ToolStripButton1"
        Me.btnExcluirRef.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'btnTemplateRef
        '
        Me.btnTemplateRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTemplateRef.Image = Global.TelriLor.My.Resources.Resources.PageUpHS1
        Me.btnTemplateRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTemplateRef.Name = "btnTemplateRef"
        Me.btnTemplateRef.Size = New System.Drawing.Size(23, 22)
        Me.btnTemplateRef.Text = "Template para Importação"
        '
        'btnExportExcelRef
        '
        Me.btnExportExcelRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcelRef.Image = CType(resources.GetObject("btnExportExcelRef.Image"), System.Drawing.Image)
        Me.btnExportExcelRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcelRef.Name = "btnExportExcelRef"
        Me.btnExportExcelRef.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcelRef.Text = "ToolStripButton2"
        Me.btnExportExcelRef.ToolTipText = "Exportar para Excel"
        '
        'btnUploadExcelRef
        '
        Me.btnUploadExcelRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcelRef.Image = CType(resources.GetObject("btnUploadExcelRef.Image"), System.Drawing.Image)
        Me.btnUploadExcelRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcelRef.Name = "btnUploadExcelRef"
        Me.btnUploadExcelRef.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcelRef.Text = "ToolStripButton1"
        Me.btnUploadExcelRef.ToolTipText = "Importar do Excel"
        '
        'DataGridView4
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView4.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView4.Location = New System.Drawing.Point(387, 155)
        Me.DataGridView4.Name = "DataGridView4"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView4.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView4.Size = New System.Drawing.Size(869, 371)
        Me.DataGridView4.TabIndex = 2
        '
        'dtgProtocolosRef
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgProtocolosRef.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dtgProtocolosRef.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgProtocolosRef.DefaultCellStyle = DataGridViewCellStyle14
        Me.dtgProtocolosRef.Location = New System.Drawing.Point(16, 155)
        Me.dtgProtocolosRef.Name = "dtgProtocolosRef"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgProtocolosRef.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dtgProtocolosRef.Size = New System.Drawing.Size(360, 371)
        Me.dtgProtocolosRef.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox9)
        Me.GroupBox1.Controls.Add(Me.cmbTipoAcordoRef)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.btnFiltroNCM)
        Me.GroupBox1.Controls.Add(Me.txtFiltroNCM)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.btnMultiplosRef)
        Me.GroupBox1.Controls.Add(Me.txtVigenciaFinalRef)
        Me.GroupBox1.Controls.Add(Me.txtVigenciaInicioRef)
        Me.GroupBox1.Controls.Add(Me.txtNCM)
        Me.GroupBox1.Controls.Add(Me.txtVigenciaFinalProtocoloRef)
        Me.GroupBox1.Controls.Add(Me.txtVigenciaInicioProtocoloRef)
        Me.GroupBox1.Controls.Add(Me.txtProtocoloRef)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1240, 110)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Referências "
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.btnFiltroUfRef)
        Me.GroupBox9.Controls.Add(Me.cmbUFDestinoRef)
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Controls.Add(Me.Label35)
        Me.GroupBox9.Controls.Add(Me.cmbUFOrigemRef)
        Me.GroupBox9.Location = New System.Drawing.Point(831, 19)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(193, 74)
        Me.GroupBox9.TabIndex = 30
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Filtrar por UFs "
        '
        'btnFiltroUfRef
        '
        Me.btnFiltroUfRef.Image = Global.TelriLor.My.Resources.Resources.Filter2HS
        Me.btnFiltroUfRef.Location = New System.Drawing.Point(156, 43)
        Me.btnFiltroUfRef.Name = "btnFiltroUfRef"
        Me.btnFiltroUfRef.Size = New System.Drawing.Size(33, 23)
        Me.btnFiltroUfRef.TabIndex = 28
        Me.btnFiltroUfRef.UseVisualStyleBackColor = True
        '
        'cmbUFDestinoRef
        '
        Me.cmbUFDestinoRef.FormattingEnabled = True
        Me.cmbUFDestinoRef.Location = New System.Drawing.Point(83, 44)
        Me.cmbUFDestinoRef.Name = "cmbUFDestinoRef"
        Me.cmbUFDestinoRef.Size = New System.Drawing.Size(67, 21)
        Me.cmbUFDestinoRef.TabIndex = 1
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(15, 48)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(69, 13)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "UF Destino : "
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(14, 22)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(66, 13)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "UF Origem : "
        '
        'cmbUFOrigemRef
        '
        Me.cmbUFOrigemRef.FormattingEnabled = True
        Me.cmbUFOrigemRef.Location = New System.Drawing.Point(83, 16)
        Me.cmbUFOrigemRef.Name = "cmbUFOrigemRef"
        Me.cmbUFOrigemRef.Size = New System.Drawing.Size(67, 21)
        Me.cmbUFOrigemRef.TabIndex = 0
        '
        'cmbTipoAcordoRef
        '
        Me.cmbTipoAcordoRef.FormattingEnabled = True
        Me.cmbTipoAcordoRef.Location = New System.Drawing.Point(422, 19)
        Me.cmbTipoAcordoRef.Name = "cmbTipoAcordoRef"
        Me.cmbTipoAcordoRef.Size = New System.Drawing.Size(121, 21)
        Me.cmbTipoAcordoRef.TabIndex = 29
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(347, 26)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(71, 13)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "Tipo Acordo :"
        '
        'btnFiltroNCM
        '
        Me.btnFiltroNCM.Image = Global.TelriLor.My.Resources.Resources.Filter2HS
        Me.btnFiltroNCM.Location = New System.Drawing.Point(1200, 70)
        Me.btnFiltroNCM.Name = "btnFiltroNCM"
        Me.btnFiltroNCM.Size = New System.Drawing.Size(33, 23)
        Me.btnFiltroNCM.TabIndex = 27
        Me.btnFiltroNCM.UseVisualStyleBackColor = True
        '
        'txtFiltroNCM
        '
        Me.txtFiltroNCM.Location = New System.Drawing.Point(1030, 71)
        Me.txtFiltroNCM.Name = "txtFiltroNCM"
        Me.txtFiltroNCM.Size = New System.Drawing.Size(164, 20)
        Me.txtFiltroNCM.TabIndex = 26
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(1080, 51)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(65, 13)
        Me.Label31.TabIndex = 25
        Me.Label31.Text = "Filtrar NCM :"
        '
        'btnMultiplosRef
        '
        Me.btnMultiplosRef.Location = New System.Drawing.Point(400, 60)
        Me.btnMultiplosRef.Name = "btnMultiplosRef"
        Me.btnMultiplosRef.Size = New System.Drawing.Size(109, 23)
        Me.btnMultiplosRef.TabIndex = 24
        Me.btnMultiplosRef.Text = "Multiplos"
        Me.btnMultiplosRef.UseVisualStyleBackColor = True
        '
        'txtVigenciaFinalRef
        '
        Me.txtVigenciaFinalRef.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaFinalRef.Location = New System.Drawing.Point(669, 73)
        Me.txtVigenciaFinalRef.Name = "txtVigenciaFinalRef"
        Me.txtVigenciaFinalRef.Size = New System.Drawing.Size(154, 20)
        Me.txtVigenciaFinalRef.TabIndex = 11
        '
        'txtVigenciaInicioRef
        '
        Me.txtVigenciaInicioRef.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicioRef.Location = New System.Drawing.Point(669, 46)
        Me.txtVigenciaInicioRef.Name = "txtVigenciaInicioRef"
        Me.txtVigenciaInicioRef.Size = New System.Drawing.Size(154, 20)
        Me.txtVigenciaInicioRef.TabIndex = 10
        '
        'txtNCM
        '
        Me.txtNCM.Location = New System.Drawing.Point(626, 19)
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(197, 20)
        Me.txtNCM.TabIndex = 9
        '
        'txtVigenciaFinalProtocoloRef
        '
        Me.txtVigenciaFinalProtocoloRef.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaFinalProtocoloRef.Location = New System.Drawing.Point(161, 73)
        Me.txtVigenciaFinalProtocoloRef.Name = "txtVigenciaFinalProtocoloRef"
        Me.txtVigenciaFinalProtocoloRef.Size = New System.Drawing.Size(154, 20)
        Me.txtVigenciaFinalProtocoloRef.TabIndex = 8
        '
        'txtVigenciaInicioProtocoloRef
        '
        Me.txtVigenciaInicioProtocoloRef.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicioProtocoloRef.Location = New System.Drawing.Point(161, 46)
        Me.txtVigenciaInicioProtocoloRef.Name = "txtVigenciaInicioProtocoloRef"
        Me.txtVigenciaInicioProtocoloRef.Size = New System.Drawing.Size(154, 20)
        Me.txtVigenciaInicioProtocoloRef.TabIndex = 7
        '
        'txtProtocoloRef
        '
        Me.txtProtocoloRef.Location = New System.Drawing.Point(91, 19)
        Me.txtProtocoloRef.Name = "txtProtocoloRef"
        Me.txtProtocoloRef.Size = New System.Drawing.Size(224, 20)
        Me.txtProtocoloRef.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(581, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(79, 13)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Vigência Final :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(581, 53)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(82, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Vigência Inicio :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(583, 26)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "NCM :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(27, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(127, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Vigência Final Protocolo :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(27, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Vigência Inicio Protocolo :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(27, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Protocolo :"
        '
        'TabAssociacao
        '
        Me.TabAssociacao.Controls.Add(Me.ProgressBar2)
        Me.TabAssociacao.Controls.Add(Me.ProgressBar1)
        Me.TabAssociacao.Controls.Add(Me.GroupBox6)
        Me.TabAssociacao.Controls.Add(Me.GroupBox5)
        Me.TabAssociacao.Controls.Add(Me.GroupBox3)
        Me.TabAssociacao.Controls.Add(Me.btnMesclar)
        Me.TabAssociacao.Controls.Add(Me.ToolStrip3)
        Me.TabAssociacao.Controls.Add(Me.GroupBox4)
        Me.TabAssociacao.Controls.Add(Me.GroupBox2)
        Me.TabAssociacao.Location = New System.Drawing.Point(4, 22)
        Me.TabAssociacao.Name = "TabAssociacao"
        Me.TabAssociacao.Size = New System.Drawing.Size(1262, 658)
        Me.TabAssociacao.TabIndex = 3
        Me.TabAssociacao.Text = "Associar Referencias a UFs"
        Me.TabAssociacao.UseVisualStyleBackColor = True
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(1027, 33)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(225, 10)
        Me.ProgressBar2.TabIndex = 15
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(1027, 7)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(225, 23)
        Me.ProgressBar1.TabIndex = 14
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.DataGridView9)
        Me.GroupBox6.Location = New System.Drawing.Point(16, 406)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(1243, 126)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Impostos "
        '
        'DataGridView9
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView9.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView9.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView9.Location = New System.Drawing.Point(8, 38)
        Me.DataGridView9.Name = "DataGridView9"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView9.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridView9.Size = New System.Drawing.Size(1229, 83)
        Me.DataGridView9.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.dtgProtocolosAss)
        Me.GroupBox5.Controls.Add(Me.btnPesquisarProdutoDatagridview1)
        Me.GroupBox5.Controls.Add(Me.lblStatusDataGridView1)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.txtPesquisarProdutoDatagridView8)
        Me.GroupBox5.Controls.Add(Me.DataGridView8)
        Me.GroupBox5.Location = New System.Drawing.Point(884, 107)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(375, 300)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Produtos Associados a UF:"
        '
        'dtgProtocolosAss
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgProtocolosAss.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dtgProtocolosAss.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgProtocolosAss.DefaultCellStyle = DataGridViewCellStyle20
        Me.dtgProtocolosAss.Location = New System.Drawing.Point(250, 41)
        Me.dtgProtocolosAss.Name = "dtgProtocolosAss"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgProtocolosAss.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dtgProtocolosAss.Size = New System.Drawing.Size(117, 36)
        Me.dtgProtocolosAss.TabIndex = 145
        '
        'btnPesquisarProdutoDatagridview1
        '
        Me.btnPesquisarProdutoDatagridview1.Image = CType(resources.GetObject("btnPesquisarProdutoDatagridview1.Image"), System.Drawing.Image)
        Me.btnPesquisarProdutoDatagridview1.Location = New System.Drawing.Point(336, 13)
        Me.btnPesquisarProdutoDatagridview1.Name = "btnPesquisarProdutoDatagridview1"
        Me.btnPesquisarProdutoDatagridview1.Size = New System.Drawing.Size(32, 20)
        Me.btnPesquisarProdutoDatagridview1.TabIndex = 158
        Me.btnPesquisarProdutoDatagridview1.UseVisualStyleBackColor = True
        '
        'lblStatusDataGridView1
        '
        Me.lblStatusDataGridView1.AutoSize = True
        Me.lblStatusDataGridView1.Location = New System.Drawing.Point(218, 281)
        Me.lblStatusDataGridView1.Name = "lblStatusDataGridView1"
        Me.lblStatusDataGridView1.Size = New System.Drawing.Size(86, 13)
        Me.lblStatusDataGridView1.TabIndex = 157
        Me.lblStatusDataGridView1.Text = "Qtde. Registros :"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(91, 16)
    End Sub

End Class
