Partial Public Class R4010
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'DataGridIdePgto
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridIdePgto.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridIdePgto.Location = New System.Drawing.Point(8, 69)
        Me.DataGridIdePgto.Name = "DataGridIdePgto"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridIdePgto.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridIdePgto.Size = New System.Drawing.Size(1153, 142)
        Me.DataGridIdePgto.TabIndex = 6
        '
        'txtobserv
        '
        Me.txtobserv.Location = New System.Drawing.Point(769, 38)
        Me.txtobserv.Name = "txtobserv"
        Me.txtobserv.Size = New System.Drawing.Size(299, 20)
        Me.txtobserv.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(766, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 13)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "Observações"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(169, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Código da natureza do rendimento"
        '
        'grpInfoPgto
        '
        Me.grpInfoPgto.Controls.Add(Me.Label43)
        Me.grpInfoPgto.Controls.Add(Me.txtSequencial_infoPgto)
        Me.grpInfoPgto.Controls.Add(Me.cmbindFciScp)
        Me.grpInfoPgto.Controls.Add(Me.Label21)
        Me.grpInfoPgto.Controls.Add(Me.chkindJud)
        Me.grpInfoPgto.Controls.Add(Me.chkindRRA)
        Me.grpInfoPgto.Controls.Add(Me.chkindDecTerc)
        Me.grpInfoPgto.Controls.Add(Me.dtpcompFP)
        Me.grpInfoPgto.Controls.Add(Me.txtpaisResidExt)
        Me.grpInfoPgto.Controls.Add(Me.Label18)
        Me.grpInfoPgto.Controls.Add(Me.txtvlrIR)
        Me.grpInfoPgto.Controls.Add(Me.Label14)
        Me.grpInfoPgto.Controls.Add(Me.txtvlrRendTrib)
        Me.grpInfoPgto.Controls.Add(Me.Label52)
        Me.grpInfoPgto.Controls.Add(Me.txtnrInscFciScp)
        Me.grpInfoPgto.Controls.Add(Me.Label15)
        Me.grpInfoPgto.Controls.Add(Me.txtpercSCP)
        Me.grpInfoPgto.Controls.Add(Me.Label16)
        Me.grpInfoPgto.Controls.Add(Me.txtvlrRendBruto)
        Me.grpInfoPgto.Controls.Add(Me.Label53)
        Me.grpInfoPgto.Controls.Add(Me.dtpdtFG)
        Me.grpInfoPgto.Controls.Add(Me.btnNovoInfoPgto)
        Me.grpInfoPgto.Controls.Add(Me.btnExcluirInfoPgto)
        Me.grpInfoPgto.Controls.Add(Me.btnSalvarInfoPgto)
        Me.grpInfoPgto.Controls.Add(Me.DataGridInfoPgto)
        Me.grpInfoPgto.Controls.Add(Me.Label54)
        Me.grpInfoPgto.Controls.Add(Me.Label55)
        Me.grpInfoPgto.Location = New System.Drawing.Point(6, 229)
        Me.grpInfoPgto.Name = "grpInfoPgto"
        Me.grpInfoPgto.Size = New System.Drawing.Size(1167, 290)
        Me.grpInfoPgto.TabIndex = 71
        Me.grpInfoPgto.TabStop = False
        Me.grpInfoPgto.Text = "Informações relativas ao rendimento pago/creditado"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(926, 15)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(193, 13)
        Me.Label43.TabIndex = 109
        Me.Label43.Text = "Sequencial infoPgto selecionado"
        Me.Label43.Visible = False
        '
        'txtSequencial_infoPgto
        '
        Me.txtSequencial_infoPgto.Location = New System.Drawing.Point(1125, 12)
        Me.txtSequencial_infoPgto.MaxLength = 15
        Me.txtSequencial_infoPgto.Name = "txtSequencial_infoPgto"
        Me.txtSequencial_infoPgto.Size = New System.Drawing.Size(36, 20)
        Me.txtSequencial_infoPgto.TabIndex = 108
        Me.txtSequencial_infoPgto.Visible = False
        '
        'cmbindFciScp
        '
        Me.cmbindFciScp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindFciScp.DropDownWidth = 130
        Me.cmbindFciScp.FormattingEnabled = True
        Me.cmbindFciScp.Location = New System.Drawing.Point(6, 77)
        Me.cmbindFciScp.Name = "cmbindFciScp"
        Me.cmbindFciScp.Size = New System.Drawing.Size(406, 21)
        Me.cmbindFciScp.TabIndex = 12
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 61)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(405, 13)
        Me.Label21.TabIndex = 105
        Me.Label21.Text = "Indicativo de Fundo/Clube de Investimento ou Sociedade em Conta de Participação"
        '
        'chkindJud
        '
        Me.chkindJud.Location = New System.Drawing.Point(616, 72)
        Me.chkindJud.Name = "chkindJud"
        Me.chkindJud.Size = New System.Drawing.Size(292, 30)
        Me.chkindJud.TabIndex = 15
        Me.chkindJud.Text = "Indicativo exclusivo de rendimento de natureza diversa de RRA e que seja oriundo d" & _
    "e decisão judicial"
        Me.chkindJud.UseVisualStyleBackColor = True
        '
        'chkindRRA
        '
        Me.chkindRRA.AutoSize = True
        Me.chkindRRA.Location = New System.Drawing.Point(817, 38)
        Me.chkindRRA.Name = "chkindRRA"
        Me.chkindRRA.Size = New System.Drawing.Size(313, 17)
        Me.chkindRRA.TabIndex = 11
        Me.chkindRRA.Text = "Indicativo de Rendimento Recebido Acumuladamente - RRA"
        Me.chkindRRA.UseVisualStyleBackColor = True
        '
        'chkindDecTerc
        '
        Me.chkindDecTerc.AutoSize = True
        Me.chkindDecTerc.Location = New System.Drawing.Point(193, 38)
        Me.chkindDecTerc.Name = "chkindDecTerc"
        Me.chkindDecTerc.Size = New System.Drawing.Size(195, 17)
        Me.chkindDecTerc.TabIndex = 7
        Me.chkindDecTerc.Text = "Indicativo de décimo terceiro salário"
        Me.chkindDecTerc.UseVisualStyleBackColor = True
        '
        'dtpcompFP
        '
        Me.dtpcompFP.CustomFormat = "MM/yyyy"
        Me.dtpcompFP.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpcompFP.Location = New System.Drawing.Point(121, 38)
        Me.dtpcompFP.Name = "dtpcompFP"
        Me.dtpcompFP.ShowUpDown = True
        Me.dtpcompFP.Size = New System.Drawing.Size(66, 20)
        Me.dtpcompFP.TabIndex = 6
        '
        'txtpaisResidExt
        '
        Me.txtpaisResidExt.Location = New System.Drawing.Point(909, 77)
        Me.txtpaisResidExt.MaxLength = 3
        Me.txtpaisResidExt.Name = "txtpaisResidExt"
        Me.txtpaisResidExt.Size = New System.Drawing.Size(95, 20)
        Me.txtpaisResidExt.TabIndex = 16
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(906, 61)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(175, 13)
        Me.Label18.TabIndex = 70
        Me.Label18.Text = "Código do país de destino (Exterior)"
        '
        'txtvlrIR
        '
        Me.txtvlrIR.Location = New System.Drawing.Point(681, 38)
        Me.txtvlrIR.MaxLength = 15
        Me.txtvlrIR.Name = "txtvlrIR"
        Me.txtvlrIR.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrIR.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(678, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(131, 13)
        Me.Label14.TabIndex = 70
        Me.Label14.Text = "Valor do IR retido na fonte"
        '
        'txtvlrRendTrib
        '
        Me.txtvlrRendTrib.Location = New System.Drawing.Point(528, 38)
        Me.txtvlrRendTrib.MaxLength = 15
        Me.txtvlrRendTrib.Name = "txtvlrRendTrib"
        Me.txtvlrRendTrib.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrRendTrib.TabIndex = 9
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(525, 22)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(147, 13)
        Me.Label52.TabIndex = 70
        Me.Label52.Text = "Valor do rendimento tributável"
        '
        'txtnrInscFciScp
        '
        Me.txtnrInscFciScp.Location = New System.Drawing.Point(421, 77)
        Me.txtnrInscFciScp.MaxLength = 14
        Me.txtnrInscFciScp.Name = "txtnrInscFciScp"
        Me.txtnrInscFciScp.Size = New System.Drawing.Size(121, 20)
        Me.txtnrInscFciScp.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(418, 61)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 13)
        Me.Label15.TabIndex = 68
        Me.Label15.Text = "Inscrição no CNPJ"
        '
        'txtpercSCP
        '
        Me.txtpercSCP.Location = New System.Drawing.Point(548, 77)
        Me.txtpercSCP.MaxLength = 5
        Me.txtpercSCP.Name = "txtpercSCP"
        Me.txtpercSCP.Size = New System.Drawing.Size(62, 20)
        Me.txtpercSCP.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(545, 61)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 13)
        Me.Label16.TabIndex = 68
        Me.Label16.Text = "Percentual"
        '
        'txtvlrRendBruto
        '
        Me.txtvlrRendBruto.Location = New System.Drawing.Point(394, 38)
        Me.txtvlrRendBruto.MaxLength = 15
        Me.txtvlrRendBruto.Name = "txtvlrRendBruto"
        Me.txtvlrRendBruto.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrRendBruto.TabIndex = 8
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(391, 22)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(128, 13)
        Me.Label53.TabIndex = 68
        Me.Label53.Text = "Valor do rendimento bruto"
        '
        'dtpdtFG
        '
        Me.dtpdtFG.CustomFormat = "dd/MM/yyyy"
        Me.dtpdtFG.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpdtFG.Location = New System.Drawing.Point(10, 38)
        Me.dtpdtFG.Name = "dtpdtFG"
        Me.dtpdtFG.ShowUpDown = True
        Me.dtpdtFG.Size = New System.Drawing.Size(85, 20)
        Me.dtpdtFG.TabIndex = 5
        Me.dtpdtFG.Value = New Date(2018, 4, 5, 0, 0, 0, 0)
        '
        'btnNovoInfoPgto
        '
        Me.btnNovoInfoPgto.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoInfoPgto.Location = New System.Drawing.Point(1072, 85)
        Me.btnNovoInfoPgto.Name = "btnNovoInfoPgto"
        Me.btnNovoInfoPgto.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoInfoPgto.TabIndex = 17
        Me.btnNovoInfoPgto.UseVisualStyleBackColor = True
        '
        'btnExcluirInfoPgto
        '
        Me.btnExcluirInfoPgto.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirInfoPgto.Location = New System.Drawing.Point(1134, 85)
        Me.btnExcluirInfoPgto.Name = "btnExcluirInfoPgto"
        Me.btnExcluirInfoPgto.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirInfoPgto.TabIndex = 19
        Me.btnExcluirInfoPgto.UseVisualStyleBackColor = True
        '
        'btnSalvarInfoPgto
        '
        Me.btnSalvarInfoPgto.Image = My.Resources.Resources.saveHS
        Me.btnSalvarInfoPgto.Location = New System.Drawing.Point(1103, 85)
        Me.btnSalvarInfoPgto.Name = "btnSalvarInfoPgto"
        Me.btnSalvarInfoPgto.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarInfoPgto.TabIndex = 18
        Me.btnSalvarInfoPgto.UseVisualStyleBackColor = True
        '
        'DataGridInfoPgto
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridInfoPgto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridInfoPgto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridInfoPgto.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridInfoPgto.Location = New System.Drawing.Point(6, 116)
        Me.DataGridInfoPgto.Name = "DataGridInfoPgto"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridInfoPgto.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridInfoPgto.Size = New System.Drawing.Size(1153, 168)
        Me.DataGridInfoPgto.TabIndex = 14
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(118, 22)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(69, 13)
        Me.Label54.TabIndex = 45
        Me.Label54.Text = "Competência"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(7, 22)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(105, 13)
        Me.Label55.TabIndex = 37
        Me.Label55.Text = "Data do fato gerador"
        '
        'TabPageInfoPgto
        '
        Me.TabPageInfoPgto.Controls.Add(Me.TabControlInfoPgto)
        Me.TabPageInfoPgto.Location = New System.Drawing.Point(4, 22)
        Me.TabPageInfoPgto.Name = "TabPageInfoPgto"
        Me.TabPageInfoPgto.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInfoPgto.Size = New System.Drawing.Size(1179, 554)
        Me.TabPageInfoPgto.TabIndex = 1
        Me.TabPageInfoPgto.Text = "Informações relativas ao rendimento pago/creditado"
        Me.TabPageInfoPgto.UseVisualStyleBackColor = True
        '
        'TabControlInfoPgto
        '
        Me.TabControlInfoPgto.Controls.Add(Me.TabPageDetDed)
        Me.TabControlInfoPgto.Controls.Add(Me.TabPage9)
        Me.TabControlInfoPgto.Controls.Add(Me.TabPage10)
        Me.TabControlInfoPgto.Controls.Add(Me.TabPage11)
        Me.TabControlInfoPgto.Controls.Add(Me.TabPage12)
        Me.TabControlInfoPgto.Controls.Add(Me.TabPage13)
        Me.TabControlInfoPgto.Location = New System.Drawing.Point(6, 6)
        Me.TabControlInfoPgto.Multiline = True
        Me.TabControlInfoPgto.Name = "TabControlInfoPgto"
        Me.TabControlInfoPgto.SelectedIndex = 0
        Me.TabControlInfoPgto.Size = New System.Drawing.Size(1167, 542)
        Me.TabControlInfoPgto.TabIndex = 71
        '
        'TabPageDetDed
        '
        Me.TabPageDetDed.Controls.Add(Me.grpDetDed)
        Me.TabPageDetDed.Location = New System.Drawing.Point(4, 40)
        Me.TabPageDetDed.Name = "TabPageDetDed"
        Me.TabPageDetDed.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDetDed.Size = New System.Drawing.Size(1159, 498)
        Me.TabPageDetDed.TabIndex = 0
        Me.TabPageDetDed.Text = "Informações relativas às deduções do rendimento tributável"
        Me.TabPageDetDed.UseVisualStyleBackColor = True
        '
        'grpDetDed
        '
        Me.grpDetDed.Controls.Add(Me.Label48)
        Me.grpDetDed.Controls.Add(Me.txtSequencial_detDed)
        Me.grpDetDed.Controls.Add(Me.chkinfoEntid_DetDed)
        Me.grpDetDed.Controls.Add(Me.cmbindTpDeducao_DetDed)
        Me.grpDetDed.Controls.Add(Me.Label13)
        Me.grpDetDed.Controls.Add(Me.txtvlrPatrocFunp_DetDed)
        Me.grpDetDed.Controls.Add(Me.Label12)
        Me.grpDetDed.Controls.Add(Me.gtpBenefPen_DetDed)
        Me.grpDetDed.Controls.Add(Me.txtnrInscPrevComp_DetDed)
        Me.grpDetDed.Controls.Add(Me.Label40)
        Me.grpDetDed.Controls.Add(Me.btnNovoDetDed)
        Me.grpDetDed.Controls.Add(Me.btnExcluirDetDed)
        Me.grpDetDed.Controls.Add(Me.btnSalvarDetDed)
        Me.grpDetDed.Controls.Add(Me.DataGridDetDed)
        Me.grpDetDed.Controls.Add(Me.txtvlrDeducao_DetDed)
        Me.grpDetDed.Controls.Add(Me.Label42)
        Me.grpDetDed.Location = New System.Drawing.Point(6, 6)
        Me.grpDetDed.Name = "grpDetDed"
        Me.grpDetDed.Size = New System.Drawing.Size(1147, 475)
        Me.grpDetDed.TabIndex = 69
        Me.grpDetDed.TabStop = False
        Me.grpDetDed.Text = "Informações relativas às deduções do rendimento tributável"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(910, 320)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(189, 13)
        Me.Label48.TabIndex = 100
        Me.Label48.Text = "Sequencial DetDed selecionado"
        Me.Label48.Visible = False
        '
        'txtSequencial_detDed
        '
        Me.txtSequencial_detDed.Location = New System.Drawing.Point(1105, 317)
        Me.txtSequencial_detDed.MaxLength = 15
        Me.txtSequencial_detDed.Name = "txtSequencial_detDed"
        Me.txtSequencial_detDed.Size = New System.Drawing.Size(36, 20)
        Me.txtSequencial_detDed.TabIndex = 99
        Me.txtSequencial_detDed.Visible = False
        '
        'chkinfoEntid_DetDed
        '
        Me.chkinfoEntid_DetDed.Location = New System.Drawing.Point(487, 27)
        Me.chkinfoEntid_DetDed.Name = "chkinfoEntid_DetDed"
        Me.chkinfoEntid_DetDed.Size = New System.Drawing.Size(224, 42)
        Me.chkinfoEntid_DetDed.TabIndex = 2
        Me.chkinfoEntid_DetDed.Text = "Possui informações da entidade de previdência complementar?"
        Me.chkinfoEntid_DetDed.UseVisualStyleBackColor = True
        '
        'cmbindTpDeducao_DetDed
        '
        Me.cmbindTpDeducao_DetDed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindTpDeducao_DetDed.DropDownWidth = 130
        Me.cmbindTpDeducao_DetDed.FormattingEnabled = True
        Me.cmbindTpDeducao_DetDed.Location = New System.Drawing.Point(10, 37)
        Me.cmbindTpDeducao_DetDed.Name = "cmbindTpDeducao_DetDed"
        Me.cmbindTpDeducao_DetDed.Size = New System.Drawing.Size(364, 21)
        Me.cmbindTpDeducao_DetDed.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 13)
        Me.Label13.TabIndex = 98
        Me.Label13.Text = "Indicativo do tipo de dedução"
        '
        'txtvlrPatrocFunp_DetDed
        '
        Me.txtvlrPatrocFunp_DetDed.Location = New System.Drawing.Point(847, 38)
        Me.txtvlrPatrocFunp_DetDed.MaxLength = 15
        Me.txtvlrPatrocFunp_DetDed.Name = "txtvlrPatrocFunp_DetDed"
        Me.txtvlrPatrocFunp_DetDed.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrPatrocFunp_DetDed.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(844, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(151, 13)
        Me.Label12.TabIndex = 75
        Me.Label12.Text = "Valor da contribuição (Funesp)"
        '
        'gtpBenefPen_DetDed
        '
        Me.gtpBenefPen_DetDed.Controls.Add(Me.txtvlrDepen_DetDed)
        Me.gtpBenefPen_DetDed.Controls.Add(Me.Label10)
        Me.gtpBenefPen_DetDed.Controls.Add(Me.btnNovoBenefPen_DetDed)
        Me.gtpBenefPen_DetDed.Controls.Add(Me.btnExcluirBenefPen_DetDed)
        Me.gtpBenefPen_DetDed.Controls.Add(Me.btnSalvarBenefPen_DetDed)
        Me.gtpBenefPen_DetDed.Controls.Add(Me.DataGridBenefPen_DetDed)
        Me.gtpBenefPen_DetDed.Controls.Add(Me.txtcpfDep_DetDed)
        Me.gtpBenefPen_DetDed.Controls.Add(Me.Label11)
        Me.gtpBenefPen_DetDed.Location = New System.Drawing.Point(6, 317)
        Me.gtpBenefPen_DetDed.Name = "gtpBenefPen_DetDed"
        Me.gtpBenefPen_DetDed.Size = New System.Drawing.Size(388, 152)
        Me.gtpBenefPen_DetDed.TabIndex = 73
        Me.gtpBenefPen_DetDed.TabStop = False
        Me.gtpBenefPen_DetDed.Text = "Informação dos dependentes e beneficiários da pensão alimentícia"
        '
        'txtvlrDepen_DetDed
        '
        Me.txtvlrDepen_DetDed.Location = New System.Drawing.Point(135, 38)
        Me.txtvlrDepen_DetDed.MaxLength = 15
        Me.txtvlrDepen_DetDed.Name = "txtvlrDepen_DetDed"
        Me.txtvlrDepen_DetDed.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrDepen_DetDed.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(132, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 13)
        Me.Label10.TabIndex = 68
        Me.Label10.Text = "Valor da dedução"
        '
        'btnNovoBenefPen_DetDed
        '
        Me.btnNovoBenefPen_DetDed.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoBenefPen_DetDed.Location = New System.Drawing.Point(295, 35)
        Me.btnNovoBenefPen_DetDed.Name = "btnNovoBenefPen_DetDed"
        Me.btnNovoBenefPen_DetDed.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoBenefPen_DetDed.TabIndex = 10
        Me.btnNovoBenefPen_DetDed.UseVisualStyleBackColor = True
        '
        'btnExcluirBenefPen_DetDed
        '
        Me.btnExcluirBenefPen_DetDed.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirBenefPen_DetDed.Location = New System.Drawing.Point(357, 35)
        Me.btnExcluirBenefPen_DetDed.Name = "btnExcluirBenefPen_DetDed"
        Me.btnExcluirBenefPen_DetDed.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirBenefPen_DetDed.TabIndex = 12
        Me.btnExcluirBenefPen_DetDed.UseVisualStyleBackColor = True
        '
        'btnSalvarBenefPen_DetDed
        '
        Me.btnSalvarBenefPen_DetDed.Image = My.Resources.Resources.saveHS
        Me.btnSalvarBenefPen_DetDed.Location = New System.Drawing.Point(326, 35)
        Me.btnSalvarBenefPen_DetDed.Name = "btnSalvarBenefPen_DetDed"
        Me.btnSalvarBenefPen_DetDed.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarBenefPen_DetDed.TabIndex = 11
        Me.btnSalvarBenefPen_DetDed.UseVisualStyleBackColor = True
        '
        'DataGridBenefPen_DetDed
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridBenefPen_DetDed.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridBenefPen_DetDed.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridBenefPen_DetDed.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridBenefPen_DetDed.Location = New System.Drawing.Point(8, 69)
        Me.DataGridBenefPen_DetDed.Name = "DataGridBenefPen_DetDed"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridBenefPen_DetDed.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridBenefPen_DetDed.Size = New System.Drawing.Size(374, 77)
        Me.DataGridBenefPen_DetDed.TabIndex = 14
        '
        'txtcpfDep_DetDed
        '
        Me.txtcpfDep_DetDed.Location = New System.Drawing.Point(8, 38)
        Me.txtcpfDep_DetDed.MaxLength = 11
        Me.txtcpfDep_DetDed.Name = "txtcpfDep_DetDed"
        Me.txtcpfDep_DetDed.Size = New System.Drawing.Size(121, 20)
        Me.txtcpfDep_DetDed.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "CPF dependente"
        '
        'txtnrInscPrevComp_DetDed
        '
        Me.txtnrInscPrevComp_DetDed.Location = New System.Drawing.Point(720, 38)
        Me.txtnrInscPrevComp_DetDed.MaxLength = 14
        Me.txtnrInscPrevComp_DetDed.Name = "txtnrInscPrevComp_DetDed"
        Me.txtnrInscPrevComp_DetDed.Size = New System.Drawing.Size(121, 20)
        Me.txtnrInscPrevComp_DetDed.TabIndex = 3
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(717, 22)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(122, 13)
        Me.Label40.TabIndex = 70
        Me.Label40.Text = "Insc. previdência compl."
        '
        'btnNovoDetDed
        '
        Me.btnNovoDetDed.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoDetDed.Location = New System.Drawing.Point(1054, 38)
        Me.btnNovoDetDed.Name = "btnNovoDetDed"
        Me.btnNovoDetDed.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoDetDed.TabIndex = 5
        Me.btnNovoDetDed.UseVisualStyleBackColor = True
        '
        'btnExcluirDetDed
        '
        Me.btnExcluirDetDed.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirDetDed.Location = New System.Drawing.Point(1116, 38)
        Me.btnExcluirDetDed.Name = "btnExcluirDetDed"
        Me.btnExcluirDetDed.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirDetDed.TabIndex = 7
        Me.btnExcluirDetDed.UseVisualStyleBackColor = True
        '
        'btnSalvarDetDed
        '
        Me.btnSalvarDetDed.Image = My.Resources.Resources.saveHS
        Me.btnSalvarDetDed.Location = New System.Drawing.Point(1085, 38)
        Me.btnSalvarDetDed.Name = "btnSalvarDetDed"
        Me.btnSalvarDetDed.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarDetDed.TabIndex = 6
        Me.btnSalvarDetDed.UseVisualStyleBackColor = True
        '
        'DataGridDetDed
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridDetDed.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridDetDed.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridDetDed.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridDetDed.Location = New System.Drawing.Point(8, 69)
        Me.DataGridDetDed.Name = "DataGridDetDed"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridDetDed.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridDetDed.Size = New System.Drawing.Size(1133, 242)
        Me.DataGridDetDed.TabIndex = 14
        '
        'txtvlrDeducao_DetDed
        '
        Me.txtvlrDeducao_DetDed.Location = New System.Drawing.Point(380, 38)
        Me.txtvlrDeducao_DetDed.MaxLength = 15
        Me.txtvlrDeducao_DetDed.Name = "txtvlrDeducao_DetDed"
        Me.txtvlrDeducao_DetDed.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrDeducao_DetDed.TabIndex = 1
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(377, 22)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(91, 13)
        Me.Label42.TabIndex = 45
        Me.Label42.Text = "Valor da dedução"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.grpRendIsento)
        Me.TabPage9.Location = New System.Drawing.Point(4, 40)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(1159, 498)
        Me.TabPage9.TabIndex = 1
        Me.TabPage9.Text = "Rendimentos isentos ou não tributáveis"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'grpRendIsento
        '
        Me.grpRendIsento.Controls.Add(Me.cmbtpIsencao)
        Me.grpRendIsento.Controls.Add(Me.Label3)
        Me.grpRendIsento.Controls.Add(Me.txtdescRendimento)
        Me.grpRendIsento.Controls.Add(Me.Label49)
        Me.grpRendIsento.Controls.Add(Me.dtpdtLaudo)
        Me.grpRendIsento.Controls.Add(Me.btnNovoRendIsento)
        Me.grpRendIsento.Controls.Add(Me.btnExcluirRendIsento)
        Me.grpRendIsento.Controls.Add(Me.btnSalvarRendIsento)
        Me.grpRendIsento.Controls.Add(Me.DataGridRendIsento)
        Me.grpRendIsento.Controls.Add(Me.txtvlrIsento)
        Me.grpRendIsento.Controls.Add(Me.Label50)
        Me.grpRendIsento.Controls.Add(Me.Label51)
        Me.grpRendIsento.Location = New System.Drawing.Point(6, 6)
        Me.grpRendIsento.Name = "grpRendIsento"
        Me.grpRendIsento.Size = New System.Drawing.Size(1147, 253)
        Me.grpRendIsento.TabIndex = 69
        Me.grpRendIsento.TabStop = False
        Me.grpRendIsento.Text = "Rendimentos isentos ou não tributáveis"
        '
        'cmbtpIsencao
        '
        Me.cmbtpIsencao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpIsencao.DropDownWidth = 130
        Me.cmbtpIsencao.FormattingEnabled = True
        Me.cmbtpIsencao.Location = New System.Drawing.Point(10, 38)
        Me.cmbtpIsencao.Name = "cmbtpIsencao"
        Me.cmbtpIsencao.Size = New System.Drawing.Size(478, 21)
        Me.cmbtpIsencao.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "Tipo de Isenção"
        '
        'txtdescRendimento
        '
        Me.txtdescRendimento.Location = New System.Drawing.Point(615, 38)
        Me.txtdescRendimento.MaxLength = 100
        Me.txtdescRendimento.Name = "txtdescRendimento"
        Me.txtdescRendimento.Size = New System.Drawing.Size(302, 20)
        Me.txtdescRendimento.TabIndex = 2
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(612, 22)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(225, 13)
        Me.Label49.TabIndex = 68
        Me.Label49.Text = "Descrição do rendimento isento/não tributável"
        '
        'dtpdtLaudo
        '
        Me.dtpdtLaudo.CustomFormat = "dd/MM/yyyy"
        Me.dtpdtLaudo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpdtLaudo.Location = New System.Drawing.Point(923, 38)
        Me.dtpdtLaudo.Name = "dtpdtLaudo"
        Me.dtpdtLaudo.ShowUpDown = True
        Me.dtpdtLaudo.Size = New System.Drawing.Size(85, 20)
        Me.dtpdtLaudo.TabIndex = 3
        Me.dtpdtLaudo.Value = New Date(2018, 4, 5, 0, 0, 0, 0)
        '
        'btnNovoRendIsento
        '
        Me.btnNovoRendIsento.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoRendIsento.Location = New System.Drawing.Point(1054, 38)
        Me.btnNovoRendIsento.Name = "btnNovoRendIsento"
        Me.btnNovoRendIsento.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoRendIsento.TabIndex = 4
        Me.btnNovoRendIsento.UseVisualStyleBackColor = True
        '
        'btnExcluirRendIsento
        '
        Me.btnExcluirRendIsento.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirRendIsento.Location = New System.Drawing.Point(1116, 38)
        Me.btnExcluirRendIsento.Name = "btnExcluirRendIsento"
        Me.btnExcluirRendIsento.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirRendIsento.TabIndex = 6
        Me.btnExcluirRendIsento.UseVisualStyleBackColor = True
        '
        'btnSalvarRendIsento
        '
        Me.btnSalvarRendIsento.Image = My.Resources.Resources.saveHS
        Me.btnSalvarRendIsento.Location = New System.Drawing.Point(1085, 38)
        Me.btnSalvarRendIsento.Name = "btnSalvarRendIsento"
        Me.btnSalvarRendIsento.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarRendIsento.TabIndex = 5
        Me.btnSalvarRendIsento.UseVisualStyleBackColor = True
        '
        'DataGridRendIsento
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridRendIsento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridRendIsento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridRendIsento.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridRendIsento.Location = New System.Drawing.Point(8, 69)
        Me.DataGridRendIsento.Name = "DataGridRendIsento"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridRendIsento.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridRendIsento.Size = New System.Drawing.Size(1133, 178)
        Me.DataGridRendIsento.TabIndex = 14
        '
        'txtvlrIsento
        '
        Me.txtvlrIsento.Location = New System.Drawing.Point(494, 38)
        Me.txtvlrIsento.MaxLength = 15
        Me.txtvlrIsento.Name = "txtvlrIsento"
        Me.txtvlrIsento.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrIsento.TabIndex = 1
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(491, 22)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(115, 13)
        Me.Label50.TabIndex = 45
        Me.Label50.Text = "Valor da parcela isenta"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(920, 22)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(86, 13)
        Me.Label51.TabIndex = 37
        Me.Label51.Text = "Data da moléstia"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.grpInfoProcRet)
        Me.TabPage10.Location = New System.Drawing.Point(4, 40)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1159, 498)
        Me.TabPage10.TabIndex = 2
        Me.TabPage10.Text = "Processos relacionados a não retenção de tributos"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'grpInfoProcRet
        '
        Me.grpInfoProcRet.Controls.Add(Me.Label56)
        Me.grpInfoProcRet.Controls.Add(Me.txtSequencial_infoProcRet)
        Me.grpInfoProcRet.Controls.Add(Me.cmbtpProcRet)
        Me.grpInfoProcRet.Controls.Add(Me.Label96)
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrRendSusp)
        Me.grpInfoProcRet.Controls.Add(Me.Label95)
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrCmpAnoAnt)
        Me.grpInfoProcRet.Controls.Add(Me.Label94)
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrCmpAnoCal)
        Me.grpInfoProcRet.Controls.Add(Me.Label61)
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrDepJud)
        Me.grpInfoProcRet.Controls.Add(Me.Label47)
        Me.grpInfoProcRet.Controls.Add(Me.grpDedSusp)
        Me.grpInfoProcRet.Controls.Add(Me.txtvlrNRetido)
        Me.grpInfoProcRet.Controls.Add(Me.Label44)
        Me.grpInfoProcRet.Controls.Add(Me.txtcodSusp)
        Me.grpInfoProcRet.Controls.Add(Me.Label45)
        Me.grpInfoProcRet.Controls.Add(Me.btnNovoInfoProcRet)
        Me.grpInfoProcRet.Controls.Add(Me.btnExcluirInfoProcRet)
        Me.grpInfoProcRet.Controls.Add(Me.btnSalvarInfoProcRet)
        Me.grpInfoProcRet.Controls.Add(Me.DataGridInfoProcRet)
        Me.grpInfoProcRet.Controls.Add(Me.txtnrProcRet)
        Me.grpInfoProcRet.Controls.Add(Me.Label46)
        Me.grpInfoProcRet.Location = New System.Drawing.Point(6, 3)
        Me.grpInfoProcRet.Name = "grpInfoProcRet"
        Me.grpInfoProcRet.Size = New System.Drawing.Size(1150, 481)
        Me.grpInfoProcRet.TabIndex = 71
        Me.grpInfoProcRet.TabStop = False
        Me.grpInfoProcRet.Text = "Processos relacionados a não retenção de tributos"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(889, 155)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(213, 13)
        Me.Label56.TabIndex = 102
        Me.Label56.Text = "Sequencial infoProcRet selecionado"
        Me.Label56.Visible = False
        '
        'txtSequencial_infoProcRet
        '
        Me.txtSequencial_infoProcRet.Location = New System.Drawing.Point(1108, 152)
        Me.txtSequencial_infoProcRet.MaxLength = 15
        Me.txtSequencial_infoProcRet.Name = "txtSequencial_infoProcRet"
        Me.txtSequencial_infoProcRet.Size = New System.Drawing.Size(36, 20)
        Me.txtSequencial_infoProcRet.TabIndex = 101
        Me.txtSequencial_infoProcRet.Visible = False
        '
        'cmbtpProcRet
        '
        Me.cmbtpProcRet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpProcRet.DropDownWidth = 130
        Me.cmbtpProcRet.FormattingEnabled = True
        Me.cmbtpProcRet.Location = New System.Drawing.Point(10, 37)
        Me.cmbtpProcRet.Name = "cmbtpProcRet"
        Me.cmbtpProcRet.Size = New System.Drawing.Size(123, 21)
        Me.cmbtpProcRet.TabIndex = 0
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(8, 21)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(89, 13)
        Me.Label96.TabIndex = 94
        Me.Label96.Text = "Tipo de processo"
        '
        'txtvlrRendSusp
        '
        Me.txtvlrRendSusp.Location = New System.Drawing.Point(881, 38)
        Me.txtvlrRendSusp.MaxLength = 15
        Me.txtvlrRendSusp.Name = "txtvlrRendSusp"
        Me.txtvlrRendSusp.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrRendSusp.TabIndex = 7
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(878, 22)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(184, 13)
        Me.Label95.TabIndex = 80
        Me.Label95.Text = "Valor do rendimento com exigibilidade"
        '
        'txtvlrCmpAnoAnt
        '
        Me.txtvlrCmpAnoAnt.Location = New System.Drawing.Point(711, 38)
        Me.txtvlrCmpAnoAnt.MaxLength = 15
        Me.txtvlrCmpAnoAnt.Name = "txtvlrCmpAnoAnt"
        Me.txtvlrCmpAnoAnt.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrCmpAnoAnt.TabIndex = 6
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(708, 22)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(168, 13)
        Me.Label94.TabIndex = 78
        Me.Label94.Text = "Compensação relativa a anos ant."
        '
        'txtvlrCmpAnoCal
        '
        Me.txtvlrCmpAnoCal.Location = New System.Drawing.Point(557, 38)
        Me.txtvlrCmpAnoCal.MaxLength = 15
        Me.txtvlrCmpAnoCal.Name = "txtvlrCmpAnoCal"
        Me.txtvlrCmpAnoCal.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrCmpAnoCal.TabIndex = 5
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(554, 22)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(148, 13)
        Me.Label61.TabIndex = 76
        Me.Label61.Text = "Compensação relativa ao ano"
        '
        'txtvlrDepJud
        '
        Me.txtvlrDepJud.Location = New System.Drawing.Point(442, 38)
        Me.txtvlrDepJud.MaxLength = 15
        Me.txtvlrDepJud.Name = "txtvlrDepJud"
        Me.txtvlrDepJud.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrDepJud.TabIndex = 4
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(439, 22)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(109, 13)
        Me.Label47.TabIndex = 74
        Me.Label47.Text = "Valor depósito judicial"
        '
        'grpDedSusp
        '
        Me.grpDedSusp.Controls.Add(Me.Label57)

    End Sub

End Class
