Partial Class frmMatrizConsultaSefaz
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'txtLeiICMSOpetIntFCPVarInterEst
        '
        Me.txtLeiICMSOpetIntFCPVarInterEst.Location = New System.Drawing.Point(117, 444)
        Me.txtLeiICMSOpetIntFCPVarInterEst.Name = "txtLeiICMSOpetIntFCPVarInterEst"
        Me.txtLeiICMSOpetIntFCPVarInterEst.Size = New System.Drawing.Size(159, 20)
        Me.txtLeiICMSOpetIntFCPVarInterEst.TabIndex = 196
        '
        'txtAliqBenefEspEntradaVarInterEst
        '
        Me.txtAliqBenefEspEntradaVarInterEst.Location = New System.Drawing.Point(212, 421)
        Me.txtAliqBenefEspEntradaVarInterEst.Name = "txtAliqBenefEspEntradaVarInterEst"
        Me.txtAliqBenefEspEntradaVarInterEst.Size = New System.Drawing.Size(64, 20)
        Me.txtAliqBenefEspEntradaVarInterEst.TabIndex = 195
        Me.txtAliqBenefEspEntradaVarInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiICMSOpetIntVarInterEst
        '
        Me.txtLeiICMSOpetIntVarInterEst.Location = New System.Drawing.Point(418, 19)
        Me.txtLeiICMSOpetIntVarInterEst.Name = "txtLeiICMSOpetIntVarInterEst"
        Me.txtLeiICMSOpetIntVarInterEst.Size = New System.Drawing.Size(154, 20)
        Me.txtLeiICMSOpetIntVarInterEst.TabIndex = 197
        '
        'txtICMSReducBenefEspEntradaVarInterEst
        '
        Me.txtICMSReducBenefEspEntradaVarInterEst.Location = New System.Drawing.Point(231, 399)
        Me.txtICMSReducBenefEspEntradaVarInterEst.Name = "txtICMSReducBenefEspEntradaVarInterEst"
        Me.txtICMSReducBenefEspEntradaVarInterEst.Size = New System.Drawing.Size(44, 20)
        Me.txtICMSReducBenefEspEntradaVarInterEst.TabIndex = 193
        Me.txtICMSReducBenefEspEntradaVarInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqOpeIntFCPVarInterEst
        '
        Me.txtICMSAliqOpeIntFCPVarInterEst.Location = New System.Drawing.Point(144, 376)
        Me.txtICMSAliqOpeIntFCPVarInterEst.Name = "txtICMSAliqOpeIntFCPVarInterEst"
        Me.txtICMSAliqOpeIntFCPVarInterEst.Size = New System.Drawing.Size(131, 20)
        Me.txtICMSAliqOpeIntFCPVarInterEst.TabIndex = 191
        Me.txtICMSAliqOpeIntFCPVarInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspEntradaVarInterEst
        '
        Me.txtCSTBenefEspEntradaVarInterEst.Location = New System.Drawing.Point(196, 352)
        Me.txtCSTBenefEspEntradaVarInterEst.Name = "txtCSTBenefEspEntradaVarInterEst"
        Me.txtCSTBenefEspEntradaVarInterEst.Size = New System.Drawing.Size(79, 20)
        Me.txtCSTBenefEspEntradaVarInterEst.TabIndex = 189
        Me.txtCSTBenefEspEntradaVarInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTVarInterEst
        '
        Me.txtCSTVarInterEst.Location = New System.Drawing.Point(97, 328)
        Me.txtCSTVarInterEst.Name = "txtCSTVarInterEst"
        Me.txtCSTVarInterEst.Size = New System.Drawing.Size(179, 20)
        Me.txtCSTVarInterEst.TabIndex = 188
        Me.txtCSTVarInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtArtigoVarInterEst
        '
        Me.txtArtigoVarInterEst.Location = New System.Drawing.Point(98, 304)
        Me.txtArtigoVarInterEst.Name = "txtArtigoVarInterEst"
        Me.txtArtigoVarInterEst.Size = New System.Drawing.Size(177, 20)
        Me.txtArtigoVarInterEst.TabIndex = 187
        Me.txtArtigoVarInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSValorPautaOpeIntVarInterEst
        '
        Me.txtICMSValorPautaOpeIntVarInterEst.Location = New System.Drawing.Point(124, 280)
        Me.txtICMSValorPautaOpeIntVarInterEst.Name = "txtICMSValorPautaOpeIntVarInterEst"
        Me.txtICMSValorPautaOpeIntVarInterEst.Size = New System.Drawing.Size(151, 20)
        Me.txtICMSValorPautaOpeIntVarInterEst.TabIndex = 178
        Me.txtICMSValorPautaOpeIntVarInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCargaLiquidaVarInterEst
        '
        Me.txtCargaLiquidaVarInterEst.Location = New System.Drawing.Point(107, 256)
        Me.txtCargaLiquidaVarInterEst.Name = "txtCargaLiquidaVarInterEst"
        Me.txtCargaLiquidaVarInterEst.Size = New System.Drawing.Size(168, 20)
        Me.txtCargaLiquidaVarInterEst.TabIndex = 177
        Me.txtCargaLiquidaVarInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaLeiICMSInterEst
        '
        Me.txtSaidaLeiICMSInterEst.Location = New System.Drawing.Point(81, 209)
        Me.txtSaidaLeiICMSInterEst.Name = "txtSaidaLeiICMSInterEst"
        Me.txtSaidaLeiICMSInterEst.Size = New System.Drawing.Size(195, 20)
        Me.txtSaidaLeiICMSInterEst.TabIndex = 174
        '
        'txtSaidaLeiICMSFCPInterEst
        '
        Me.txtSaidaLeiICMSFCPInterEst.Location = New System.Drawing.Point(102, 185)
        Me.txtSaidaLeiICMSFCPInterEst.Name = "txtSaidaLeiICMSFCPInterEst"
        Me.txtSaidaLeiICMSFCPInterEst.Size = New System.Drawing.Size(174, 20)
        Me.txtSaidaLeiICMSFCPInterEst.TabIndex = 173
        '
        'txtSaidaICMSAliqReducaoBenefEspInterEst
        '
        Me.txtSaidaICMSAliqReducaoBenefEspInterEst.Location = New System.Drawing.Point(230, 137)
        Me.txtSaidaICMSAliqReducaoBenefEspInterEst.Name = "txtSaidaICMSAliqReducaoBenefEspInterEst"
        Me.txtSaidaICMSAliqReducaoBenefEspInterEst.Size = New System.Drawing.Size(47, 20)
        Me.txtSaidaICMSAliqReducaoBenefEspInterEst.TabIndex = 171
        Me.txtSaidaICMSAliqReducaoBenefEspInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqFCPInterEst
        '
        Me.txtSaidaICMSAliqFCPInterEst.Location = New System.Drawing.Point(137, 113)
        Me.txtSaidaICMSAliqFCPInterEst.Name = "txtSaidaICMSAliqFCPInterEst"
        Me.txtSaidaICMSAliqFCPInterEst.Size = New System.Drawing.Size(141, 20)
        Me.txtSaidaICMSAliqFCPInterEst.TabIndex = 170
        Me.txtSaidaICMSAliqFCPInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.Location = New System.Drawing.Point(299, 400)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(102, 13)
        Me.Label211.TabIndex = 162
        Me.Label211.Text = "6ª Redução BC :"
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Location = New System.Drawing.Point(299, 379)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(77, 13)
        Me.Label212.TabIndex = 161
        Me.Label212.Text = "6ª Aliquota :"
        '
        'Label213
        '
        Me.Label213.AutoSize = True
        Me.Label213.Location = New System.Drawing.Point(299, 356)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(102, 13)
        Me.Label213.TabIndex = 160
        Me.Label213.Text = "5ª Redução BC :"
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Location = New System.Drawing.Point(299, 332)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(77, 13)
        Me.Label214.TabIndex = 159
        Me.Label214.Text = "5ª Aliquota :"
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Location = New System.Drawing.Point(299, 309)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(82, 13)
        Me.Label215.TabIndex = 158
        Me.Label215.Text = "4º Redução :"
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Location = New System.Drawing.Point(299, 286)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(77, 13)
        Me.Label216.TabIndex = 157
        Me.Label216.Text = "4ª Aliquota :"
        '
        'Label217
        '
        Me.Label217.AutoSize = True
        Me.Label217.Location = New System.Drawing.Point(299, 263)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(102, 13)
        Me.Label217.TabIndex = 156
        Me.Label217.Text = "3ª Redução BC :"
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Location = New System.Drawing.Point(299, 239)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(77, 13)
        Me.Label218.TabIndex = 155
        Me.Label218.Text = "3ª Aliquota :"
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(299, 215)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(102, 13)
        Me.Label219.TabIndex = 154
        Me.Label219.Text = "2ª Redução BC :"
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Location = New System.Drawing.Point(299, 191)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(77, 13)
        Me.Label220.TabIndex = 153
        Me.Label220.Text = "2ª Aliquota :"
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(299, 167)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(102, 13)
        Me.Label221.TabIndex = 152
        Me.Label221.Text = "1ª Redução BC :"
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(299, 143)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(77, 13)
        Me.Label222.TabIndex = 151
        Me.Label222.Text = "1ª Aliquota :"
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Location = New System.Drawing.Point(299, 49)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(179, 13)
        Me.Label223.TabIndex = 150
        Me.Label223.Text = "Lei Benef / Especial Entrada :"
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(299, 26)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(80, 13)
        Me.Label224.TabIndex = 149
        Me.Label224.Text = "Lei Entrada :"
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Location = New System.Drawing.Point(3, 451)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(107, 13)
        Me.Label225.TabIndex = 148
        Me.Label225.Text = "Lei FCP Entrada :"
        '
        'Label226
        '
        Me.Label226.AutoSize = True
        Me.Label226.Location = New System.Drawing.Point(5, 429)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(208, 13)
        Me.Label226.TabIndex = 147
        Me.Label226.Text = "Aliquota Benef / Especial Entrada :"
        '
        'Label228
        '
        Me.Label228.AutoSize = True
        Me.Label228.Location = New System.Drawing.Point(5, 406)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(229, 13)
        Me.Label228.TabIndex = 145
        Me.Label228.Text = "Redução BC Benef / Especial Entrada:"
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.Location = New System.Drawing.Point(5, 382)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(136, 13)
        Me.Label230.TabIndex = 143
        Me.Label230.Text = "Aliquota FCP Entrada :"
        '
        'Label232
        '
        Me.Label232.AutoSize = True
        Me.Label232.Location = New System.Drawing.Point(5, 357)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(186, 13)
        Me.Label232.TabIndex = 141
        Me.Label232.Text = "CST Benef / Especial Entrada :"
        '
        'Label233
        '
        Me.Label233.AutoSize = True
        Me.Label233.Location = New System.Drawing.Point(5, 334)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(87, 13)
        Me.Label233.TabIndex = 140
        Me.Label233.Text = "CST Entrada :"
        '
        'Label234
        '
        Me.Label234.AutoSize = True
        Me.Label234.Location = New System.Drawing.Point(6, 310)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(86, 13)
        Me.Label234.TabIndex = 139
        Me.Label234.Text = "Artigo Saída :"
        '
        'Label243
        '
        Me.Label243.AutoSize = True
        Me.Label243.Location = New System.Drawing.Point(6, 286)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(119, 13)
        Me.Label243.TabIndex = 130
        Me.Label243.Text = "Valor Pauta Saída :"
        '
        'Label244
        '
        Me.Label244.AutoSize = True
        Me.Label244.Location = New System.Drawing.Point(6, 262)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(95, 13)
        Me.Label244.TabIndex = 129
        Me.Label244.Text = "Carga Líquida :"
        '
        'Label246
        '
        Me.Label246.AutoSize = True
        Me.Label246.Location = New System.Drawing.Point(5, 238)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(169, 13)
        Me.Label246.TabIndex = 127
        Me.Label246.Text = "Lei Benef / Especial Saída :"
        '
        'Label247
        '
        Me.Label247.AutoSize = True
        Me.Label247.Location = New System.Drawing.Point(5, 215)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(70, 13)
        Me.Label247.TabIndex = 126
        Me.Label247.Text = "Lei Saída :"
        '
        'Label248
        '
        Me.Label248.AutoSize = True
        Me.Label248.Location = New System.Drawing.Point(5, 191)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(97, 13)
        Me.Label248.TabIndex = 125
        Me.Label248.Text = "Lei FCP Saída :"
        '
        'Label249
        '
        Me.Label249.AutoSize = True
        Me.Label249.Location = New System.Drawing.Point(5, 167)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(198, 13)
        Me.Label249.TabIndex = 124
        Me.Label249.Text = "Aliquota Benef / Especial Saída :"
        '
        'Label250
        '
        Me.Label250.AutoSize = True
        Me.Label250.Location = New System.Drawing.Point(5, 144)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(220, 13)
        Me.Label250.TabIndex = 123
        Me.Label250.Text = "Redução BC Befef / Especial Saída :"
        '
        'Label252
        '
        Me.Label252.AutoSize = True
        Me.Label252.Location = New System.Drawing.Point(5, 121)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(126, 13)
        Me.Label252.TabIndex = 121
        Me.Label252.Text = "Aliquota FCP Saída :"
        '
        'Label254
        '
        Me.Label254.AutoSize = True
        Me.Label254.Location = New System.Drawing.Point(6, 73)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(169, 13)
        Me.Label254.TabIndex = 119
        Me.Label254.Text = "CST Benf / Especial Saída :"
        '
        'Label255
        '
        Me.Label255.AutoSize = True
        Me.Label255.Location = New System.Drawing.Point(6, 26)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(77, 13)
        Me.Label255.TabIndex = 117
        Me.Label255.Text = "CST Saída :"
        '
        'GroupVarejoEst
        '
        Me.GroupVarejoEst.BackColor = System.Drawing.Color.LightCyan
        Me.GroupVarejoEst.Controls.Add(Me.Label295)
        Me.GroupVarejoEst.Controls.Add(Me.Label294)
        Me.GroupVarejoEst.Controls.Add(Me.Label293)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaCSTECF_cBenef)
        Me.GroupVarejoEst.Controls.Add(Me.txtCSTBenefEspSaida_cBenef)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaCST_cBenef)
        Me.GroupVarejoEst.Controls.Add(Me.txtIVAReduzidoAjustadoVar7)
        Me.GroupVarejoEst.Controls.Add(Me.txtIVAAjustadoVar7)
        Me.GroupVarejoEst.Controls.Add(Me.Label281)
        Me.GroupVarejoEst.Controls.Add(Me.Label280)
        Me.GroupVarejoEst.Controls.Add(Me.txtReduzidoImpVar)
        Me.GroupVarejoEst.Controls.Add(Me.Label279)
        Me.GroupVarejoEst.Controls.Add(Me.txtIVAReduzidoAjustadoVar)
        Me.GroupVarejoEst.Controls.Add(Me.Label278)
        Me.GroupVarejoEst.Controls.Add(Me.txtIVAReduzidoVar)
        Me.GroupVarejoEst.Controls.Add(Me.Label277)
        Me.GroupVarejoEst.Controls.Add(Me.txtCargaLiquidaVar)
        Me.GroupVarejoEst.Controls.Add(Me.Label276)
        Me.GroupVarejoEst.Controls.Add(Me.txtCargaMediaVar)
        Me.GroupVarejoEst.Controls.Add(Me.Label275)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaICMSAliqConsFinalReducao)
        Me.GroupVarejoEst.Controls.Add(Me.Label274)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaLeiICMSRE)
        Me.GroupVarejoEst.Controls.Add(Me.Label119)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaICMSAliqECFRE)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaCSTRE)
        Me.GroupVarejoEst.Controls.Add(Me.Label117)
        Me.GroupVarejoEst.Controls.Add(Me.Label118)
        Me.GroupVarejoEst.Controls.Add(Me.txtLeiBenefEspEntradaVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtLeiICMSOpetIntVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtLeiICMSOpeIntFCPVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtAliqBenefEspEntradaVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtICMSAliqFinalOpenIntVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtICMSReducBenefEspEntradaVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtICMSReducOpenIntVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtICMSAliqOpeIntFCPVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtICMSAliqOpenIntVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtCSTBenefEspEntradaVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtCSTVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtArtigoVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtIVAAjustadoImpVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtIVAAjustadoVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtICMSValorPautaOpeIntVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtIVAOpeIntVar)
        Me.GroupVarejoEst.Controls.Add(Me.txtLeiBenefEspSaida)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaLeiICMS)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaLeiICMSFCP)
        Me.GroupVarejoEst.Controls.Add(Me.txtAliqBenefEspSaida)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaICMSAliqECF)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaICMSAliqReducaoBenefEsp)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaICMSAliqReducao)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaICMSAliqFCP)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaICMSAliq)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaCSTECF)
        Me.GroupVarejoEst.Controls.Add(Me.txtCSTBenefEspSaida)
        Me.GroupVarejoEst.Controls.Add(Me.txtSaidaCST)
        Me.GroupVarejoEst.Controls.Add(Me.Label89)
        Me.GroupVarejoEst.Controls.Add(Me.Label90)
        Me.GroupVarejoEst.Controls.Add(Me.Label91)
        Me.GroupVarejoEst.Controls.Add(Me.Label92)
        Me.GroupVarejoEst.Controls.Add(Me.Label93)
        Me.GroupVarejoEst.Controls.Add(Me.Label94)
        Me.GroupVarejoEst.Controls.Add(Me.Label95)
        Me.GroupVarejoEst.Controls.Add(Me.Label96)
        Me.GroupVarejoEst.Controls.Add(Me.Label97)
        Me.GroupVarejoEst.Controls.Add(Me.Label98)
        Me.GroupVarejoEst.Controls.Add(Me.Label99)
        Me.GroupVarejoEst.Controls.Add(Me.Label100)
        Me.GroupVarejoEst.Controls.Add(Me.Label101)
        Me.GroupVarejoEst.Controls.Add(Me.Label102)
        Me.GroupVarejoEst.Controls.Add(Me.Label103)
        Me.GroupVarejoEst.Controls.Add(Me.Label104)
        Me.GroupVarejoEst.Controls.Add(Me.Label105)
        Me.GroupVarejoEst.Controls.Add(Me.Label106)
        Me.GroupVarejoEst.Controls.Add(Me.Label107)
        Me.GroupVarejoEst.Controls.Add(Me.Label108)
        Me.GroupVarejoEst.Controls.Add(Me.Label109)
        Me.GroupVarejoEst.Controls.Add(Me.Label110)
        Me.GroupVarejoEst.Controls.Add(Me.Label111)
        Me.GroupVarejoEst.Controls.Add(Me.Label112)
        Me.GroupVarejoEst.Controls.Add(Me.Label113)
        Me.GroupVarejoEst.Controls.Add(Me.Label114)
        Me.GroupVarejoEst.Controls.Add(Me.Label115)
        Me.GroupVarejoEst.Controls.Add(Me.Label116)
        Me.GroupVarejoEst.Location = New System.Drawing.Point(609, 6)
        Me.GroupVarejoEst.Name = "GroupVarejoEst"
        Me.GroupVarejoEst.Size = New System.Drawing.Size(607, 522)
        Me.GroupVarejoEst.TabIndex = 153
        Me.GroupVarejoEst.TabStop = False
        Me.GroupVarejoEst.Text = " Estadual"
        '
        'Label295
        '
        Me.Label295.AutoSize = True
        Me.Label295.Location = New System.Drawing.Point(6, 131)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(240, 13)
        Me.Label295.TabIndex = 258
        Me.Label295.Text = "CST Consumidor ECF Saída Cód. Benef :"
        '
        'Label294
        '
        Me.Label294.AutoSize = True
        Me.Label294.Location = New System.Drawing.Point(6, 87)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(230, 13)
        Me.Label294.TabIndex = 257
        Me.Label294.Text = "CST Benef/Esp Saída Cód. Benefício :"
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.Location = New System.Drawing.Point(6, 42)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(166, 13)
        Me.Label293.TabIndex = 256
        Me.Label293.Text = "CST Saída Cód. Benefício :"
        '
        'txtSaidaCSTECF_cBenef
        '
        Me.txtSaidaCSTECF_cBenef.Location = New System.Drawing.Point(252, 126)
        Me.txtSaidaCSTECF_cBenef.Name = "txtSaidaCSTECF_cBenef"
        Me.txtSaidaCSTECF_cBenef.Size = New System.Drawing.Size(46, 20)
        Me.txtSaidaCSTECF_cBenef.TabIndex = 219
        Me.txtSaidaCSTECF_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspSaida_cBenef
        '
        Me.txtCSTBenefEspSaida_cBenef.Location = New System.Drawing.Point(242, 82)
        Me.txtCSTBenefEspSaida_cBenef.Name = "txtCSTBenefEspSaida_cBenef"
        Me.txtCSTBenefEspSaida_cBenef.Size = New System.Drawing.Size(56, 20)
        Me.txtCSTBenefEspSaida_cBenef.TabIndex = 217
        Me.txtCSTBenefEspSaida_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCST_cBenef
        '
        Me.txtSaidaCST_cBenef.Location = New System.Drawing.Point(181, 37)
        Me.txtSaidaCST_cBenef.Name = "txtSaidaCST_cBenef"
        Me.txtSaidaCST_cBenef.Size = New System.Drawing.Size(117, 20)
        Me.txtSaidaCST_cBenef.TabIndex = 215
        Me.txtSaidaCST_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAReduzidoAjustadoVar7
        '
        Me.txtIVAReduzidoAjustadoVar7.Location = New System.Drawing.Point(544, 101)
        Me.txtIVAReduzidoAjustadoVar7.Name = "txtIVAReduzidoAjustadoVar7"
        Me.txtIVAReduzidoAjustadoVar7.Size = New System.Drawing.Size(57, 20)
        Me.txtIVAReduzidoAjustadoVar7.TabIndex = 240
        Me.txtIVAReduzidoAjustadoVar7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAAjustadoVar7
        '
        Me.txtIVAAjustadoVar7.Location = New System.Drawing.Point(488, 79)
        Me.txtIVAAjustadoVar7.Name = "txtIVAAjustadoVar7"
        Me.txtIVAAjustadoVar7.Size = New System.Drawing.Size(113, 20)
        Me.txtIVAAjustadoVar7.TabIndex = 239
        Me.txtIVAAjustadoVar7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label281
        '
        Me.Label281.AutoSize = True
        Me.Label281.Location = New System.Drawing.Point(313, 106)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(226, 13)
        Me.Label281.TabIndex = 102
        Me.Label281.Text = "IVA/MVA Ajustado Reduzido Saída 7 :"
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Location = New System.Drawing.Point(313, 83)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(169, 13)
        Me.Label280.TabIndex = 101
        Me.Label280.Text = "IVA/MVA Ajustado Saída 7 :"
        '
        'txtReduzidoImpVar
        '
        Me.txtReduzidoImpVar.Location = New System.Drawing.Point(544, 57)
        Me.txtReduzidoImpVar.Name = "txtReduzidoImpVar"
        Me.txtReduzidoImpVar.Size = New System.Drawing.Size(57, 20)
        Me.txtReduzidoImpVar.TabIndex = 238
        Me.txtReduzidoImpVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Location = New System.Drawing.Point(313, 61)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(229, 13)
        Me.Label279.TabIndex = 99
        Me.Label279.Text = "IVA/MVA Importação Reduzido Saída :"
        '
        'txtIVAReduzidoAjustadoVar
        '
        Me.txtIVAReduzidoAjustadoVar.Location = New System.Drawing.Point(535, 13)
        Me.txtIVAReduzidoAjustadoVar.Name = "txtIVAReduzidoAjustadoVar"
        Me.txtIVAReduzidoAjustadoVar.Size = New System.Drawing.Size(67, 20)
        Me.txtIVAReduzidoAjustadoVar.TabIndex = 236
        Me.txtIVAReduzidoAjustadoVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.Location = New System.Drawing.Point(313, 17)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(215, 13)
        Me.Label278.TabIndex = 97
        Me.Label278.Text = "IVA/MVA Ajustado Reduzido Saída :"
        '
        'txtIVAReduzidoVar
        '
        Me.txtIVAReduzidoVar.Location = New System.Drawing.Point(175, 468)
        Me.txtIVAReduzidoVar.Name = "txtIVAReduzidoVar"
        Me.txtIVAReduzidoVar.Size = New System.Drawing.Size(123, 20)
        Me.txtIVAReduzidoVar.TabIndex = 234
        Me.txtIVAReduzidoVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.Location = New System.Drawing.Point(7, 473)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(162, 13)
        Me.Label277.TabIndex = 95
        Me.Label277.Text = "IVA/MVA Reduzido Saída :"
        '
        'txtCargaLiquidaVar
        '
        Me.txtCargaLiquidaVar.Location = New System.Drawing.Point(98, 400)
        Me.txtCargaLiquidaVar.Name = "txtCargaLiquidaVar"
        Me.txtCargaLiquidaVar.Size = New System.Drawing.Size(200, 20)
        Me.txtCargaLiquidaVar.TabIndex = 231
        Me.txtCargaLiquidaVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label276
        '
        Me.Label276.AutoSize = True
        Me.Label276.Location = New System.Drawing.Point(6, 407)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(95, 13)
        Me.Label276.TabIndex = 93
        Me.Label276.Text = "Carga Líquida :"
        '
        'txtCargaMediaVar
        '
        Me.txtCargaMediaVar.Location = New System.Drawing.Point(98, 377)
        Me.txtCargaMediaVar.Name = "txtCargaMediaVar"
        Me.txtCargaMediaVar.Size = New System.Drawing.Size(200, 20)
        Me.txtCargaMediaVar.TabIndex = 230
        Me.txtCargaMediaVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.Location = New System.Drawing.Point(7, 383)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(86, 13)
        Me.Label275.TabIndex = 91
        Me.Label275.Text = "Carga Média :"
        '
        'txtSaidaICMSAliqConsFinalReducao
        '
        Me.txtSaidaICMSAliqConsFinalReducao.Location = New System.Drawing.Point(231, 261)
        Me.txtSaidaICMSAliqConsFinalReducao.Name = "txtSaidaICMSAliqConsFinalReducao"
        Me.txtSaidaICMSAliqConsFinalReducao.Size = New System.Drawing.Size(66, 20)
        Me.txtSaidaICMSAliqConsFinalReducao.TabIndex = 225
        Me.txtSaidaICMSAliqConsFinalReducao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.Location = New System.Drawing.Point(7, 268)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(218, 13)
        Me.Label274.TabIndex = 89
        Me.Label274.Text = "Alíquota Redução Consumidor Final :"
        '
        'txtSaidaLeiICMSRE
        '
        Me.txtSaidaLeiICMSRE.Location = New System.Drawing.Point(487, 441)
        Me.txtSaidaLeiICMSRE.Name = "txtSaidaLeiICMSRE"
        Me.txtSaidaLeiICMSRE.Size = New System.Drawing.Size(114, 20)
        Me.txtSaidaLeiICMSRE.TabIndex = 255
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(313, 445)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(166, 13)
        Me.Label119.TabIndex = 88
        Me.Label119.Text = "Lei Regime Especial Saida :"
        '
        'txtSaidaICMSAliqECFRE
        '
        Me.txtSaidaICMSAliqECFRE.Location = New System.Drawing.Point(516, 419)
        Me.txtSaidaICMSAliqECFRE.Name = "txtSaidaICMSAliqECFRE"
        Me.txtSaidaICMSAliqECFRE.Size = New System.Drawing.Size(85, 20)
        Me.txtSaidaICMSAliqECFRE.TabIndex = 254
        Me.txtSaidaICMSAliqECFRE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCSTRE
        '
        Me.txtSaidaCSTRE.Location = New System.Drawing.Point(491, 397)
        Me.txtSaidaCSTRE.Name = "txtSaidaCSTRE"
        Me.txtSaidaCSTRE.Size = New System.Drawing.Size(110, 20)
        Me.txtSaidaCSTRE.TabIndex = 253
        Me.txtSaidaCSTRE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(313, 423)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(195, 13)
        Me.Label117.TabIndex = 85
        Me.Label117.Text = "Aliquota Regime Especial Saida :"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(313, 402)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(173, 13)
        Me.Label118.TabIndex = 84
        Me.Label118.Text = "CST Regime Especial Saida :"
        '
        'txtLeiBenefEspEntradaVar
        '
        Me.txtLeiBenefEspEntradaVar.Location = New System.Drawing.Point(498, 375)
        Me.txtLeiBenefEspEntradaVar.Name = "txtLeiBenefEspEntradaVar"
        Me.txtLeiBenefEspEntradaVar.Size = New System.Drawing.Size(103, 20)
        Me.txtLeiBenefEspEntradaVar.TabIndex = 252
        '
        'txtLeiICMSOpetIntVar
        '
        Me.txtLeiICMSOpetIntVar.Location = New System.Drawing.Point(404, 353)
        Me.txtLeiICMSOpetIntVar.Name = "txtLeiICMSOpetIntVar"
        Me.txtLeiICMSOpetIntVar.Size = New System.Drawing.Size(197, 20)
        Me.txtLeiICMSOpetIntVar.TabIndex = 251
        '
        'txtLeiICMSOpeIntFCPVar
        '
        Me.txtLeiICMSOpeIntFCPVar.Location = New System.Drawing.Point(426, 331)
        Me.txtLeiICMSOpeIntFCPVar.Name = "txtLeiICMSOpeIntFCPVar"
        Me.txtLeiICMSOpeIntFCPVar.Size = New System.Drawing.Size(175, 20)
        Me.txtLeiICMSOpeIntFCPVar.TabIndex = 250
        '
        'txtAliqBenefEspEntradaVar
        '
        Me.txtAliqBenefEspEntradaVar.Location = New System.Drawing.Point(517, 308)
        Me.txtAliqBenefEspEntradaVar.Name = "txtAliqBenefEspEntradaVar"
        Me.txtAliqBenefEspEntradaVar.Size = New System.Drawing.Size(85, 20)
        Me.txtAliqBenefEspEntradaVar.TabIndex = 249
        Me.txtAliqBenefEspEntradaVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqFinalOpenIntVar
        '
        Me.txtICMSAliqFinalOpenIntVar.Location = New System.Drawing.Point(459, 285)
        Me.txtICMSAliqFinalOpenIntVar.Name = "txtICMSAliqFinalOpenIntVar"
        Me.txtICMSAliqFinalOpenIntVar.Size = New System.Drawing.Size(142, 20)
        Me.txtICMSAliqFinalOpenIntVar.TabIndex = 248
        Me.txtICMSAliqFinalOpenIntVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducBenefEspEntradaVar
        '
        Me.txtICMSReducBenefEspEntradaVar.Location = New System.Drawing.Point(541, 263)
        Me.txtICMSReducBenefEspEntradaVar.Name = "txtICMSReducBenefEspEntradaVar"
        Me.txtICMSReducBenefEspEntradaVar.Size = New System.Drawing.Size(60, 20)
        Me.txtICMSReducBenefEspEntradaVar.TabIndex = 247
        Me.txtICMSReducBenefEspEntradaVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpenIntVar
        '
        Me.txtICMSReducOpenIntVar.Location = New System.Drawing.Point(460, 240)
        Me.txtICMSReducOpenIntVar.Name = "txtICMSReducOpenIntVar"
        Me.txtICMSReducOpenIntVar.Size = New System.Drawing.Size(141, 20)
        Me.txtICMSReducOpenIntVar.TabIndex = 246
        Me.txtICMSReducOpenIntVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqOpeIntFCPVar
        '
        Me.txtICMSAliqOpeIntFCPVar.Location = New System.Drawing.Point(458, 218)
        Me.txtICMSAliqOpeIntFCPVar.Name = "txtICMSAliqOpeIntFCPVar"
        Me.txtICMSAliqOpeIntFCPVar.Size = New System.Drawing.Size(143, 20)
        Me.txtICMSAliqOpeIntFCPVar.TabIndex = 245
        Me.txtICMSAliqOpeIntFCPVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqOpenIntVar
        '
        Me.txtICMSAliqOpenIntVar.Location = New System.Drawing.Point(433, 195)
        Me.txtICMSAliqOpenIntVar.Name = "txtICMSAliqOpenIntVar"
        Me.txtICMSAliqOpenIntVar.Size = New System.Drawing.Size(168, 20)
        Me.txtICMSAliqOpenIntVar.TabIndex = 244
        Me.txtICMSAliqOpenIntVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspEntradaVar
        '
        Me.txtCSTBenefEspEntradaVar.Location = New System.Drawing.Point(497, 171)
        Me.txtCSTBenefEspEntradaVar.Name = "txtCSTBenefEspEntradaVar"
        Me.txtCSTBenefEspEntradaVar.Size = New System.Drawing.Size(104, 20)
        Me.txtCSTBenefEspEntradaVar.TabIndex = 243
        Me.txtCSTBenefEspEntradaVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTVar
        '
        Me.txtCSTVar.Location = New System.Drawing.Point(405, 147)
        Me.txtCSTVar.Name = "txtCSTVar"
        Me.txtCSTVar.Size = New System.Drawing.Size(196, 20)
        Me.txtCSTVar.TabIndex = 242
        Me.txtCSTVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtArtigoVar
        '
        Me.txtArtigoVar.Location = New System.Drawing.Point(405, 124)
        Me.txtArtigoVar.Name = "txtArtigoVar"
        Me.txtArtigoVar.Size = New System.Drawing.Size(196, 20)
        Me.txtArtigoVar.TabIndex = 241
        Me.txtArtigoVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAAjustadoImpVar
        '
        Me.txtIVAAjustadoImpVar.Location = New System.Drawing.Point(488, 35)
        Me.txtIVAAjustadoImpVar.Name = "txtIVAAjustadoImpVar"
        Me.txtIVAAjustadoImpVar.Size = New System.Drawing.Size(114, 20)
        Me.txtIVAAjustadoImpVar.TabIndex = 237
        Me.txtIVAAjustadoImpVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAAjustadoVar
        '
        Me.txtIVAAjustadoVar.Location = New System.Drawing.Point(127, 491)
        Me.txtIVAAjustadoVar.Name = "txtIVAAjustadoVar"
        Me.txtIVAAjustadoVar.Size = New System.Drawing.Size(171, 20)
        Me.txtIVAAjustadoVar.TabIndex = 235
        Me.txtIVAAjustadoVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSValorPautaOpeIntVar
        '
        Me.txtICMSValorPautaOpeIntVar.Location = New System.Drawing.Point(136, 423)
        Me.txtICMSValorPautaOpeIntVar.Name = "txtICMSValorPautaOpeIntVar"
        Me.txtICMSValorPautaOpeIntVar.Size = New System.Drawing.Size(163, 20)
        Me.txtICMSValorPautaOpeIntVar.TabIndex = 232
        Me.txtICMSValorPautaOpeIntVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAOpeIntVar
        '
        Me.txtIVAOpeIntVar.Location = New System.Drawing.Point(120, 446)
        Me.txtIVAOpeIntVar.Name = "txtIVAOpeIntVar"
        Me.txtIVAOpeIntVar.Size = New System.Drawing.Size(179, 20)
        Me.txtIVAOpeIntVar.TabIndex = 233
        Me.txtIVAOpeIntVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiBenefEspSaida
        '
        Me.txtLeiBenefEspSaida.Location = New System.Drawing.Point(168, 354)
        Me.txtLeiBenefEspSaida.Name = "txtLeiBenefEspSaida"
        Me.txtLeiBenefEspSaida.Size = New System.Drawing.Size(131, 20)
        Me.txtLeiBenefEspSaida.TabIndex = 229
        '
        'txtSaidaLeiICMS
        '
        Me.txtSaidaLeiICMS.Location = New System.Drawing.Point(83, 331)
        Me.txtSaidaLeiICMS.Name = "txtSaidaLeiICMS"
        Me.txtSaidaLeiICMS.Size = New System.Drawing.Size(216, 20)
        Me.txtSaidaLeiICMS.TabIndex = 228
        '
        'txtSaidaLeiICMSFCP
        '
        Me.txtSaidaLeiICMSFCP.Location = New System.Drawing.Point(113, 308)
        Me.txtSaidaLeiICMSFCP.Name = "txtSaidaLeiICMSFCP"
        Me.txtSaidaLeiICMSFCP.Size = New System.Drawing.Size(186, 20)
        Me.txtSaidaLeiICMSFCP.TabIndex = 227
        '
        'txtAliqBenefEspSaida
        '
        Me.txtAliqBenefEspSaida.Location = New System.Drawing.Point(198, 285)
        Me.txtAliqBenefEspSaida.Name = "txtAliqBenefEspSaida"
        Me.txtAliqBenefEspSaida.Size = New System.Drawing.Size(101, 20)
        Me.txtAliqBenefEspSaida.TabIndex = 226
        Me.txtAliqBenefEspSaida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqECF
        '
        Me.txtSaidaICMSAliqECF.Location = New System.Drawing.Point(207, 238)
        Me.txtSaidaICMSAliqECF.Name = "txtSaidaICMSAliqECF"
        Me.txtSaidaICMSAliqECF.Size = New System.Drawing.Size(91, 20)
        Me.txtSaidaICMSAliqECF.TabIndex = 224
        Me.txtSaidaICMSAliqECF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqReducaoBenefEsp
        '
        Me.txtSaidaICMSAliqReducaoBenefEsp.Location = New System.Drawing.Point(225, 215)
        Me.txtSaidaICMSAliqReducaoBenefEsp.Name = "txtSaidaICMSAliqReducaoBenefEsp"
        Me.txtSaidaICMSAliqReducaoBenefEsp.Size = New System.Drawing.Size(72, 20)
        Me.txtSaidaICMSAliqReducaoBenefEsp.TabIndex = 223
        Me.txtSaidaICMSAliqReducaoBenefEsp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqReducao
        '
        Me.txtSaidaICMSAliqReducao.Location = New System.Drawing.Point(167, 193)
        Me.txtSaidaICMSAliqReducao.Name = "txtSaidaICMSAliqReducao"
        Me.txtSaidaICMSAliqReducao.Size = New System.Drawing.Size(130, 20)
        Me.txtSaidaICMSAliqReducao.TabIndex = 222
        Me.txtSaidaICMSAliqReducao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqFCP
        '
        Me.txtSaidaICMSAliqFCP.Location = New System.Drawing.Point(136, 171)
        Me.txtSaidaICMSAliqFCP.Name = "txtSaidaICMSAliqFCP"
        Me.txtSaidaICMSAliqFCP.Size = New System.Drawing.Size(162, 20)
        Me.txtSaidaICMSAliqFCP.TabIndex = 221
        Me.txtSaidaICMSAliqFCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliq
        '
        Me.txtSaidaICMSAliq.Location = New System.Drawing.Point(114, 149)
        Me.txtSaidaICMSAliq.Name = "txtSaidaICMSAliq"
        Me.txtSaidaICMSAliq.Size = New System.Drawing.Size(184, 20)
        Me.txtSaidaICMSAliq.TabIndex = 220
        Me.txtSaidaICMSAliq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCSTECF
        '
        Me.txtSaidaCSTECF.Location = New System.Drawing.Point(183, 104)
        Me.txtSaidaCSTECF.Name = "txtSaidaCSTECF"
        Me.txtSaidaCSTECF.Size = New System.Drawing.Size(115, 20)
        Me.txtSaidaCSTECF.TabIndex = 218
        Me.txtSaidaCSTECF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspSaida
        '
        Me.txtCSTBenefEspSaida.Location = New System.Drawing.Point(181, 59)
        Me.txtCSTBenefEspSaida.Name = "txtCSTBenefEspSaida"
        Me.txtCSTBenefEspSaida.Size = New System.Drawing.Size(117, 20)
        Me.txtCSTBenefEspSaida.TabIndex = 216
        Me.txtCSTBenefEspSaida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCST
        '
        Me.txtSaidaCST.Location = New System.Drawing.Point(97, 14)
        Me.txtSaidaCST.Name = "txtSaidaCST"
        Me.txtSaidaCST.Size = New System.Drawing.Size(201, 20)
        Me.txtSaidaCST.TabIndex = 214
        Me.txtSaidaCST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(315, 379)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(171, 13)
        Me.Label89.TabIndex = 55
        Me.Label89.Text = "Lei Benef/Especial Entrada :"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(313, 358)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(80, 13)
        Me.Label90.TabIndex = 54
        Me.Label90.Text = "Lei Entrada :"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(313, 335)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(107, 13)
        Me.Label91.TabIndex = 53
        Me.Label91.Text = "Lei FCP Entrada :"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(313, 312)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(200, 13)
        Me.Label92.TabIndex = 52
        Me.Label92.Text = "Aliquota Benef/Especial Entrada :"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(313, 289)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(140, 13)
        Me.Label93.TabIndex = 51
        Me.Label93.Text = "Aliquota Final Entrada :"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(313, 268)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(225, 13)
        Me.Label94.TabIndex = 50
        Me.Label94.Text = "Redução BC Benef/Especial Entrada :"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(313, 246)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(134, 13)
        Me.Label95.TabIndex = 49
        Me.Label95.Text = "Redução BC Entrada :"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(313, 224)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(136, 13)
        Me.Label96.TabIndex = 48
        Me.Label96.Text = "Aliquota FCP Entrada :"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(313, 201)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(109, 13)
        Me.Label97.TabIndex = 47
        Me.Label97.Text = "Aliquota Entrada :"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(313, 178)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(178, 13)
        Me.Label98.TabIndex = 46
        Me.Label98.Text = "CST Benef/Especial Entrada :"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(313, 154)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(87, 13)
        Me.Label99.TabIndex = 45
        Me.Label99.Text = "CST Entrada :"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(313, 128)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(84, 13)
        Me.Label100.TabIndex = 44
        Me.Label100.Text = "Artigo Saida :"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(313, 38)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(170, 13)
        Me.Label101.TabIndex = 43
        Me.Label101.Text = "IVA/MVA Importação Saida :"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(7, 495)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(120, 13)
        Me.Label102.TabIndex = 42
        Me.Label102.Text = "IVA/MVA Ajustado :"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(8, 428)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(117, 13)
        Me.Label103.TabIndex = 41
        Me.Label103.Text = "Valor Pauta Saida :"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(7, 451)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(103, 13)
        Me.Label104.TabIndex = 40
        Me.Label104.Text = "IVA/MVA Saida :"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(7, 359)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(159, 13)
        Me.Label105.TabIndex = 39
        Me.Label105.Text = "Lei Benef/Especial Saida :"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(7, 335)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(68, 13)
        Me.Label106.TabIndex = 38
        Me.Label106.Text = "Lei Saida :"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(7, 313)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(95, 13)
        Me.Label107.TabIndex = 37
    End Sub
End Class
