Partial Class frmNF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'txtTotalValorBaseII
        '
        Me.txtTotalValorBaseII.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValorBaseII.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalValorBaseII.Location = New System.Drawing.Point(100, 15)
        Me.txtTotalValorBaseII.MaxLength = 15
        Me.txtTotalValorBaseII.Name = "txtTotalValorBaseII"
        Me.txtTotalValorBaseII.ReadOnly = True
        Me.txtTotalValorBaseII.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalValorBaseII.TabIndex = 130
        Me.txtTotalValorBaseII.Text = "999999999999999"
        Me.txtTotalValorBaseII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalValorIOFII
        '
        Me.txtTotalValorIOFII.BackColor = System.Drawing.Color.White
        Me.txtTotalValorIOFII.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValorIOFII.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalValorIOFII.Location = New System.Drawing.Point(270, 37)
        Me.txtTotalValorIOFII.MaxLength = 15
        Me.txtTotalValorIOFII.Name = "txtTotalValorIOFII"
        Me.txtTotalValorIOFII.ReadOnly = True
        Me.txtTotalValorIOFII.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalValorIOFII.TabIndex = 129
        Me.txtTotalValorIOFII.Text = "999999999999999"
        Me.txtTotalValorIOFII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalValorII
        '
        Me.txtTotalValorII.BackColor = System.Drawing.Color.White
        Me.txtTotalValorII.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValorII.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalValorII.Location = New System.Drawing.Point(270, 15)
        Me.txtTotalValorII.MaxLength = 15
        Me.txtTotalValorII.Name = "txtTotalValorII"
        Me.txtTotalValorII.ReadOnly = True
        Me.txtTotalValorII.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalValorII.TabIndex = 128
        Me.txtTotalValorII.Text = "999999999999999"
        Me.txtTotalValorII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(215, 43)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(54, 13)
        Me.Label87.TabIndex = 117
        Me.Label87.Text = "Valor IOF:"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(195, 21)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(74, 13)
        Me.Label88.TabIndex = 115
        Me.Label88.Text = "Valor Imposto:"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(22, 43)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(75, 13)
        Me.Label89.TabIndex = 113
        Me.Label89.Text = "Desp. Aduan.:"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(25, 21)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(72, 13)
        Me.Label91.TabIndex = 71
        Me.Label91.Text = "Base Cálculo:"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmSuframa
        '
        Me.frmSuframa.Controls.Add(Me.label86)
        Me.frmSuframa.Controls.Add(Me.Label85)
        Me.frmSuframa.Controls.Add(Me.txtSuframaAliqDescPISCofins)
        Me.frmSuframa.Controls.Add(Me.txtSuframaAliqDescSefaz)
        Me.frmSuframa.Controls.Add(Me.Label81)
        Me.frmSuframa.Controls.Add(Me.txtSuframaAliqBonif)
        Me.frmSuframa.Controls.Add(Me.chkSuframaIPI)
        Me.frmSuframa.Controls.Add(Me.chkSuframaICMS)
        Me.frmSuframa.Controls.Add(Me.txtSuframaValDescPISCofins)
        Me.frmSuframa.Controls.Add(Me.Label82)
        Me.frmSuframa.Controls.Add(Me.txtSuframaValDescSefaz)
        Me.frmSuframa.Controls.Add(Me.Label83)
        Me.frmSuframa.Controls.Add(Me.txtSuframaValBonif)
        Me.frmSuframa.Controls.Add(Me.Label84)
        Me.frmSuframa.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmSuframa.Location = New System.Drawing.Point(595, 5)
        Me.frmSuframa.Name = "frmSuframa"
        Me.frmSuframa.Size = New System.Drawing.Size(395, 94)
        Me.frmSuframa.TabIndex = 148
        Me.frmSuframa.TabStop = False
        Me.frmSuframa.Text = "Parâmetros Suframa"
        '
        'label86
        '
        Me.label86.AutoSize = True
        Me.label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label86.Location = New System.Drawing.Point(263, 63)
        Me.label86.Name = "label86"
        Me.label86.Size = New System.Drawing.Size(16, 13)
        Me.label86.TabIndex = 146
        Me.label86.Text = "%"
        Me.label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(263, 39)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(16, 13)
        Me.Label85.TabIndex = 145
        Me.Label85.Text = "%"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSuframaAliqDescPISCofins
        '
        Me.txtSuframaAliqDescPISCofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuframaAliqDescPISCofins.Location = New System.Drawing.Point(220, 59)
        Me.txtSuframaAliqDescPISCofins.MaxLength = 5
        Me.txtSuframaAliqDescPISCofins.Name = "txtSuframaAliqDescPISCofins"
        Me.txtSuframaAliqDescPISCofins.Size = New System.Drawing.Size(38, 20)
        Me.txtSuframaAliqDescPISCofins.TabIndex = 144
        Me.txtSuframaAliqDescPISCofins.Text = "99.99"
        Me.txtSuframaAliqDescPISCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSuframaAliqDescSefaz
        '
        Me.txtSuframaAliqDescSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuframaAliqDescSefaz.Location = New System.Drawing.Point(220, 37)
        Me.txtSuframaAliqDescSefaz.MaxLength = 5
        Me.txtSuframaAliqDescSefaz.Name = "txtSuframaAliqDescSefaz"
        Me.txtSuframaAliqDescSefaz.Size = New System.Drawing.Size(38, 20)
        Me.txtSuframaAliqDescSefaz.TabIndex = 143
        Me.txtSuframaAliqDescSefaz.Text = "99.99"
        Me.txtSuframaAliqDescSefaz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(263, 16)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(16, 13)
        Me.Label81.TabIndex = 142
        Me.Label81.Text = "%"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSuframaAliqBonif
        '
        Me.txtSuframaAliqBonif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuframaAliqBonif.Location = New System.Drawing.Point(220, 15)
        Me.txtSuframaAliqBonif.MaxLength = 5
        Me.txtSuframaAliqBonif.Name = "txtSuframaAliqBonif"
        Me.txtSuframaAliqBonif.Size = New System.Drawing.Size(38, 20)
        Me.txtSuframaAliqBonif.TabIndex = 141
        Me.txtSuframaAliqBonif.Text = "99.99"
        Me.txtSuframaAliqBonif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSuframaIPI
        '
        Me.chkSuframaIPI.AutoSize = True
        Me.chkSuframaIPI.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSuframaIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSuframaIPI.Location = New System.Drawing.Point(19, 20)
        Me.chkSuframaIPI.Name = "chkSuframaIPI"
        Me.chkSuframaIPI.Size = New System.Drawing.Size(86, 17)
        Me.chkSuframaIPI.TabIndex = 139
        Me.chkSuframaIPI.Text = "Beneficio IPI"
        Me.chkSuframaIPI.UseVisualStyleBackColor = True
        '
        'chkSuframaICMS
        '
        Me.chkSuframaICMS.AutoSize = True
        Me.chkSuframaICMS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSuframaICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSuframaICMS.Location = New System.Drawing.Point(6, 43)
        Me.chkSuframaICMS.Name = "chkSuframaICMS"
        Me.chkSuframaICMS.Size = New System.Drawing.Size(99, 17)
        Me.chkSuframaICMS.TabIndex = 140
        Me.chkSuframaICMS.Text = "Beneficio ICMS"
        Me.chkSuframaICMS.UseVisualStyleBackColor = True
        '
        'txtSuframaValDescPISCofins
        '
        Me.txtSuframaValDescPISCofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuframaValDescPISCofins.Location = New System.Drawing.Point(285, 59)
        Me.txtSuframaValDescPISCofins.MaxLength = 15
        Me.txtSuframaValDescPISCofins.Name = "txtSuframaValDescPISCofins"
        Me.txtSuframaValDescPISCofins.ReadOnly = True
        Me.txtSuframaValDescPISCofins.Size = New System.Drawing.Size(94, 20)
        Me.txtSuframaValDescPISCofins.TabIndex = 116
        Me.txtSuframaValDescPISCofins.Text = "999999999999999"
        Me.txtSuframaValDescPISCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(117, 63)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(102, 13)
        Me.Label82.TabIndex = 115
        Me.Label82.Text = "Desc. PIS/COFINS:"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSuframaValDescSefaz
        '
        Me.txtSuframaValDescSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuframaValDescSefaz.Location = New System.Drawing.Point(285, 37)
        Me.txtSuframaValDescSefaz.MaxLength = 15
        Me.txtSuframaValDescSefaz.Name = "txtSuframaValDescSefaz"
        Me.txtSuframaValDescSefaz.ReadOnly = True
        Me.txtSuframaValDescSefaz.Size = New System.Drawing.Size(94, 20)
        Me.txtSuframaValDescSefaz.TabIndex = 114
        Me.txtSuframaValDescSefaz.Text = "999999999999999"
        Me.txtSuframaValDescSefaz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(126, 39)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(93, 13)
        Me.Label83.TabIndex = 113
        Me.Label83.Text = "Desconto SEFAZ:"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSuframaValBonif
        '
        Me.txtSuframaValBonif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuframaValBonif.Location = New System.Drawing.Point(285, 15)
        Me.txtSuframaValBonif.MaxLength = 15
        Me.txtSuframaValBonif.Name = "txtSuframaValBonif"
        Me.txtSuframaValBonif.ReadOnly = True
        Me.txtSuframaValBonif.Size = New System.Drawing.Size(94, 20)
        Me.txtSuframaValBonif.TabIndex = 112
        Me.txtSuframaValBonif.Text = "99999.99"
        Me.txtSuframaValBonif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(153, 16)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(66, 13)
        Me.Label84.TabIndex = 71
        Me.Label84.Text = "Bonificação:"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.txtValorRetidoPrev)
        Me.GroupBox16.Controls.Add(Me.txtBaseRetidoPrev)
        Me.GroupBox16.Controls.Add(Me.txtValorRetidoIRRF)
        Me.GroupBox16.Controls.Add(Me.Label73)
        Me.GroupBox16.Controls.Add(Me.Label72)
        Me.GroupBox16.Controls.Add(Me.Label71)
        Me.GroupBox16.Controls.Add(Me.Label69)
        Me.GroupBox16.Controls.Add(Me.txtBaseIRRF)
        Me.GroupBox16.Controls.Add(Me.Label46)
        Me.GroupBox16.Controls.Add(Me.txtValorRetidoCSLL)
        Me.GroupBox16.Controls.Add(Me.Label63)
        Me.GroupBox16.Controls.Add(Me.txtValorRetidoCOFINS)
        Me.GroupBox16.Controls.Add(Me.txtValorRetidoPIS)
        Me.GroupBox16.Controls.Add(Me.Label70)
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(380, 125)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(610, 80)
        Me.GroupBox16.TabIndex = 145
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Retenções na Nota Fiscal"
        '
        'txtValorRetidoPrev
        '
        Me.txtValorRetidoPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorRetidoPrev.Location = New System.Drawing.Point(500, 37)
        Me.txtValorRetidoPrev.MaxLength = 15
        Me.txtValorRetidoPrev.Name = "txtValorRetidoPrev"
        Me.txtValorRetidoPrev.Size = New System.Drawing.Size(94, 20)
        Me.txtValorRetidoPrev.TabIndex = 132
        Me.txtValorRetidoPrev.Text = "999999999999999"
        Me.txtValorRetidoPrev.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBaseRetidoPrev
        '
        Me.txtBaseRetidoPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseRetidoPrev.Location = New System.Drawing.Point(500, 15)
        Me.txtBaseRetidoPrev.MaxLength = 15
        Me.txtBaseRetidoPrev.Name = "txtBaseRetidoPrev"
        Me.txtBaseRetidoPrev.Size = New System.Drawing.Size(94, 20)
        Me.txtBaseRetidoPrev.TabIndex = 131
        Me.txtBaseRetidoPrev.Text = "999999999999999"
        Me.txtBaseRetidoPrev.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorRetidoIRRF
        '
        Me.txtValorRetidoIRRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorRetidoIRRF.Location = New System.Drawing.Point(112, 37)
        Me.txtValorRetidoIRRF.MaxLength = 15
        Me.txtValorRetidoIRRF.Name = "txtValorRetidoIRRF"
        Me.txtValorRetidoIRRF.Size = New System.Drawing.Size(94, 20)
        Me.txtValorRetidoIRRF.TabIndex = 130
        Me.txtValorRetidoIRRF.Text = "999999999999999"
        Me.txtValorRetidoIRRF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(398, 43)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(100, 13)
        Me.Label73.TabIndex = 129
        Me.Label73.Text = "Ret. Previdenciária:"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(371, 21)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(127, 13)
        Me.Label72.TabIndex = 128
        Me.Label72.Text = "Base Ret. Previdenciária:"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(76, 43)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(35, 13)
        Me.Label71.TabIndex = 127
        Me.Label71.Text = "IRRF:"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(220, 43)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(49, 13)
        Me.Label69.TabIndex = 126
        Me.Label69.Text = "COFINS:"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBaseIRRF
        '
        Me.txtBaseIRRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseIRRF.Location = New System.Drawing.Point(112, 15)
        Me.txtBaseIRRF.MaxLength = 15
        Me.txtBaseIRRF.Name = "txtBaseIRRF"
        Me.txtBaseIRRF.Size = New System.Drawing.Size(94, 20)
        Me.txtBaseIRRF.TabIndex = 118
        Me.txtBaseIRRF.Text = "999999999999999"
        Me.txtBaseIRRF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(26, 21)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(85, 13)
        Me.Label46.TabIndex = 117
        Me.Label46.Text = "Base Ret. IRRF:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValorRetidoCSLL
        '
        Me.txtValorRetidoCSLL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorRetidoCSLL.Location = New System.Drawing.Point(270, 59)
        Me.txtValorRetidoCSLL.MaxLength = 15
        Me.txtValorRetidoCSLL.Name = "txtValorRetidoCSLL"
        Me.txtValorRetidoCSLL.Size = New System.Drawing.Size(94, 20)
        Me.txtValorRetidoCSLL.TabIndex = 116
        Me.txtValorRetidoCSLL.Text = "999999999999999"
        Me.txtValorRetidoCSLL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(233, 65)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(36, 13)
        Me.Label63.TabIndex = 115
        Me.Label63.Text = "CSLL:"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValorRetidoCOFINS
        '
        Me.txtValorRetidoCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorRetidoCOFINS.Location = New System.Drawing.Point(270, 37)
        Me.txtValorRetidoCOFINS.MaxLength = 15
        Me.txtValorRetidoCOFINS.Name = "txtValorRetidoCOFINS"
        Me.txtValorRetidoCOFINS.Size = New System.Drawing.Size(94, 20)
        Me.txtValorRetidoCOFINS.TabIndex = 114
        Me.txtValorRetidoCOFINS.Text = "999999999999999"
        Me.txtValorRetidoCOFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorRetidoPIS
        '
        Me.txtValorRetidoPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorRetidoPIS.Location = New System.Drawing.Point(270, 15)
        Me.txtValorRetidoPIS.MaxLength = 15
        Me.txtValorRetidoPIS.Name = "txtValorRetidoPIS"
        Me.txtValorRetidoPIS.Size = New System.Drawing.Size(94, 20)
        Me.txtValorRetidoPIS.TabIndex = 112
        Me.txtValorRetidoPIS.Text = "99999.99"
        Me.txtValorRetidoPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(242, 21)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(27, 13)
        Me.Label70.TabIndex = 71
        Me.Label70.Text = "PIS:"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtTotalServicos)
        Me.GroupBox8.Controls.Add(Me.txtValorISS)
        Me.GroupBox8.Controls.Add(Me.txtTotalPISServicos)
        Me.GroupBox8.Controls.Add(Me.txtTotalCOFINSServicos)
        Me.GroupBox8.Controls.Add(Me.Label65)
        Me.GroupBox8.Controls.Add(Me.Label66)
        Me.GroupBox8.Controls.Add(Me.Label67)
        Me.GroupBox8.Controls.Add(Me.Label68)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(5, 218)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(369, 60)
        Me.GroupBox8.TabIndex = 144
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Totais dos Serviços"
        '
        'txtTotalServicos
        '
        Me.txtTotalServicos.BackColor = System.Drawing.Color.White
        Me.txtTotalServicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalServicos.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalServicos.Location = New System.Drawing.Point(100, 15)
        Me.txtTotalServicos.MaxLength = 15
        Me.txtTotalServicos.Name = "txtTotalServicos"
        Me.txtTotalServicos.ReadOnly = True
        Me.txtTotalServicos.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalServicos.TabIndex = 129
        Me.txtTotalServicos.Text = "9999999.99"
        Me.txtTotalServicos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorISS
        '
        Me.txtValorISS.BackColor = System.Drawing.Color.White
        Me.txtValorISS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorISS.ForeColor = System.Drawing.Color.Blue
        Me.txtValorISS.Location = New System.Drawing.Point(100, 37)
        Me.txtValorISS.MaxLength = 15
        Me.txtValorISS.Name = "txtValorISS"
        Me.txtValorISS.ReadOnly = True
        Me.txtValorISS.Size = New System.Drawing.Size(94, 20)
        Me.txtValorISS.TabIndex = 128
        Me.txtValorISS.Text = "999999999999999"
        Me.txtValorISS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalPISServicos
        '
        Me.txtTotalPISServicos.BackColor = System.Drawing.Color.White
        Me.txtTotalPISServicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPISServicos.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalPISServicos.Location = New System.Drawing.Point(270, 15)
        Me.txtTotalPISServicos.MaxLength = 15
        Me.txtTotalPISServicos.Name = "txtTotalPISServicos"
        Me.txtTotalPISServicos.ReadOnly = True
        Me.txtTotalPISServicos.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalPISServicos.TabIndex = 127
        Me.txtTotalPISServicos.Text = "999999999999999"
        Me.txtTotalPISServicos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalCOFINSServicos
        '
        Me.txtTotalCOFINSServicos.BackColor = System.Drawing.Color.White
        Me.txtTotalCOFINSServicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCOFINSServicos.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalCOFINSServicos.Location = New System.Drawing.Point(270, 37)
        Me.txtTotalCOFINSServicos.MaxLength = 15
        Me.txtTotalCOFINSServicos.Name = "txtTotalCOFINSServicos"
        Me.txtTotalCOFINSServicos.ReadOnly = True
        Me.txtTotalCOFINSServicos.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalCOFINSServicos.TabIndex = 126
        Me.txtTotalCOFINSServicos.Text = "999999999999999"
        Me.txtTotalCOFINSServicos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(220, 43)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(49, 13)
        Me.Label65.TabIndex = 125
        Me.Label65.Text = "COFINS:"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(242, 21)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(27, 13)
        Me.Label66.TabIndex = 124
        Me.Label66.Text = "PIS:"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(70, 43)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(27, 13)
        Me.Label67.TabIndex = 121
        Me.Label67.Text = "ISS:"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(33, 21)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(64, 13)
        Me.Label68.TabIndex = 120
        Me.Label68.Text = "SERVIÇOS:"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.txtValorOutras)
        Me.GroupBox15.Controls.Add(Me.Label37)
        Me.GroupBox15.Controls.Add(Me.txtDesconto)
        Me.GroupBox15.Controls.Add(Me.Label38)
        Me.GroupBox15.Controls.Add(Me.txtValorSeguro)
        Me.GroupBox15.Controls.Add(Me.Label41)
        Me.GroupBox15.Controls.Add(Me.txtValorFrete)
        Me.GroupBox15.Controls.Add(Me.Label42)
        Me.GroupBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(380, 5)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(210, 120)
        Me.GroupBox15.TabIndex = 143
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Outras Despesas Acessórias"
        '
        'txtValorOutras
        '
        Me.txtValorOutras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorOutras.Location = New System.Drawing.Point(112, 81)
        Me.txtValorOutras.MaxLength = 15
        Me.txtValorOutras.Name = "txtValorOutras"
        Me.txtValorOutras.Size = New System.Drawing.Size(94, 20)
        Me.txtValorOutras.TabIndex = 118
        Me.txtValorOutras.Text = "999999999999999"
        Me.txtValorOutras.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(39, 86)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(72, 13)
        Me.Label37.TabIndex = 117
        Me.Label37.Text = "Outras Desp.:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDesconto
        '
        Me.txtDesconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesconto.Location = New System.Drawing.Point(112, 59)
        Me.txtDesconto.MaxLength = 15
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(94, 20)
        Me.txtDesconto.TabIndex = 116
        Me.txtDesconto.Text = "999999999999999"
        Me.txtDesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(43, 63)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(68, 13)
        Me.Label38.TabIndex = 115
        Me.Label38.Text = "(-) Desconto:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValorSeguro
        '
        Me.txtValorSeguro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorSeguro.Location = New System.Drawing.Point(112, 37)
        Me.txtValorSeguro.MaxLength = 15
        Me.txtValorSeguro.Name = "txtValorSeguro"
        Me.txtValorSeguro.Size = New System.Drawing.Size(94, 20)
        Me.txtValorSeguro.TabIndex = 114
        Me.txtValorSeguro.Text = "999999999999999"
        Me.txtValorSeguro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(25, 39)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(86, 13)
        Me.Label41.TabIndex = 113
        Me.Label41.Text = "Valor de Seguro:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValorFrete
        '
        Me.txtValorFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorFrete.Location = New System.Drawing.Point(112, 15)
        Me.txtValorFrete.MaxLength = 15
        Me.txtValorFrete.Name = "txtValorFrete"
        Me.txtValorFrete.Size = New System.Drawing.Size(94, 20)
        Me.txtValorFrete.TabIndex = 112
        Me.txtValorFrete.Text = "99999.99"
        Me.txtValorFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(35, 16)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(76, 13)
        Me.Label42.TabIndex = 71
        Me.Label42.Text = "Valor de Frete:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.txtTotalPIS)
        Me.GroupBox14.Controls.Add(Me.txtTotalCOFINS)
        Me.GroupBox14.Controls.Add(Me.Label43)
        Me.GroupBox14.Controls.Add(Me.Label64)
        Me.GroupBox14.Controls.Add(Me.txtTotalIPI)
        Me.GroupBox14.Controls.Add(Me.txtTotalProduto)
        Me.GroupBox14.Controls.Add(Me.Label39)
        Me.GroupBox14.Controls.Add(Me.Label40)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(5, 152)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(369, 60)
        Me.GroupBox14.TabIndex = 142
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Totais dos Produtos"
        '
        'txtTotalPIS
        '
        Me.txtTotalPIS.BackColor = System.Drawing.Color.White
        Me.txtTotalPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPIS.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalPIS.Location = New System.Drawing.Point(270, 15)
        Me.txtTotalPIS.MaxLength = 15
        Me.txtTotalPIS.Name = "txtTotalPIS"
        Me.txtTotalPIS.ReadOnly = True
        Me.txtTotalPIS.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalPIS.TabIndex = 127
        Me.txtTotalPIS.Text = "999999999999999"
        Me.txtTotalPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalCOFINS
        '
        Me.txtTotalCOFINS.BackColor = System.Drawing.Color.White
        Me.txtTotalCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCOFINS.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalCOFINS.Location = New System.Drawing.Point(270, 37)
        Me.txtTotalCOFINS.MaxLength = 15
        Me.txtTotalCOFINS.Name = "txtTotalCOFINS"
        Me.txtTotalCOFINS.ReadOnly = True
        Me.txtTotalCOFINS.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalCOFINS.TabIndex = 126
        Me.txtTotalCOFINS.Text = "999999999999999"
        Me.txtTotalCOFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(220, 43)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(49, 13)
        Me.Label43.TabIndex = 125
        Me.Label43.Text = "COFINS:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(242, 21)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(27, 13)
        Me.Label64.TabIndex = 124
        Me.Label64.Text = "PIS:"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalIPI
        '
        Me.txtTotalIPI.BackColor = System.Drawing.Color.White
        Me.txtTotalIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIPI.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalIPI.Location = New System.Drawing.Point(100, 37)
        Me.txtTotalIPI.MaxLength = 15
        Me.txtTotalIPI.Name = "txtTotalIPI"
        Me.txtTotalIPI.ReadOnly = True
        Me.txtTotalIPI.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalIPI.TabIndex = 115
        Me.txtTotalIPI.Text = "999999999999999"
        Me.txtTotalIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalProduto
        '
        Me.txtTotalProduto.BackColor = System.Drawing.Color.White
        Me.txtTotalProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalProduto.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalProduto.Location = New System.Drawing.Point(100, 15)
        Me.txtTotalProduto.MaxLength = 15
        Me.txtTotalProduto.Name = "txtTotalProduto"
        Me.txtTotalProduto.ReadOnly = True
        Me.txtTotalProduto.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalProduto.TabIndex = 114
        Me.txtTotalProduto.Text = "999999999999999"
        Me.txtTotalProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(74, 43)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 13)
        Me.Label39.TabIndex = 113
        Me.Label39.Text = "IPI:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(26, 21)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(71, 13)
        Me.Label40.TabIndex = 71
        Me.Label40.Text = "PRODUTOS:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txtBaseICMSSubsFCP)
        Me.GroupBox13.Controls.Add(Me.txtValorICMSSubsFCP)
        Me.GroupBox13.Controls.Add(Me.Label130)
        Me.GroupBox13.Controls.Add(Me.Label131)
        Me.GroupBox13.Controls.Add(Me.txtBaseICMSFCP)
        Me.GroupBox13.Controls.Add(Me.txtValorICMSFCP)
        Me.GroupBox13.Controls.Add(Me.Label128)
        Me.GroupBox13.Controls.Add(Me.Label129)
        Me.GroupBox13.Controls.Add(Me.txtvICMSDeson)
        Me.GroupBox13.Controls.Add(Me.Label120)
        Me.GroupBox13.Controls.Add(Me.txtBaseICMSSubs)
        Me.GroupBox13.Controls.Add(Me.txtBaseICMS)
        Me.GroupBox13.Controls.Add(Me.txtValorICMSSubs)
        Me.GroupBox13.Controls.Add(Me.txtValorICMS)
        Me.GroupBox13.Controls.Add(Me.Label35)
        Me.GroupBox13.Controls.Add(Me.Label36)
        Me.GroupBox13.Controls.Add(Me.Label34)
        Me.GroupBox13.Controls.Add(Me.Label33)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(369, 141)
        Me.GroupBox13.TabIndex = 141
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Valores do ICMS"
        '
        'txtBaseICMSSubsFCP
        '
        Me.txtBaseICMSSubsFCP.BackColor = System.Drawing.Color.White
        Me.txtBaseICMSSubsFCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseICMSSubsFCP.ForeColor = System.Drawing.Color.Blue
        Me.txtBaseICMSSubsFCP.Location = New System.Drawing.Point(100, 89)
        Me.txtBaseICMSSubsFCP.MaxLength = 15
        Me.txtBaseICMSSubsFCP.Name = "txtBaseICMSSubsFCP"
        Me.txtBaseICMSSubsFCP.ReadOnly = True
        Me.txtBaseICMSSubsFCP.Size = New System.Drawing.Size(94, 20)
        Me.txtBaseICMSSubsFCP.TabIndex = 141
        Me.txtBaseICMSSubsFCP.Text = "999999999999999"
        Me.txtBaseICMSSubsFCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorICMSSubsFCP
        '
        Me.txtValorICMSSubsFCP.BackColor = System.Drawing.Color.White
        Me.txtValorICMSSubsFCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSSubsFCP.ForeColor = System.Drawing.Color.Blue
        Me.txtValorICMSSubsFCP.Location = New System.Drawing.Point(270, 89)
        Me.txtValorICMSSubsFCP.MaxLength = 15
        Me.txtValorICMSSubsFCP.Name = "txtValorICMSSubsFCP"
        Me.txtValorICMSSubsFCP.ReadOnly = True
        Me.txtValorICMSSubsFCP.Size = New System.Drawing.Size(94, 20)
        Me.txtValorICMSSubsFCP.TabIndex = 140
        Me.txtValorICMSSubsFCP.Text = "999999999999999"
        Me.txtValorICMSSubsFCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(211, 92)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(60, 13)
        Me.Label130.TabIndex = 139
        Me.Label130.Text = "Subs. FCP:"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.Location = New System.Drawing.Point(10, 92)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(84, 13)
        Me.Label131.TabIndex = 138
        Me.Label131.Text = "Base Subs FCP:"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBaseICMSFCP
        '
        Me.txtBaseICMSFCP.BackColor = System.Drawing.Color.White
        Me.txtBaseICMSFCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseICMSFCP.ForeColor = System.Drawing.Color.Blue
        Me.txtBaseICMSFCP.Location = New System.Drawing.Point(100, 63)
        Me.txtBaseICMSFCP.MaxLength = 15
        Me.txtBaseICMSFCP.Name = "txtBaseICMSFCP"
        Me.txtBaseICMSFCP.ReadOnly = True
        Me.txtBaseICMSFCP.Size = New System.Drawing.Size(94, 20)
        Me.txtBaseICMSFCP.TabIndex = 137
        Me.txtBaseICMSFCP.Text = "999999999999999"
        Me.txtBaseICMSFCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorICMSFCP
        '
        Me.txtValorICMSFCP.BackColor = System.Drawing.Color.White
        Me.txtValorICMSFCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSFCP.ForeColor = System.Drawing.Color.Blue
        Me.txtValorICMSFCP.Location = New System.Drawing.Point(270, 63)
        Me.txtValorICMSFCP.MaxLength = 15
        Me.txtValorICMSFCP.Name = "txtValorICMSFCP"
        Me.txtValorICMSFCP.ReadOnly = True
        Me.txtValorICMSFCP.Size = New System.Drawing.Size(94, 20)
        Me.txtValorICMSFCP.TabIndex = 136
        Me.txtValorICMSFCP.Text = "999999999999999"
        Me.txtValorICMSFCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.Location = New System.Drawing.Point(211, 66)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(57, 13)
        Me.Label128.TabIndex = 135
        Me.Label128.Text = "Valor FCP:"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.Location = New System.Drawing.Point(37, 66)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(57, 13)
        Me.Label129.TabIndex = 134
        Me.Label129.Text = "Base FCP:"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtvICMSDeson
        '
        Me.txtvICMSDeson.BackColor = System.Drawing.Color.White
        Me.txtvICMSDeson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvICMSDeson.ForeColor = System.Drawing.Color.Blue
        Me.txtvICMSDeson.Location = New System.Drawing.Point(100, 115)
        Me.txtvICMSDeson.MaxLength = 15
        Me.txtvICMSDeson.Name = "txtvICMSDeson"
        Me.txtvICMSDeson.ReadOnly = True
        Me.txtvICMSDeson.Size = New System.Drawing.Size(94, 20)
        Me.txtvICMSDeson.TabIndex = 133
        Me.txtvICMSDeson.Text = "999999999999999"
        Me.txtvICMSDeson.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(22, 118)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(73, 13)
        Me.Label120.TabIndex = 132
        Me.Label120.Text = "ICMS Deson.:"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBaseICMSSubs
        '
        Me.txtBaseICMSSubs.BackColor = System.Drawing.Color.White
        Me.txtBaseICMSSubs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseICMSSubs.ForeColor = System.Drawing.Color.Blue
        Me.txtBaseICMSSubs.Location = New System.Drawing.Point(100, 37)
        Me.txtBaseICMSSubs.MaxLength = 15
        Me.txtBaseICMSSubs.Name = "txtBaseICMSSubs"
        Me.txtBaseICMSSubs.ReadOnly = True
        Me.txtBaseICMSSubs.Size = New System.Drawing.Size(94, 20)
        Me.txtBaseICMSSubs.TabIndex = 131
        Me.txtBaseICMSSubs.Text = "999999999999999"
        Me.txtBaseICMSSubs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBaseICMS
        '
        Me.txtBaseICMS.BackColor = System.Drawing.Color.White
        Me.txtBaseICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseICMS.ForeColor = System.Drawing.Color.Blue
        Me.txtBaseICMS.Location = New System.Drawing.Point(100, 15)
        Me.txtBaseICMS.MaxLength = 15
        Me.txtBaseICMS.Name = "txtBaseICMS"
        Me.txtBaseICMS.ReadOnly = True
        Me.txtBaseICMS.Size = New System.Drawing.Size(94, 20)
        Me.txtBaseICMS.TabIndex = 130
        Me.txtBaseICMS.Text = "999999999999999"
        Me.txtBaseICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorICMSSubs
        '
        Me.txtValorICMSSubs.BackColor = System.Drawing.Color.White
        Me.txtValorICMSSubs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMSSubs.ForeColor = System.Drawing.Color.Blue
    End Sub

End Class
