Partial Class frm02
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        'rdbBlocoGPeriodoAtual
        '
        Me.rdbBlocoGPeriodoAtual.Name = "rdbBlocoGPeriodoAtual"
        Me.rdbBlocoGPeriodoAtual.Size = New System.Drawing.Size(184, 17)
        Me.rdbBlocoGPeriodoAtual.TabIndex = 85
        Me.rdbBlocoGPeriodoAtual.TabStop = True
        Me.rdbBlocoGPeriodoAtual.Text = "P - Receitas/Notas Período Atual"
        Me.rdbBlocoGPeriodoAtual.UseVisualStyleBackColor = True
        '
        'rdbBlocoGNaoCalcula
        '
        Me.rdbBlocoGNaoCalcula.AutoSize = True
        Me.rdbBlocoGNaoCalcula.Enabled = False
        Me.rdbBlocoGNaoCalcula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbBlocoGNaoCalcula.Location = New System.Drawing.Point(86, 26)
        Me.rdbBlocoGNaoCalcula.Name = "rdbBlocoGNaoCalcula"
        Me.rdbBlocoGNaoCalcula.Size = New System.Drawing.Size(100, 17)
        Me.rdbBlocoGNaoCalcula.TabIndex = 84
        Me.rdbBlocoGNaoCalcula.TabStop = True
        Me.rdbBlocoGNaoCalcula.Text = "N - Não Calcula"
        Me.rdbBlocoGNaoCalcula.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(505, 78)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(51, 13)
        Me.Label62.TabIndex = 83
        Me.Label62.Text = "Vigência:"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.cmbCodAjuste_20)
        Me.TabPage5.Controls.Add(Me.Label114)
        Me.TabPage5.Controls.Add(Me.txtDescricaoCompleta)
        Me.TabPage5.Controls.Add(Me.cmbCodAjuste_19)
        Me.TabPage5.Controls.Add(Me.Label92)
        Me.TabPage5.Controls.Add(Me.cmbCodAjuste_18)
        Me.TabPage5.Controls.Add(Me.Label91)
        Me.TabPage5.Controls.Add(Me.cmbCodAjuste_17)
        Me.TabPage5.Controls.Add(Me.Label85)
        Me.TabPage5.Controls.Add(Me.Label84)
        Me.TabPage5.Controls.Add(Me.cmbCodAjuste_16)
        Me.TabPage5.Controls.Add(Me.cmbCodAjuste_15)
        Me.TabPage5.Controls.Add(Me.Label70)
        Me.TabPage5.Controls.Add(Me.Label83)
        Me.TabPage5.Controls.Add(Me.cmbCodAjuste_11)
        Me.TabPage5.Controls.Add(Me.Label48)
        Me.TabPage5.Controls.Add(Me.cmbCodAjuste_12)
        Me.TabPage5.Controls.Add(Me.Label79)
        Me.TabPage5.Controls.Add(Me.cmbCodAjuste_13)
        Me.TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(773, 676)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Códigos de Ajuste (11-20)"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'cmbCodAjuste_20
        '
        Me.cmbCodAjuste_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_20.FormattingEnabled = True
        Me.cmbCodAjuste_20.Location = New System.Drawing.Point(10, 467)
        Me.cmbCodAjuste_20.Name = "cmbCodAjuste_20"
        Me.cmbCodAjuste_20.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_20.TabIndex = 125
        Me.cmbCodAjuste_20.Tag = "Cod. Ajuste (20)"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(10, 451)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(128, 13)
        Me.Label114.TabIndex = 124
        Me.Label114.Text = "20 - Ajuste Uso/Consumo"
        '
        'txtDescricaoCompleta
        '
        Me.txtDescricaoCompleta.Location = New System.Drawing.Point(10, 494)
        Me.txtDescricaoCompleta.Multiline = True
        Me.txtDescricaoCompleta.Name = "txtDescricaoCompleta"
        Me.txtDescricaoCompleta.ReadOnly = True
        Me.txtDescricaoCompleta.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtDescricaoCompleta.Size = New System.Drawing.Size(479, 77)
        Me.txtDescricaoCompleta.TabIndex = 116
        '
        'cmbCodAjuste_19
        '
        Me.cmbCodAjuste_19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_19.FormattingEnabled = True
        Me.cmbCodAjuste_19.Location = New System.Drawing.Point(10, 412)
        Me.cmbCodAjuste_19.Name = "cmbCodAjuste_19"
        Me.cmbCodAjuste_19.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_19.TabIndex = 123
        Me.cmbCodAjuste_19.Tag = "Cod. Ajuste (19)"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(10, 395)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(266, 13)
        Me.Label92.TabIndex = 122
        Me.Label92.Text = "19 – Crédito relativo a operação própria do substitutivo "
        '
        'cmbCodAjuste_18
        '
        Me.cmbCodAjuste_18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_18.FormattingEnabled = True
        Me.cmbCodAjuste_18.Location = New System.Drawing.Point(10, 357)
        Me.cmbCodAjuste_18.Name = "cmbCodAjuste_18"
        Me.cmbCodAjuste_18.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_18.TabIndex = 121
        Me.cmbCodAjuste_18.Tag = "Cod. Ajuste (18)"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(10, 340)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(416, 13)
        Me.Label91.TabIndex = 120
        Me.Label91.Text = "18 – Credito Outorgado ( Apuração )  - Registro E111 - Modelo 59 ( SAT ) e 55 ( N" & _
    "F-e ) "
        '
        'cmbCodAjuste_17
        '
        Me.cmbCodAjuste_17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_17.FormattingEnabled = True
        Me.cmbCodAjuste_17.Location = New System.Drawing.Point(10, 302)
        Me.cmbCodAjuste_17.Name = "cmbCodAjuste_17"
        Me.cmbCodAjuste_17.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_17.TabIndex = 118
        Me.cmbCodAjuste_17.Tag = "Cod. Ajuste (17)"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(10, 285)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(163, 13)
        Me.Label85.TabIndex = 117
        Me.Label85.Text = "17 - Ajuste de perda - (Apuração)"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(10, 230)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(406, 13)
        Me.Label84.TabIndex = 114
        Me.Label84.Text = "16 – Diferencial de alíquotas (Débito) - Registro C195/C197 - Para UF de São Paul" & _
    "o "
        '
        'cmbCodAjuste_16
        '
        Me.cmbCodAjuste_16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_16.FormattingEnabled = True
        Me.cmbCodAjuste_16.Location = New System.Drawing.Point(10, 247)
        Me.cmbCodAjuste_16.Name = "cmbCodAjuste_16"
        Me.cmbCodAjuste_16.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_16.TabIndex = 111
        Me.cmbCodAjuste_16.Tag = "Cod. Ajuste (16)"
        '
        'cmbCodAjuste_15
        '
        Me.cmbCodAjuste_15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_15.FormattingEnabled = True
        Me.cmbCodAjuste_15.Location = New System.Drawing.Point(10, 192)
        Me.cmbCodAjuste_15.Name = "cmbCodAjuste_15"
        Me.cmbCodAjuste_15.Size = New System.Drawing.Size(479, 21)
        Me.cmbCodAjuste_15.TabIndex = 115
        Me.cmbCodAjuste_15.Tag = "Cod. Ajuste (15)"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(10, 10)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(297, 13)
        Me.Label70.TabIndex = 88
        Me.Label70.Text = "11 – Devolução de mercadoria recebida com ST - (Apuração)"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(10, 175)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(408, 13)
        Me.Label83.TabIndex = 113
        Me.Label83.Text = "15 – Diferencial de alíquotas (Crédito) - Registro C195/C197 - Para UF de São Pau" & _
    "lo "
        '
        'cmbCodAjuste_11
        '
        Me.cmbCodAjuste_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_11.FormattingEnabled = True
        Me.cmbCodAjuste_11.Location = New System.Drawing.Point(10, 27)
        Me.cmbCodAjuste_11.Name = "cmbCodAjuste_11"
        Me.cmbCodAjuste_11.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_11.TabIndex = 87
        Me.cmbCodAjuste_11.Tag = "Cod. Ajuste (11)"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(10, 65)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(287, 13)
        Me.Label48.TabIndex = 89
        Me.Label48.Text = "12 – NF devolução referente Simples Nacional - (Apuração)"
        '
        'cmbCodAjuste_12
        '
        Me.cmbCodAjuste_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_12.FormattingEnabled = True
        Me.cmbCodAjuste_12.Location = New System.Drawing.Point(10, 82)
        Me.cmbCodAjuste_12.Name = "cmbCodAjuste_12"
        Me.cmbCodAjuste_12.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_12.TabIndex = 90
        Me.cmbCodAjuste_12.Tag = "Cod. Ajuste (12)"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(10, 120)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(219, 13)
        Me.Label79.TabIndex = 91
        Me.Label79.Text = "13 – Crédito de Simples Nacional - (Relatório)"
        '
        'cmbCodAjuste_13
        '
        Me.cmbCodAjuste_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_13.FormattingEnabled = True
        Me.cmbCodAjuste_13.Location = New System.Drawing.Point(10, 137)
        Me.cmbCodAjuste_13.Name = "cmbCodAjuste_13"
        Me.cmbCodAjuste_13.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_13.TabIndex = 92
        Me.cmbCodAjuste_13.Tag = "Cod. Ajuste (13)"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label117)
        Me.TabPage6.Controls.Add(Me.cmbCodAjuste_29)
        Me.TabPage6.Controls.Add(Me.Label116)
        Me.TabPage6.Controls.Add(Me.cmbCodAjuste_28)
        Me.TabPage6.Controls.Add(Me.Label115)
        Me.TabPage6.Controls.Add(Me.cmbCodAjuste_27)
        Me.TabPage6.Controls.Add(Me.txtDescricaoCompleta_2)
        Me.TabPage6.Controls.Add(Me.Label89)
        Me.TabPage6.Controls.Add(Me.Label88)
        Me.TabPage6.Controls.Add(Me.Label87)
        Me.TabPage6.Controls.Add(Me.Label86)
        Me.TabPage6.Controls.Add(Me.cmbCodAjuste_26)
        Me.TabPage6.Controls.Add(Me.cmbCodAjuste_25)
        Me.TabPage6.Controls.Add(Me.cmbCodAjuste_24)
        Me.TabPage6.Controls.Add(Me.cmbCodAjuste_23)
        Me.TabPage6.Controls.Add(Me.cmbCodAjuste_22)
        Me.TabPage6.Controls.Add(Me.Label60)
        Me.TabPage6.Controls.Add(Me.cmbCodAjuste_21)
        Me.TabPage6.Controls.Add(Me.Label61)
        Me.TabPage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(773, 676)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Códigos de Ajuste (21-29)"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(11, 463)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(239, 13)
        Me.Label117.TabIndex = 129
        Me.Label117.Text = "29 - Ajuste Inventário H020 - Crédito - (Apuração)"
        '
        'cmbCodAjuste_29
        '
        Me.cmbCodAjuste_29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_29.FormattingEnabled = True
        Me.cmbCodAjuste_29.Location = New System.Drawing.Point(11, 479)
        Me.cmbCodAjuste_29.Name = "cmbCodAjuste_29"
        Me.cmbCodAjuste_29.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_29.TabIndex = 128
        Me.cmbCodAjuste_29.Tag = "Cod. Ajuste (29)"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(11, 408)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(383, 13)
        Me.Label116.TabIndex = 127
        Me.Label116.Text = "28- Valor Recolhido Op. Subsequente Crédito - (Apuração) - Válido até 06/2020"
        '
        'cmbCodAjuste_28
        '
        Me.cmbCodAjuste_28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_28.FormattingEnabled = True
        Me.cmbCodAjuste_28.Location = New System.Drawing.Point(11, 424)
        Me.cmbCodAjuste_28.Name = "cmbCodAjuste_28"
        Me.cmbCodAjuste_28.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_28.TabIndex = 126
        Me.cmbCodAjuste_28.Tag = "Cod. Ajuste (28)"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(11, 353)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(366, 13)
        Me.Label115.TabIndex = 125
        Me.Label115.Text = "27- Antecipação Op. Subsequente Débito - (Apuração) - Válido até 06/2020"
        '
        'cmbCodAjuste_27
        '
        Me.cmbCodAjuste_27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_27.FormattingEnabled = True
        Me.cmbCodAjuste_27.Location = New System.Drawing.Point(11, 369)
        Me.cmbCodAjuste_27.Name = "cmbCodAjuste_27"
        Me.cmbCodAjuste_27.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_27.TabIndex = 124
        Me.cmbCodAjuste_27.Tag = "Cod. Ajuste (27)"
        '
        'txtDescricaoCompleta_2
        '
        Me.txtDescricaoCompleta_2.Location = New System.Drawing.Point(11, 512)
        Me.txtDescricaoCompleta_2.Multiline = True
        Me.txtDescricaoCompleta_2.Name = "txtDescricaoCompleta_2"
        Me.txtDescricaoCompleta_2.ReadOnly = True
        Me.txtDescricaoCompleta_2.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtDescricaoCompleta_2.Size = New System.Drawing.Size(478, 77)
        Me.txtDescricaoCompleta_2.TabIndex = 123
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(11, 297)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(356, 13)
        Me.Label89.TabIndex = 122
        Me.Label89.Text = "26 - Valor Recolhido Op. Própria Crédito - (Apuração) - Válido até 06/2020"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(11, 242)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(339, 13)
        Me.Label88.TabIndex = 121
        Me.Label88.Text = "25 - Antecipação Op. Própria Débito - (Apuração) - Válido até 06/2020"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(10, 183)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(473, 13)
        Me.Label87.TabIndex = 120
        Me.Label87.Text = "24- Crédito Extemporâneo (Itens das notas existentes no cadastro com Tipo Item 7 " & _
    "e 8) - (Relatório)"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(10, 120)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(359, 13)
        Me.Label86.TabIndex = 119
        Me.Label86.Text = "23 – Crédito extemporâneo (NF de devolução XML x Cadastro) - (Relatório)"
        '
        'cmbCodAjuste_26
        '
        Me.cmbCodAjuste_26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_26.FormattingEnabled = True
        Me.cmbCodAjuste_26.Location = New System.Drawing.Point(11, 314)
        Me.cmbCodAjuste_26.Name = "cmbCodAjuste_26"
        Me.cmbCodAjuste_26.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_26.TabIndex = 118
        Me.cmbCodAjuste_26.Tag = "Cod. Ajuste (26)"
        '
        'cmbCodAjuste_25
        '
        Me.cmbCodAjuste_25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_25.FormattingEnabled = True
        Me.cmbCodAjuste_25.Location = New System.Drawing.Point(11, 259)
        Me.cmbCodAjuste_25.Name = "cmbCodAjuste_25"
        Me.cmbCodAjuste_25.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_25.TabIndex = 117
        Me.cmbCodAjuste_25.Tag = "Cod. Ajuste (25)"
        '
        'cmbCodAjuste_24
        '
        Me.cmbCodAjuste_24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_24.FormattingEnabled = True
        Me.cmbCodAjuste_24.Location = New System.Drawing.Point(9, 201)
        Me.cmbCodAjuste_24.Name = "cmbCodAjuste_24"
        Me.cmbCodAjuste_24.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_24.TabIndex = 116
        Me.cmbCodAjuste_24.Tag = "Cod. Ajuste (24)"
        '
        'cmbCodAjuste_23
        '
        Me.cmbCodAjuste_23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_23.FormattingEnabled = True
        Me.cmbCodAjuste_23.Location = New System.Drawing.Point(10, 137)
        Me.cmbCodAjuste_23.Name = "cmbCodAjuste_23"
        Me.cmbCodAjuste_23.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_23.TabIndex = 115
        Me.cmbCodAjuste_23.Tag = "Cod. Ajuste (23)"
        '
        'cmbCodAjuste_22
        '
        Me.cmbCodAjuste_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_22.FormattingEnabled = True
        Me.cmbCodAjuste_22.Location = New System.Drawing.Point(10, 82)
        Me.cmbCodAjuste_22.Name = "cmbCodAjuste_22"
        Me.cmbCodAjuste_22.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_22.TabIndex = 114
        Me.cmbCodAjuste_22.Tag = "Cod. Ajuste (22)"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(10, 10)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(239, 13)
        Me.Label60.TabIndex = 111
        Me.Label60.Text = "21 – Ajuste referente crédito indevido - (Relatório)"
        '
        'cmbCodAjuste_21
        '
        Me.cmbCodAjuste_21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_21.FormattingEnabled = True
        Me.cmbCodAjuste_21.Location = New System.Drawing.Point(10, 27)
        Me.cmbCodAjuste_21.Name = "cmbCodAjuste_21"
        Me.cmbCodAjuste_21.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_21.TabIndex = 113
        Me.cmbCodAjuste_21.Tag = "Cod. Ajuste (21)"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(10, 65)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(468, 13)
        Me.Label61.TabIndex = 112
        Me.Label61.Text = "22 – Imposto pago indevidamente em razão de destaque a maior em documento fiscal " & _
    "- (Relatório)"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.cmbCodAjuste_39)
        Me.TabPage7.Controls.Add(Me.Label128)
        Me.TabPage7.Controls.Add(Me.cmbCodAjuste_38)
        Me.TabPage7.Controls.Add(Me.Label127)
        Me.TabPage7.Controls.Add(Me.cmbCodAjuste_37)
        Me.TabPage7.Controls.Add(Me.Label124)
        Me.TabPage7.Controls.Add(Me.txtDescricaoCompleta_3)
        Me.TabPage7.Controls.Add(Me.cmbCodAjuste_36)
        Me.TabPage7.Controls.Add(Me.Label118)
        Me.TabPage7.Controls.Add(Me.Label107)
        Me.TabPage7.Controls.Add(Me.cmbCodAjuste_34)
        Me.TabPage7.Controls.Add(Me.Label106)
        Me.TabPage7.Controls.Add(Me.cmbCodAjuste_33)
        Me.TabPage7.Controls.Add(Me.Label105)
        Me.TabPage7.Controls.Add(Me.cmbCodAjuste_32)
        Me.TabPage7.Controls.Add(Me.Label104)
        Me.TabPage7.Controls.Add(Me.cmbCodAjuste_31)
        Me.TabPage7.Controls.Add(Me.Label103)
        Me.TabPage7.Controls.Add(Me.cmbCodAjuste_30)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(773, 676)
        Me.TabPage7.TabIndex = 4
        Me.TabPage7.Text = "Códigos de Ajuste (30 - 39)"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'cmbCodAjuste_39
        '
        Me.cmbCodAjuste_39.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_39.FormattingEnabled = True
        Me.cmbCodAjuste_39.Location = New System.Drawing.Point(13, 459)
        Me.cmbCodAjuste_39.Name = "cmbCodAjuste_39"
        Me.cmbCodAjuste_39.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_39.TabIndex = 134
        Me.cmbCodAjuste_39.Tag = "Cod. Ajuste (36)"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(13, 443)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(209, 13)
        Me.Label128.TabIndex = 133
        Me.Label128.Text = "39 - Débito Especial FECP RJ - (Apuração)"
        '
        'cmbCodAjuste_38
        '
        Me.cmbCodAjuste_38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_38.FormattingEnabled = True
        Me.cmbCodAjuste_38.Location = New System.Drawing.Point(13, 401)
        Me.cmbCodAjuste_38.Name = "cmbCodAjuste_38"
        Me.cmbCodAjuste_38.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_38.TabIndex = 132
        Me.cmbCodAjuste_38.Tag = "Cod. Ajuste (36)"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(13, 385)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(220, 13)
        Me.Label127.TabIndex = 131
        Me.Label127.Text = "38 - Crédito Deduções FECP RJ - (Apuração)"
        '
        'cmbCodAjuste_37
        '
        Me.cmbCodAjuste_37.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_37.FormattingEnabled = True
        Me.cmbCodAjuste_37.Location = New System.Drawing.Point(12, 345)
        Me.cmbCodAjuste_37.Name = "cmbCodAjuste_37"
        Me.cmbCodAjuste_37.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_37.TabIndex = 130
        Me.cmbCodAjuste_37.Tag = "Cod. Ajuste (36)"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(12, 329)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(178, 13)
        Me.Label124.TabIndex = 129
        Me.Label124.Text = "37 - Relatório de Carnes - (Relatório)"
        '
        'txtDescricaoCompleta_3
        '
        Me.txtDescricaoCompleta_3.Location = New System.Drawing.Point(12, 486)
        Me.txtDescricaoCompleta_3.Multiline = True
        Me.txtDescricaoCompleta_3.Name = "txtDescricaoCompleta_3"
        Me.txtDescricaoCompleta_3.ReadOnly = True
        Me.txtDescricaoCompleta_3.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtDescricaoCompleta_3.Size = New System.Drawing.Size(479, 77)
        Me.txtDescricaoCompleta_3.TabIndex = 128
        '
        'cmbCodAjuste_36
        '
        Me.cmbCodAjuste_36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_36.FormattingEnabled = True
        Me.cmbCodAjuste_36.Location = New System.Drawing.Point(12, 289)
        Me.cmbCodAjuste_36.Name = "cmbCodAjuste_36"
        Me.cmbCodAjuste_36.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_36.TabIndex = 127
        Me.cmbCodAjuste_36.Tag = "Cod. Ajuste (36)"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(12, 273)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(223, 13)
        Me.Label118.TabIndex = 126
        Me.Label118.Text = "36 – Apuração de ICMS do 1400 - (Apuração)"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(12, 224)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(188, 13)
        Me.Label107.TabIndex = 122
        Me.Label107.Text = "34 – Ressarcimento Total - (Apuração)"
        '
        'cmbCodAjuste_34
        '
        Me.cmbCodAjuste_34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_34.FormattingEnabled = True
        Me.cmbCodAjuste_34.Location = New System.Drawing.Point(12, 241)
        Me.cmbCodAjuste_34.Name = "cmbCodAjuste_34"
        Me.cmbCodAjuste_34.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_34.TabIndex = 123
        Me.cmbCodAjuste_34.Tag = "Cod. Ajuste (34)"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(12, 170)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(311, 13)
        Me.Label106.TabIndex = 120
        Me.Label106.Text = "33 – Crédito Ressarcimento Operação Interestadual - (Apuração)"
        '
        'cmbCodAjuste_33
        '
        Me.cmbCodAjuste_33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_33.FormattingEnabled = True
        Me.cmbCodAjuste_33.Location = New System.Drawing.Point(12, 187)
        Me.cmbCodAjuste_33.Name = "cmbCodAjuste_33"
        Me.cmbCodAjuste_33.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_33.TabIndex = 121
        Me.cmbCodAjuste_33.Tag = "Cod. Ajuste (33)"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(12, 118)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(327, 13)
        Me.Label105.TabIndex = 118
        Me.Label105.Text = "32 – Dedução do Ressarcimento (Devolução/Retorno) - (Apuração)"
        '
        'cmbCodAjuste_32
        '
        Me.cmbCodAjuste_32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_32.FormattingEnabled = True
        Me.cmbCodAjuste_32.Location = New System.Drawing.Point(12, 135)
        Me.cmbCodAjuste_32.Name = "cmbCodAjuste_32"
        Me.cmbCodAjuste_32.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_32.TabIndex = 119
        Me.cmbCodAjuste_32.Tag = "Cod. Ajuste (32)"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(12, 61)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(274, 13)
        Me.Label104.TabIndex = 116
        Me.Label104.Text = "31 – Transferência do Saldo Ressarcimento - (Apuração)"
        '
        'cmbCodAjuste_31
        '
        Me.cmbCodAjuste_31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_31.FormattingEnabled = True
        Me.cmbCodAjuste_31.Location = New System.Drawing.Point(12, 78)
        Me.cmbCodAjuste_31.Name = "cmbCodAjuste_31"
        Me.cmbCodAjuste_31.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_31.TabIndex = 117
        Me.cmbCodAjuste_31.Tag = "Cod. Ajuste (30)"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(12, 12)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(265, 13)
        Me.Label103.TabIndex = 114
        Me.Label103.Text = "30 – Transferência Crédito Ressarcimento - (Apuração)"
        '
        'cmbCodAjuste_30
        '
        Me.cmbCodAjuste_30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_30.FormattingEnabled = True
        Me.cmbCodAjuste_30.Location = New System.Drawing.Point(12, 29)
        Me.cmbCodAjuste_30.Name = "cmbCodAjuste_30"
        Me.cmbCodAjuste_30.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_30.TabIndex = 115
        Me.cmbCodAjuste_30.Tag = "Cod. Ajuste (30)"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.cmbCodAjuste_50)
        Me.TabPage8.Controls.Add(Me.Label168)
        Me.TabPage8.Controls.Add(Me.cmbCodAjuste_49)
        Me.TabPage8.Controls.Add(Me.Label165)
        Me.TabPage8.Controls.Add(Me.cmbCodAjuste_48)
        Me.TabPage8.Controls.Add(Me.Label164)
        Me.TabPage8.Controls.Add(Me.cmbCodAjuste_47)
        Me.TabPage8.Controls.Add(Me.Label152)
        Me.TabPage8.Controls.Add(Me.cmbCodAjuste_46)
        Me.TabPage8.Controls.Add(Me.Label153)
        Me.TabPage8.Controls.Add(Me.cmbCodAjuste_45)
        Me.TabPage8.Controls.Add(Me.Label154)
        Me.TabPage8.Controls.Add(Me.Label155)
        Me.TabPage8.Controls.Add(Me.cmbCodAjuste_44)
        Me.TabPage8.Controls.Add(Me.Label156)
        Me.TabPage8.Controls.Add(Me.cmbCodAjuste_43)
        Me.TabPage8.Controls.Add(Me.Label157)
        Me.TabPage8.Controls.Add(Me.cmbCodAjuste_42)
        Me.TabPage8.Controls.Add(Me.Label158)
        Me.TabPage8.Controls.Add(Me.cmbCodAjuste_41)
        Me.TabPage8.Controls.Add(Me.Label159)
        Me.TabPage8.Controls.Add(Me.cmbCodAjuste_40)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(773, 676)
        Me.TabPage8.TabIndex = 6
        Me.TabPage8.Text = "Códigos de Ajuste (40 - 50)"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'cmbCodAjuste_50
        '
        Me.cmbCodAjuste_50.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_50.FormattingEnabled = True
        Me.cmbCodAjuste_50.Location = New System.Drawing.Point(18, 576)
        Me.cmbCodAjuste_50.Name = "cmbCodAjuste_50"
        Me.cmbCodAjuste_50.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_50.TabIndex = 154
        Me.cmbCodAjuste_50.Tag = "Cod. Ajuste (47)"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(16, 560)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(588, 13)
        Me.Label168.TabIndex = 153
        Me.Label168.Text = "50 - Estorno de Crédito de Notas Devolução Matéria Prima  ( Relatório de Devoluçã" & _
    "o Saídas de Itens Matéria Prima Nº 19) "
        '
        'cmbCodAjuste_49
        '
        Me.cmbCodAjuste_49.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_49.FormattingEnabled = True
        Me.cmbCodAjuste_49.Location = New System.Drawing.Point(18, 513)
        Me.cmbCodAjuste_49.Name = "cmbCodAjuste_49"
        Me.cmbCodAjuste_49.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_49.TabIndex = 152
        Me.cmbCodAjuste_49.Tag = "Cod. Ajuste (47)"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(16, 497)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(456, 13)
        Me.Label165.TabIndex = 151
        Me.Label165.Text = " 49 - Credito Outorgado ( Apuração ) - Registro C195/C197 - Modelo 55  ( NF-e )  " & _
    "e 65 ( NFC-e) "
        '
        'cmbCodAjuste_48
        '
        Me.cmbCodAjuste_48.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_48.FormattingEnabled = True
        Me.cmbCodAjuste_48.Location = New System.Drawing.Point(18, 454)
        Me.cmbCodAjuste_48.Name = "cmbCodAjuste_48"
        Me.cmbCodAjuste_48.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_48.TabIndex = 150
        Me.cmbCodAjuste_48.Tag = "Cod. Ajuste (47)"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(16, 438)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(412, 13)
        Me.Label164.TabIndex = 149
        Me.Label164.Text = " 48 - Ajustes de Notas de Devolução com Substituição Tributária Registro E210/E22" & _
    "0"
        '
        'cmbCodAjuste_47
        '
        Me.cmbCodAjuste_47.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_47.FormattingEnabled = True
        Me.cmbCodAjuste_47.Location = New System.Drawing.Point(17, 397)
        Me.cmbCodAjuste_47.Name = "cmbCodAjuste_47"
        Me.cmbCodAjuste_47.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_47.TabIndex = 148
        Me.cmbCodAjuste_47.Tag = "Cod. Ajuste (47)"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(15, 381)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(414, 13)
        Me.Label152.TabIndex = 147
        Me.Label152.Text = "47 - Pagto Antecipado do imposto retido sobre Operações subsequentes, com PAUTA"
        '
        'cmbCodAjuste_46
        '
        Me.cmbCodAjuste_46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_46.FormattingEnabled = True
        Me.cmbCodAjuste_46.Location = New System.Drawing.Point(15, 345)
        Me.cmbCodAjuste_46.Name = "cmbCodAjuste_46"
        Me.cmbCodAjuste_46.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_46.TabIndex = 146
        Me.cmbCodAjuste_46.Tag = "Cod. Ajuste (46)"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(15, 329)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(412, 13)
        Me.Label153.TabIndex = 145
        Me.Label153.Text = "46 - Pagto Antecipado do imposto retido sobre Operações subsequentes, com IVA-ST"
        '
        'cmbCodAjuste_45
        '
        Me.cmbCodAjuste_45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_45.FormattingEnabled = True
        Me.cmbCodAjuste_45.Location = New System.Drawing.Point(15, 289)
        Me.cmbCodAjuste_45.Name = "cmbCodAjuste_45"
        Me.cmbCodAjuste_45.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_45.TabIndex = 144
        Me.cmbCodAjuste_45.Tag = "Cod. Ajuste (36)"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(15, 273)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(317, 13)
        Me.Label154.TabIndex = 143
        Me.Label154.Text = "45 – ICMS ST (art. 426-A, § 5°, alínea 2) – Outros créditos  (E220)"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(15, 224)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(266, 13)
        Me.Label155.TabIndex = 141
        Me.Label155.Text = "44 – ICMS OP (art. 426-A, § 5) – Outros créditos (E111)"
        '
        'cmbCodAjuste_44
        '
        Me.cmbCodAjuste_44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_44.FormattingEnabled = True
        Me.cmbCodAjuste_44.Location = New System.Drawing.Point(15, 241)
        Me.cmbCodAjuste_44.Name = "cmbCodAjuste_44"
        Me.cmbCodAjuste_44.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_44.TabIndex = 142
        Me.cmbCodAjuste_44.Tag = "Cod. Ajuste (44)"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(13, 170)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(392, 13)
        Me.Label156.TabIndex = 139
        Me.Label156.Text = "43 – Informações Complementares sobre o Cálculo Antecipação Tributária (Pauta)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmbCodAjuste_43
        '
        Me.cmbCodAjuste_43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_43.FormattingEnabled = True
        Me.cmbCodAjuste_43.Location = New System.Drawing.Point(15, 187)
        Me.cmbCodAjuste_43.Name = "cmbCodAjuste_43"
        Me.cmbCodAjuste_43.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_43.TabIndex = 140
        Me.cmbCodAjuste_43.Tag = "Cod. Ajuste (43)"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(13, 118)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(273, 13)
        Me.Label157.TabIndex = 137
        Me.Label157.Text = "42 – Antecipação Tributária Op. Própria (Pauta) - Débito "
        '
        'cmbCodAjuste_42
        '
        Me.cmbCodAjuste_42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_42.FormattingEnabled = True
        Me.cmbCodAjuste_42.Location = New System.Drawing.Point(13, 135)
        Me.cmbCodAjuste_42.Name = "cmbCodAjuste_42"
        Me.cmbCodAjuste_42.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_42.TabIndex = 138
        Me.cmbCodAjuste_42.Tag = "Cod. Ajuste (42)"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(13, 61)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(384, 13)
        Me.Label158.TabIndex = 135
        Me.Label158.Text = "41 –  Informações Complementares sobre o Cálculo Antecipação Tributária (IVA)"
        '
        'cmbCodAjuste_41
        '
        Me.cmbCodAjuste_41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_41.FormattingEnabled = True
        Me.cmbCodAjuste_41.Location = New System.Drawing.Point(13, 78)
        Me.cmbCodAjuste_41.Name = "cmbCodAjuste_41"
        Me.cmbCodAjuste_41.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_41.TabIndex = 136
        Me.cmbCodAjuste_41.Tag = "Cod. Ajuste (41)"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(13, 12)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(262, 13)
        Me.Label159.TabIndex = 133
        Me.Label159.Text = "40 – Antecipação Tributária Op. Própria (IVA) - Débito "
        '
        'cmbCodAjuste_40
        '
        Me.cmbCodAjuste_40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_40.FormattingEnabled = True
        Me.cmbCodAjuste_40.Location = New System.Drawing.Point(13, 29)
        Me.cmbCodAjuste_40.Name = "cmbCodAjuste_40"
        Me.cmbCodAjuste_40.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_40.TabIndex = 134
        Me.cmbCodAjuste_40.Tag = "Cod. Ajuste (40)"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.cmbCodAjuste_54)
        Me.TabPage9.Controls.Add(Me.Label193)
        Me.TabPage9.Controls.Add(Me.cmbCodAjuste_53)
        Me.TabPage9.Controls.Add(Me.Label194)
        Me.TabPage9.Controls.Add(Me.cmbCodAjuste_52)
        Me.TabPage9.Controls.Add(Me.Label192)
        Me.TabPage9.Controls.Add(Me.cmbCodAjuste_51)
        Me.TabPage9.Controls.Add(Me.Label191)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(773, 676)
        Me.TabPage9.TabIndex = 7
        Me.TabPage9.Text = "Códigos de Ajuste (50 - 60)"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'cmbCodAjuste_54
        '
        Me.cmbCodAjuste_54.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_54.FormattingEnabled = True
        Me.cmbCodAjuste_54.Location = New System.Drawing.Point(14, 185)
        Me.cmbCodAjuste_54.Name = "cmbCodAjuste_54"
        Me.cmbCodAjuste_54.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_54.TabIndex = 141
        Me.cmbCodAjuste_54.Tag = "Cod. Ajuste (40)"
        '
        'Label193
        '
        Me.Label193.AutoSize = True
    End Sub

End Class
