Partial Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    'NOTA: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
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
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(101, 13)
        Me.Label27.TabIndex = 156
        Me.Label27.Text = "Pesquisa Produtos :"
        Me.txtPesquisarProdutoDatagridView8.Location = New System.Drawing.Point(205, 13)
        Me.txtPesquisarProdutoDatagridView8.Name = "txtPesquisarProdutoDatagridView8"
        Me.txtPesquisarProdutoDatagridView8.Size = New System.Drawing.Size(126, 20)
        Me.txtPesquisarProdutoDatagridView8.TabIndex = 155
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView8.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView8.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView8.Location = New System.Drawing.Point(6, 40)
        Me.DataGridView8.Name = "DataGridView8"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView8.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView8.Size = New System.Drawing.Size(363, 228)
        Me.DataGridView8.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnPesquisarProduto)
        Me.GroupBox3.Controls.Add(Me.lblStatus_dtgProtocolosProdutos)
        Me.GroupBox3.Controls.Add(Me.txtPesquisaProduto)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.dtgProtocolosProdutos)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 107)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(430, 300)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Produtos "
        '
        'btnPesquisarProduto
        '
        Me.btnPesquisarProduto.Image = CType(resources.GetObject("btnPesquisarProduto.Image"), System.Drawing.Image)
        Me.btnPesquisarProduto.Location = New System.Drawing.Point(389, 16)
        Me.btnPesquisarProduto.Name = "btnPesquisarProduto"
        Me.btnPesquisarProduto.Size = New System.Drawing.Size(34, 20)
        Me.btnPesquisarProduto.TabIndex = 153
        Me.btnPesquisarProduto.UseVisualStyleBackColor = True
        '
        'lblStatus_dtgProtocolosProdutos
        '
        Me.lblStatus_dtgProtocolosProdutos.AutoSize = True
        Me.lblStatus_dtgProtocolosProdutos.Location = New System.Drawing.Point(144, 281)
        Me.lblStatus_dtgProtocolosProdutos.Name = "lblStatus_dtgProtocolosProdutos"
        Me.lblStatus_dtgProtocolosProdutos.Size = New System.Drawing.Size(86, 13)
        Me.lblStatus_dtgProtocolosProdutos.TabIndex = 152
        Me.lblStatus_dtgProtocolosProdutos.Text = "Qtde. Registros :"
        '
        'txtPesquisaProduto
        '
        Me.txtPesquisaProduto.Location = New System.Drawing.Point(261, 15)
        Me.txtPesquisaProduto.Name = "txtPesquisaProduto"
        Me.txtPesquisaProduto.Size = New System.Drawing.Size(122, 20)
        Me.txtPesquisaProduto.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(154, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(101, 13)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Pesquisa Produtos :"
        '
        'dtgProtocolosProdutos
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgProtocolosProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dtgProtocolosProdutos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgProtocolosProdutos.DefaultCellStyle = DataGridViewCellStyle5
        Me.dtgProtocolosProdutos.Location = New System.Drawing.Point(10, 41)
        Me.dtgProtocolosProdutos.Name = "dtgProtocolosProdutos"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgProtocolosProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dtgProtocolosProdutos.Size = New System.Drawing.Size(414, 228)
        Me.dtgProtocolosProdutos.TabIndex = 0
        '
        'btnMesclar
        '
        Me.btnMesclar.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnMesclar.Location = New System.Drawing.Point(844, 232)
        Me.btnMesclar.Name = "btnMesclar"
        Me.btnMesclar.Size = New System.Drawing.Size(34, 20)
        Me.btnMesclar.TabIndex = 13
        Me.btnMesclar.UseVisualStyleBackColor = True
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnSairAss, Me.ToolStripSeparator19, Me.ToolStripLabel4, Me.txtPesquisaProtocoloAss, Me.ToolStripSeparator20, Me.btnRefreshAss, Me.ToolStripSeparator21, Me.btnEditar, Me.ToolStripSeparator22, Me.btnSalvarAss, Me.ToolStripSeparator23, Me.btnExcluirAss, Me.ToolStripSeparator24, Me.btnExportExcelAss, Me.btnUploadExcelAss})
        Me.ToolStrip3.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(475, 25)
        Me.ToolStrip3.TabIndex = 12
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'BtnSairAss
        '
        Me.BtnSairAss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnSairAss.Image = CType(resources.GetObject("BtnSairAss.Image"), System.Drawing.Image)
        Me.BtnSairAss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnSairAss.Name = "BtnSairAss"
        Me.BtnSairAss.Size = New System.Drawing.Size(23, 22)
        Me.BtnSairAss.Text = "ToolStripButton4"
        Me.BtnSairAss.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripLabel4.Text = "Pesquisa Protocolo :"
        Me.ToolStripLabel4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtPesquisaProtocoloAss
        '
        Me.txtPesquisaProtocoloAss.AutoSize = False
        Me.txtPesquisaProtocoloAss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisaProtocoloAss.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPesquisaProtocoloAss.MaxLength = 18
        Me.txtPesquisaProtocoloAss.Name = "txtPesquisaProtocoloAss"
        Me.txtPesquisaProtocoloAss.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshAss
        '
        Me.btnRefreshAss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshAss.Image = CType(resources.GetObject("btnRefreshAss.Image"), System.Drawing.Image)
        Me.btnRefreshAss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshAss.Name = "btnRefreshAss"
        Me.btnRefreshAss.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshAss.Text = "ToolStripButton1"
        Me.btnRefreshAss.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 25)
        '
        'btnEditar
        '
        Me.btnEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEditar.Image = CType(resources.GetObject("btnEditar.Image"), System.Drawing.Image)
        Me.btnEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(23, 22)
        Me.btnEditar.Text = "ToolStripButton1"
        Me.btnEditar.ToolTipText = "Editar Registros"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvarAss
        '
        Me.btnSalvarAss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarAss.Image = CType(resources.GetObject("btnSalvarAss.Image"), System.Drawing.Image)
        Me.btnSalvarAss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarAss.Name = "btnSalvarAss"
        Me.btnSalvarAss.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarAss.Text = "ToolStripButton1"
        Me.btnSalvarAss.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluirAss
        '
        Me.btnExcluirAss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirAss.Image = CType(resources.GetObject("btnExcluirAss.Image"), System.Drawing.Image)
        Me.btnExcluirAss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirAss.Name = "btnExcluirAss"
        Me.btnExcluirAss.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirAss.Text = "ToolStripButton1"
        Me.btnExcluirAss.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 25)
        '
        'btnExportExcelAss
        '
        Me.btnExportExcelAss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcelAss.Image = CType(resources.GetObject("btnExportExcelAss.Image"), System.Drawing.Image)
        Me.btnExportExcelAss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcelAss.Name = "btnExportExcelAss"
        Me.btnExportExcelAss.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcelAss.Text = "ToolStripButton2"
        Me.btnExportExcelAss.ToolTipText = "Exportar para Excel"
        '
        'btnUploadExcelAss
        '
        Me.btnUploadExcelAss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcelAss.Image = CType(resources.GetObject("btnUploadExcelAss.Image"), System.Drawing.Image)
        Me.btnUploadExcelAss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcelAss.Name = "btnUploadExcelAss"
        Me.btnUploadExcelAss.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcelAss.Text = "ToolStripButton1"
        Me.btnUploadExcelAss.ToolTipText = "Importar do Excel"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnSelAll)
        Me.GroupBox4.Controls.Add(Me.btnPesquisarUfs)
        Me.GroupBox4.Controls.Add(Me.lblStatus_dtgProtocolosUF)
        Me.GroupBox4.Controls.Add(Me.txtPesquisarUFs)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.dtgProtocolosUF)
        Me.GroupBox4.Location = New System.Drawing.Point(452, 107)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(386, 300)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "UFs"
        '
        'btnSelAll
        '
        Me.btnSelAll.AccessibleName = ""
        Me.btnSelAll.Image = My.Resources.Resources.OptionsHS
        Me.btnSelAll.Location = New System.Drawing.Point(346, 14)
        Me.btnSelAll.Name = "btnSelAll"
        Me.btnSelAll.Size = New System.Drawing.Size(34, 20)
        Me.btnSelAll.TabIndex = 157
        Me.btnSelAll.Tag = ""
        Me.btnSelAll.UseVisualStyleBackColor = True
        '
        'btnPesquisarUfs
        '
        Me.btnPesquisarUfs.Image = CType(resources.GetObject("btnPesquisarUfs.Image"), System.Drawing.Image)
        Me.btnPesquisarUfs.Location = New System.Drawing.Point(309, 14)
        Me.btnPesquisarUfs.Name = "btnPesquisarUfs"
        Me.btnPesquisarUfs.Size = New System.Drawing.Size(32, 20)
        Me.btnPesquisarUfs.TabIndex = 156
        Me.btnPesquisarUfs.UseVisualStyleBackColor = True
        '
        'lblStatus_dtgProtocolosUF
        '
        Me.lblStatus_dtgProtocolosUF.AutoSize = True
        Me.lblStatus_dtgProtocolosUF.Location = New System.Drawing.Point(216, 281)
        Me.lblStatus_dtgProtocolosUF.Name = "lblStatus_dtgProtocolosUF"
        Me.lblStatus_dtgProtocolosUF.Size = New System.Drawing.Size(86, 13)
        Me.lblStatus_dtgProtocolosUF.TabIndex = 153
        Me.lblStatus_dtgProtocolosUF.Text = "Qtde. Registros :"
        '
        'txtPesquisarUFs
        '
        Me.txtPesquisarUFs.Location = New System.Drawing.Point(203, 13)
        Me.txtPesquisarUFs.Name = "txtPesquisarUFs"
        Me.txtPesquisarUFs.Size = New System.Drawing.Size(100, 20)
        Me.txtPesquisarUFs.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(124, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Pesquisa UF :"
        '
        'dtgProtocolosUF
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgProtocolosUF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dtgProtocolosUF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgProtocolosUF.DefaultCellStyle = DataGridViewCellStyle8
        Me.dtgProtocolosUF.Location = New System.Drawing.Point(6, 41)
        Me.dtgProtocolosUF.Name = "dtgProtocolosUF"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgProtocolosUF.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dtgProtocolosUF.Size = New System.Drawing.Size(374, 227)
        Me.dtgProtocolosUF.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbTipoAcordoAss)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.txtLinkAss)
        Me.GroupBox2.Controls.Add(Me.txtDescricaoAss)
        Me.GroupBox2.Controls.Add(Me.txtVigenciaFinalAss)
        Me.GroupBox2.Controls.Add(Me.txtVigenciaInicioAss)
        Me.GroupBox2.Controls.Add(Me.txtProtocolosAss)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 39)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1243, 62)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Associar Referências a UFs"
        '
        'cmbTipoAcordoAss
        '
        Me.cmbTipoAcordoAss.FormattingEnabled = True
        Me.cmbTipoAcordoAss.Location = New System.Drawing.Point(261, 25)
        Me.cmbTipoAcordoAss.Name = "cmbTipoAcordoAss"
        Me.cmbTipoAcordoAss.Size = New System.Drawing.Size(72, 21)
        Me.cmbTipoAcordoAss.TabIndex = 30
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(184, 29)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 13)
        Me.Label34.TabIndex = 29
        Me.Label34.Text = "Tipo Acordo :"
        '
        'txtLinkAss
        '
        Me.txtLinkAss.AutoSize = True
        Me.txtLinkAss.LinkVisited = True
        Me.txtLinkAss.Location = New System.Drawing.Point(658, 36)
        Me.txtLinkAss.Name = "txtLinkAss"
        Me.txtLinkAss.Size = New System.Drawing.Size(0, 13)
        Me.txtLinkAss.TabIndex = 9
        '
        'txtDescricaoAss
        '
        Me.txtDescricaoAss.Location = New System.Drawing.Point(655, 10)
        Me.txtDescricaoAss.Name = "txtDescricaoAss"
        Me.txtDescricaoAss.Size = New System.Drawing.Size(579, 20)
        Me.txtDescricaoAss.TabIndex = 8
        '
        'txtVigenciaFinalAss
        '
        Me.txtVigenciaFinalAss.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaFinalAss.Location = New System.Drawing.Point(436, 35)
        Me.txtVigenciaFinalAss.Name = "txtVigenciaFinalAss"
        Me.txtVigenciaFinalAss.Size = New System.Drawing.Size(138, 20)
        Me.txtVigenciaFinalAss.TabIndex = 7
        '
        'txtVigenciaInicioAss
        '
        Me.txtVigenciaInicioAss.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtVigenciaInicioAss.Location = New System.Drawing.Point(436, 10)
        Me.txtVigenciaInicioAss.Name = "txtVigenciaInicioAss"
        Me.txtVigenciaInicioAss.Size = New System.Drawing.Size(138, 20)
        Me.txtVigenciaInicioAss.TabIndex = 6
        '
        'txtProtocolosAss
        '
        Me.txtProtocolosAss.Location = New System.Drawing.Point(66, 25)
        Me.txtProtocolosAss.Name = "txtProtocolosAss"
        Me.txtProtocolosAss.Size = New System.Drawing.Size(112, 20)
        Me.txtProtocolosAss.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(621, 35)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(33, 13)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Link :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(593, 13)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Descrição :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(354, 35)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Vigência Final :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(354, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Vigência Inicio :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(5, 29)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Protocolo :"
        '
        'TabImpExp
        '
        Me.TabImpExp.Controls.Add(Me.chkInter)
        Me.TabImpExp.Controls.Add(Me.chkVarejo)
        Me.TabImpExp.Controls.Add(Me.chkAtacado)
        Me.TabImpExp.Controls.Add(Me.chkIndustrial)
        Me.TabImpExp.Controls.Add(Me.GroupBox8)
        Me.TabImpExp.Controls.Add(Me.lblContImport)
        Me.TabImpExp.Controls.Add(Me.GroupPesqNCM)
        Me.TabImpExp.Controls.Add(Me.DataGridView5)
        Me.TabImpExp.Controls.Add(Me.ToolStrip4)
        Me.TabImpExp.Location = New System.Drawing.Point(4, 22)
        Me.TabImpExp.Name = "TabImpExp"
        Me.TabImpExp.Size = New System.Drawing.Size(1262, 658)
        Me.TabImpExp.TabIndex = 4
        Me.TabImpExp.Text = "Import/Export Excel"
        Me.TabImpExp.UseVisualStyleBackColor = True
        '
        'chkInter
        '
        Me.chkInter.AutoSize = True
        Me.chkInter.BackColor = System.Drawing.Color.LightYellow
        Me.chkInter.Location = New System.Drawing.Point(936, 7)
        Me.chkInter.Name = "chkInter"
        Me.chkInter.Size = New System.Drawing.Size(62, 17)
        Me.chkInter.TabIndex = 161
        Me.chkInter.Text = "InterEst"
        Me.chkInter.UseVisualStyleBackColor = False
        '
        'chkVarejo
        '
        Me.chkVarejo.AutoSize = True
        Me.chkVarejo.BackColor = System.Drawing.Color.LightCyan
        Me.chkVarejo.Location = New System.Drawing.Point(890, 7)
        Me.chkVarejo.Name = "chkVarejo"
        Me.chkVarejo.Size = New System.Drawing.Size(42, 17)
        Me.chkVarejo.TabIndex = 160
        Me.chkVarejo.Text = "Var"
        Me.chkVarejo.UseVisualStyleBackColor = False
        '
        'chkAtacado
        '
        Me.chkAtacado.AutoSize = True
        Me.chkAtacado.BackColor = System.Drawing.Color.MistyRose
        Me.chkAtacado.Location = New System.Drawing.Point(845, 7)
        Me.chkAtacado.Name = "chkAtacado"
        Me.chkAtacado.Size = New System.Drawing.Size(42, 17)
        Me.chkAtacado.TabIndex = 159
        Me.chkAtacado.Text = "Atc"
        Me.chkAtacado.UseVisualStyleBackColor = False
        '
        'chkIndustrial
        '
        Me.chkIndustrial.AutoSize = True
        Me.chkIndustrial.BackColor = System.Drawing.Color.Thistle
        Me.chkIndustrial.Location = New System.Drawing.Point(801, 7)
        Me.chkIndustrial.Name = "chkIndustrial"
        Me.chkIndustrial.Size = New System.Drawing.Size(41, 17)
        Me.chkIndustrial.TabIndex = 158
        Me.chkIndustrial.Text = "Ind"
        Me.chkIndustrial.UseVisualStyleBackColor = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.DataGridView7)
        Me.GroupBox8.Location = New System.Drawing.Point(951, 202)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(266, 95)
        Me.GroupBox8.TabIndex = 157
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Invisivel"
        Me.GroupBox8.Visible = False
        '
        'DataGridView7
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView7.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView7.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView7.Location = New System.Drawing.Point(6, 20)
        Me.DataGridView7.Name = "DataGridView7"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView7.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView7.Size = New System.Drawing.Size(245, 57)
        Me.DataGridView7.TabIndex = 0
        '
        'lblContImport
        '
        Me.lblContImport.AutoSize = True
        Me.lblContImport.Location = New System.Drawing.Point(1093, 15)
        Me.lblContImport.Name = "lblContImport"
        Me.lblContImport.Size = New System.Drawing.Size(83, 13)
        Me.lblContImport.TabIndex = 156
        Me.lblContImport.Text = "Qtde Registros :"
        '
        'GroupPesqNCM
        '
        Me.GroupPesqNCM.Controls.Add(Me.btnMultiplos)
        Me.GroupPesqNCM.Controls.Add(Me.Label28)
        Me.GroupPesqNCM.Controls.Add(Me.btnPesquisaNCM)
        Me.GroupPesqNCM.Controls.Add(Me.txtPesquisaNCM)
        Me.GroupPesqNCM.Location = New System.Drawing.Point(841, 41)
        Me.GroupPesqNCM.Name = "GroupPesqNCM"
        Me.GroupPesqNCM.Size = New System.Drawing.Size(415, 42)
        Me.GroupPesqNCM.TabIndex = 15
        Me.GroupPesqNCM.TabStop = False
        Me.GroupPesqNCM.Text = "Pesquisar NCM "
        '
        'btnMultiplos
        '
        Me.btnMultiplos.Location = New System.Drawing.Point(315, 14)
        Me.btnMultiplos.Name = "btnMultiplos"
        Me.btnMultiplos.Size = New System.Drawing.Size(93, 22)
        Me.btnMultiplos.TabIndex = 3
        Me.btnMultiplos.Text = "Multiplos"
        Me.btnMultiplos.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(48, 21)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(37, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "NCM :"
        '
        'btnPesquisaNCM
        '
        Me.btnPesquisaNCM.Image = My.Resources.Resources.Filter2HS
        Me.btnPesquisaNCM.Location = New System.Drawing.Point(273, 14)
        Me.btnPesquisaNCM.Name = "btnPesquisaNCM"
        Me.btnPesquisaNCM.Size = New System.Drawing.Size(36, 23)
        Me.btnPesquisaNCM.TabIndex = 1
        Me.btnPesquisaNCM.UseVisualStyleBackColor = True
        '
        'txtPesquisaNCM
        '
        Me.txtPesquisaNCM.Location = New System.Drawing.Point(91, 16)
        Me.txtPesquisaNCM.Name = "txtPesquisaNCM"
        Me.txtPesquisaNCM.Size = New System.Drawing.Size(176, 20)
        Me.txtPesquisaNCM.TabIndex = 0
        '
        'DataGridView5
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView5.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridView5.Location = New System.Drawing.Point(16, 89)
        Me.DataGridView5.Name = "DataGridView5"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView5.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView5.Size = New System.Drawing.Size(1240, 433)
        Me.DataGridView5.TabIndex = 14
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSairExp, Me.ToolStripSeparator25, Me.ToolStripLabel5, Me.txtProtocoloExp, Me.ToolStripSeparator26, Me.btnRefreshExp, Me.ToolStripSeparator27, Me.btnSalvarExp, Me.btnExcluirExp, Me.ToolStripSeparator29, Me.btnTemplateExp, Me.btnExportExcelExp, Me.btnUploadExcelExp, Me.btnBuscaSefaz, Me.ToolStripLabel9, Me.cmbPesqUFOrigemImp, Me.ToolStripLabel10, Me.cmbPesqUFDestinoImp})
        Me.ToolStrip4.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(823, 27)
        Me.ToolStrip4.TabIndex = 13
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'btnSairExp
        '
        Me.btnSairExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSairExp.Image = CType(resources.GetObject("btnSairExp.Image"), System.Drawing.Image)
        Me.btnSairExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSairExp.Name = "btnSairExp"
        Me.btnSairExp.Size = New System.Drawing.Size(23, 24)
        Me.btnSairExp.Text = "ToolStripButton4"
        Me.btnSairExp.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(114, 24)
        Me.ToolStripLabel5.Text = "Pesquisa Protocolo :"
        Me.ToolStripLabel5.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtProtocoloExp
        '
        Me.txtProtocoloExp.AutoSize = False
        Me.txtProtocoloExp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProtocoloExp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtProtocoloExp.MaxLength = 18
        Me.txtProtocoloExp.Name = "txtProtocoloExp"
        Me.txtProtocoloExp.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 27)
        '
        'btnRefreshExp
        '
        Me.btnRefreshExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshExp.Image = CType(resources.GetObject("btnRefreshExp.Image"), System.Drawing.Image)
        Me.btnRefreshExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshExp.Name = "btnRefreshExp"
        Me.btnRefreshExp.Size = New System.Drawing.Size(23, 24)
        Me.btnRefreshExp.Text = "ToolStripButton1"
        Me.btnRefreshExp.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 27)
        '
        'btnSalvarExp
        '
        Me.btnSalvarExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarExp.Image = CType(resources.GetObject("btnSalvarExp.Image"), System.Drawing.Image)
        Me.btnSalvarExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarExp.Name = "btnSalvarExp"
        Me.btnSalvarExp.Size = New System.Drawing.Size(23, 24)
        Me.btnSalvarExp.Text = "ToolStripButton1"
        Me.btnSalvarExp.ToolTipText = "Salvar Registros"
        '
        'btnExcluirExp
        '
        Me.btnExcluirExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirExp.Image = CType(resources.GetObject("btnExcluirExp.Image"), System.Drawing.Image)
        Me.btnExcluirExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirExp.Name = "btnExcluirExp"
        Me.btnExcluirExp.Size = New System.Drawing.Size(23, 24)
        Me.btnExcluirExp.Text = "ToolStripButton1"
        Me.btnExcluirExp.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 27)
        '
        'btnTemplateExp
        '
        Me.btnTemplateExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTemplateExp.Image = My.Resources.Resources.PageUpHS1
        Me.btnTemplateExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTemplateExp.Name = "btnTemplateExp"
        Me.btnTemplateExp.Size = New System.Drawing.Size(23, 24)
        Me.btnTemplateExp.Text = "Template para Importação"
        '
        'btnExportExcelExp
        '
        Me.btnExportExcelExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcelExp.Image = CType(resources.GetObject("btnExportExcelExp.Image"), System.Drawing.Image)
        Me.btnExportExcelExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcelExp.Name = "btnExportExcelExp"
        Me.btnExportExcelExp.Size = New System.Drawing.Size(23, 24)
        Me.btnExportExcelExp.Text = "ToolStripButton2"
        Me.btnExportExcelExp.ToolTipText = "Exportar para Excel"
        '
        'btnUploadExcelExp
        '
        Me.btnUploadExcelExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcelExp.Image = CType(resources.GetObject("btnUploadExcelExp.Image"), System.Drawing.Image)
        Me.btnUploadExcelExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcelExp.Name = "btnUploadExcelExp"
        Me.btnUploadExcelExp.Size = New System.Drawing.Size(23, 24)
        Me.btnUploadExcelExp.Text = "ToolStripButton1"
        Me.btnUploadExcelExp.ToolTipText = "Importar do Excel"
        '
        'btnBuscaSefaz
        '
        Me.btnBuscaSefaz.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBuscaSefaz.Image = My.Resources.Resources.SychronizeListHS
        Me.btnBuscaSefaz.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBuscaSefaz.Name = "btnBuscaSefaz"
        Me.btnBuscaSefaz.Size = New System.Drawing.Size(23, 24)
        Me.btnBuscaSefaz.Text = "Buscar Campos Sefaz"
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Size = New System.Drawing.Size(70, 24)
        Me.ToolStripLabel9.Text = "UFOrigem : "
        '
        'cmbPesqUFOrigemImp
        '
        Me.cmbPesqUFOrigemImp.Name = "cmbPesqUFOrigemImp"
        Me.cmbPesqUFOrigemImp.Size = New System.Drawing.Size(80, 27)
        '
        'ToolStripLabel10
        '
        Me.ToolStripLabel10.Name = "ToolStripLabel10"
        Me.ToolStripLabel10.Size = New System.Drawing.Size(70, 24)
        Me.ToolStripLabel10.Text = "UFDestino : "
        '
        'cmbPesqUFDestinoImp
        '
        Me.cmbPesqUFDestinoImp.Name = "cmbPesqUFDestinoImp"
        Me.cmbPesqUFDestinoImp.Size = New System.Drawing.Size(80, 27)
        '
        'TabPesqRefxPro
        '
        Me.TabPesqRefxPro.Controls.Add(Me.GroupBox20)
        Me.TabPesqRefxPro.Controls.Add(Me.chkInter2)
        Me.TabPesqRefxPro.Controls.Add(Me.chkVarejo2)
        Me.TabPesqRefxPro.Controls.Add(Me.chkAtacado2)
        Me.TabPesqRefxPro.Controls.Add(Me.chkIndustrial2)
        Me.TabPesqRefxPro.Controls.Add(Me.GroupBox13)
        Me.TabPesqRefxPro.Controls.Add(Me.lblContPesquisa)
        Me.TabPesqRefxPro.Controls.Add(Me.dtgRefxProtocolo)
        Me.TabPesqRefxPro.Controls.Add(Me.ToolStrip5)
        Me.TabPesqRefxPro.Location = New System.Drawing.Point(4, 22)
        Me.TabPesqRefxPro.Name = "TabPesqRefxPro"
        Me.TabPesqRefxPro.Size = New System.Drawing.Size(1262, 658)
        Me.TabPesqRefxPro.TabIndex = 5
        Me.TabPesqRefxPro.Text = "Pesquisa Ref x Protocolo"
        Me.TabPesqRefxPro.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.DataGridView16)
        Me.GroupBox20.Location = New System.Drawing.Point(946, 122)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(266, 95)
        Me.GroupBox20.TabIndex = 166
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Invisivel"
        Me.GroupBox20.Visible = False
        '
        'DataGridView16
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView16.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView16.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView16.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView16.Location = New System.Drawing.Point(6, 20)
        Me.DataGridView16.Name = "DataGridView16"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView16.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridView16.Size = New System.Drawing.Size(245, 57)
        Me.DataGridView16.TabIndex = 0
        '
        'chkInter2
        '
        Me.chkInter2.AutoSize = True
        Me.chkInter2.BackColor = System.Drawing.Color.LightYellow
        Me.chkInter2.Location = New System.Drawing.Point(920, 7)
        Me.chkInter2.Name = "chkInter2"
        Me.chkInter2.Size = New System.Drawing.Size(62, 17)
        Me.chkInter2.TabIndex = 165
        Me.chkInter2.Text = "InterEst"
        Me.chkInter2.UseVisualStyleBackColor = False
        '
        'chkVarejo2
        '
        Me.chkVarejo2.AutoSize = True
        Me.chkVarejo2.BackColor = System.Drawing.Color.LightCyan
        Me.chkVarejo2.Location = New System.Drawing.Point(874, 7)
        Me.chkVarejo2.Name = "chkVarejo2"
        Me.chkVarejo2.Size = New System.Drawing.Size(42, 17)
        Me.chkVarejo2.TabIndex = 164
        Me.chkVarejo2.Text = "Var"
        Me.chkVarejo2.UseVisualStyleBackColor = False
        '
        'chkAtacado2
        '
        Me.chkAtacado2.AutoSize = True
        Me.chkAtacado2.BackColor = System.Drawing.Color.MistyRose
        Me.chkAtacado2.Location = New System.Drawing.Point(829, 7)
        Me.chkAtacado2.Name = "chkAtacado2"
        Me.chkAtacado2.Size = New System.Drawing.Size(42, 17)
        Me.chkAtacado2.TabIndex = 163
        Me.chkAtacado2.Text = "Atc"
        Me.chkAtacado2.UseVisualStyleBackColor = False
        '
        'chkIndustrial2
        '
        Me.chkIndustrial2.AutoSize = True
        Me.chkIndustrial2.BackColor = System.Drawing.Color.Thistle
        Me.chkIndustrial2.Location = New System.Drawing.Point(785, 7)
        Me.chkIndustrial2.Name = "chkIndustrial2"
        Me.chkIndustrial2.Size = New System.Drawing.Size(41, 17)
        Me.chkIndustrial2.TabIndex = 162
        Me.chkIndustrial2.Text = "Ind"
        Me.chkIndustrial2.UseVisualStyleBackColor = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.btnMultiplos_dtgRefxProtocolo)
        Me.GroupBox13.Controls.Add(Me.Label13)
        Me.GroupBox13.Controls.Add(Me.btnPesquisa_RefxProduto)
        Me.GroupBox13.Controls.Add(Me.txtPesquisaProtocoloRef_Protocolo)
        Me.GroupBox13.Location = New System.Drawing.Point(829, 27)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(415, 42)
        Me.GroupBox13.TabIndex = 157
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Pesquisar Protocolo"
        '
        'btnMultiplos_dtgRefxProtocolo
        '
        Me.btnMultiplos_dtgRefxProtocolo.Location = New System.Drawing.Point(315, 14)
        Me.btnMultiplos_dtgRefxProtocolo.Name = "btnMultiplos_dtgRefxProtocolo"
        Me.btnMultiplos_dtgRefxProtocolo.Size = New System.Drawing.Size(93, 22)
        Me.btnMultiplos_dtgRefxProtocolo.TabIndex = 3
        Me.btnMultiplos_dtgRefxProtocolo.Text = "Multiplos"
        Me.btnMultiplos_dtgRefxProtocolo.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(31, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Protocolo :"
        '
        'btnPesquisa_RefxProduto
        '
        Me.btnPesquisa_RefxProduto.Image = My.Resources.Resources.Filter2HS
        Me.btnPesquisa_RefxProduto.Location = New System.Drawing.Point(273, 14)
        Me.btnPesquisa_RefxProduto.Name = "btnPesquisa_RefxProduto"
        Me.btnPesquisa_RefxProduto.Size = New System.Drawing.Size(36, 23)
        Me.btnPesquisa_RefxProduto.TabIndex = 1
        Me.btnPesquisa_RefxProduto.UseVisualStyleBackColor = True
        '
        'txtPesquisaProtocoloRef_Protocolo
        '
        Me.txtPesquisaProtocoloRef_Protocolo.Location = New System.Drawing.Point(91, 16)
        Me.txtPesquisaProtocoloRef_Protocolo.Name = "txtPesquisaProtocoloRef_Protocolo"
        Me.txtPesquisaProtocoloRef_Protocolo.Size = New System.Drawing.Size(176, 20)
        Me.txtPesquisaProtocoloRef_Protocolo.TabIndex = 0
        '
        'lblContPesquisa
        '
        Me.lblContPesquisa.AutoSize = True
        Me.lblContPesquisa.Location = New System.Drawing.Point(1093, 8)
        Me.lblContPesquisa.Name = "lblContPesquisa"
        Me.lblContPesquisa.Size = New System.Drawing.Size(83, 13)
        Me.lblContPesquisa.TabIndex = 156
        Me.lblContPesquisa.Text = "Qtde Registros :"
        '
        'dtgRefxProtocolo
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgRefxProtocolo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dtgRefxProtocolo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgRefxProtocolo.DefaultCellStyle = DataGridViewCellStyle20
    End Sub

End Class
