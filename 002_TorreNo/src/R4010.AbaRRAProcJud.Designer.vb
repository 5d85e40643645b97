Partial Class R4010
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grpDedSusp.Controls.Add(Me.txtSequencial_dedSusp)
        Me.grpDedSusp.Controls.Add(Me.grpBenefPen_DedSusp)
        Me.grpDedSusp.Controls.Add(Me.cmbindTpDeducao)
        Me.grpDedSusp.Controls.Add(Me.Label60)
        Me.grpDedSusp.Controls.Add(Me.btnNovoDedSusp)
        Me.grpDedSusp.Controls.Add(Me.btnExcluirDedSusp)
        Me.grpDedSusp.Controls.Add(Me.btnSalvarDedSusp)
        Me.grpDedSusp.Controls.Add(Me.DataGridDedSusp)
        Me.grpDedSusp.Controls.Add(Me.txtvlrDedSusp)
        Me.grpDedSusp.Controls.Add(Me.Label62)
        Me.grpDedSusp.Location = New System.Drawing.Point(10, 152)
        Me.grpDedSusp.Name = "grpDedSusp"
        Me.grpDedSusp.Size = New System.Drawing.Size(692, 323)
        Me.grpDedSusp.TabIndex = 71
        Me.grpDedSusp.TabStop = False
        Me.grpDedSusp.Text = "Detalhamento das deduções suspensas"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(447, 162)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(197, 13)
        Me.Label57.TabIndex = 102
        Me.Label57.Text = "Sequencial DedSusp selecionado"
        Me.Label57.Visible = False
        '
        'txtSequencial_dedSusp
        '
        Me.txtSequencial_dedSusp.Location = New System.Drawing.Point(650, 159)
        Me.txtSequencial_dedSusp.MaxLength = 15
        Me.txtSequencial_dedSusp.Name = "txtSequencial_dedSusp"
        Me.txtSequencial_dedSusp.Size = New System.Drawing.Size(36, 20)
        Me.txtSequencial_dedSusp.TabIndex = 101
        Me.txtSequencial_dedSusp.Visible = False
        '
        'grpBenefPen_DedSusp
        '
        Me.grpBenefPen_DedSusp.Controls.Add(Me.txtvlrDepenSusp_DedSusp)
        Me.grpBenefPen_DedSusp.Controls.Add(Me.Label64)
        Me.grpBenefPen_DedSusp.Controls.Add(Me.btnNovoBenefPen_DedSusp)
        Me.grpBenefPen_DedSusp.Controls.Add(Me.btnExcluirBenefPen_DedSusp)
        Me.grpBenefPen_DedSusp.Controls.Add(Me.btnSalvarBenefPen_DedSusp)
        Me.grpBenefPen_DedSusp.Controls.Add(Me.DataGridBenefPen_DedSusp)
        Me.grpBenefPen_DedSusp.Controls.Add(Me.txtcpfDep_DedSusp)
        Me.grpBenefPen_DedSusp.Controls.Add(Me.Label65)
        Me.grpBenefPen_DedSusp.Location = New System.Drawing.Point(9, 159)
        Me.grpBenefPen_DedSusp.Name = "grpBenefPen_DedSusp"
        Me.grpBenefPen_DedSusp.Size = New System.Drawing.Size(388, 158)
        Me.grpBenefPen_DedSusp.TabIndex = 93
        Me.grpBenefPen_DedSusp.TabStop = False
        Me.grpBenefPen_DedSusp.Text = "Deduções suspensas por dependentes e beneficiários da pensão alimentícia"
        '
        'txtvlrDepenSusp_DedSusp
        '
        Me.txtvlrDepenSusp_DedSusp.Location = New System.Drawing.Point(135, 38)
        Me.txtvlrDepenSusp_DedSusp.MaxLength = 15
        Me.txtvlrDepenSusp_DedSusp.Name = "txtvlrDepenSusp_DedSusp"
        Me.txtvlrDepenSusp_DedSusp.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrDepenSusp_DedSusp.TabIndex = 17
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(132, 22)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(91, 13)
        Me.Label64.TabIndex = 68
        Me.Label64.Text = "Valor da dedução"
        '
        'btnNovoBenefPen_DedSusp
        '
        Me.btnNovoBenefPen_DedSusp.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnNovoBenefPen_DedSusp.Location = New System.Drawing.Point(295, 35)
        Me.btnNovoBenefPen_DedSusp.Name = "btnNovoBenefPen_DedSusp"
        Me.btnNovoBenefPen_DedSusp.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoBenefPen_DedSusp.TabIndex = 18
        Me.btnNovoBenefPen_DedSusp.UseVisualStyleBackColor = True
        '
        'btnExcluirBenefPen_DedSusp
        '
        Me.btnExcluirBenefPen_DedSusp.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnExcluirBenefPen_DedSusp.Location = New System.Drawing.Point(357, 35)
        Me.btnExcluirBenefPen_DedSusp.Name = "btnExcluirBenefPen_DedSusp"
        Me.btnExcluirBenefPen_DedSusp.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirBenefPen_DedSusp.TabIndex = 20
        Me.btnExcluirBenefPen_DedSusp.UseVisualStyleBackColor = True
        '
        'btnSalvarBenefPen_DedSusp
        '
        Me.btnSalvarBenefPen_DedSusp.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnSalvarBenefPen_DedSusp.Location = New System.Drawing.Point(326, 35)
        Me.btnSalvarBenefPen_DedSusp.Name = "btnSalvarBenefPen_DedSusp"
        Me.btnSalvarBenefPen_DedSusp.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarBenefPen_DedSusp.TabIndex = 19
        Me.btnSalvarBenefPen_DedSusp.UseVisualStyleBackColor = True
        '
        'DataGridBenefPen_DedSusp
        '
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle61.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle61.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle61.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle61.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle61.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridBenefPen_DedSusp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle61
        Me.DataGridBenefPen_DedSusp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle62.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle62.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle62.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle62.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle62.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridBenefPen_DedSusp.DefaultCellStyle = DataGridViewCellStyle62
        Me.DataGridBenefPen_DedSusp.Location = New System.Drawing.Point(8, 69)
        Me.DataGridBenefPen_DedSusp.Name = "DataGridBenefPen_DedSusp"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle63.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle63.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridBenefPen_DedSusp.RowHeadersDefaultCellStyle = DataGridViewCellStyle63
        Me.DataGridBenefPen_DedSusp.Size = New System.Drawing.Size(374, 77)
        Me.DataGridBenefPen_DedSusp.TabIndex = 14
        '
        'txtcpfDep_DedSusp
        '
        Me.txtcpfDep_DedSusp.Location = New System.Drawing.Point(8, 38)
        Me.txtcpfDep_DedSusp.MaxLength = 11
        Me.txtcpfDep_DedSusp.Name = "txtcpfDep_DedSusp"
        Me.txtcpfDep_DedSusp.Size = New System.Drawing.Size(121, 20)
        Me.txtcpfDep_DedSusp.TabIndex = 16
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(5, 22)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(87, 13)
        Me.Label65.TabIndex = 45
        Me.Label65.Text = "CPF dependente"
        '
        'cmbindTpDeducao
        '
        Me.cmbindTpDeducao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindTpDeducao.DropDownWidth = 130
        Me.cmbindTpDeducao.FormattingEnabled = True
        Me.cmbindTpDeducao.Location = New System.Drawing.Point(8, 38)
        Me.cmbindTpDeducao.Name = "cmbindTpDeducao"
        Me.cmbindTpDeducao.Size = New System.Drawing.Size(329, 21)
        Me.cmbindTpDeducao.TabIndex = 11
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(6, 22)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(148, 13)
        Me.Label60.TabIndex = 92
        Me.Label60.Text = "Indicativo do tipo de dedução"
        '
        'btnNovoDedSusp
        '
        Me.btnNovoDedSusp.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnNovoDedSusp.Location = New System.Drawing.Point(599, 38)
        Me.btnNovoDedSusp.Name = "btnNovoDedSusp"
        Me.btnNovoDedSusp.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoDedSusp.TabIndex = 13
        Me.btnNovoDedSusp.UseVisualStyleBackColor = True
        '
        'btnExcluirDedSusp
        '
        Me.btnExcluirDedSusp.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnExcluirDedSusp.Location = New System.Drawing.Point(661, 38)
        Me.btnExcluirDedSusp.Name = "btnExcluirDedSusp"
        Me.btnExcluirDedSusp.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirDedSusp.TabIndex = 15
        Me.btnExcluirDedSusp.UseVisualStyleBackColor = True
        '
        'btnSalvarDedSusp
        '
        Me.btnSalvarDedSusp.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnSalvarDedSusp.Location = New System.Drawing.Point(630, 38)
        Me.btnSalvarDedSusp.Name = "btnSalvarDedSusp"
        Me.btnSalvarDedSusp.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarDedSusp.TabIndex = 14
        Me.btnSalvarDedSusp.UseVisualStyleBackColor = True
        '
        'DataGridDedSusp
        '
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle64.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle64.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridDedSusp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle64
        Me.DataGridDedSusp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle65.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle65.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle65.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle65.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle65.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridDedSusp.DefaultCellStyle = DataGridViewCellStyle65
        Me.DataGridDedSusp.Location = New System.Drawing.Point(8, 69)
        Me.DataGridDedSusp.Name = "DataGridDedSusp"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle66.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle66.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle66.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle66.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle66.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridDedSusp.RowHeadersDefaultCellStyle = DataGridViewCellStyle66
        Me.DataGridDedSusp.Size = New System.Drawing.Size(678, 84)
        Me.DataGridDedSusp.TabIndex = 14
        '
        'txtvlrDedSusp
        '
        Me.txtvlrDedSusp.Location = New System.Drawing.Point(343, 38)
        Me.txtvlrDedSusp.MaxLength = 15
        Me.txtvlrDedSusp.Name = "txtvlrDedSusp"
        Me.txtvlrDedSusp.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrDedSusp.TabIndex = 12
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(340, 22)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(152, 13)
        Me.Label62.TabIndex = 45
        Me.Label62.Text = "Valor da dedução da BC do IR"
        '
        'txtvlrNRetido
        '
        Me.txtvlrNRetido.Location = New System.Drawing.Point(341, 38)
        Me.txtvlrNRetido.MaxLength = 15
        Me.txtvlrNRetido.Name = "txtvlrNRetido"
        Me.txtvlrNRetido.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrNRetido.TabIndex = 3
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(338, 22)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(91, 13)
        Me.Label44.TabIndex = 70
        Me.Label44.Text = "Valor da retenção"
        '
        'txtcodSusp
        '
        Me.txtcodSusp.Location = New System.Drawing.Point(240, 38)
        Me.txtcodSusp.MaxLength = 14
        Me.txtcodSusp.Name = "txtcodSusp"
        Me.txtcodSusp.Size = New System.Drawing.Size(95, 20)
        Me.txtcodSusp.TabIndex = 2
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(237, 22)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(79, 13)
        Me.Label45.TabIndex = 68
        Me.Label45.Text = "Ind. suspensão"
        '
        'btnNovoInfoProcRet
        '
        Me.btnNovoInfoProcRet.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnNovoInfoProcRet.Location = New System.Drawing.Point(1057, 38)
        Me.btnNovoInfoProcRet.Name = "btnNovoInfoProcRet"
        Me.btnNovoInfoProcRet.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoInfoProcRet.TabIndex = 8
        Me.btnNovoInfoProcRet.UseVisualStyleBackColor = True
        '
        'btnExcluirInfoProcRet
        '
        Me.btnExcluirInfoProcRet.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnExcluirInfoProcRet.Location = New System.Drawing.Point(1119, 38)
        Me.btnExcluirInfoProcRet.Name = "btnExcluirInfoProcRet"
        Me.btnExcluirInfoProcRet.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirInfoProcRet.TabIndex = 10
        Me.btnExcluirInfoProcRet.UseVisualStyleBackColor = True
        '
        'btnSalvarInfoProcRet
        '
        Me.btnSalvarInfoProcRet.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnSalvarInfoProcRet.Location = New System.Drawing.Point(1088, 38)
        Me.btnSalvarInfoProcRet.Name = "btnSalvarInfoProcRet"
        Me.btnSalvarInfoProcRet.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarInfoProcRet.TabIndex = 9
        Me.btnSalvarInfoProcRet.UseVisualStyleBackColor = True
        '
        'DataGridInfoProcRet
        '
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle67.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle67.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle67.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle67.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle67.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridInfoProcRet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle67
        Me.DataGridInfoProcRet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle68.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle68.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle68.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle68.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle68.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridInfoProcRet.DefaultCellStyle = DataGridViewCellStyle68
        Me.DataGridInfoProcRet.Location = New System.Drawing.Point(8, 69)
        Me.DataGridInfoProcRet.Name = "DataGridInfoProcRet"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle69.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle69.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle69.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle69.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle69.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridInfoProcRet.RowHeadersDefaultCellStyle = DataGridViewCellStyle69
        Me.DataGridInfoProcRet.Size = New System.Drawing.Size(1136, 77)
        Me.DataGridInfoProcRet.TabIndex = 14
        '
        'txtnrProcRet
        '
        Me.txtnrProcRet.Location = New System.Drawing.Point(139, 38)
        Me.txtnrProcRet.MaxLength = 21
        Me.txtnrProcRet.Name = "txtnrProcRet"
        Me.txtnrProcRet.Size = New System.Drawing.Size(95, 20)
        Me.txtnrProcRet.TabIndex = 1
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(136, 22)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(105, 13)
        Me.Label46.TabIndex = 45
        Me.Label46.Text = "Número do processo"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.grpInfoRRA)
        Me.TabPage11.Location = New System.Drawing.Point(4, 40)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(1159, 498)
        Me.TabPage11.TabIndex = 3
        Me.TabPage11.Text = "Informações complementares - RRA"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'grpInfoRRA
        '
        Me.grpInfoRRA.Controls.Add(Me.btnExcluirInfoRRA)
        Me.grpInfoRRA.Controls.Add(Me.btnSalvarInfoRRA)
        Me.grpInfoRRA.Controls.Add(Me.cmbindOrigRec_InfoRRA)
        Me.grpInfoRRA.Controls.Add(Me.Label93)
        Me.grpInfoRRA.Controls.Add(Me.txtqtdMesesRRA_InfoRRA)
        Me.grpInfoRRA.Controls.Add(Me.Label92)
        Me.grpInfoRRA.Controls.Add(Me.cmbtpProcRRA_InfoRRA)
        Me.grpInfoRRA.Controls.Add(Me.Label63)
        Me.grpInfoRRA.Controls.Add(Me.txtvlrDespAdvogados_InfoRRA)
        Me.grpInfoRRA.Controls.Add(Me.Label66)
        Me.grpInfoRRA.Controls.Add(Me.txtvlrDespCustas_InfoRRA)
        Me.grpInfoRRA.Controls.Add(Me.Label67)
        Me.grpInfoRRA.Controls.Add(Me.txtdescRRA_InfoRRA)
        Me.grpInfoRRA.Controls.Add(Me.Label68)
        Me.grpInfoRRA.Controls.Add(Me.txtcnpjOrigRecurso_InfoRRA)
        Me.grpInfoRRA.Controls.Add(Me.Label72)
        Me.grpInfoRRA.Controls.Add(Me.txtnrProcRRA_InfoRRA)
        Me.grpInfoRRA.Controls.Add(Me.Label91)
        Me.grpInfoRRA.Controls.Add(Me.grpIdeAdv_InfoRRA)
        Me.grpInfoRRA.Location = New System.Drawing.Point(6, 3)
        Me.grpInfoRRA.Name = "grpInfoRRA"
        Me.grpInfoRRA.Size = New System.Drawing.Size(1150, 342)
        Me.grpInfoRRA.TabIndex = 70
        Me.grpInfoRRA.TabStop = False
        Me.grpInfoRRA.Text = "Informações complementares - RRA/Despesas com processo judicial"
        '
        'btnExcluirInfoRRA
        '
        Me.btnExcluirInfoRRA.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnExcluirInfoRRA.Location = New System.Drawing.Point(1101, 10)
        Me.btnExcluirInfoRRA.Name = "btnExcluirInfoRRA"
        Me.btnExcluirInfoRRA.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirInfoRRA.TabIndex = 7
        Me.btnExcluirInfoRRA.UseVisualStyleBackColor = True
        '
        'btnSalvarInfoRRA
        '
        Me.btnSalvarInfoRRA.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnSalvarInfoRRA.Location = New System.Drawing.Point(1070, 10)
        Me.btnSalvarInfoRRA.Name = "btnSalvarInfoRRA"
        Me.btnSalvarInfoRRA.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarInfoRRA.TabIndex = 6
        Me.btnSalvarInfoRRA.UseVisualStyleBackColor = True
        '
        'cmbindOrigRec_InfoRRA
        '
        Me.cmbindOrigRec_InfoRRA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindOrigRec_InfoRRA.DropDownWidth = 130
        Me.cmbindOrigRec_InfoRRA.FormattingEnabled = True
        Me.cmbindOrigRec_InfoRRA.Location = New System.Drawing.Point(272, 32)
        Me.cmbindOrigRec_InfoRRA.Name = "cmbindOrigRec_InfoRRA"
        Me.cmbindOrigRec_InfoRRA.Size = New System.Drawing.Size(345, 21)
        Me.cmbindOrigRec_InfoRRA.TabIndex = 2
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(270, 16)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(165, 13)
        Me.Label93.TabIndex = 94
        Me.Label93.Text = "Indicativo da origem dos recursos"
        '
        'txtqtdMesesRRA_InfoRRA
        '
        Me.txtqtdMesesRRA_InfoRRA.Location = New System.Drawing.Point(233, 72)
        Me.txtqtdMesesRRA_InfoRRA.MaxLength = 4
        Me.txtqtdMesesRRA_InfoRRA.Name = "txtqtdMesesRRA_InfoRRA"
        Me.txtqtdMesesRRA_InfoRRA.Size = New System.Drawing.Size(62, 20)
        Me.txtqtdMesesRRA_InfoRRA.TabIndex = 5
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(230, 56)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(385, 13)
        Me.Label92.TabIndex = 92
        Me.Label92.Text = "Número de meses relativo aos Rendimentos Recebidos Acumuladamente - RRA"
        '
        'cmbtpProcRRA_InfoRRA
        '
        Me.cmbtpProcRRA_InfoRRA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpProcRRA_InfoRRA.DropDownWidth = 130
        Me.cmbtpProcRRA_InfoRRA.FormattingEnabled = True
        Me.cmbtpProcRRA_InfoRRA.Location = New System.Drawing.Point(8, 32)
        Me.cmbtpProcRRA_InfoRRA.Name = "cmbtpProcRRA_InfoRRA"
        Me.cmbtpProcRRA_InfoRRA.Size = New System.Drawing.Size(131, 21)
        Me.cmbtpProcRRA_InfoRRA.TabIndex = 0
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(6, 16)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(89, 13)
        Me.Label63.TabIndex = 90
        Me.Label63.Text = "Tipo de processo"
        '
        'txtvlrDespAdvogados_InfoRRA
        '
        Me.txtvlrDespAdvogados_InfoRRA.Location = New System.Drawing.Point(724, 72)
        Me.txtvlrDespAdvogados_InfoRRA.MaxLength = 15
        Me.txtvlrDespAdvogados_InfoRRA.Name = "txtvlrDespAdvogados_InfoRRA"
        Me.txtvlrDespAdvogados_InfoRRA.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrDespAdvogados_InfoRRA.TabIndex = 86
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(721, 56)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(174, 13)
        Me.Label66.TabIndex = 88
        Me.Label66.Text = "Valor da despesa com advogado(s)"
        '
        'txtvlrDespCustas_InfoRRA
        '
        Me.txtvlrDespCustas_InfoRRA.Location = New System.Drawing.Point(623, 72)
        Me.txtvlrDespCustas_InfoRRA.MaxLength = 15
        Me.txtvlrDespCustas_InfoRRA.Name = "txtvlrDespCustas_InfoRRA"
        Me.txtvlrDespCustas_InfoRRA.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrDespCustas_InfoRRA.TabIndex = 85
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(620, 56)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(89, 13)
        Me.Label67.TabIndex = 87
        Me.Label67.Text = "Valor da despesa"
        '
        'txtdescRRA_InfoRRA
        '
        Me.txtdescRRA_InfoRRA.Location = New System.Drawing.Point(623, 33)
        Me.txtdescRRA_InfoRRA.MaxLength = 50
        Me.txtdescRRA_InfoRRA.Name = "txtdescRRA_InfoRRA"
        Me.txtdescRRA_InfoRRA.Size = New System.Drawing.Size(327, 20)
        Me.txtdescRRA_InfoRRA.TabIndex = 3
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(620, 17)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(314, 13)
        Me.Label68.TabIndex = 84
        Me.Label68.Text = "Descrição dos Rendimentos Recebidos Acumuladamente - RRA."
        '
        'txtcnpjOrigRecurso_InfoRRA
        '
        Me.txtcnpjOrigRecurso_InfoRRA.Location = New System.Drawing.Point(8, 72)
        Me.txtcnpjOrigRecurso_InfoRRA.MaxLength = 14
        Me.txtcnpjOrigRecurso_InfoRRA.Name = "txtcnpjOrigRecurso_InfoRRA"
        Me.txtcnpjOrigRecurso_InfoRRA.Size = New System.Drawing.Size(121, 20)
        Me.txtcnpjOrigRecurso_InfoRRA.TabIndex = 4
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(5, 56)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(216, 13)
        Me.Label72.TabIndex = 83
        Me.Label72.Text = "CNPJ da empresa que repassou os recursos"
        '
        'txtnrProcRRA_InfoRRA
        '
        Me.txtnrProcRRA_InfoRRA.Location = New System.Drawing.Point(145, 32)
        Me.txtnrProcRRA_InfoRRA.MaxLength = 21
        Me.txtnrProcRRA_InfoRRA.Name = "txtnrProcRRA_InfoRRA"
        Me.txtnrProcRRA_InfoRRA.Size = New System.Drawing.Size(121, 20)
        Me.txtnrProcRRA_InfoRRA.TabIndex = 1
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(142, 16)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(105, 13)
        Me.Label91.TabIndex = 82
        Me.Label91.Text = "Número do processo"
        '
        'grpIdeAdv_InfoRRA
        '
        Me.grpIdeAdv_InfoRRA.Controls.Add(Me.cmbtpInscAdv_InfoRRA)
        Me.grpIdeAdv_InfoRRA.Controls.Add(Me.Label69)
        Me.grpIdeAdv_InfoRRA.Controls.Add(Me.txtvlrAdv_InfoRRA)
        Me.grpIdeAdv_InfoRRA.Controls.Add(Me.Label70)
        Me.grpIdeAdv_InfoRRA.Controls.Add(Me.txtnrInscAdv_InfoRRA)
        Me.grpIdeAdv_InfoRRA.Controls.Add(Me.Label71)
        Me.grpIdeAdv_InfoRRA.Controls.Add(Me.btnNovoIdeAdv_InfoRRA)
        Me.grpIdeAdv_InfoRRA.Controls.Add(Me.btnExcluirIdeAdv_InfoRRA)
        Me.grpIdeAdv_InfoRRA.Controls.Add(Me.btnSalvarIdeAdv_InfoRRA)
        Me.grpIdeAdv_InfoRRA.Controls.Add(Me.DataGridIdeAdv_InfoRRA)
        Me.grpIdeAdv_InfoRRA.Location = New System.Drawing.Point(6, 98)
        Me.grpIdeAdv_InfoRRA.Name = "grpIdeAdv_InfoRRA"
        Me.grpIdeAdv_InfoRRA.Size = New System.Drawing.Size(564, 238)
        Me.grpIdeAdv_InfoRRA.TabIndex = 78
        Me.grpIdeAdv_InfoRRA.TabStop = False
        Me.grpIdeAdv_InfoRRA.Text = "Identificação do advogado"
        '
        'cmbtpInscAdv_InfoRRA
        '
        Me.cmbtpInscAdv_InfoRRA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInscAdv_InfoRRA.DropDownWidth = 130
        Me.cmbtpInscAdv_InfoRRA.FormattingEnabled = True
        Me.cmbtpInscAdv_InfoRRA.Location = New System.Drawing.Point(8, 38)
        Me.cmbtpInscAdv_InfoRRA.Name = "cmbtpInscAdv_InfoRRA"
        Me.cmbtpInscAdv_InfoRRA.Size = New System.Drawing.Size(125, 21)
        Me.cmbtpInscAdv_InfoRRA.TabIndex = 8
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(6, 22)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(88, 13)
        Me.Label69.TabIndex = 78
        Me.Label69.Text = "Tipo de inscrição"
        '
        'txtvlrAdv_InfoRRA
        '
        Me.txtvlrAdv_InfoRRA.Location = New System.Drawing.Point(266, 38)
        Me.txtvlrAdv_InfoRRA.MaxLength = 15
        Me.txtvlrAdv_InfoRRA.Name = "txtvlrAdv_InfoRRA"
        Me.txtvlrAdv_InfoRRA.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrAdv_InfoRRA.TabIndex = 10
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(263, 22)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(89, 13)
        Me.Label70.TabIndex = 70
        Me.Label70.Text = "Valor da despesa"
        '
        'txtnrInscAdv_InfoRRA
        '
        Me.txtnrInscAdv_InfoRRA.Location = New System.Drawing.Point(139, 38)
        Me.txtnrInscAdv_InfoRRA.MaxLength = 14
        Me.txtnrInscAdv_InfoRRA.Name = "txtnrInscAdv_InfoRRA"
        Me.txtnrInscAdv_InfoRRA.Size = New System.Drawing.Size(121, 20)
        Me.txtnrInscAdv_InfoRRA.TabIndex = 9
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(136, 22)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(116, 13)
        Me.Label71.TabIndex = 68
        Me.Label71.Text = "Inscrição do advogado"
        '
        'btnNovoIdeAdv_InfoRRA
        '
        Me.btnNovoIdeAdv_InfoRRA.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnNovoIdeAdv_InfoRRA.Location = New System.Drawing.Point(468, 38)
        Me.btnNovoIdeAdv_InfoRRA.Name = "btnNovoIdeAdv_InfoRRA"
        Me.btnNovoIdeAdv_InfoRRA.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoIdeAdv_InfoRRA.TabIndex = 11
        Me.btnNovoIdeAdv_InfoRRA.UseVisualStyleBackColor = True
        '
        'btnExcluirIdeAdv_InfoRRA
        '
        Me.btnExcluirIdeAdv_InfoRRA.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnExcluirIdeAdv_InfoRRA.Location = New System.Drawing.Point(530, 38)
        Me.btnExcluirIdeAdv_InfoRRA.Name = "btnExcluirIdeAdv_InfoRRA"
        Me.btnExcluirIdeAdv_InfoRRA.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirIdeAdv_InfoRRA.TabIndex = 13
        Me.btnExcluirIdeAdv_InfoRRA.UseVisualStyleBackColor = True
        '
        'btnSalvarIdeAdv_InfoRRA
        '
        Me.btnSalvarIdeAdv_InfoRRA.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnSalvarIdeAdv_InfoRRA.Location = New System.Drawing.Point(499, 38)
        Me.btnSalvarIdeAdv_InfoRRA.Name = "btnSalvarIdeAdv_InfoRRA"
        Me.btnSalvarIdeAdv_InfoRRA.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarIdeAdv_InfoRRA.TabIndex = 12
        Me.btnSalvarIdeAdv_InfoRRA.UseVisualStyleBackColor = True
        '
        'DataGridIdeAdv_InfoRRA
        '
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle70.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle70.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle70.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle70.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle70.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridIdeAdv_InfoRRA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle70
        Me.DataGridIdeAdv_InfoRRA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle71.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle71.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle71.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle71.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle71.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridIdeAdv_InfoRRA.DefaultCellStyle = DataGridViewCellStyle71
        Me.DataGridIdeAdv_InfoRRA.Location = New System.Drawing.Point(8, 69)
        Me.DataGridIdeAdv_InfoRRA.Name = "DataGridIdeAdv_InfoRRA"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle72.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle72.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle72.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle72.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle72.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridIdeAdv_InfoRRA.RowHeadersDefaultCellStyle = DataGridViewCellStyle72
        Me.DataGridIdeAdv_InfoRRA.Size = New System.Drawing.Size(547, 159)
        Me.DataGridIdeAdv_InfoRRA.TabIndex = 14
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.grpInfoProcJud)
        Me.TabPage12.Location = New System.Drawing.Point(4, 40)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(1159, 498)
        Me.TabPage12.TabIndex = 4
        Me.TabPage12.Text = "Informações de processo judicial"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'grpInfoProcJud
        '
        Me.grpInfoProcJud.Controls.Add(Me.btnExcluirInfoProcJud)
        Me.grpInfoProcJud.Controls.Add(Me.btnSalvarInfoProcJud)
        Me.grpInfoProcJud.Controls.Add(Me.grpIdeAdv_InfoProcJud)
        Me.grpInfoProcJud.Controls.Add(Me.cmbindOrigRec_infoProcJud)
        Me.grpInfoProcJud.Controls.Add(Me.Label80)
        Me.grpInfoProcJud.Controls.Add(Me.txtvlrDespAdvogados_infoProcJud)
        Me.grpInfoProcJud.Controls.Add(Me.Label75)
        Me.grpInfoProcJud.Controls.Add(Me.txtvlrDespCustas_infoProcJud)
        Me.grpInfoProcJud.Controls.Add(Me.Label76)
        Me.grpInfoProcJud.Controls.Add(Me.txtdesc_infoProcJud)
        Me.grpInfoProcJud.Controls.Add(Me.Label77)
        Me.grpInfoProcJud.Controls.Add(Me.txtcnpjOrigRecurso_infoProcJud)
        Me.grpInfoProcJud.Controls.Add(Me.Label78)
        Me.grpInfoProcJud.Controls.Add(Me.txtnrProc_infoProcJud)
        Me.grpInfoProcJud.Controls.Add(Me.Label79)
        Me.grpInfoProcJud.Location = New System.Drawing.Point(6, 3)
        Me.grpInfoProcJud.Name = "grpInfoProcJud"
        Me.grpInfoProcJud.Size = New System.Drawing.Size(1150, 342)
        Me.grpInfoProcJud.TabIndex = 72
        Me.grpInfoProcJud.TabStop = False
        Me.grpInfoProcJud.Text = "Informações complementares - Demais rendimentos decorrentes de decisão judicial / " & _
            "Despesas com processo judicial"
        '
        'btnExcluirInfoProcJud
        '
        Me.btnExcluirInfoProcJud.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnExcluirInfoProcJud.Location = New System.Drawing.Point(1119, 10)
        Me.btnExcluirInfoProcJud.Name = "btnExcluirInfoProcJud"
        Me.btnExcluirInfoProcJud.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirInfoProcJud.TabIndex = 7
        Me.btnExcluirInfoProcJud.UseVisualStyleBackColor = True
        '
        'btnSalvarInfoProcJud
        '
        Me.btnSalvarInfoProcJud.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnSalvarInfoProcJud.Location = New System.Drawing.Point(1088, 10)
        Me.btnSalvarInfoProcJud.Name = "btnSalvarInfoProcJud"
        Me.btnSalvarInfoProcJud.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarInfoProcJud.TabIndex = 6
        Me.btnSalvarInfoProcJud.UseVisualStyleBackColor = True
        '
        'grpIdeAdv_InfoProcJud
        '
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.cmbtpInscAdv_InfoProcJud)
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.Label90)
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.txtvlrAdv_InfoProcJud)
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.Label73)
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.txtnrInscAdv_InfoProcJud)
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.Label74)
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.btnNovoIdeAdv_InfoProcJud)
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.btnExcluirIdeAdv_InfoProcJud)
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.btnSalvarIdeAdv_InfoProcJud)
        Me.grpIdeAdv_InfoProcJud.Controls.Add(Me.DataGridIdeAdv_InfoProcJud)
        Me.grpIdeAdv_InfoProcJud.Location = New System.Drawing.Point(6, 104)
        Me.grpIdeAdv_InfoProcJud.Name = "grpIdeAdv_InfoProcJud"
        Me.grpIdeAdv_InfoProcJud.Size = New System.Drawing.Size(564, 232)
        Me.grpIdeAdv_InfoProcJud.TabIndex = 77
        Me.grpIdeAdv_InfoProcJud.TabStop = False
        Me.grpIdeAdv_InfoProcJud.Text = "Identificação do advogado"
        '
        'cmbtpInscAdv_InfoProcJud
        '
        Me.cmbtpInscAdv_InfoProcJud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInscAdv_InfoProcJud.DropDownWidth = 130
        Me.cmbtpInscAdv_InfoProcJud.FormattingEnabled = True
        Me.cmbtpInscAdv_InfoProcJud.Location = New System.Drawing.Point(8, 38)
        Me.cmbtpInscAdv_InfoProcJud.Name = "cmbtpInscAdv_InfoProcJud"
        Me.cmbtpInscAdv_InfoProcJud.Size = New System.Drawing.Size(125, 21)
        Me.cmbtpInscAdv_InfoProcJud.TabIndex = 8
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(6, 22)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(88, 13)
        Me.Label90.TabIndex = 78
        Me.Label90.Text = "Tipo de inscrição"
        '
        'txtvlrAdv_InfoProcJud
        '
        Me.txtvlrAdv_InfoProcJud.Location = New System.Drawing.Point(266, 38)
        Me.txtvlrAdv_InfoProcJud.MaxLength = 15
        Me.txtvlrAdv_InfoProcJud.Name = "txtvlrAdv_InfoProcJud"
        Me.txtvlrAdv_InfoProcJud.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrAdv_InfoProcJud.TabIndex = 10
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(263, 22)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(89, 13)
        Me.Label73.TabIndex = 70
        Me.Label73.Text = "Valor da despesa"
        '
        'txtnrInscAdv_InfoProcJud
        '
        Me.txtnrInscAdv_InfoProcJud.Location = New System.Drawing.Point(139, 38)
        Me.txtnrInscAdv_InfoProcJud.MaxLength = 14
        Me.txtnrInscAdv_InfoProcJud.Name = "txtnrInscAdv_InfoProcJud"
        Me.txtnrInscAdv_InfoProcJud.Size = New System.Drawing.Size(121, 20)
        Me.txtnrInscAdv_InfoProcJud.TabIndex = 9
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(136, 22)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(116, 13)
        Me.Label74.TabIndex = 68
        Me.Label74.Text = "Inscrição do advogado"
        '
        'btnNovoIdeAdv_InfoProcJud
        '
        Me.btnNovoIdeAdv_InfoProcJud.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnNovoIdeAdv_InfoProcJud.Location = New System.Drawing.Point(468, 38)
        Me.btnNovoIdeAdv_InfoProcJud.Name = "btnNovoIdeAdv_InfoProcJud"
        Me.btnNovoIdeAdv_InfoProcJud.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoIdeAdv_InfoProcJud.TabIndex = 11
        Me.btnNovoIdeAdv_InfoProcJud.UseVisualStyleBackColor = True
        '
        'btnExcluirIdeAdv_InfoProcJud
        '
        Me.btnExcluirIdeAdv_InfoProcJud.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnExcluirIdeAdv_InfoProcJud.Location = New System.Drawing.Point(530, 38)
        Me.btnExcluirIdeAdv_InfoProcJud.Name = "btnExcluirIdeAdv_InfoProcJud"
        Me.btnExcluirIdeAdv_InfoProcJud.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirIdeAdv_InfoProcJud.TabIndex = 13
        Me.btnExcluirIdeAdv_InfoProcJud.UseVisualStyleBackColor = True
        '
        'btnSalvarIdeAdv_InfoProcJud
        '
        Me.btnSalvarIdeAdv_InfoProcJud.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnSalvarIdeAdv_InfoProcJud.Location = New System.Drawing.Point(499, 38)
        Me.btnSalvarIdeAdv_InfoProcJud.Name = "btnSalvarIdeAdv_InfoProcJud"
        Me.btnSalvarIdeAdv_InfoProcJud.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarIdeAdv_InfoProcJud.TabIndex = 12
        Me.btnSalvarIdeAdv_InfoProcJud.UseVisualStyleBackColor = True
        '
        'DataGridIdeAdv_InfoProcJud
        '
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle73.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle73.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle73.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridIdeAdv_InfoProcJud.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle73
        Me.DataGridIdeAdv_InfoProcJud.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle74.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle74.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle74.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle74.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle74.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridIdeAdv_InfoProcJud.DefaultCellStyle = DataGridViewCellStyle74
        Me.DataGridIdeAdv_InfoProcJud.Location = New System.Drawing.Point(8, 69)
        Me.DataGridIdeAdv_InfoProcJud.Name = "DataGridIdeAdv_InfoProcJud"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle75.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle75.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle75.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridIdeAdv_InfoProcJud.RowHeadersDefaultCellStyle = DataGridViewCellStyle75
        Me.DataGridIdeAdv_InfoProcJud.Size = New System.Drawing.Size(547, 153)
        Me.DataGridIdeAdv_InfoProcJud.TabIndex = 14
        '
        'cmbindOrigRec_infoProcJud
        '
        Me.cmbindOrigRec_infoProcJud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindOrigRec_infoProcJud.DropDownWidth = 130
        Me.cmbindOrigRec_infoProcJud.FormattingEnabled = True
        Me.cmbindOrigRec_infoProcJud.Location = New System.Drawing.Point(8, 38)
        Me.cmbindOrigRec_infoProcJud.Name = "cmbindOrigRec_infoProcJud"
        Me.cmbindOrigRec_infoProcJud.Size = New System.Drawing.Size(345, 21)
        Me.cmbindOrigRec_infoProcJud.TabIndex = 0
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(6, 22)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(165, 13)
        Me.Label80.TabIndex = 76
        Me.Label80.Text = "Indicativo da origem dos recursos"
        '
        'txtvlrDespAdvogados_infoProcJud
        '
        Me.txtvlrDespAdvogados_infoProcJud.Location = New System.Drawing.Point(110, 78)
        Me.txtvlrDespAdvogados_infoProcJud.MaxLength = 15
        Me.txtvlrDespAdvogados_infoProcJud.Name = "txtvlrDespAdvogados_infoProcJud"
        Me.txtvlrDespAdvogados_infoProcJud.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrDespAdvogados_infoProcJud.TabIndex = 5
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(107, 62)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(174, 13)
        Me.Label75.TabIndex = 74
        Me.Label75.Text = "Valor da despesa com advogado(s)"
        '
        'txtvlrDespCustas_infoProcJud
        '
        Me.txtvlrDespCustas_infoProcJud.Location = New System.Drawing.Point(9, 78)
        Me.txtvlrDespCustas_infoProcJud.MaxLength = 15
        Me.txtvlrDespCustas_infoProcJud.Name = "txtvlrDespCustas_infoProcJud"
        Me.txtvlrDespCustas_infoProcJud.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrDespCustas_infoProcJud.TabIndex = 4
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(6, 62)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(89, 13)
        Me.Label76.TabIndex = 73
        Me.Label76.Text = "Valor da despesa"
        '
        'txtdesc_infoProcJud
        '
        Me.txtdesc_infoProcJud.Location = New System.Drawing.Point(709, 39)
        Me.txtdesc_infoProcJud.MaxLength = 50
        Me.txtdesc_infoProcJud.Name = "txtdesc_infoProcJud"
        Me.txtdesc_infoProcJud.Size = New System.Drawing.Size(327, 20)
        Me.txtdesc_infoProcJud.TabIndex = 3
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(706, 23)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(55, 13)
        Me.Label77.TabIndex = 70
        Me.Label77.Text = "Descrição"
        '
        'txtcnpjOrigRecurso_infoProcJud
        '
        Me.txtcnpjOrigRecurso_infoProcJud.Location = New System.Drawing.Point(486, 39)
        Me.txtcnpjOrigRecurso_infoProcJud.MaxLength = 14
        Me.txtcnpjOrigRecurso_infoProcJud.Name = "txtcnpjOrigRecurso_infoProcJud"
        Me.txtcnpjOrigRecurso_infoProcJud.Size = New System.Drawing.Size(121, 20)
        Me.txtcnpjOrigRecurso_infoProcJud.TabIndex = 2
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(483, 23)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(216, 13)
        Me.Label78.TabIndex = 68
        Me.Label78.Text = "CNPJ da empresa que repassou os recursos"
        '
        'txtnrProc_infoProcJud
        '
        Me.txtnrProc_infoProcJud.Location = New System.Drawing.Point(359, 38)
        Me.txtnrProc_infoProcJud.MaxLength = 21
        Me.txtnrProc_infoProcJud.Name = "txtnrProc_infoProcJud"
        Me.txtnrProc_infoProcJud.Size = New System.Drawing.Size(121, 20)
        Me.txtnrProc_infoProcJud.TabIndex = 1
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(356, 22)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(105, 13)
        Me.Label79.TabIndex = 45
        Me.Label79.Text = "Número do processo"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.grpInfoPgtoExt)
    End Sub

End Class
