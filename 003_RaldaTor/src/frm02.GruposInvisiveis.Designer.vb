Partial Class frm02
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()

        'Label193
        '
        Me.Label193.Location = New System.Drawing.Point(15, 169)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(349, 13)
        Me.Label193.TabIndex = 140
        Me.Label193.Text = "54 -  Diferencial de Alíquota Ativo Imobilizado (RJ) - Registro C195/C197"
        '
        'cmbCodAjuste_53
        '
        Me.cmbCodAjuste_53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_53.FormattingEnabled = True
        Me.cmbCodAjuste_53.Location = New System.Drawing.Point(14, 131)
        Me.cmbCodAjuste_53.Name = "cmbCodAjuste_53"
        Me.cmbCodAjuste_53.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_53.TabIndex = 139
        Me.cmbCodAjuste_53.Tag = "Cod. Ajuste (40)"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(15, 115)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(338, 13)
        Me.Label194.TabIndex = 138
        Me.Label194.Text = "53 -  Diferencial de Alíquota Uso/Consumo (RJ) - Registro C195/C197"
        '
        'cmbCodAjuste_52
        '
        Me.cmbCodAjuste_52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_52.FormattingEnabled = True
        Me.cmbCodAjuste_52.Location = New System.Drawing.Point(14, 78)
        Me.cmbCodAjuste_52.Name = "cmbCodAjuste_52"
        Me.cmbCodAjuste_52.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_52.TabIndex = 137
        Me.cmbCodAjuste_52.Tag = "Cod. Ajuste (40)"
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(15, 62)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(294, 13)
        Me.Label192.TabIndex = 136
        Me.Label192.Text = "52 - Diferencial de Alíquota FECP (RJ) - Registro C195/C197"
        '
        'cmbCodAjuste_51
        '
        Me.cmbCodAjuste_51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_51.FormattingEnabled = True
        Me.cmbCodAjuste_51.Location = New System.Drawing.Point(14, 30)
        Me.cmbCodAjuste_51.Name = "cmbCodAjuste_51"
        Me.cmbCodAjuste_51.Size = New System.Drawing.Size(478, 21)
        Me.cmbCodAjuste_51.TabIndex = 135
        Me.cmbCodAjuste_51.Tag = "Cod. Ajuste (40)"
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(15, 11)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(234, 13)
        Me.Label191.TabIndex = 134
        Me.Label191.Text = "51-  Ajuste Inventário H020- Débito ( Apuração) "
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnCertificados)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtCertificadoSubject)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtCertificadoSerial)
        Me.GroupBox3.Location = New System.Drawing.Point(21, 73)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(340, 123)
        Me.GroupBox3.TabIndex = 72
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "antigo - FICA INVISIVEL Certificado Digital"
        Me.GroupBox3.Visible = False
        '
        'btnCertificados
        '
        Me.btnCertificados.Image = My.Resources.Resources.certificate_new
        Me.btnCertificados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCertificados.Location = New System.Drawing.Point(326, 23)
        Me.btnCertificados.Name = "btnCertificados"
        Me.btnCertificados.Size = New System.Drawing.Size(153, 23)
        Me.btnCertificados.TabIndex = 37
        Me.btnCertificados.Text = "Pesquisar Certificados"
        Me.btnCertificados.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 53)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 16)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "Subject"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCertificadoSubject
        '
        Me.txtCertificadoSubject.BackColor = System.Drawing.Color.White
        Me.txtCertificadoSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertificadoSubject.Location = New System.Drawing.Point(58, 52)
        Me.txtCertificadoSubject.MaxLength = 250
        Me.txtCertificadoSubject.Multiline = True
        Me.txtCertificadoSubject.Name = "txtCertificadoSubject"
        Me.txtCertificadoSubject.ReadOnly = True
        Me.txtCertificadoSubject.Size = New System.Drawing.Size(262, 65)
        Me.txtCertificadoSubject.TabIndex = 35
        Me.txtCertificadoSubject.Text = "99999999999999999999999999999X"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(17, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 17)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Serial:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCertificadoSerial
        '
        Me.txtCertificadoSerial.BackColor = System.Drawing.Color.White
        Me.txtCertificadoSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertificadoSerial.Location = New System.Drawing.Point(58, 25)
        Me.txtCertificadoSerial.MaxLength = 30
        Me.txtCertificadoSerial.Name = "txtCertificadoSerial"
        Me.txtCertificadoSerial.ReadOnly = True
        Me.txtCertificadoSerial.Size = New System.Drawing.Size(234, 20)
        Me.txtCertificadoSerial.TabIndex = 15
        Me.txtCertificadoSerial.Text = "99999999999999999999999999999X"
        '
        'chkIntervencaoFatorConversaoXML
        '
        Me.chkIntervencaoFatorConversaoXML.AutoSize = True
        Me.chkIntervencaoFatorConversaoXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIntervencaoFatorConversaoXML.Location = New System.Drawing.Point(9, 170)
        Me.chkIntervencaoFatorConversaoXML.Name = "chkIntervencaoFatorConversaoXML"
        Me.chkIntervencaoFatorConversaoXML.Size = New System.Drawing.Size(279, 17)
        Me.chkIntervencaoFatorConversaoXML.TabIndex = 159
        Me.chkIntervencaoFatorConversaoXML.Text = "Fator de Conversão entre XML x Cadastro de Produto"
        Me.chkIntervencaoFatorConversaoXML.UseVisualStyleBackColor = True
        '
        'chkRelacionarProdutoPeloEAN
        '
        Me.chkRelacionarProdutoPeloEAN.AutoSize = True
        Me.chkRelacionarProdutoPeloEAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRelacionarProdutoPeloEAN.Location = New System.Drawing.Point(9, 147)
        Me.chkRelacionarProdutoPeloEAN.Name = "chkRelacionarProdutoPeloEAN"
        Me.chkRelacionarProdutoPeloEAN.Size = New System.Drawing.Size(282, 17)
        Me.chkRelacionarProdutoPeloEAN.TabIndex = 160
        Me.chkRelacionarProdutoPeloEAN.Text = "Relacionar EAN Cadastro x EAN do XML (Importação)"
        Me.chkRelacionarProdutoPeloEAN.UseVisualStyleBackColor = True
        '
        'chkNotificacao
        '
        Me.chkNotificacao.AutoSize = True
        Me.chkNotificacao.Location = New System.Drawing.Point(9, 124)
        Me.chkNotificacao.Name = "chkNotificacao"
        Me.chkNotificacao.Size = New System.Drawing.Size(488, 17)
        Me.chkNotificacao.TabIndex = 65
        Me.chkNotificacao.Text = "(descontinuado) Receber Email Notificando Chegada de Arquivos da NFP desta Caixa " & _
            "de Entrada"
        Me.chkNotificacao.UseVisualStyleBackColor = True
        Me.chkNotificacao.Visible = False
        '
        'chkAssumirZerosPLU
        '
        Me.chkAssumirZerosPLU.AutoSize = True
        Me.chkAssumirZerosPLU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAssumirZerosPLU.Location = New System.Drawing.Point(9, 101)
        Me.chkAssumirZerosPLU.Name = "chkAssumirZerosPLU"
        Me.chkAssumirZerosPLU.Size = New System.Drawing.Size(264, 17)
        Me.chkAssumirZerosPLU.TabIndex = 131
        Me.chkAssumirZerosPLU.Text = "Assumir Zeros até 13 digitos no Código de Produto"
        Me.chkAssumirZerosPLU.UseVisualStyleBackColor = True
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(4, 57)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(202, 13)
        Me.Label108.TabIndex = 124
        Me.Label108.Text = "35 – Controle de Saldo do Ressarcimento"
        '
        'cmbCodAjuste_35
        '
        Me.cmbCodAjuste_35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodAjuste_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodAjuste_35.FormattingEnabled = True
        Me.cmbCodAjuste_35.Location = New System.Drawing.Point(4, 74)
        Me.cmbCodAjuste_35.Name = "cmbCodAjuste_35"
        Me.cmbCodAjuste_35.Size = New System.Drawing.Size(202, 21)
        Me.cmbCodAjuste_35.TabIndex = 125
        Me.cmbCodAjuste_35.Tag = "Cod. Ajuste (35)"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label112)
        Me.GroupBox11.Controls.Add(Me.chkRelacionarProdutoPeloEAN)
        Me.GroupBox11.Controls.Add(Me.chkIntervencaoFatorConversaoXML)
        Me.GroupBox11.Controls.Add(Me.cmbCacularAjusteInventario)
        Me.GroupBox11.Controls.Add(Me.cmbCodAjuste_35)
        Me.GroupBox11.Controls.Add(Me.Label108)
        Me.GroupBox11.Controls.Add(Me.chkAssumirZerosPLU)
        Me.GroupBox11.Controls.Add(Me.chkNotificacao)
        Me.GroupBox11.Location = New System.Drawing.Point(12, 313)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(330, 197)
        Me.GroupBox11.TabIndex = 149
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Invisíveis"
        Me.GroupBox11.Visible = False
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(6, 16)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(200, 13)
        Me.Label112.TabIndex = 115
        Me.Label112.Text = "Calcular o Ajuste de Perda do Inventário:"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbCacularAjusteInventario
        '
        Me.cmbCacularAjusteInventario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCacularAjusteInventario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCacularAjusteInventario.FormattingEnabled = True
        Me.cmbCacularAjusteInventario.Location = New System.Drawing.Point(4, 32)
        Me.cmbCacularAjusteInventario.Name = "cmbCacularAjusteInventario"
        Me.cmbCacularAjusteInventario.Size = New System.Drawing.Size(57, 21)
        Me.cmbCacularAjusteInventario.TabIndex = 116
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(18, 576)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(478, 21)
        Me.ComboBox1.TabIndex = 154
        Me.ComboBox1.Tag = "Cod. Ajuste (47)"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(16, 560)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(588, 13)
        Me.Label180.TabIndex = 153
        Me.Label180.Text = "50 - Estorno de Crédito de Notas Devolução Matéria Prima  ( Relatório de Devoluç" & _
            "ão Saídas de Itens Matéria Prima Nº 19) "
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(18, 513)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(478, 21)
        Me.ComboBox2.TabIndex = 152
        Me.ComboBox2.Tag = "Cod. Ajuste (47)"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(16, 497)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(456, 13)
        Me.Label181.TabIndex = 151
        Me.Label181.Text = " 49 - Credito Outorgado ( Apuração ) - Registro C195/C197 - Modelo 55  ( NF-e )  e" & _
            " 65 ( NFC-e) "
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(18, 454)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(478, 21)
        Me.ComboBox3.TabIndex = 150
        Me.ComboBox3.Tag = "Cod. Ajuste (47)"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(16, 438)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(412, 13)
        Me.Label182.TabIndex = 149
        Me.Label182.Text = " 48 - Ajustes de Notas de Devolução com Substituição Tributária Registro E210/E220"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(17, 397)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(478, 21)
        Me.ComboBox4.TabIndex = 148
        Me.ComboBox4.Tag = "Cod. Ajuste (47)"
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(15, 381)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(414, 13)
        Me.Label183.TabIndex = 147
        Me.Label183.Text = "47 - Pagto Antecipado do imposto retido sobre Operações subsequentes, com PAUTA"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(15, 345)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(478, 21)
        Me.ComboBox5.TabIndex = 146
        Me.ComboBox5.Tag = "Cod. Ajuste (46)"
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(15, 329)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(412, 13)
        Me.Label184.TabIndex = 145
        Me.Label184.Text = "46 - Pagto Antecipado do imposto retido sobre Operações subsequentes, com IVA-ST"
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(15, 289)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(478, 21)
        Me.ComboBox6.TabIndex = 144
        Me.ComboBox6.Tag = "Cod. Ajuste (36)"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(15, 273)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(317, 13)
        Me.Label185.TabIndex = 143
        Me.Label185.Text = "45 – ICMS ST (art. 426-A, § 5°, alínea 2) – Outros créditos  (E220)"
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(15, 224)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(266, 13)
        Me.Label186.TabIndex = 141
        Me.Label186.Text = "44 – ICMS OP (art. 426-A, § 5) – Outros créditos (E111)"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(15, 241)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(478, 21)
        Me.ComboBox7.TabIndex = 142
        Me.ComboBox7.Tag = "Cod. Ajuste (44)"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(13, 170)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(392, 13)
        Me.Label187.TabIndex = 139
        Me.Label187.Text = "43 – Informações Complementares sobre o Cálculo Antecipação Tributária (Pauta)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(15, 187)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(478, 21)
        Me.ComboBox8.TabIndex = 140
        Me.ComboBox8.Tag = "Cod. Ajuste (43)"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(13, 118)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(273, 13)
        Me.Label188.TabIndex = 137
        Me.Label188.Text = "42 – Antecipação Tributária Op. Própria (Pauta) - Débito "
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(13, 135)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(478, 21)
        Me.ComboBox9.TabIndex = 138
        Me.ComboBox9.Tag = "Cod. Ajuste (42)"
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(13, 61)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(384, 13)
        Me.Label189.TabIndex = 135
        Me.Label189.Text = "41 –  Informações Complementares sobre o Cálculo Antecipação Tributária (IVA)"
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(13, 78)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(478, 21)
        Me.ComboBox10.TabIndex = 136
        Me.ComboBox10.Tag = "Cod. Ajuste (41)"
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(13, 12)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(262, 13)
        Me.Label190.TabIndex = 133
        Me.Label190.Text = "40 – Antecipação Tributária Op. Própria (IVA) - Débito "
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(13, 29)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(478, 21)
        Me.ComboBox11.TabIndex = 134
        Me.ComboBox11.Tag = "Cod. Ajuste (40)"
        '
        'chkflagGeraNCM_Branco_TipoItemUsoConsumo
        '
        Me.chkflagGeraNCM_Branco_TipoItemUsoConsumo.AutoSize = True
        Me.chkflagGeraNCM_Branco_TipoItemUsoConsumo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkflagGeraNCM_Branco_TipoItemUsoConsumo.Location = New System.Drawing.Point(13, 437)
        Me.chkflagGeraNCM_Branco_TipoItemUsoConsumo.Name = "chkflagGeraNCM_Branco_TipoItemUsoConsumo"
        Me.chkflagGeraNCM_Branco_TipoItemUsoConsumo.Size = New System.Drawing.Size(445, 43)
        Me.chkflagGeraNCM_Branco_TipoItemUsoConsumo.TabIndex = 160
        Me.chkflagGeraNCM_Branco_TipoItemUsoConsumo.Text = "Declarar o campo de NCM do Registro 0200 em branco, quando o Tipo Item do Produto " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for igual 07,08,09,10 e 99  e o campo de NCM do Cadastro de Produtos " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "igu" & _
            "al a 0000.00.00 (EFD ICMS/IPI). "
        Me.chkflagGeraNCM_Branco_TipoItemUsoConsumo.UseVisualStyleBackColor = True
        '
        'frm02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1186, 769)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm02"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(02) - Cadastro de Caixas de Entrada"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.panArquivo.ResumeLayout(False)
        Me.panArquivo.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.pnlManifAutomatica.ResumeLayout(False)
        Me.pnlManifAutomatica.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.grtpNomeRegraConversao.ResumeLayout(False)
        Me.grtpNomeRegraConversao.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TcLog.ResumeLayout(False)
        Me.tabDadosCadastrais.ResumeLayout(False)
        CType(Me.dtgLogDadosCadastrais, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDadosIntegracao.ResumeLayout(False)
        CType(Me.dtgLogDadosIntegracao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabInscSubstTributario.ResumeLayout(False)
        CType(Me.dtgLogInscSubstTributario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDadosComplementares.ResumeLayout(False)
        CType(Me.dtgLogDadosComplementares, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSPEDFederal.ResumeLayout(False)
        CType(Me.dtgLogSPEDFederal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSPEDSefaz.ResumeLayout(False)
        CType(Me.dtgLogSPEDSefaz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSPEDSefaz2.ResumeLayout(False)
        CType(Me.dtgLogSPEDSefaz2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCodAjuste1.ResumeLayout(False)
        CType(Me.dtgLogCodAjuste1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCodAjuste2.ResumeLayout(False)
        CType(Me.dtgLogCodAjuste2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCodAjuste3.ResumeLayout(False)
        CType(Me.dtgLogCodAjuste3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCodAjuste4.ResumeLayout(False)
        CType(Me.dtgLogCodAjuste4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCodAjuste5.ResumeLayout(False)
        CType(Me.dtgLogCodAjuste5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.AbaSPED.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.AbaFederal.ResumeLayout(False)
        Me.AbaFederal.PerformLayout()
        Me.pnlDeduzirICMSdePISCOFINS.ResumeLayout(False)
        Me.pnlDeduzirICMSdePISCOFINS.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.gpR1010.ResumeLayout(False)
        Me.gpR1010.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.ResumeLayout(False)
        Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.AbaSefaz.ResumeLayout(False)
        Me.AbaSefaz.PerformLayout()
        Me.gpCIAP.ResumeLayout(False)
        Me.gpCIAP.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.gpRegimeEspecialICMS.ResumeLayout(False)
        Me.gpRegimeEspecialICMS.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.AbaSefaz2.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.gpBlocoK.ResumeLayout(False)
        Me.gpBlocoK.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.pnlAjudaBlocoG.ResumeLayout(False)
        Me.pnlAjudaBlocoG.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
