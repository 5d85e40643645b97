Partial Class frmNF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNF))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Label108.Location = New System.Drawing.Point(727, 64)
        Label108.Name = "Label108"
        Label108.Size = New System.Drawing.Size(138, 17)
        Label108.TabIndex = 96
        Label108.Text = "Data de Pagamento:"
        Label108.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC112_DT_PGTO
        '
        txtC112_DT_PGTO.Enabled = False
        txtC112_DT_PGTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtC112_DT_PGTO.Format = System.Windows.Forms.DateTimePickerFormat.Short
        txtC112_DT_PGTO.Location = New System.Drawing.Point(876, 64)
        txtC112_DT_PGTO.Name = "txtC112_DT_PGTO"
        txtC112_DT_PGTO.Size = New System.Drawing.Size(100, 22)
        txtC112_DT_PGTO.TabIndex = 95
        txtC112_DT_PGTO.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label109
        '
        Label109.AutoSize = True
        Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label109.Location = New System.Drawing.Point(727, 34)
        Label109.Name = "Label109"
        Label109.Size = New System.Drawing.Size(140, 17)
        Label109.TabIndex = 94
        Label109.Text = "Data de Vencimento:"
        Label109.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC112_DT_VCTO
        '
        txtC112_DT_VCTO.Enabled = False
        txtC112_DT_VCTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtC112_DT_VCTO.Format = System.Windows.Forms.DateTimePickerFormat.Short
        txtC112_DT_VCTO.Location = New System.Drawing.Point(876, 34)
        txtC112_DT_VCTO.Name = "txtC112_DT_VCTO"
        txtC112_DT_VCTO.Size = New System.Drawing.Size(100, 22)
        txtC112_DT_VCTO.TabIndex = 93
        txtC112_DT_VCTO.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtC112_VL_DA
        '
        txtC112_VL_DA.Enabled = False
        txtC112_VL_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtC112_VL_DA.Location = New System.Drawing.Point(876, 94)
        txtC112_VL_DA.MaxLength = 15
        txtC112_VL_DA.Name = "txtC112_VL_DA"
        txtC112_VL_DA.Size = New System.Drawing.Size(100, 23)
        txtC112_VL_DA.TabIndex = 89
        txtC112_VL_DA.Text = "99999.99"
        txtC112_VL_DA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label112
        '
        Label112.AutoSize = True
        Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label112.Location = New System.Drawing.Point(762, 97)
        Label112.Name = "Label112"
        Label112.Size = New System.Drawing.Size(103, 17)
        Label112.TabIndex = 90
        Label112.Text = "Valor Principal:"
        Label112.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbC112_COD_DA
        '
        cmbC112_COD_DA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbC112_COD_DA.Enabled = False
        cmbC112_COD_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbC112_COD_DA.FormattingEnabled = True
        cmbC112_COD_DA.Location = New System.Drawing.Point(259, 34)
        cmbC112_COD_DA.Name = "cmbC112_COD_DA"
        cmbC112_COD_DA.Size = New System.Drawing.Size(342, 24)
        cmbC112_COD_DA.TabIndex = 87
        '
        'Label113
        '
        Label113.AutoSize = True
        Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label113.Location = New System.Drawing.Point(12, 34)
        Label113.Name = "Label113"
        Label113.Size = New System.Drawing.Size(239, 17)
        Label113.TabIndex = 88
        Label113.Text = "Modelo do Documento Arrecadação:"
        Label113.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbC112_UF
        '
        cmbC112_UF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbC112_UF.Enabled = False
        cmbC112_UF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbC112_UF.FormattingEnabled = True
        cmbC112_UF.Location = New System.Drawing.Point(259, 64)
        cmbC112_UF.Name = "cmbC112_UF"
        cmbC112_UF.Size = New System.Drawing.Size(67, 24)
        cmbC112_UF.TabIndex = 85
        '
        'Label114
        '
        Label114.AutoSize = True
        Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label114.Location = New System.Drawing.Point(33, 64)
        Label114.Name = "Label114"
        Label114.Size = New System.Drawing.Size(218, 17)
        Label114.TabIndex = 86
        Label114.Text = "UF Beneficiária do Recolhimento:"
        Label114.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabEventos
        '
        tabEventos.Controls.Add(grpManifITWorks)
        tabEventos.Controls.Add(grpEventoInsucessoEntrega)
        tabEventos.Controls.Add(grpManifestacao)
        tabEventos.Controls.Add(DataGridEventos)
        tabEventos.Location = New System.Drawing.Point(4, 22)
        tabEventos.Name = "tabEventos"
        tabEventos.Size = New System.Drawing.Size(1051, 354)
        tabEventos.TabIndex = 8
        tabEventos.Text = "Eventos da NFE"
        tabEventos.UseVisualStyleBackColor = True
        '
        'grpEventoInsucessoEntrega
        '
        grpEventoInsucessoEntrega.Controls.Add(btnCancelarEnvioEventoInsucessoEntrega)
        grpEventoInsucessoEntrega.Controls.Add(btnEnviarEventoInsucessoEntrega)
        grpEventoInsucessoEntrega.Controls.Add(nudTentativaEntrega)
        grpEventoInsucessoEntrega.Controls.Add(cmbMotivoInsucessoEntrega)
        grpEventoInsucessoEntrega.Controls.Add(Label138)
        grpEventoInsucessoEntrega.Controls.Add(Label137)
        grpEventoInsucessoEntrega.Controls.Add(Label136)
        grpEventoInsucessoEntrega.Controls.Add(dtpDataHoraTentativaEntrega)
        grpEventoInsucessoEntrega.Controls.Add(txtJustificativaMotivoInsucessoEntrega)
        grpEventoInsucessoEntrega.Controls.Add(Label135)
        grpEventoInsucessoEntrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpEventoInsucessoEntrega.Location = New System.Drawing.Point(780, 40)
        grpEventoInsucessoEntrega.Name = "grpEventoInsucessoEntrega"
        grpEventoInsucessoEntrega.Size = New System.Drawing.Size(709, 179)
        grpEventoInsucessoEntrega.TabIndex = 150
        grpEventoInsucessoEntrega.TabStop = False
        grpEventoInsucessoEntrega.Text = "                                              Informações para o Evento de Insucesso na Entrega " & _
            "da NF-e"
        grpEventoInsucessoEntrega.Visible = False
        '
        'btnCancelarEnvioEventoInsucessoEntrega
        '
        btnCancelarEnvioEventoInsucessoEntrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnCancelarEnvioEventoInsucessoEntrega.Image = Global.RaldaTor.My.Resources.Resources.Edit_UndoHS
        btnCancelarEnvioEventoInsucessoEntrega.Location = New System.Drawing.Point(244, 146)
        btnCancelarEnvioEventoInsucessoEntrega.Name = "btnCancelarEnvioEventoInsucessoEntrega"
        btnCancelarEnvioEventoInsucessoEntrega.Size = New System.Drawing.Size(84, 27)
        btnCancelarEnvioEventoInsucessoEntrega.TabIndex = 4
        btnCancelarEnvioEventoInsucessoEntrega.TabStop = False
        btnCancelarEnvioEventoInsucessoEntrega.Text = "Cancelar"
        btnCancelarEnvioEventoInsucessoEntrega.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        btnCancelarEnvioEventoInsucessoEntrega.UseVisualStyleBackColor = True
        '
        'btnEnviarEventoInsucessoEntrega
        '
        btnEnviarEventoInsucessoEntrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnEnviarEventoInsucessoEntrega.Image = Global.RaldaTor.My.Resources.Resources.CheckGrammarHS
        btnEnviarEventoInsucessoEntrega.Location = New System.Drawing.Point(334, 146)
        btnEnviarEventoInsucessoEntrega.Name = "btnEnviarEventoInsucessoEntrega"
        btnEnviarEventoInsucessoEntrega.Size = New System.Drawing.Size(244, 27)
        btnEnviarEventoInsucessoEntrega.TabIndex = 5
        btnEnviarEventoInsucessoEntrega.TabStop = False
        btnEnviarEventoInsucessoEntrega.Text = "Enviar Evento de Insucesso na Entrega"
        btnEnviarEventoInsucessoEntrega.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        btnEnviarEventoInsucessoEntrega.UseVisualStyleBackColor = True
        '
        'nudTentativaEntrega
        '
        nudTentativaEntrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        nudTentativaEntrega.Location = New System.Drawing.Point(284, 30)
        nudTentativaEntrega.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        nudTentativaEntrega.Name = "nudTentativaEntrega"
        nudTentativaEntrega.Size = New System.Drawing.Size(67, 20)
        nudTentativaEntrega.TabIndex = 0
        '
        'cmbMotivoInsucessoEntrega
        '
        cmbMotivoInsucessoEntrega.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbMotivoInsucessoEntrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbMotivoInsucessoEntrega.FormattingEnabled = True
        cmbMotivoInsucessoEntrega.Location = New System.Drawing.Point(284, 82)
        cmbMotivoInsucessoEntrega.Name = "cmbMotivoInsucessoEntrega"
        cmbMotivoInsucessoEntrega.Size = New System.Drawing.Size(306, 21)
        cmbMotivoInsucessoEntrega.TabIndex = 2
        '
        'Label138
        '
        Label138.AutoSize = True
        Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label138.Location = New System.Drawing.Point(10, 32)
        Label138.Name = "Label138"
        Label138.Size = New System.Drawing.Size(268, 13)
        Label138.TabIndex = 57
        Label138.Text = "Número da tentativa de entrega que não teve sucesso:"
        Label138.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label137
        '
        Label137.AutoSize = True
        Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label137.Location = New System.Drawing.Point(171, 85)
        Label137.Name = "Label137"
        Label137.Size = New System.Drawing.Size(107, 13)
        Label137.TabIndex = 57
        Label137.Text = "Motivo do insucesso:"
        Label137.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label136
        '
        Label136.AutoSize = True
        Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label136.Location = New System.Drawing.Point(99, 58)
        Label136.Name = "Label136"
        Label136.Size = New System.Drawing.Size(179, 13)
        Label136.TabIndex = 57
        Label136.Text = "Data e hora da tentativa de entrega:"
        Label136.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDataHoraTentativaEntrega
        '
        dtpDataHoraTentativaEntrega.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        dtpDataHoraTentativaEntrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dtpDataHoraTentativaEntrega.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        dtpDataHoraTentativaEntrega.Location = New System.Drawing.Point(284, 56)
        dtpDataHoraTentativaEntrega.Name = "dtpDataHoraTentativaEntrega"
        dtpDataHoraTentativaEntrega.Size = New System.Drawing.Size(145, 20)
        dtpDataHoraTentativaEntrega.TabIndex = 1
        dtpDataHoraTentativaEntrega.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtJustificativaMotivoInsucessoEntrega
        '
        txtJustificativaMotivoInsucessoEntrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtJustificativaMotivoInsucessoEntrega.Location = New System.Drawing.Point(284, 112)
        txtJustificativaMotivoInsucessoEntrega.MaxLength = 255
        txtJustificativaMotivoInsucessoEntrega.Name = "txtJustificativaMotivoInsucessoEntrega"
        txtJustificativaMotivoInsucessoEntrega.Size = New System.Drawing.Size(403, 20)
        txtJustificativaMotivoInsucessoEntrega.TabIndex = 3
        '
        'Label135
        '
        Label135.AutoSize = True
        Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label135.Location = New System.Drawing.Point(99, 115)
        Label135.Name = "Label135"
        Label135.Size = New System.Drawing.Size(179, 13)
        Label135.TabIndex = 3
        Label135.Text = "Justificativa do motivo do insucesso:"
        '
        'grpManifestacao
        '
        grpManifestacao.Controls.Add(grpPorResponsabilidade)
        grpManifestacao.Controls.Add(ChkPorResponsabilidade)
        grpManifestacao.Controls.Add(chkManifestacaoItWorks)
        grpManifestacao.Controls.Add(btnCancelamentoInsucessoEntrega)
        grpManifestacao.Controls.Add(btnInsucessoEntrega)
        grpManifestacao.Controls.Add(btnConfirmar)
        grpManifestacao.Controls.Add(btnVisualizarXMLEvento)
        grpManifestacao.Controls.Add(btnCiencia)
        grpManifestacao.Controls.Add(btnDesconhecimento)
        grpManifestacao.Controls.Add(btnNaoRealizada)
        grpManifestacao.Location = New System.Drawing.Point(4, 239)
        grpManifestacao.Name = "grpManifestacao"
        grpManifestacao.Size = New System.Drawing.Size(1041, 115)
        grpManifestacao.TabIndex = 60
        grpManifestacao.TabStop = False
        '
        'grpPorResponsabilidade
        '
        grpPorResponsabilidade.Controls.Add(btnConfirmarOperacaoPorResponsabilidade)
        grpPorResponsabilidade.Controls.Add(btnCancelamentoPorResponsabilidade)
        grpPorResponsabilidade.Location = New System.Drawing.Point(560, 45)
        grpPorResponsabilidade.Name = "grpPorResponsabilidade"
        grpPorResponsabilidade.Size = New System.Drawing.Size(478, 44)
        grpPorResponsabilidade.TabIndex = 150
        grpPorResponsabilidade.TabStop = False
        grpPorResponsabilidade.Visible = False
        '
        'btnConfirmarOperacaoPorResponsabilidade
        '
        btnConfirmarOperacaoPorResponsabilidade.Image = Global.RaldaTor.My.Resources.Resources.CheckGrammarHS
        btnConfirmarOperacaoPorResponsabilidade.Location = New System.Drawing.Point(6, 12)
        btnConfirmarOperacaoPorResponsabilidade.Name = "btnConfirmarOperacaoPorResponsabilidade"
        btnConfirmarOperacaoPorResponsabilidade.Size = New System.Drawing.Size(220, 27)
        btnConfirmarOperacaoPorResponsabilidade.TabIndex = 147
        btnConfirmarOperacaoPorResponsabilidade.TabStop = False
        btnConfirmarOperacaoPorResponsabilidade.Text = "Busca de Evento Por Responsabilidade"
        btnConfirmarOperacaoPorResponsabilidade.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        btnConfirmarOperacaoPorResponsabilidade.UseVisualStyleBackColor = True
        '
        'btnCancelamentoPorResponsabilidade
        '
        btnCancelamentoPorResponsabilidade.Image = Global.RaldaTor.My.Resources.Resources.EditInformationHS
        btnCancelamentoPorResponsabilidade.Location = New System.Drawing.Point(231, 12)
        btnCancelamentoPorResponsabilidade.Name = "btnCancelamentoPorResponsabilidade"
        btnCancelamentoPorResponsabilidade.Size = New System.Drawing.Size(247, 27)
        btnCancelamentoPorResponsabilidade.TabIndex = 146
        btnCancelamentoPorResponsabilidade.TabStop = False
        btnCancelamentoPorResponsabilidade.Text = "Cancelamento da Nota Por Responsabilidade"
        btnCancelamentoPorResponsabilidade.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        btnCancelamentoPorResponsabilidade.UseVisualStyleBackColor = True
        '
        'ChkPorResponsabilidade
        '
        ChkPorResponsabilidade.AutoSize = True
        ChkPorResponsabilidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChkPorResponsabilidade.Location = New System.Drawing.Point(839, 90)
        ChkPorResponsabilidade.Name = "ChkPorResponsabilidade"
        ChkPorResponsabilidade.Size = New System.Drawing.Size(199, 17)
        ChkPorResponsabilidade.TabIndex = 148
        ChkPorResponsabilidade.Text = "Eventos Por Responsabilidade"
        ChkPorResponsabilidade.UseVisualStyleBackColor = True
        ChkPorResponsabilidade.Visible = False
        '
        'chkManifestacaoItWorks
        '
        chkManifestacaoItWorks.AutoSize = True
        chkManifestacaoItWorks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkManifestacaoItWorks.Location = New System.Drawing.Point(6, 90)
        chkManifestacaoItWorks.Name = "chkManifestacaoItWorks"
        chkManifestacaoItWorks.Size = New System.Drawing.Size(580, 17)
        chkManifestacaoItWorks.TabIndex = 0
        chkManifestacaoItWorks.Text = "Relatar Códigos IT Works (Manifestação Externa; Fora do Prazo; Reconhecer/Descon" & _
            "hecer NFE)"
        chkManifestacaoItWorks.UseVisualStyleBackColor = True
        chkManifestacaoItWorks.Visible = False
        '
        'btnCancelamentoInsucessoEntrega
        '
        btnCancelamentoInsucessoEntrega.Image = Global.RaldaTor.My.Resources.Resources.DeleteHS
        btnCancelamentoInsucessoEntrega.Location = New System.Drawing.Point(226, 39)
        btnCancelamentoInsucessoEntrega.Name = "btnCancelamentoInsucessoEntrega"
        btnCancelamentoInsucessoEntrega.Size = New System.Drawing.Size(219, 27)
        btnCancelamentoInsucessoEntrega.TabIndex = 145
        btnCancelamentoInsucessoEntrega.TabStop = False
        btnCancelamentoInsucessoEntrega.Text = "Cancelamento Insucesso na Entrega"
        btnCancelamentoInsucessoEntrega.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        btnCancelamentoInsucessoEntrega.UseVisualStyleBackColor = True
        '
        'btnInsucessoEntrega
        '
        btnInsucessoEntrega.Image = Global.RaldaTor.My.Resources.Resources.WarningHS
        btnInsucessoEntrega.Location = New System.Drawing.Point(5, 39)
        btnInsucessoEntrega.Name = "btnInsucessoEntrega"
        btnInsucessoEntrega.Size = New System.Drawing.Size(217, 27)
        btnInsucessoEntrega.TabIndex = 145
        btnInsucessoEntrega.TabStop = False
        btnInsucessoEntrega.Text = "Insucesso na Entrega"
        btnInsucessoEntrega.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        btnInsucessoEntrega.UseVisualStyleBackColor = True
        '
        'btnConfirmar
        '
        btnConfirmar.Image = Global.RaldaTor.My.Resources.Resources.CheckGrammarHS
        btnConfirmar.Location = New System.Drawing.Point(5, 12)
        btnConfirmar.Name = "btnConfirmar"
        btnConfirmar.Size = New System.Drawing.Size(217, 27)
        btnConfirmar.TabIndex = 145
        btnConfirmar.TabStop = False
        btnConfirmar.Text = "Manifestar Confirmação da Operação"
        btnConfirmar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        btnConfirmar.UseVisualStyleBackColor = True
        '
        'grpManifITWorks
        '
        grpManifITWorks.Controls.Add(DataGridRelatarManifest)
        grpManifITWorks.Controls.Add(TooBarManifestacao)
        grpManifITWorks.Controls.Add(txtJustificativaManual)
        grpManifITWorks.Controls.Add(Label124)
        grpManifITWorks.Location = New System.Drawing.Point(760, 180)
        grpManifITWorks.Name = "grpManifITWorks"
        grpManifITWorks.Size = New System.Drawing.Size(1036, 134)
        grpManifITWorks.TabIndex = 147
        grpManifITWorks.TabStop = False
        grpManifITWorks.Visible = False
        '
        'DataGridRelatarManifest
        '
        DataGridRelatarManifest.AllowUserToAddRows = False
        DataGridRelatarManifest.AllowUserToDeleteRows = False
        DataGridRelatarManifest.AllowUserToOrderColumns = True
        DataGridRelatarManifest.AllowUserToResizeColumns = False
        DataGridRelatarManifest.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridRelatarManifest.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridRelatarManifest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridRelatarManifest.DefaultCellStyle = DataGridViewCellStyle2
        DataGridRelatarManifest.Location = New System.Drawing.Point(402, 45)
        DataGridRelatarManifest.Name = "DataGridRelatarManifest"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridRelatarManifest.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridRelatarManifest.Size = New System.Drawing.Size(624, 81)
        DataGridRelatarManifest.TabIndex = 149
        '
        'TooBarManifestacao
        '
        TooBarManifestacao.Items.AddRange(New System.Windows.Forms.ToolStripItem() {ToolStripLabel1, txtProtocoloSefaz, ToolStripSeparator4, lblSeparador, ToolStripSeparator5, ToolStripLabel2, ToolStripSeparator7, btnPlanilhaManifestar})
        TooBarManifestacao.Location = New System.Drawing.Point(3, 16)
        TooBarManifestacao.Name = "TooBarManifestacao"
        TooBarManifestacao.Size = New System.Drawing.Size(1030, 25)
        TooBarManifestacao.TabIndex = 148
        '
        'ToolStripLabel1
        '
        ToolStripLabel1.Name = "ToolStripLabel1"
        ToolStripLabel1.Size = New System.Drawing.Size(92, 22)
        ToolStripLabel1.Text = "Protocolo Sefaz:"
        '
        'txtProtocoloSefaz
        '
        txtProtocoloSefaz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtProtocoloSefaz.Name = "txtProtocoloSefaz"
        txtProtocoloSefaz.Size = New System.Drawing.Size(125, 25)
        '
        'ToolStripSeparator4
        '
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'lblSeparador
        '
        lblSeparador.AutoSize = False
        lblSeparador.Name = "lblSeparador"
        lblSeparador.Size = New System.Drawing.Size(155, 22)
        lblSeparador.Text = "(separador)"
        '
        'ToolStripSeparator5
        '
        ToolStripSeparator5.Name = "ToolStripSeparator5"
        ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        ToolStripLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        ToolStripLabel2.Name = "ToolStripLabel2"
        ToolStripLabel2.Size = New System.Drawing.Size(343, 22)
        ToolStripLabel2.Text = "Relatar Em Lote manifestação que eu fiz em NF-e de Entrada"
        '
        'ToolStripSeparator7
        '
        ToolStripSeparator7.Name = "ToolStripSeparator7"
        ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnPlanilhaManifestar
        '
        btnPlanilhaManifestar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnPlanilhaManifestar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {btnPlanilhaManifestGerar, btnPlanilhaManifestGerarGrid, SeparadorbtnImportar, btnPlanilhaManifestImportar, btnPlanilhaManifestValidar, btnPlanilhaManifestSalvar, ToolStripMenuItem6, btnPlanilhaManifestAplicarFiltro})
        btnPlanilhaManifestar.Image = Global.RaldaTor.My.Resources.Resources.OptionsHS
        btnPlanilhaManifestar.ImageTransparentColor = System.Drawing.Color.Magenta
        btnPlanilhaManifestar.Name = "btnPlanilhaManifestar"
        btnPlanilhaManifestar.Size = New System.Drawing.Size(29, 22)
        btnPlanilhaManifestar.Text = "ToolStripDropDownButton1"
        '
        'btnPlanilhaManifestGerar
        '
        btnPlanilhaManifestGerar.Image = Global.RaldaTor.My.Resources.Resources.excel
        btnPlanilhaManifestGerar.ImageTransparentColor = System.Drawing.Color.Magenta
        btnPlanilhaManifestGerar.Name = "btnPlanilhaManifestGerar"
        btnPlanilhaManifestGerar.Size = New System.Drawing.Size(226, 20)
        btnPlanilhaManifestGerar.Text = "Gerar Planilha Template para Importar"
        '
        'btnPlanilhaManifestGerarGrid
        '
        btnPlanilhaManifestGerarGrid.Image = Global.RaldaTor.My.Resources.Resources.excel
        btnPlanilhaManifestGerarGrid.ImageTransparentColor = System.Drawing.Color.Magenta
        btnPlanilhaManifestGerarGrid.Name = "btnPlanilhaManifestGerarGrid"
        btnPlanilhaManifestGerarGrid.Size = New System.Drawing.Size(433, 20)
        btnPlanilhaManifestGerarGrid.Text = "Gerar Planilha Template para Importar com as Chaves NFEs Existentes na Grid"
        '
        'SeparadorbtnImportar
        '
        SeparadorbtnImportar.Name = "SeparadorbtnImportar"
        SeparadorbtnImportar.Size = New System.Drawing.Size(490, 6)
        '
        'btnPlanilhaManifestImportar
        '
        btnPlanilhaManifestImportar.Image = Global.RaldaTor.My.Resources.Resources.openHS
        btnPlanilhaManifestImportar.ImageTransparentColor = System.Drawing.Color.Magenta
        btnPlanilhaManifestImportar.Name = "btnPlanilhaManifestImportar"
        btnPlanilhaManifestImportar.Size = New System.Drawing.Size(158, 20)
        btnPlanilhaManifestImportar.Text = "Importar Planilha Gerada"
        '
        'btnPlanilhaManifestValidar
        '
        btnPlanilhaManifestValidar.Image = Global.RaldaTor.My.Resources.Resources.CheckSpellingHS
        btnPlanilhaManifestValidar.ImageTransparentColor = System.Drawing.Color.Magenta
        btnPlanilhaManifestValidar.Name = "btnPlanilhaManifestValidar"
        btnPlanilhaManifestValidar.Size = New System.Drawing.Size(158, 20)
        btnPlanilhaManifestValidar.Text = "Validar Dados para Salvar"
        '
        'btnPlanilhaManifestSalvar
        '
        btnPlanilhaManifestSalvar.Image = Global.RaldaTor.My.Resources.Resources.SaveAllHS
        btnPlanilhaManifestSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        btnPlanilhaManifestSalvar.Name = "btnPlanilhaManifestSalvar"
        btnPlanilhaManifestSalvar.Size = New System.Drawing.Size(319, 20)
        btnPlanilhaManifestSalvar.Text = "Salvar no Banco de Dados como Manifestação Relatada"
        '
        'ToolStripMenuItem6
        '
        ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        ToolStripMenuItem6.Size = New System.Drawing.Size(490, 6)
        '
        'btnPlanilhaManifestAplicarFiltro
        '
        btnPlanilhaManifestAplicarFiltro.Image = Global.RaldaTor.My.Resources.Resources.CheckGrammarHS
        btnPlanilhaManifestAplicarFiltro.ImageTransparentColor = System.Drawing.Color.Magenta
        btnPlanilhaManifestAplicarFiltro.Name = "btnPlanilhaManifestAplicarFiltro"
        btnPlanilhaManifestAplicarFiltro.Size = New System.Drawing.Size(367, 20)
        btnPlanilhaManifestAplicarFiltro.Text = "Filtrar a Grid com as Chaves Validas para Manifestar pelos Botões"
        '
        'txtJustificativaManual
        '
        txtJustificativaManual.Location = New System.Drawing.Point(12, 59)
        txtJustificativaManual.Multiline = True
        txtJustificativaManual.Name = "txtJustificativaManual"
        txtJustificativaManual.ScrollBars = System.Windows.Forms.ScrollBars.Both
        txtJustificativaManual.Size = New System.Drawing.Size(374, 67)
        txtJustificativaManual.TabIndex = 4
        '
        'Label124
        '
        Label124.AutoSize = True
        Label124.Location = New System.Drawing.Point(6, 45)
        Label124.Name = "Label124"
        Label124.Size = New System.Drawing.Size(65, 13)
        Label124.TabIndex = 3
        Label124.Text = "Justificativa:"
        '
        'btnVisualizarXMLEvento
        '
        btnVisualizarXMLEvento.Image = Global.RaldaTor.My.Resources.Resources.XMLFileHS
        btnVisualizarXMLEvento.Location = New System.Drawing.Point(894, 12)
        btnVisualizarXMLEvento.Name = "btnVisualizarXMLEvento"
        btnVisualizarXMLEvento.Size = New System.Drawing.Size(144, 27)
        btnVisualizarXMLEvento.TabIndex = 142
        btnVisualizarXMLEvento.TabStop = False
        btnVisualizarXMLEvento.Text = "Visualizar XML Evento"
        btnVisualizarXMLEvento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        btnVisualizarXMLEvento.UseVisualStyleBackColor = True
        btnVisualizarXMLEvento.Visible = False
        '
        'btnCiencia
        '
        btnCiencia.Image = Global.RaldaTor.My.Resources.Resources.WarningHS
        btnCiencia.Location = New System.Drawing.Point(449, 12)
        btnCiencia.Name = "btnCiencia"
        btnCiencia.Size = New System.Drawing.Size(193, 27)
        btnCiencia.TabIndex = 146
        btnCiencia.TabStop = False
        btnCiencia.Text = "Manifestar Ciência da Operação"
        btnCiencia.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        btnCiencia.UseVisualStyleBackColor = True
        '
        'btnDesconhecimento
        '
        btnDesconhecimento.Image = Global.RaldaTor.My.Resources.Resources.Help
        btnDesconhecimento.Location = New System.Drawing.Point(646, 12)
        btnDesconhecimento.Name = "btnDesconhecimento"
        btnDesconhecimento.Size = New System.Drawing.Size(244, 27)
        btnDesconhecimento.TabIndex = 143
        btnDesconhecimento.TabStop = False
        btnDesconhecimento.Text = "Manifestar Desconhecimento da Operação"
        btnDesconhecimento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        btnDesconhecimento.UseVisualStyleBackColor = True
        '
        'btnNaoRealizada
        '
        btnNaoRealizada.Image = Global.RaldaTor.My.Resources.Resources.DeleteHS
        btnNaoRealizada.Location = New System.Drawing.Point(226, 12)
        btnNaoRealizada.Name = "btnNaoRealizada"
        btnNaoRealizada.Size = New System.Drawing.Size(219, 27)
        btnNaoRealizada.TabIndex = 144
        btnNaoRealizada.TabStop = False
        btnNaoRealizada.Text = "Manifestar Operação Não Realizada"
        btnNaoRealizada.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        btnNaoRealizada.UseVisualStyleBackColor = True
        '
        'DataGridEventos
        '
        DataGridEventos.AllowUserToAddRows = False
        DataGridEventos.AllowUserToDeleteRows = False
        DataGridEventos.AllowUserToOrderColumns = True
        DataGridEventos.AllowUserToResizeColumns = False
        DataGridEventos.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridEventos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridEventos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridEventos.DefaultCellStyle = DataGridViewCellStyle5
        DataGridEventos.Location = New System.Drawing.Point(4, 5)
        DataGridEventos.Name = "DataGridEventos"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridEventos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        DataGridEventos.Size = New System.Drawing.Size(1044, 233)
        DataGridEventos.TabIndex = 141
        '
        'tabTimeLine
        '
        tabTimeLine.Controls.Add(DataGridTimeLine)
        tabTimeLine.Location = New System.Drawing.Point(4, 22)
        tabTimeLine.Name = "tabTimeLine"
        tabTimeLine.Size = New System.Drawing.Size(1051, 354)
        tabTimeLine.TabIndex = 9
        tabTimeLine.Text = "Time Line"
        tabTimeLine.UseVisualStyleBackColor = True
        '
        'DataGridTimeLine
        '
        DataGridTimeLine.AllowUserToAddRows = False
        DataGridTimeLine.AllowUserToDeleteRows = False
        DataGridTimeLine.AllowUserToOrderColumns = True
        DataGridTimeLine.AllowUserToResizeColumns = False
        DataGridTimeLine.AllowUserToResizeRows = False
        DataGridTimeLine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridTimeLine.Location = New System.Drawing.Point(5, 6)
        DataGridTimeLine.Name = "DataGridTimeLine"
        DataGridTimeLine.Size = New System.Drawing.Size(1040, 324)
        DataGridTimeLine.TabIndex = 2
        '
        'txtAte
        '
        txtAte.Format = System.Windows.Forms.DateTimePickerFormat.Short
        txtAte.Location = New System.Drawing.Point(987, 4)
        txtAte.Name = "txtAte"
        txtAte.Size = New System.Drawing.Size(80, 20)
        txtAte.TabIndex = 59
        txtAte.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtDe
        '
        txtDe.Format = System.Windows.Forms.DateTimePickerFormat.Short
        txtDe.Location = New System.Drawing.Point(901, 4)
        txtDe.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        txtDe.Name = "txtDe"
        txtDe.Size = New System.Drawing.Size(79, 20)
        txtDe.TabIndex = 58
        txtDe.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'ImageList1
        '
        ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        ImageList1.TransparentColor = System.Drawing.Color.Transparent
        ImageList1.Images.SetKeyName(0, "eps_closedHS.png")
        ImageList1.Images.SetKeyName(1, "spacer.gif")
        '
        'BarraStatus
        '
        BarraStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {lblStatusProgressBar})
        BarraStatus.Location = New System.Drawing.Point(0, 687)
        BarraStatus.Name = "BarraStatus"
        BarraStatus.Size = New System.Drawing.Size(1077, 22)
        BarraStatus.TabIndex = 62
        BarraStatus.Text = "StatusStrip1"
        '
        'lblStatusProgressBar
        '
        lblStatusProgressBar.Name = "lblStatusProgressBar"
        lblStatusProgressBar.Size = New System.Drawing.Size(300, 16)
        '
        'frmNF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1077, 709)
        Me.ControlBox = False
        Me.Controls.Add(BarraStatus)
        Me.Controls.Add(txtAte)
        Me.Controls.Add(txtDe)
        Me.Controls.Add(tabDadosNF)
        Me.Controls.Add(Toolbar)
        Me.Controls.Add(DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(NF) - Visualização de Notas Fiscais Recebidas pela Integração"
        CType(DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Toolbar.ResumeLayout(False)
        Toolbar.PerformLayout()
        tabDadosNF.ResumeLayout(False)
        tabIdentificacao.ResumeLayout(False)
        GroupBox29.ResumeLayout(False)
        GroupBox24.ResumeLayout(False)
        GroupBox3.ResumeLayout(False)
        GroupBox18.ResumeLayout(False)
        GroupBox18.PerformLayout()
        GroupBox6.ResumeLayout(False)
        GroupBox6.PerformLayout()
        GroupBox9.ResumeLayout(False)
        GroupBox9.PerformLayout()
        GroupBox25.ResumeLayout(False)
        GroupBox25.PerformLayout()
        GroupBox7.ResumeLayout(False)
        GroupBox7.PerformLayout()
        GroupBox5.ResumeLayout(False)
        GroupBox4.ResumeLayout(False)
        GroupBox4.PerformLayout()
        tabItens.ResumeLayout(False)
        CType(DataGridItens, System.ComponentModel.ISupportInitialize).EndInit()
        tabTotais.ResumeLayout(False)
        tabTotais.PerformLayout()
        GroupBox26.ResumeLayout(False)
        GroupBox26.PerformLayout()
        GroupBox23.ResumeLayout(False)
        GroupBox23.PerformLayout()
        frmSuframa.ResumeLayout(False)
        frmSuframa.PerformLayout()
        GroupBox16.ResumeLayout(False)
        GroupBox16.PerformLayout()
        GroupBox8.ResumeLayout(False)
        GroupBox8.PerformLayout()
        GroupBox15.ResumeLayout(False)
        GroupBox15.PerformLayout()
        GroupBox14.ResumeLayout(False)
        GroupBox14.PerformLayout()
        GroupBox13.ResumeLayout(False)
        GroupBox13.PerformLayout()
        tabEnderecos.ResumeLayout(False)
        GroupBox19.ResumeLayout(False)
        GroupBox19.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        GroupBox21.ResumeLayout(False)
        GroupBox21.PerformLayout()
        GroupBox20.ResumeLayout(False)
        GroupBox20.PerformLayout()
        tabTransporte.ResumeLayout(False)
        GroupBox27.ResumeLayout(False)
        GroupBox27.PerformLayout()
        GroupBox11.ResumeLayout(False)
        GroupBox11.PerformLayout()
        GroupBox2.ResumeLayout(False)
        GroupBox2.PerformLayout()
        GroupBox12.ResumeLayout(False)
        GroupBox12.PerformLayout()
        GroupBox10.ResumeLayout(False)
        GroupBox10.PerformLayout()
        tabInfReferenciadas.ResumeLayout(False)
        tabInfReferenciadas.PerformLayout()
        GroupBox22.ResumeLayout(False)
        GroupBox22.PerformLayout()
        GroupBox17.ResumeLayout(False)
        GroupBox17.PerformLayout()
        CType(DataGridFaturas, System.ComponentModel.ISupportInitialize).EndInit()
        tabEmissor.ResumeLayout(False)
        grpDadosValidacao.ResumeLayout(False)
        grpDadosValidacao.PerformLayout()
        grpEmissor.ResumeLayout(False)
        grpEmissor.PerformLayout()
        tabDocReferenciado.ResumeLayout(False)
        grpDocReferenciado.ResumeLayout(False)
        grpDocReferenciado.PerformLayout()
        GroupBox28.ResumeLayout(False)
        GroupBox28.PerformLayout()
        tabEventos.ResumeLayout(False)
        grpEventoInsucessoEntrega.ResumeLayout(False)
        grpEventoInsucessoEntrega.PerformLayout()
        CType(nudTentativaEntrega, System.ComponentModel.ISupportInitialize).EndInit()
        grpManifestacao.ResumeLayout(False)
        grpManifestacao.PerformLayout()
        grpPorResponsabilidade.ResumeLayout(False)
        grpManifITWorks.ResumeLayout(False)
        grpManifITWorks.PerformLayout()
        CType(DataGridRelatarManifest, System.ComponentModel.ISupportInitialize).EndInit()
        TooBarManifestacao.ResumeLayout(False)
        TooBarManifestacao.PerformLayout()
        CType(DataGridEventos, System.ComponentModel.ISupportInitialize).EndInit()
        tabTimeLine.ResumeLayout(False)
        CType(DataGridTimeLine, System.ComponentModel.ISupportInitialize).EndInit()
        BarraStatus.ResumeLayout(False)
        BarraStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
