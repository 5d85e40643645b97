Partial Class R4010
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabPage13.Location = New System.Drawing.Point(4, 40)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(1159, 498)
        Me.TabPage13.TabIndex = 5
        Me.TabPage13.Text = "Informações complementares relativas a pagamentos no Exterior"
        Me.TabPage13.UseVisualStyleBackColor = True
        Me.grpInfoPgtoExt.Controls.Add(Me.btnExcluirInfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.btnSalvarInfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.txttelef_InfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.Label89)
        Me.grpInfoPgtoExt.Controls.Add(Me.txtcodPostal_InfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.Label88)
        Me.grpInfoPgtoExt.Controls.Add(Me.txtestado_InfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.Label86)
        Me.grpInfoPgtoExt.Controls.Add(Me.txtcidade_InfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.Label87)
        Me.grpInfoPgtoExt.Controls.Add(Me.txtbairro_InfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.Label39)
        Me.grpInfoPgtoExt.Controls.Add(Me.txtcomplem_InfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.Label84)
        Me.grpInfoPgtoExt.Controls.Add(Me.cmbindNIF_InfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.Label38)
        Me.grpInfoPgtoExt.Controls.Add(Me.cmbfrmTribut_InfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.Label37)
        Me.grpInfoPgtoExt.Controls.Add(Me.txtnrLograd_InfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.Label81)
        Me.grpInfoPgtoExt.Controls.Add(Me.txtdscLograd_InfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.Label82)
        Me.grpInfoPgtoExt.Controls.Add(Me.txtnifBenef_InfoPgtoExt)
        Me.grpInfoPgtoExt.Controls.Add(Me.Label83)
        Me.grpInfoPgtoExt.Location = New System.Drawing.Point(6, 3)
        Me.grpInfoPgtoExt.Name = "grpInfoPgtoExt"
        Me.grpInfoPgtoExt.Size = New System.Drawing.Size(916, 216)
        Me.grpInfoPgtoExt.TabIndex = 73
        Me.grpInfoPgtoExt.TabStop = False
        Me.grpInfoPgtoExt.Text = "Informações complementares relativas a pagamentos no Exterior"
        '
        'btnExcluirInfoPgtoExt
        '
        Me.btnExcluirInfoPgtoExt.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirInfoPgtoExt.Location = New System.Drawing.Point(885, 10)
        Me.btnExcluirInfoPgtoExt.Name = "btnExcluirInfoPgtoExt"
        Me.btnExcluirInfoPgtoExt.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirInfoPgtoExt.TabIndex = 12
        Me.btnExcluirInfoPgtoExt.UseVisualStyleBackColor = True
        '
        'btnSalvarInfoPgtoExt
        '
        Me.btnSalvarInfoPgtoExt.Image = My.Resources.Resources.saveHS
        Me.btnSalvarInfoPgtoExt.Location = New System.Drawing.Point(854, 10)
        Me.btnSalvarInfoPgtoExt.Name = "btnSalvarInfoPgtoExt"
        Me.btnSalvarInfoPgtoExt.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarInfoPgtoExt.TabIndex = 11
        Me.btnSalvarInfoPgtoExt.UseVisualStyleBackColor = True
        '
        'txttelef_InfoPgtoExt
        '
        Me.txttelef_InfoPgtoExt.Location = New System.Drawing.Point(9, 177)
        Me.txttelef_InfoPgtoExt.MaxLength = 15
        Me.txttelef_InfoPgtoExt.Name = "txttelef_InfoPgtoExt"
        Me.txttelef_InfoPgtoExt.Size = New System.Drawing.Size(95, 20)
        Me.txttelef_InfoPgtoExt.TabIndex = 10
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(6, 161)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(100, 13)
        Me.Label89.TabIndex = 84
        Me.Label89.Text = "Número do telefone"
        '
        'txtcodPostal_InfoPgtoExt
        '
        Me.txtcodPostal_InfoPgtoExt.Location = New System.Drawing.Point(719, 138)
        Me.txtcodPostal_InfoPgtoExt.MaxLength = 12
        Me.txtcodPostal_InfoPgtoExt.Name = "txtcodPostal_InfoPgtoExt"
        Me.txtcodPostal_InfoPgtoExt.Size = New System.Drawing.Size(95, 20)
        Me.txtcodPostal_InfoPgtoExt.TabIndex = 9
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(716, 122)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(28, 13)
        Me.Label88.TabIndex = 84
        Me.Label88.Text = "CEP"
        '
        'txtestado_InfoPgtoExt
        '
        Me.txtestado_InfoPgtoExt.Location = New System.Drawing.Point(545, 138)
        Me.txtestado_InfoPgtoExt.MaxLength = 40
        Me.txtestado_InfoPgtoExt.Name = "txtestado_InfoPgtoExt"
        Me.txtestado_InfoPgtoExt.Size = New System.Drawing.Size(168, 20)
        Me.txtestado_InfoPgtoExt.TabIndex = 8
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(542, 122)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(135, 13)
        Me.Label86.TabIndex = 84
        Me.Label86.Text = "Nome da província/estado"
        '
        'txtcidade_InfoPgtoExt
        '
        Me.txtcidade_InfoPgtoExt.Location = New System.Drawing.Point(250, 138)
        Me.txtcidade_InfoPgtoExt.MaxLength = 40
        Me.txtcidade_InfoPgtoExt.Name = "txtcidade_InfoPgtoExt"
        Me.txtcidade_InfoPgtoExt.Size = New System.Drawing.Size(289, 20)
        Me.txtcidade_InfoPgtoExt.TabIndex = 7
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(247, 122)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(85, 13)
        Me.Label87.TabIndex = 83
        Me.Label87.Text = "Nome da cidade"
        '
        'txtbairro_InfoPgtoExt
        '
        Me.txtbairro_InfoPgtoExt.Location = New System.Drawing.Point(9, 138)
        Me.txtbairro_InfoPgtoExt.MaxLength = 60
        Me.txtbairro_InfoPgtoExt.Name = "txtbairro_InfoPgtoExt"
        Me.txtbairro_InfoPgtoExt.Size = New System.Drawing.Size(235, 20)
        Me.txtbairro_InfoPgtoExt.TabIndex = 6
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 122)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(69, 13)
        Me.Label39.TabIndex = 80
        Me.Label39.Text = "Bairro/distrito"
        '
        'txtcomplem_InfoPgtoExt
        '
        Me.txtcomplem_InfoPgtoExt.Location = New System.Drawing.Point(545, 99)
        Me.txtcomplem_InfoPgtoExt.MaxLength = 30
        Me.txtcomplem_InfoPgtoExt.Name = "txtcomplem_InfoPgtoExt"
        Me.txtcomplem_InfoPgtoExt.Size = New System.Drawing.Size(350, 20)
        Me.txtcomplem_InfoPgtoExt.TabIndex = 5
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(542, 83)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(71, 13)
        Me.Label84.TabIndex = 79
        Me.Label84.Text = "Complemento"
        '
        'cmbindNIF_InfoPgtoExt
        '
        Me.cmbindNIF_InfoPgtoExt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindNIF_InfoPgtoExt.DropDownWidth = 130
        Me.cmbindNIF_InfoPgtoExt.FormattingEnabled = True
        Me.cmbindNIF_InfoPgtoExt.Location = New System.Drawing.Point(6, 38)
        Me.cmbindNIF_InfoPgtoExt.Name = "cmbindNIF_InfoPgtoExt"
        Me.cmbindNIF_InfoPgtoExt.Size = New System.Drawing.Size(238, 21)
        Me.cmbindNIF_InfoPgtoExt.TabIndex = 0
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(4, 22)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(179, 13)
        Me.Label38.TabIndex = 76
        Me.Label38.Text = "Número de Identificação Fiscal - NIF"
        '
        'cmbfrmTribut_InfoPgtoExt
        '
        Me.cmbfrmTribut_InfoPgtoExt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbfrmTribut_InfoPgtoExt.DropDownWidth = 130
        Me.cmbfrmTribut_InfoPgtoExt.FormattingEnabled = True
        Me.cmbfrmTribut_InfoPgtoExt.Location = New System.Drawing.Point(443, 38)
        Me.cmbfrmTribut_InfoPgtoExt.Name = "cmbfrmTribut_InfoPgtoExt"
        Me.cmbfrmTribut_InfoPgtoExt.Size = New System.Drawing.Size(125, 21)
        Me.cmbfrmTribut_InfoPgtoExt.TabIndex = 2
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(441, 22)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(101, 13)
        Me.Label37.TabIndex = 74
        Me.Label37.Text = "Forma de tributação"
        '
        'txtnrLograd_InfoPgtoExt
        '
        Me.txtnrLograd_InfoPgtoExt.Location = New System.Drawing.Point(444, 99)
        Me.txtnrLograd_InfoPgtoExt.MaxLength = 10
        Me.txtnrLograd_InfoPgtoExt.Name = "txtnrLograd_InfoPgtoExt"
        Me.txtnrLograd_InfoPgtoExt.Size = New System.Drawing.Size(95, 20)
        Me.txtnrLograd_InfoPgtoExt.TabIndex = 4
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(441, 83)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(44, 13)
        Me.Label81.TabIndex = 70
        Me.Label81.Text = "Número"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtdscLograd_InfoPgtoExt
        '
        Me.txtdscLograd_InfoPgtoExt.Location = New System.Drawing.Point(9, 99)
        Me.txtdscLograd_InfoPgtoExt.MaxLength = 80
        Me.txtdscLograd_InfoPgtoExt.Name = "txtdscLograd_InfoPgtoExt"
        Me.txtdscLograd_InfoPgtoExt.Size = New System.Drawing.Size(428, 20)
        Me.txtdscLograd_InfoPgtoExt.TabIndex = 3
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(6, 83)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(123, 13)
        Me.Label82.TabIndex = 68
        Me.Label82.Text = "Descrição do logradouro"
        '
        'txtnifBenef_InfoPgtoExt
        '
        Me.txtnifBenef_InfoPgtoExt.Location = New System.Drawing.Point(250, 38)
        Me.txtnifBenef_InfoPgtoExt.MaxLength = 30
        Me.txtnifBenef_InfoPgtoExt.Name = "txtnifBenef_InfoPgtoExt"
        Me.txtnifBenef_InfoPgtoExt.Size = New System.Drawing.Size(187, 20)
        Me.txtnifBenef_InfoPgtoExt.TabIndex = 1
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(247, 22)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(179, 13)
        Me.Label83.TabIndex = 45
        Me.Label83.Text = "Número de Identificação Fiscal - NIF"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.grpIdeOpSaude)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1203, 591)
        Me.TabPage5.TabIndex = 7
        Me.TabPage5.Text = "Identificação da operadora do plano privado coletivo empresarial de assistência à" & _
            " saúde"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'grpIdeOpSaude
        '
        Me.grpIdeOpSaude.Controls.Add(Me.Label58)
        Me.grpIdeOpSaude.Controls.Add(Me.txtSequencial_ideOpSaude)
        Me.grpIdeOpSaude.Controls.Add(Me.TabControl2)
        Me.grpIdeOpSaude.Controls.Add(Me.txtvlrSaude)
        Me.grpIdeOpSaude.Controls.Add(Me.Label24)
        Me.grpIdeOpSaude.Controls.Add(Me.txtregANS)
        Me.grpIdeOpSaude.Controls.Add(Me.Label25)
        Me.grpIdeOpSaude.Controls.Add(Me.btnNovoIdeOpSaude)
        Me.grpIdeOpSaude.Controls.Add(Me.btnExcluirIdeOpSaude)
        Me.grpIdeOpSaude.Controls.Add(Me.btnSalvarIdeOpSaude)
        Me.grpIdeOpSaude.Controls.Add(Me.DataGridIdeOpSaude)
        Me.grpIdeOpSaude.Controls.Add(Me.txtnrInscOperadora)
        Me.grpIdeOpSaude.Controls.Add(Me.Label26)
        Me.grpIdeOpSaude.Location = New System.Drawing.Point(8, 3)
        Me.grpIdeOpSaude.Name = "grpIdeOpSaude"
        Me.grpIdeOpSaude.Size = New System.Drawing.Size(1187, 554)
        Me.grpIdeOpSaude.TabIndex = 68
        Me.grpIdeOpSaude.TabStop = False
        Me.grpIdeOpSaude.Text = "Identificação da operadora do plano privado coletivo empresarial de assistência à " & _
            "saúde"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(923, 15)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(216, 13)
        Me.Label58.TabIndex = 104
        Me.Label58.Text = "Sequencial IdeOpSaude selecionado"
        Me.Label58.Visible = False
        '
        'txtSequencial_ideOpSaude
        '
        Me.txtSequencial_ideOpSaude.Location = New System.Drawing.Point(1145, 12)
        Me.txtSequencial_ideOpSaude.MaxLength = 15
        Me.txtSequencial_ideOpSaude.Name = "txtSequencial_ideOpSaude"
        Me.txtSequencial_ideOpSaude.Size = New System.Drawing.Size(36, 20)
        Me.txtSequencial_ideOpSaude.TabIndex = 103
        Me.txtSequencial_ideOpSaude.Visible = False
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Location = New System.Drawing.Point(6, 174)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1175, 374)
        Me.TabControl2.TabIndex = 69
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.grpInfoReemb)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1167, 348)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Informação de reembolso do titular do plano de saúde coletivo empresarial"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'grpInfoReemb
        '
        Me.grpInfoReemb.Controls.Add(Me.cmbtpInscPrestador_InfoReemb)
        Me.grpInfoReemb.Controls.Add(Me.Label27)
        Me.grpInfoReemb.Controls.Add(Me.txtvlrReembAnt_InfoReemb)
        Me.grpInfoReemb.Controls.Add(Me.Label28)
        Me.grpInfoReemb.Controls.Add(Me.txtvlrReemb_InfoReemb)
        Me.grpInfoReemb.Controls.Add(Me.Label29)
        Me.grpInfoReemb.Controls.Add(Me.btnNovoInfoReemb)
        Me.grpInfoReemb.Controls.Add(Me.btnExcluirInfoReemb)
        Me.grpInfoReemb.Controls.Add(Me.btnSalvarInfoReemb)
        Me.grpInfoReemb.Controls.Add(Me.DataGridInfoReemb)
        Me.grpInfoReemb.Controls.Add(Me.txtnrInscPrestador_InfoReemb)
        Me.grpInfoReemb.Controls.Add(Me.Label30)
        Me.grpInfoReemb.Location = New System.Drawing.Point(6, 6)
        Me.grpInfoReemb.Name = "grpInfoReemb"
        Me.grpInfoReemb.Size = New System.Drawing.Size(1155, 336)
        Me.grpInfoReemb.TabIndex = 69
        Me.grpInfoReemb.TabStop = False
        Me.grpInfoReemb.Text = "Informação de reembolso do titular do plano de saúde coletivo empresarial"
        '
        'cmbtpInscPrestador_InfoReemb
        '
        Me.cmbtpInscPrestador_InfoReemb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInscPrestador_InfoReemb.DropDownWidth = 130
        Me.cmbtpInscPrestador_InfoReemb.FormattingEnabled = True
        Me.cmbtpInscPrestador_InfoReemb.Location = New System.Drawing.Point(8, 38)
        Me.cmbtpInscPrestador_InfoReemb.Name = "cmbtpInscPrestador_InfoReemb"
        Me.cmbtpInscPrestador_InfoReemb.Size = New System.Drawing.Size(125, 21)
        Me.cmbtpInscPrestador_InfoReemb.TabIndex = 0
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 13)
        Me.Label27.TabIndex = 72
        Me.Label27.Text = "Tipo de inscrição"
        '
        'txtvlrReembAnt_InfoReemb
        '
        Me.txtvlrReembAnt_InfoReemb.Location = New System.Drawing.Point(412, 38)
        Me.txtvlrReembAnt_InfoReemb.MaxLength = 15
        Me.txtvlrReembAnt_InfoReemb.Name = "txtvlrReembAnt_InfoReemb"
        Me.txtvlrReembAnt_InfoReemb.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrReembAnt_InfoReemb.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(409, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(218, 13)
        Me.Label28.TabIndex = 70
        Me.Label28.Text = "Valor do reembolso relativo a anos anteriores"
        '
        'txtvlrReemb_InfoReemb
        '
        Me.txtvlrReemb_InfoReemb.Location = New System.Drawing.Point(311, 38)
        Me.txtvlrReemb_InfoReemb.MaxLength = 15
        Me.txtvlrReemb_InfoReemb.Name = "txtvlrReemb_InfoReemb"
        Me.txtvlrReemb_InfoReemb.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrReemb_InfoReemb.TabIndex = 2
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(308, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(97, 13)
        Me.Label29.TabIndex = 68
        Me.Label29.Text = "Valor do reembolso"
        '
        'btnNovoInfoReemb
        '
        Me.btnNovoInfoReemb.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoInfoReemb.Location = New System.Drawing.Point(1062, 38)
        Me.btnNovoInfoReemb.Name = "btnNovoInfoReemb"
        Me.btnNovoInfoReemb.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoInfoReemb.TabIndex = 4
        Me.btnNovoInfoReemb.UseVisualStyleBackColor = True
        '
        'btnExcluirInfoReemb
        '
        Me.btnExcluirInfoReemb.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirInfoReemb.Location = New System.Drawing.Point(1124, 38)
        Me.btnExcluirInfoReemb.Name = "btnExcluirInfoReemb"
        Me.btnExcluirInfoReemb.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirInfoReemb.TabIndex = 6
        Me.btnExcluirInfoReemb.UseVisualStyleBackColor = True
        '
        'btnSalvarInfoReemb
        '
        Me.btnSalvarInfoReemb.Image = My.Resources.Resources.saveHS
        Me.btnSalvarInfoReemb.Location = New System.Drawing.Point(1093, 38)
        Me.btnSalvarInfoReemb.Name = "btnSalvarInfoReemb"
        Me.btnSalvarInfoReemb.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarInfoReemb.TabIndex = 5
        Me.btnSalvarInfoReemb.UseVisualStyleBackColor = True
        '
        'DataGridInfoReemb
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridInfoReemb.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridInfoReemb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridInfoReemb.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridInfoReemb.Location = New System.Drawing.Point(8, 69)
        Me.DataGridInfoReemb.Name = "DataGridInfoReemb"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridInfoReemb.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridInfoReemb.Size = New System.Drawing.Size(1141, 255)
        Me.DataGridInfoReemb.TabIndex = 14
        '
        'txtnrInscPrestador_InfoReemb
        '
        Me.txtnrInscPrestador_InfoReemb.Location = New System.Drawing.Point(139, 38)
        Me.txtnrInscPrestador_InfoReemb.MaxLength = 14
        Me.txtnrInscPrestador_InfoReemb.Name = "txtnrInscPrestador_InfoReemb"
        Me.txtnrInscPrestador_InfoReemb.Size = New System.Drawing.Size(121, 20)
        Me.txtnrInscPrestador_InfoReemb.TabIndex = 1
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(136, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(169, 13)
        Me.Label30.TabIndex = 45
        Me.Label30.Text = "Inscrição do prestador de serviços"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.grpInfoDependPl)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1167, 348)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "Informações de dependente do plano de saúde coletivo empresarial"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'grpInfoDependPl
        '
        Me.grpInfoDependPl.Controls.Add(Me.Label59)
        Me.grpInfoDependPl.Controls.Add(Me.txtSequencial_infoDependPl)
        Me.grpInfoDependPl.Controls.Add(Me.grpInfoReembDep)
        Me.grpInfoDependPl.Controls.Add(Me.txtvlrSaude_InfoDependPl)
        Me.grpInfoDependPl.Controls.Add(Me.Label33)
        Me.grpInfoDependPl.Controls.Add(Me.btnNovoInfoDependPl)
        Me.grpInfoDependPl.Controls.Add(Me.btnExcluirInfoDependPl)
        Me.grpInfoDependPl.Controls.Add(Me.btnSalvarInfoDependPl)
        Me.grpInfoDependPl.Controls.Add(Me.DataGridInfoDependPl)
        Me.grpInfoDependPl.Controls.Add(Me.txtcpfDep_InfoDependPl)
        Me.grpInfoDependPl.Controls.Add(Me.Label34)
        Me.grpInfoDependPl.Location = New System.Drawing.Point(6, 6)
        Me.grpInfoDependPl.Name = "grpInfoDependPl"
        Me.grpInfoDependPl.Size = New System.Drawing.Size(1155, 336)
        Me.grpInfoDependPl.TabIndex = 69
        Me.grpInfoDependPl.TabStop = False
        Me.grpInfoDependPl.Text = "Informações de dependente do plano de saúde coletivo empresarial"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(884, 15)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(223, 13)
        Me.Label59.TabIndex = 106
        Me.Label59.Text = "Sequencial InfoDependPl selecionado"
        Me.Label59.Visible = False
        '
        'txtSequencial_infoDependPl
        '
        Me.txtSequencial_infoDependPl.Location = New System.Drawing.Point(1113, 12)
        Me.txtSequencial_infoDependPl.MaxLength = 15
        Me.txtSequencial_infoDependPl.Name = "txtSequencial_infoDependPl"
        Me.txtSequencial_infoDependPl.Size = New System.Drawing.Size(36, 20)
        Me.txtSequencial_infoDependPl.TabIndex = 105
        Me.txtSequencial_infoDependPl.Visible = False
        '
        'grpInfoReembDep
        '
        Me.grpInfoReembDep.Controls.Add(Me.cmbtpInsc_InfoReembDep)
        Me.grpInfoReembDep.Controls.Add(Me.Label31)
        Me.grpInfoReembDep.Controls.Add(Me.txtvlrReembAnt_InfoReembDep)
        Me.grpInfoReembDep.Controls.Add(Me.Label32)
        Me.grpInfoReembDep.Controls.Add(Me.txtvlrReemb_InfoReembDep)
        Me.grpInfoReembDep.Controls.Add(Me.Label35)
        Me.grpInfoReembDep.Controls.Add(Me.btnNovoInfoReembDep)
        Me.grpInfoReembDep.Controls.Add(Me.btnExcluirInfoReembDep)
        Me.grpInfoReembDep.Controls.Add(Me.btnSalvarInfoReembDep)
        Me.grpInfoReembDep.Controls.Add(Me.DataGridInfoReembDep)
        Me.grpInfoReembDep.Controls.Add(Me.txtnrInsc_InfoReembDep)
        Me.grpInfoReembDep.Controls.Add(Me.Label36)
        Me.grpInfoReembDep.Location = New System.Drawing.Point(8, 152)
        Me.grpInfoReembDep.Name = "grpInfoReembDep"
        Me.grpInfoReembDep.Size = New System.Drawing.Size(1141, 178)
        Me.grpInfoReembDep.TabIndex = 71
        Me.grpInfoReembDep.TabStop = False
        Me.grpInfoReembDep.Text = "Informação de reembolso do titular do plano de saúde coletivo empresarial"
        '
        'cmbtpInsc_InfoReembDep
        '
        Me.cmbtpInsc_InfoReembDep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInsc_InfoReembDep.DropDownWidth = 130
        Me.cmbtpInsc_InfoReembDep.FormattingEnabled = True
        Me.cmbtpInsc_InfoReembDep.Location = New System.Drawing.Point(8, 38)
        Me.cmbtpInsc_InfoReembDep.Name = "cmbtpInsc_InfoReembDep"
        Me.cmbtpInsc_InfoReembDep.Size = New System.Drawing.Size(125, 21)
        Me.cmbtpInsc_InfoReembDep.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 22)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 13)
        Me.Label31.TabIndex = 72
        Me.Label31.Text = "Tipo de inscrição"
        '
        'txtvlrReembAnt_InfoReembDep
        '
        Me.txtvlrReembAnt_InfoReembDep.Location = New System.Drawing.Point(412, 38)
        Me.txtvlrReembAnt_InfoReembDep.MaxLength = 15
        Me.txtvlrReembAnt_InfoReembDep.Name = "txtvlrReembAnt_InfoReembDep"
        Me.txtvlrReembAnt_InfoReembDep.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrReembAnt_InfoReembDep.TabIndex = 3
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(409, 22)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(218, 13)
        Me.Label32.TabIndex = 70
        Me.Label32.Text = "Valor do reembolso relativo a anos anteriores"
        '
        'txtvlrReemb_InfoReembDep
        '
        Me.txtvlrReemb_InfoReembDep.Location = New System.Drawing.Point(311, 38)
        Me.txtvlrReemb_InfoReembDep.MaxLength = 15
        Me.txtvlrReemb_InfoReembDep.Name = "txtvlrReemb_InfoReembDep"
        Me.txtvlrReemb_InfoReembDep.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrReemb_InfoReembDep.TabIndex = 2
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(308, 22)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(97, 13)
        Me.Label35.TabIndex = 68
        Me.Label35.Text = "Valor do reembolso"
        '
        'btnNovoInfoReembDep
        '
        Me.btnNovoInfoReembDep.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoInfoReembDep.Location = New System.Drawing.Point(1048, 38)
        Me.btnNovoInfoReembDep.Name = "btnNovoInfoReembDep"
        Me.btnNovoInfoReembDep.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoInfoReembDep.TabIndex = 7
        Me.btnNovoInfoReembDep.UseVisualStyleBackColor = True
        '
        'btnExcluirInfoReembDep
        '
        Me.btnExcluirInfoReembDep.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirInfoReembDep.Location = New System.Drawing.Point(1110, 38)
        Me.btnExcluirInfoReembDep.Name = "btnExcluirInfoReembDep"
        Me.btnExcluirInfoReembDep.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirInfoReembDep.TabIndex = 9
        Me.btnExcluirInfoReembDep.UseVisualStyleBackColor = True
        '
        'btnSalvarInfoReembDep
        '
        Me.btnSalvarInfoReembDep.Image = My.Resources.Resources.saveHS
        Me.btnSalvarInfoReembDep.Location = New System.Drawing.Point(1079, 38)
        Me.btnSalvarInfoReembDep.Name = "btnSalvarInfoReembDep"
        Me.btnSalvarInfoReembDep.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarInfoReembDep.TabIndex = 8
        Me.btnSalvarInfoReembDep.UseVisualStyleBackColor = True
        '
        'DataGridInfoReembDep
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridInfoReembDep.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridInfoReembDep.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridInfoReembDep.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridInfoReembDep.Location = New System.Drawing.Point(8, 69)
        Me.DataGridInfoReembDep.Name = "DataGridInfoReembDep"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridInfoReembDep.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridInfoReembDep.Size = New System.Drawing.Size(1127, 103)
        Me.DataGridInfoReembDep.TabIndex = 14
        '
        'txtnrInsc_InfoReembDep
        '
        Me.txtnrInsc_InfoReembDep.Location = New System.Drawing.Point(139, 38)
        Me.txtnrInsc_InfoReembDep.MaxLength = 14
        Me.txtnrInsc_InfoReembDep.Name = "txtnrInsc_InfoReembDep"
        Me.txtnrInsc_InfoReembDep.Size = New System.Drawing.Size(121, 20)
        Me.txtnrInsc_InfoReembDep.TabIndex = 1
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(136, 22)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(169, 13)
        Me.Label36.TabIndex = 45
        Me.Label36.Text = "Inscrição do prestador de serviços"
        '
        'txtvlrSaude_InfoDependPl
        '
        Me.txtvlrSaude_InfoDependPl.Location = New System.Drawing.Point(207, 38)
        Me.txtvlrSaude_InfoDependPl.MaxLength = 15
        Me.txtvlrSaude_InfoDependPl.Name = "txtvlrSaude_InfoDependPl"
        Me.txtvlrSaude_InfoDependPl.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrSaude_InfoDependPl.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(204, 22)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(122, 13)
        Me.Label33.TabIndex = 68
        Me.Label33.Text = "Valor relativo a dedução"
        '
        'btnNovoInfoDependPl
        '
        Me.btnNovoInfoDependPl.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoInfoDependPl.Location = New System.Drawing.Point(1062, 38)
        Me.btnNovoInfoDependPl.Name = "btnNovoInfoDependPl"
        Me.btnNovoInfoDependPl.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoInfoDependPl.TabIndex = 2
        Me.btnNovoInfoDependPl.UseVisualStyleBackColor = True
        '
        'btnExcluirInfoDependPl
        '
        Me.btnExcluirInfoDependPl.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirInfoDependPl.Location = New System.Drawing.Point(1124, 38)
        Me.btnExcluirInfoDependPl.Name = "btnExcluirInfoDependPl"
        Me.btnExcluirInfoDependPl.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirInfoDependPl.TabIndex = 4
        Me.btnExcluirInfoDependPl.UseVisualStyleBackColor = True
        '
        'btnSalvarInfoDependPl
        '
        Me.btnSalvarInfoDependPl.Image = My.Resources.Resources.saveHS
        Me.btnSalvarInfoDependPl.Location = New System.Drawing.Point(1093, 38)
        Me.btnSalvarInfoDependPl.Name = "btnSalvarInfoDependPl"
        Me.btnSalvarInfoDependPl.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarInfoDependPl.TabIndex = 3
        Me.btnSalvarInfoDependPl.UseVisualStyleBackColor = True
        '
        'DataGridInfoDependPl
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridInfoDependPl.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridInfoDependPl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridInfoDependPl.DefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridInfoDependPl.Location = New System.Drawing.Point(8, 69)
        Me.DataGridInfoDependPl.Name = "DataGridInfoDependPl"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridInfoDependPl.RowHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridInfoDependPl.Size = New System.Drawing.Size(1141, 77)
        Me.DataGridInfoDependPl.TabIndex = 14
        '
        'txtcpfDep_InfoDependPl
        '
        Me.txtcpfDep_InfoDependPl.Location = New System.Drawing.Point(8, 38)
        Me.txtcpfDep_InfoDependPl.MaxLength = 11
        Me.txtcpfDep_InfoDependPl.Name = "txtcpfDep_InfoDependPl"
        Me.txtcpfDep_InfoDependPl.Size = New System.Drawing.Size(121, 20)
        Me.txtcpfDep_InfoDependPl.TabIndex = 0
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(5, 22)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(193, 13)
        Me.Label34.TabIndex = 45
        Me.Label34.Text = "CPF do dependente do plano de saúde"
        '
        'txtvlrSaude
        '
        Me.txtvlrSaude.Location = New System.Drawing.Point(369, 38)
        Me.txtvlrSaude.MaxLength = 15
        Me.txtvlrSaude.Name = "txtvlrSaude"
        Me.txtvlrSaude.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrSaude.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.AutoSize = True
    End Sub

End Class
