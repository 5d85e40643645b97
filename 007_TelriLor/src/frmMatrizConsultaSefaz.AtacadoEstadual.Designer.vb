Partial Class frmMatrizConsultaSefaz
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'GroupAtacadoEst
        '
        Me.GroupAtacadoEst.Controls.Add(Me.txtAliqBenefEspEntradaAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtICMSAliqFinalOpeIntAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtICMSReducBenefEspEntradaAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtICMSReducOpeIntAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtICMSAliqOpeIntFCPAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtICMSAliqOpeIntAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtCSTBenefEspEntradaAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtCSTAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtArtigoAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtIVAAjustadoImpAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtIVAAjustadoAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtICMSValorPautaOpeIntAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtIVAOpeIntAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtLeiBenefEspSaida2)
        Me.GroupAtacadoEst.Controls.Add(Me.txtSaidaLeiICMS2)
        Me.GroupAtacadoEst.Controls.Add(Me.txtSaidaLeiICMSFCP2)
        Me.GroupAtacadoEst.Controls.Add(Me.txtAliqBenefEspSaida2)
        Me.GroupAtacadoEst.Controls.Add(Me.txtSaidaICMSAliqECF2)
        Me.GroupAtacadoEst.Controls.Add(Me.txtSaidaICMSAliqReducaoBenefEsp2)
        Me.GroupAtacadoEst.Controls.Add(Me.txtSaidaICMSAliqReducao2)
        Me.GroupAtacadoEst.Controls.Add(Me.txtSaidaICMSAliqFCP2)
        Me.GroupAtacadoEst.Controls.Add(Me.txtSaidaICMSAliq2)
        Me.GroupAtacadoEst.Controls.Add(Me.txtSaidaCSTECF2)
        Me.GroupAtacadoEst.Controls.Add(Me.txtCSTBenefEspSaida2)
        Me.GroupAtacadoEst.Controls.Add(Me.txtSaidaCST2)
        Me.GroupAtacadoEst.Controls.Add(Me.Label61)
        Me.GroupAtacadoEst.Controls.Add(Me.Label62)
        Me.GroupAtacadoEst.Controls.Add(Me.Label63)
        Me.GroupAtacadoEst.Controls.Add(Me.Label64)
        Me.GroupAtacadoEst.Controls.Add(Me.Label65)
        Me.GroupAtacadoEst.Controls.Add(Me.Label66)
        Me.GroupAtacadoEst.Controls.Add(Me.Label67)
        Me.GroupAtacadoEst.Controls.Add(Me.Label68)
        Me.GroupAtacadoEst.Controls.Add(Me.Label69)
        Me.GroupAtacadoEst.Controls.Add(Me.Label70)
        Me.GroupAtacadoEst.Controls.Add(Me.Label71)
        Me.GroupAtacadoEst.Controls.Add(Me.Label72)
        Me.GroupAtacadoEst.Controls.Add(Me.Label73)
        Me.GroupAtacadoEst.Controls.Add(Me.Label74)
        Me.GroupAtacadoEst.Controls.Add(Me.Label75)
        Me.GroupAtacadoEst.Controls.Add(Me.Label76)
        Me.GroupAtacadoEst.Controls.Add(Me.Label77)
        Me.GroupAtacadoEst.Controls.Add(Me.Label78)
        Me.GroupAtacadoEst.Controls.Add(Me.Label79)
        Me.GroupAtacadoEst.Controls.Add(Me.Label80)
        Me.GroupAtacadoEst.Controls.Add(Me.Label81)
        Me.GroupAtacadoEst.Controls.Add(Me.Label82)
        Me.GroupAtacadoEst.Controls.Add(Me.Label83)
        Me.GroupAtacadoEst.Controls.Add(Me.Label84)
        Me.GroupAtacadoEst.Controls.Add(Me.Label85)
        Me.GroupAtacadoEst.Controls.Add(Me.Label86)
        Me.GroupAtacadoEst.Controls.Add(Me.Label87)
        Me.GroupAtacadoEst.Controls.Add(Me.Label88)
        Me.GroupAtacadoEst.Location = New System.Drawing.Point(612, 6)
        Me.GroupAtacadoEst.Name = "GroupAtacadoEst"
        Me.GroupAtacadoEst.Size = New System.Drawing.Size(607, 522)
        Me.GroupAtacadoEst.TabIndex = 152
        Me.GroupAtacadoEst.TabStop = False
        Me.GroupAtacadoEst.Text = "Estadual"
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.Location = New System.Drawing.Point(10, 141)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(240, 13)
        Me.Label290.TabIndex = 173
        Me.Label290.Text = "CST Consumidor ECF Saída Cód. Benef :"
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Location = New System.Drawing.Point(9, 96)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(230, 13)
        Me.Label289.TabIndex = 172
        Me.Label289.Text = "CST Benef/Esp Saída Cód. Benefício :"
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.Location = New System.Drawing.Point(9, 50)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(166, 13)
        Me.Label288.TabIndex = 171
        Me.Label288.Text = "CST Saída Cód. Benefício :"
        '
        'txtSaidaCSTECF2_cBenef
        '
        Me.txtSaidaCSTECF2_cBenef.Location = New System.Drawing.Point(256, 134)
        Me.txtSaidaCSTECF2_cBenef.Name = "txtSaidaCSTECF2_cBenef"
        Me.txtSaidaCSTECF2_cBenef.Size = New System.Drawing.Size(39, 20)
        Me.txtSaidaCSTECF2_cBenef.TabIndex = 137
        Me.txtSaidaCSTECF2_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspSaida2_cBenef
        '
        Me.txtCSTBenefEspSaida2_cBenef.Location = New System.Drawing.Point(244, 89)
        Me.txtCSTBenefEspSaida2_cBenef.Name = "txtCSTBenefEspSaida2_cBenef"
        Me.txtCSTBenefEspSaida2_cBenef.Size = New System.Drawing.Size(51, 20)
        Me.txtCSTBenefEspSaida2_cBenef.TabIndex = 135
        Me.txtCSTBenefEspSaida2_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCST2_cBenef
        '
        Me.txtSaidaCST2_cBenef.Location = New System.Drawing.Point(225, 44)
        Me.txtSaidaCST2_cBenef.Name = "txtSaidaCST2_cBenef"
        Me.txtSaidaCST2_cBenef.Size = New System.Drawing.Size(70, 20)
        Me.txtSaidaCST2_cBenef.TabIndex = 133
        Me.txtSaidaCST2_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAReduzidoAjustadoAtc7
        '
        Me.txtIVAReduzidoAjustadoAtc7.Location = New System.Drawing.Point(538, 139)
        Me.txtIVAReduzidoAjustadoAtc7.Name = "txtIVAReduzidoAjustadoAtc7"
        Me.txtIVAReduzidoAjustadoAtc7.Size = New System.Drawing.Size(63, 20)
        Me.txtIVAReduzidoAjustadoAtc7.TabIndex = 158
        Me.txtIVAReduzidoAjustadoAtc7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAAjustadoAtc7
        '
        Me.txtIVAAjustadoAtc7.Location = New System.Drawing.Point(478, 115)
        Me.txtIVAAjustadoAtc7.Name = "txtIVAAjustadoAtc7"
        Me.txtIVAAjustadoAtc7.Size = New System.Drawing.Size(124, 20)
        Me.txtIVAAjustadoAtc7.TabIndex = 157
        Me.txtIVAAjustadoAtc7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAReduzidoImpAtc
        '
        Me.txtIVAReduzidoImpAtc.Location = New System.Drawing.Point(538, 91)
        Me.txtIVAReduzidoImpAtc.Name = "txtIVAReduzidoImpAtc"
        Me.txtIVAReduzidoImpAtc.Size = New System.Drawing.Size(63, 20)
        Me.txtIVAReduzidoImpAtc.TabIndex = 156
        Me.txtIVAReduzidoImpAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.Location = New System.Drawing.Point(307, 145)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(226, 13)
        Me.Label273.TabIndex = 96
        Me.Label273.Text = "IVA/MVA Ajustado Reduzido Saída 7 :"
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Location = New System.Drawing.Point(307, 121)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(169, 13)
        Me.Label272.TabIndex = 95
        Me.Label272.Text = "IVA/MVA Ajustado Saída 7 :"
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.Location = New System.Drawing.Point(307, 97)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(229, 13)
        Me.Label271.TabIndex = 94
        Me.Label271.Text = "IVA/MVA Importação Reduzido Saída :"
        '
        'txtIVAReduzidoAjustadoAtc
        '
        Me.txtIVAReduzidoAjustadoAtc.Location = New System.Drawing.Point(528, 44)
        Me.txtIVAReduzidoAjustadoAtc.Name = "txtIVAReduzidoAjustadoAtc"
        Me.txtIVAReduzidoAjustadoAtc.Size = New System.Drawing.Size(73, 20)
        Me.txtIVAReduzidoAjustadoAtc.TabIndex = 154
        Me.txtIVAReduzidoAjustadoAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.Location = New System.Drawing.Point(307, 49)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(215, 13)
        Me.Label270.TabIndex = 92
        Me.Label270.Text = "IVA/MVA Ajustado Reduzido Saída :"
        '
        'txtIVAReduzidoAtc
        '
        Me.txtIVAReduzidoAtc.Location = New System.Drawing.Point(178, 492)
        Me.txtIVAReduzidoAtc.Name = "txtIVAReduzidoAtc"
        Me.txtIVAReduzidoAtc.Size = New System.Drawing.Size(117, 20)
        Me.txtIVAReduzidoAtc.TabIndex = 152
        Me.txtIVAReduzidoAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Location = New System.Drawing.Point(9, 497)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(170, 13)
        Me.Label269.TabIndex = 90
        Me.Label269.Text = "IVA / MVA Reduzido Saída :"
        '
        'txtCargaLiquidaAtc
        '
        Me.txtCargaLiquidaAtc.Location = New System.Drawing.Point(103, 421)
        Me.txtCargaLiquidaAtc.Name = "txtCargaLiquidaAtc"
        Me.txtCargaLiquidaAtc.Size = New System.Drawing.Size(193, 20)
        Me.txtCargaLiquidaAtc.TabIndex = 149
        Me.txtCargaLiquidaAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Location = New System.Drawing.Point(9, 424)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(95, 13)
        Me.Label268.TabIndex = 88
        Me.Label268.Text = "Carga Líquida :"
        '
        'txtCargaMediaAtc
        '
        Me.txtCargaMediaAtc.Location = New System.Drawing.Point(94, 398)
        Me.txtCargaMediaAtc.Name = "txtCargaMediaAtc"
        Me.txtCargaMediaAtc.Size = New System.Drawing.Size(203, 20)
        Me.txtCargaMediaAtc.TabIndex = 148
        Me.txtCargaMediaAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.Location = New System.Drawing.Point(9, 401)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(86, 13)
        Me.Label267.TabIndex = 86
        Me.Label267.Text = "Carga Média :"
        '
        'txtSaidaICMSAliqConsFinalReducao2
        '
        Me.txtSaidaICMSAliqConsFinalReducao2.Location = New System.Drawing.Point(225, 303)
        Me.txtSaidaICMSAliqConsFinalReducao2.Name = "txtSaidaICMSAliqConsFinalReducao2"
        Me.txtSaidaICMSAliqConsFinalReducao2.Size = New System.Drawing.Size(73, 20)
        Me.txtSaidaICMSAliqConsFinalReducao2.TabIndex = 144
        Me.txtSaidaICMSAliqConsFinalReducao2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label256
        '
        Me.Label256.AutoSize = True
        Me.Label256.Location = New System.Drawing.Point(9, 308)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(218, 13)
        Me.Label256.TabIndex = 84
        Me.Label256.Text = "Alíquota Consumidor Final Redução :"
        '
        'txtLeiBenefEspEntradaAtc
        '
        Me.txtLeiBenefEspEntradaAtc.Location = New System.Drawing.Point(485, 424)
        Me.txtLeiBenefEspEntradaAtc.Name = "txtLeiBenefEspEntradaAtc"
        Me.txtLeiBenefEspEntradaAtc.Size = New System.Drawing.Size(116, 20)
        Me.txtLeiBenefEspEntradaAtc.TabIndex = 170
        '
        'txtLeiICMSOpetIntAtc
        '
        Me.txtLeiICMSOpetIntAtc.Location = New System.Drawing.Point(393, 400)
        Me.txtLeiICMSOpetIntAtc.Name = "txtLeiICMSOpetIntAtc"
        Me.txtLeiICMSOpetIntAtc.Size = New System.Drawing.Size(209, 20)
        Me.txtLeiICMSOpetIntAtc.TabIndex = 169
        '
        'txtLeiICMSOpeIntFCPAtc
        '
        Me.txtLeiICMSOpeIntFCPAtc.Location = New System.Drawing.Point(421, 376)
        Me.txtLeiICMSOpeIntFCPAtc.Name = "txtLeiICMSOpeIntFCPAtc"
        Me.txtLeiICMSOpeIntFCPAtc.Size = New System.Drawing.Size(181, 20)
        Me.txtLeiICMSOpeIntFCPAtc.TabIndex = 168
        '
        'txtAliqBenefEspEntradaAtc
        '
        Me.txtAliqBenefEspEntradaAtc.Location = New System.Drawing.Point(513, 353)
        Me.txtAliqBenefEspEntradaAtc.Name = "txtAliqBenefEspEntradaAtc"
        Me.txtAliqBenefEspEntradaAtc.Size = New System.Drawing.Size(88, 20)
        Me.txtAliqBenefEspEntradaAtc.TabIndex = 167
        Me.txtAliqBenefEspEntradaAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqFinalOpeIntAtc
        '
        Me.txtICMSAliqFinalOpeIntAtc.Location = New System.Drawing.Point(453, 330)
        Me.txtICMSAliqFinalOpeIntAtc.Name = "txtICMSAliqFinalOpeIntAtc"
        Me.txtICMSAliqFinalOpeIntAtc.Size = New System.Drawing.Size(148, 20)
        Me.txtICMSAliqFinalOpeIntAtc.TabIndex = 166
        Me.txtICMSAliqFinalOpeIntAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducBenefEspEntradaAtc
        '
        Me.txtICMSReducBenefEspEntradaAtc.Location = New System.Drawing.Point(538, 307)
        Me.txtICMSReducBenefEspEntradaAtc.Name = "txtICMSReducBenefEspEntradaAtc"
        Me.txtICMSReducBenefEspEntradaAtc.Size = New System.Drawing.Size(63, 20)
        Me.txtICMSReducBenefEspEntradaAtc.TabIndex = 165
        Me.txtICMSReducBenefEspEntradaAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeIntAtc
        '
        Me.txtICMSReducOpeIntAtc.Location = New System.Drawing.Point(447, 283)
        Me.txtICMSReducOpeIntAtc.Name = "txtICMSReducOpeIntAtc"
        Me.txtICMSReducOpeIntAtc.Size = New System.Drawing.Size(154, 20)
        Me.txtICMSReducOpeIntAtc.TabIndex = 164
        Me.txtICMSReducOpeIntAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqOpeIntFCPAtc
        '
        Me.txtICMSAliqOpeIntFCPAtc.Location = New System.Drawing.Point(447, 259)
        Me.txtICMSAliqOpeIntFCPAtc.Name = "txtICMSAliqOpeIntFCPAtc"
        Me.txtICMSAliqOpeIntFCPAtc.Size = New System.Drawing.Size(154, 20)
        Me.txtICMSAliqOpeIntFCPAtc.TabIndex = 163
        Me.txtICMSAliqOpeIntFCPAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqOpeIntAtc
        '
        Me.txtICMSAliqOpeIntAtc.Location = New System.Drawing.Point(422, 235)
        Me.txtICMSAliqOpeIntAtc.Name = "txtICMSAliqOpeIntAtc"
        Me.txtICMSAliqOpeIntAtc.Size = New System.Drawing.Size(179, 20)
        Me.txtICMSAliqOpeIntAtc.TabIndex = 162
        Me.txtICMSAliqOpeIntAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspEntradaAtc
        '
        Me.txtCSTBenefEspEntradaAtc.Location = New System.Drawing.Point(491, 211)
        Me.txtCSTBenefEspEntradaAtc.Name = "txtCSTBenefEspEntradaAtc"
        Me.txtCSTBenefEspEntradaAtc.Size = New System.Drawing.Size(110, 20)
        Me.txtCSTBenefEspEntradaAtc.TabIndex = 161
        Me.txtCSTBenefEspEntradaAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTAtc
        '
        Me.txtCSTAtc.Location = New System.Drawing.Point(396, 187)
        Me.txtCSTAtc.Name = "txtCSTAtc"
        Me.txtCSTAtc.Size = New System.Drawing.Size(206, 20)
        Me.txtCSTAtc.TabIndex = 160
        Me.txtCSTAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtArtigoAtc
        '
        Me.txtArtigoAtc.Location = New System.Drawing.Point(397, 162)
        Me.txtArtigoAtc.Name = "txtArtigoAtc"
        Me.txtArtigoAtc.Size = New System.Drawing.Size(204, 20)
        Me.txtArtigoAtc.TabIndex = 159
        Me.txtArtigoAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAAjustadoImpAtc
        '
        Me.txtIVAAjustadoImpAtc.Location = New System.Drawing.Point(478, 68)
        Me.txtIVAAjustadoImpAtc.Name = "txtIVAAjustadoImpAtc"
        Me.txtIVAAjustadoImpAtc.Size = New System.Drawing.Size(124, 20)
        Me.txtIVAAjustadoImpAtc.TabIndex = 155
        Me.txtIVAAjustadoImpAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAAjustadoAtc
        '
        Me.txtIVAAjustadoAtc.Location = New System.Drawing.Point(469, 21)
        Me.txtIVAAjustadoAtc.Name = "txtIVAAjustadoAtc"
        Me.txtIVAAjustadoAtc.Size = New System.Drawing.Size(133, 20)
        Me.txtIVAAjustadoAtc.TabIndex = 153
        Me.txtIVAAjustadoAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSValorPautaOpeIntAtc
        '
        Me.txtICMSValorPautaOpeIntAtc.Location = New System.Drawing.Point(131, 444)
        Me.txtICMSValorPautaOpeIntAtc.Name = "txtICMSValorPautaOpeIntAtc"
        Me.txtICMSValorPautaOpeIntAtc.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSValorPautaOpeIntAtc.TabIndex = 150
        Me.txtICMSValorPautaOpeIntAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAOpeIntAtc
        '
        Me.txtIVAOpeIntAtc.Location = New System.Drawing.Point(117, 468)
        Me.txtIVAOpeIntAtc.Name = "txtIVAOpeIntAtc"
        Me.txtIVAOpeIntAtc.Size = New System.Drawing.Size(179, 20)
        Me.txtIVAOpeIntAtc.TabIndex = 151
        Me.txtIVAOpeIntAtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiBenefEspSaida2
        '
        Me.txtLeiBenefEspSaida2.Location = New System.Drawing.Point(167, 375)
        Me.txtLeiBenefEspSaida2.Name = "txtLeiBenefEspSaida2"
        Me.txtLeiBenefEspSaida2.Size = New System.Drawing.Size(131, 20)
        Me.txtLeiBenefEspSaida2.TabIndex = 147
        '
        'txtSaidaLeiICMS2
        '
        Me.txtSaidaLeiICMS2.Location = New System.Drawing.Point(87, 351)
        Me.txtSaidaLeiICMS2.Name = "txtSaidaLeiICMS2"
        Me.txtSaidaLeiICMS2.Size = New System.Drawing.Size(212, 20)
        Me.txtSaidaLeiICMS2.TabIndex = 146
        '
        'txtSaidaLeiICMSFCP2
        '
        Me.txtSaidaLeiICMSFCP2.Location = New System.Drawing.Point(112, 327)
        Me.txtSaidaLeiICMSFCP2.Name = "txtSaidaLeiICMSFCP2"
        Me.txtSaidaLeiICMSFCP2.Size = New System.Drawing.Size(186, 20)
        Me.txtSaidaLeiICMSFCP2.TabIndex = 145
        '
        'txtAliqBenefEspSaida2
        '
        Me.txtAliqBenefEspSaida2.Location = New System.Drawing.Point(197, 279)
        Me.txtAliqBenefEspSaida2.Name = "txtAliqBenefEspSaida2"
        Me.txtAliqBenefEspSaida2.Size = New System.Drawing.Size(101, 20)
        Me.txtAliqBenefEspSaida2.TabIndex = 143
        Me.txtAliqBenefEspSaida2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqECF2
        '
        Me.txtSaidaICMSAliqECF2.Location = New System.Drawing.Point(212, 255)
        Me.txtSaidaICMSAliqECF2.Name = "txtSaidaICMSAliqECF2"
        Me.txtSaidaICMSAliqECF2.Size = New System.Drawing.Size(86, 20)
        Me.txtSaidaICMSAliqECF2.TabIndex = 142
        Me.txtSaidaICMSAliqECF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqReducaoBenefEsp2
        '
        Me.txtSaidaICMSAliqReducaoBenefEsp2.Location = New System.Drawing.Point(225, 230)
        Me.txtSaidaICMSAliqReducaoBenefEsp2.Name = "txtSaidaICMSAliqReducaoBenefEsp2"
        Me.txtSaidaICMSAliqReducaoBenefEsp2.Size = New System.Drawing.Size(72, 20)
        Me.txtSaidaICMSAliqReducaoBenefEsp2.TabIndex = 141
        Me.txtSaidaICMSAliqReducaoBenefEsp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqReducao2
        '
        Me.txtSaidaICMSAliqReducao2.Location = New System.Drawing.Point(166, 207)
        Me.txtSaidaICMSAliqReducao2.Name = "txtSaidaICMSAliqReducao2"
        Me.txtSaidaICMSAliqReducao2.Size = New System.Drawing.Size(131, 20)
        Me.txtSaidaICMSAliqReducao2.TabIndex = 140
        Me.txtSaidaICMSAliqReducao2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqFCP2
        '
        Me.txtSaidaICMSAliqFCP2.Location = New System.Drawing.Point(136, 183)
        Me.txtSaidaICMSAliqFCP2.Name = "txtSaidaICMSAliqFCP2"
        Me.txtSaidaICMSAliqFCP2.Size = New System.Drawing.Size(162, 20)
        Me.txtSaidaICMSAliqFCP2.TabIndex = 139
        Me.txtSaidaICMSAliqFCP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliq2
        '
        Me.txtSaidaICMSAliq2.Location = New System.Drawing.Point(114, 159)
        Me.txtSaidaICMSAliq2.Name = "txtSaidaICMSAliq2"
        Me.txtSaidaICMSAliq2.Size = New System.Drawing.Size(181, 20)
        Me.txtSaidaICMSAliq2.TabIndex = 138
        Me.txtSaidaICMSAliq2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCSTECF2
        '
        Me.txtSaidaCSTECF2.Location = New System.Drawing.Point(176, 111)
        Me.txtSaidaCSTECF2.Name = "txtSaidaCSTECF2"
        Me.txtSaidaCSTECF2.Size = New System.Drawing.Size(120, 20)
        Me.txtSaidaCSTECF2.TabIndex = 136
        Me.txtSaidaCSTECF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspSaida2
        '
        Me.txtCSTBenefEspSaida2.Location = New System.Drawing.Point(178, 67)
        Me.txtCSTBenefEspSaida2.Name = "txtCSTBenefEspSaida2"
        Me.txtCSTBenefEspSaida2.Size = New System.Drawing.Size(117, 20)
        Me.txtCSTBenefEspSaida2.TabIndex = 134
        Me.txtCSTBenefEspSaida2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCST2
        '
        Me.txtSaidaCST2.Location = New System.Drawing.Point(87, 21)
        Me.txtSaidaCST2.Name = "txtSaidaCST2"
        Me.txtSaidaCST2.Size = New System.Drawing.Size(209, 20)
        Me.txtSaidaCST2.TabIndex = 132
        Me.txtSaidaCST2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(307, 429)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(171, 13)
        Me.Label61.TabIndex = 55
        Me.Label61.Text = "Lei Benef/Especial Entrada :"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(307, 405)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(80, 13)
        Me.Label62.TabIndex = 54
        Me.Label62.Text = "Lei Entrada :"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(307, 381)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(107, 13)
        Me.Label63.TabIndex = 53
        Me.Label63.Text = "Lei FCP Entrada :"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(307, 356)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(200, 13)
        Me.Label64.TabIndex = 52
        Me.Label64.Text = "Aliquota Benef/Especial Entrada :"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(307, 333)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(140, 13)
        Me.Label65.TabIndex = 51
        Me.Label65.Text = "Aliquota Final Entrada :"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(307, 309)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(225, 13)
        Me.Label66.TabIndex = 50
        Me.Label66.Text = "Redução BC Benef/Especial Entrada :"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(307, 287)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(134, 13)
        Me.Label67.TabIndex = 49
        Me.Label67.Text = "Redução BC Entrada :"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(307, 264)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(136, 13)
        Me.Label68.TabIndex = 48
        Me.Label68.Text = "Aliquota FCP Entrada :"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(307, 240)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(109, 13)
        Me.Label69.TabIndex = 47
        Me.Label69.Text = "Aliquota Entrada :"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(307, 217)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(178, 13)
        Me.Label70.TabIndex = 46
        Me.Label70.Text = "CST Benef/Especial Entrada :"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(307, 193)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(87, 13)
        Me.Label71.TabIndex = 45
        Me.Label71.Text = "CST Entrada :"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(307, 169)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(84, 13)
        Me.Label72.TabIndex = 44
        Me.Label72.Text = "Artigo Saida :"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(307, 72)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(170, 13)
        Me.Label73.TabIndex = 43
        Me.Label73.Text = "IVA/MVA Importação Saida :"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(307, 26)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(156, 13)
        Me.Label74.TabIndex = 42
        Me.Label74.Text = "IVA/MVA Ajustado Saida :"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(9, 449)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(117, 13)
        Me.Label75.TabIndex = 41
        Me.Label75.Text = "Valor Pauta Saida :"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(9, 473)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(103, 13)
        Me.Label76.TabIndex = 40
        Me.Label76.Text = "IVA/MVA Saida :"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(9, 377)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(159, 13)
        Me.Label77.TabIndex = 39
        Me.Label77.Text = "Lei Benef/Especial Saida :"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(9, 355)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(68, 13)
        Me.Label78.TabIndex = 38
        Me.Label78.Text = "Lei Saida :"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(9, 332)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(95, 13)
        Me.Label79.TabIndex = 37
        Me.Label79.Text = "Lei FCP Saida :"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(9, 285)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(188, 13)
        Me.Label80.TabIndex = 36
        Me.Label80.Text = "Aliquota Benef/Especial Saida :"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(9, 261)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(197, 13)
        Me.Label81.TabIndex = 35
        Me.Label81.Text = "Alíquota Consumidor ECF Saída :"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(9, 237)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(213, 13)
        Me.Label82.TabIndex = 34
        Me.Label82.Text = "Redução BC Benef/Especial Saida :"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(9, 213)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(154, 13)
        Me.Label83.TabIndex = 33
        Me.Label83.Text = "Aliquota Redução Saída :"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(9, 189)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(124, 13)
        Me.Label84.TabIndex = 32
        Me.Label84.Text = "Aliquota FCP Saida :"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(9, 165)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(97, 13)
        Me.Label85.TabIndex = 31
        Me.Label85.Text = "Aliquota Saida :"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(9, 118)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(171, 13)
        Me.Label86.TabIndex = 30
        Me.Label86.Text = "CST Consumidor ECF Saida :"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(9, 74)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(166, 13)
        Me.Label87.TabIndex = 29
        Me.Label87.Text = "CST Benef/Especial Saida :"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(9, 26)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(77, 13)
        Me.Label88.TabIndex = 28
        Me.Label88.Text = "CST Saída :"
        '
        'TabVarejo
        '
        Me.TabVarejo.BackColor = System.Drawing.Color.LightCyan
        Me.TabVarejo.Controls.Add(Me.GroupVarejoInter)
        Me.TabVarejo.Controls.Add(Me.GroupVarejoEst)
        Me.TabVarejo.Location = New System.Drawing.Point(4, 22)
        Me.TabVarejo.Name = "TabVarejo"
        Me.TabVarejo.Size = New System.Drawing.Size(1225, 534)
        Me.TabVarejo.TabIndex = 2
        Me.TabVarejo.Text = "Varejo"
        Me.TabVarejo.UseVisualStyleBackColor = True
        '
        'GroupVarejoInter
        '
        Me.GroupVarejoInter.Controls.Add(Me.Label292)
        Me.GroupVarejoInter.Controls.Add(Me.Label291)
        Me.GroupVarejoInter.Controls.Add(Me.txtCSTBenefEspSaidaInterEst_cBenef)
        Me.GroupVarejoInter.Controls.Add(Me.txtSaidaCSTInterEst_cBenef)
        Me.GroupVarejoInter.Controls.Add(Me.txtLeiBenefEspSaidaInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtAliqBenefEspSaidaInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtCSTBenefEspSaidaInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtSaidaCSTInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtSaidaLeiICMSREInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtSaidaCSTREInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtSaidaICMSAliqECFREInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.Label257)
        Me.GroupVarejoInter.Controls.Add(Me.Label258)
        Me.GroupVarejoInter.Controls.Add(Me.Label259)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducOpeInterVarReduc6InterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducOpeInterVarAliq6InterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducOpeInterVarReduc5InterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducOpeInterVarAliq5InterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducOpeInterVarReduc4InterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducOpeInterVarAliq4InterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducOpeInterVarReduc3InterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducOpeInterVarAliq3InterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducOpeInterVarReduc2InterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducOpeInterVarAliq2InterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducOpeInterVarReduc1InterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducOpeInterVarAliq1InterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtLeiBenefEspEntradaVarInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtLeiICMSOpetIntFCPVarInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtAliqBenefEspEntradaVarInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtLeiICMSOpetIntVarInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSReducBenefEspEntradaVarInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSAliqOpeIntFCPVarInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtCSTBenefEspEntradaVarInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtCSTVarInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtArtigoVarInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtICMSValorPautaOpeIntVarInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtCargaLiquidaVarInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtSaidaLeiICMSInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtSaidaLeiICMSFCPInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtSaidaICMSAliqReducaoBenefEspInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.txtSaidaICMSAliqFCPInterEst)
        Me.GroupVarejoInter.Controls.Add(Me.Label211)
        Me.GroupVarejoInter.Controls.Add(Me.Label212)
        Me.GroupVarejoInter.Controls.Add(Me.Label213)
        Me.GroupVarejoInter.Controls.Add(Me.Label214)
        Me.GroupVarejoInter.Controls.Add(Me.Label215)
        Me.GroupVarejoInter.Controls.Add(Me.Label216)
        Me.GroupVarejoInter.Controls.Add(Me.Label217)
        Me.GroupVarejoInter.Controls.Add(Me.Label218)
        Me.GroupVarejoInter.Controls.Add(Me.Label219)
        Me.GroupVarejoInter.Controls.Add(Me.Label220)
        Me.GroupVarejoInter.Controls.Add(Me.Label221)
        Me.GroupVarejoInter.Controls.Add(Me.Label222)
        Me.GroupVarejoInter.Controls.Add(Me.Label223)
        Me.GroupVarejoInter.Controls.Add(Me.Label224)
        Me.GroupVarejoInter.Controls.Add(Me.Label225)
        Me.GroupVarejoInter.Controls.Add(Me.Label226)
        Me.GroupVarejoInter.Controls.Add(Me.Label228)
        Me.GroupVarejoInter.Controls.Add(Me.Label230)
        Me.GroupVarejoInter.Controls.Add(Me.Label232)
        Me.GroupVarejoInter.Controls.Add(Me.Label233)
        Me.GroupVarejoInter.Controls.Add(Me.Label234)
        Me.GroupVarejoInter.Controls.Add(Me.Label243)
        Me.GroupVarejoInter.Controls.Add(Me.Label244)
        Me.GroupVarejoInter.Controls.Add(Me.Label246)
        Me.GroupVarejoInter.Controls.Add(Me.Label247)
        Me.GroupVarejoInter.Controls.Add(Me.Label248)
        Me.GroupVarejoInter.Controls.Add(Me.Label249)
        Me.GroupVarejoInter.Controls.Add(Me.Label250)
        Me.GroupVarejoInter.Controls.Add(Me.Label252)
        Me.GroupVarejoInter.Controls.Add(Me.Label254)
        Me.GroupVarejoInter.Controls.Add(Me.Label255)
        Me.GroupVarejoInter.Location = New System.Drawing.Point(6, 6)
        Me.GroupVarejoInter.Name = "GroupVarejoInter"
        Me.GroupVarejoInter.Size = New System.Drawing.Size(587, 522)
        Me.GroupVarejoInter.TabIndex = 152
        Me.GroupVarejoInter.TabStop = False
        Me.GroupVarejoInter.Text = " Inter Estadual"
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.Location = New System.Drawing.Point(6, 96)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(230, 13)
        Me.Label292.TabIndex = 217
        Me.Label292.Text = "CST Benef/Esp Saída Cód. Benefício :"
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.Location = New System.Drawing.Point(6, 49)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(166, 13)
        Me.Label291.TabIndex = 216
        Me.Label291.Text = "CST Saída Cód. Benefício :"
        '
        'txtCSTBenefEspSaidaInterEst_cBenef
        '
        Me.txtCSTBenefEspSaidaInterEst_cBenef.Location = New System.Drawing.Point(242, 90)
        Me.txtCSTBenefEspSaidaInterEst_cBenef.Name = "txtCSTBenefEspSaidaInterEst_cBenef"
        Me.txtCSTBenefEspSaidaInterEst_cBenef.Size = New System.Drawing.Size(36, 20)
        Me.txtCSTBenefEspSaidaInterEst_cBenef.TabIndex = 169
        Me.txtCSTBenefEspSaidaInterEst_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCSTInterEst_cBenef
        '
        Me.txtSaidaCSTInterEst_cBenef.Location = New System.Drawing.Point(183, 43)
        Me.txtSaidaCSTInterEst_cBenef.Name = "txtSaidaCSTInterEst_cBenef"
        Me.txtSaidaCSTInterEst_cBenef.Size = New System.Drawing.Size(96, 20)
        Me.txtSaidaCSTInterEst_cBenef.TabIndex = 167
        Me.txtSaidaCSTInterEst_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiBenefEspSaidaInterEst
        '
        Me.txtLeiBenefEspSaidaInterEst.Location = New System.Drawing.Point(177, 233)
        Me.txtLeiBenefEspSaidaInterEst.Name = "txtLeiBenefEspSaidaInterEst"
        Me.txtLeiBenefEspSaidaInterEst.Size = New System.Drawing.Size(98, 20)
        Me.txtLeiBenefEspSaidaInterEst.TabIndex = 175
        '
        'txtAliqBenefEspSaidaInterEst
        '
        Me.txtAliqBenefEspSaidaInterEst.Location = New System.Drawing.Point(209, 161)
        Me.txtAliqBenefEspSaidaInterEst.Name = "txtAliqBenefEspSaidaInterEst"
        Me.txtAliqBenefEspSaidaInterEst.Size = New System.Drawing.Size(67, 20)
        Me.txtAliqBenefEspSaidaInterEst.TabIndex = 172
        Me.txtAliqBenefEspSaidaInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspSaidaInterEst
        '
        Me.txtCSTBenefEspSaidaInterEst.Location = New System.Drawing.Point(183, 66)
        Me.txtCSTBenefEspSaidaInterEst.Name = "txtCSTBenefEspSaidaInterEst"
        Me.txtCSTBenefEspSaidaInterEst.Size = New System.Drawing.Size(95, 20)
        Me.txtCSTBenefEspSaidaInterEst.TabIndex = 168
        Me.txtCSTBenefEspSaidaInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCSTInterEst
        '
        Me.txtSaidaCSTInterEst.Location = New System.Drawing.Point(87, 19)
        Me.txtSaidaCSTInterEst.Name = "txtSaidaCSTInterEst"
        Me.txtSaidaCSTInterEst.Size = New System.Drawing.Size(192, 20)
        Me.txtSaidaCSTInterEst.TabIndex = 166
        Me.txtSaidaCSTInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaLeiICMSREInterEst
        '
        Me.txtSaidaLeiICMSREInterEst.Location = New System.Drawing.Point(473, 112)
        Me.txtSaidaLeiICMSREInterEst.Name = "txtSaidaLeiICMSREInterEst"
        Me.txtSaidaLeiICMSREInterEst.Size = New System.Drawing.Size(98, 20)
        Me.txtSaidaLeiICMSREInterEst.TabIndex = 201
        '
        'txtSaidaCSTREInterEst
        '
        Me.txtSaidaCSTREInterEst.Location = New System.Drawing.Point(480, 65)
        Me.txtSaidaCSTREInterEst.Name = "txtSaidaCSTREInterEst"
        Me.txtSaidaCSTREInterEst.Size = New System.Drawing.Size(91, 20)
        Me.txtSaidaCSTREInterEst.TabIndex = 199
        Me.txtSaidaCSTREInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqECFREInterEst
        '
        Me.txtSaidaICMSAliqECFREInterEst.Location = New System.Drawing.Point(502, 88)
        Me.txtSaidaICMSAliqECFREInterEst.Name = "txtSaidaICMSAliqECFREInterEst"
        Me.txtSaidaICMSAliqECFREInterEst.Size = New System.Drawing.Size(69, 20)
        Me.txtSaidaICMSAliqECFREInterEst.TabIndex = 200
        Me.txtSaidaICMSAliqECFREInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.Location = New System.Drawing.Point(299, 119)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(168, 13)
        Me.Label257.TabIndex = 209
        Me.Label257.Text = "Lei Regime Especial Saída :"
        '
        'Label258
        '
        Me.Label258.AutoSize = True
        Me.Label258.Location = New System.Drawing.Point(299, 95)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(197, 13)
        Me.Label258.TabIndex = 208
        Me.Label258.Text = "Aliquota Regime Especial Saída :"
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.Location = New System.Drawing.Point(299, 72)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(175, 13)
        Me.Label259.TabIndex = 207
        Me.Label259.Text = "CST Regime Especial Saída :"
        '
        'txtICMSReducOpeInterVarReduc6InterEst
        '
        Me.txtICMSReducOpeInterVarReduc6InterEst.Location = New System.Drawing.Point(407, 396)
        Me.txtICMSReducOpeInterVarReduc6InterEst.Name = "txtICMSReducOpeInterVarReduc6InterEst"
        Me.txtICMSReducOpeInterVarReduc6InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterVarReduc6InterEst.TabIndex = 213
        Me.txtICMSReducOpeInterVarReduc6InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterVarAliq6InterEst
        '
        Me.txtICMSReducOpeInterVarAliq6InterEst.Location = New System.Drawing.Point(407, 372)
        Me.txtICMSReducOpeInterVarAliq6InterEst.Name = "txtICMSReducOpeInterVarAliq6InterEst"
        Me.txtICMSReducOpeInterVarAliq6InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterVarAliq6InterEst.TabIndex = 212
        Me.txtICMSReducOpeInterVarAliq6InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterVarReduc5InterEst
        '
        Me.txtICMSReducOpeInterVarReduc5InterEst.Location = New System.Drawing.Point(407, 348)
        Me.txtICMSReducOpeInterVarReduc5InterEst.Name = "txtICMSReducOpeInterVarReduc5InterEst"
        Me.txtICMSReducOpeInterVarReduc5InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterVarReduc5InterEst.TabIndex = 211
        Me.txtICMSReducOpeInterVarReduc5InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterVarAliq5InterEst
        '
        Me.txtICMSReducOpeInterVarAliq5InterEst.Location = New System.Drawing.Point(407, 325)
        Me.txtICMSReducOpeInterVarAliq5InterEst.Name = "txtICMSReducOpeInterVarAliq5InterEst"
        Me.txtICMSReducOpeInterVarAliq5InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterVarAliq5InterEst.TabIndex = 210
        Me.txtICMSReducOpeInterVarAliq5InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterVarReduc4InterEst
        '
        Me.txtICMSReducOpeInterVarReduc4InterEst.Location = New System.Drawing.Point(407, 302)
        Me.txtICMSReducOpeInterVarReduc4InterEst.Name = "txtICMSReducOpeInterVarReduc4InterEst"
        Me.txtICMSReducOpeInterVarReduc4InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterVarReduc4InterEst.TabIndex = 209
        Me.txtICMSReducOpeInterVarReduc4InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterVarAliq4InterEst
        '
        Me.txtICMSReducOpeInterVarAliq4InterEst.Location = New System.Drawing.Point(407, 279)
        Me.txtICMSReducOpeInterVarAliq4InterEst.Name = "txtICMSReducOpeInterVarAliq4InterEst"
        Me.txtICMSReducOpeInterVarAliq4InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterVarAliq4InterEst.TabIndex = 208
        Me.txtICMSReducOpeInterVarAliq4InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterVarReduc3InterEst
        '
        Me.txtICMSReducOpeInterVarReduc3InterEst.Location = New System.Drawing.Point(407, 256)
        Me.txtICMSReducOpeInterVarReduc3InterEst.Name = "txtICMSReducOpeInterVarReduc3InterEst"
        Me.txtICMSReducOpeInterVarReduc3InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterVarReduc3InterEst.TabIndex = 207
        Me.txtICMSReducOpeInterVarReduc3InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterVarAliq3InterEst
        '
        Me.txtICMSReducOpeInterVarAliq3InterEst.Location = New System.Drawing.Point(407, 232)
        Me.txtICMSReducOpeInterVarAliq3InterEst.Name = "txtICMSReducOpeInterVarAliq3InterEst"
        Me.txtICMSReducOpeInterVarAliq3InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterVarAliq3InterEst.TabIndex = 206
        Me.txtICMSReducOpeInterVarAliq3InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterVarReduc2InterEst
        '
        Me.txtICMSReducOpeInterVarReduc2InterEst.Location = New System.Drawing.Point(407, 208)
        Me.txtICMSReducOpeInterVarReduc2InterEst.Name = "txtICMSReducOpeInterVarReduc2InterEst"
        Me.txtICMSReducOpeInterVarReduc2InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterVarReduc2InterEst.TabIndex = 205
        Me.txtICMSReducOpeInterVarReduc2InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterVarAliq2InterEst
        '
        Me.txtICMSReducOpeInterVarAliq2InterEst.Location = New System.Drawing.Point(407, 184)
        Me.txtICMSReducOpeInterVarAliq2InterEst.Name = "txtICMSReducOpeInterVarAliq2InterEst"
        Me.txtICMSReducOpeInterVarAliq2InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterVarAliq2InterEst.TabIndex = 204
        Me.txtICMSReducOpeInterVarAliq2InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterVarReduc1InterEst
        '
        Me.txtICMSReducOpeInterVarReduc1InterEst.Location = New System.Drawing.Point(407, 160)
        Me.txtICMSReducOpeInterVarReduc1InterEst.Name = "txtICMSReducOpeInterVarReduc1InterEst"
        Me.txtICMSReducOpeInterVarReduc1InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterVarReduc1InterEst.TabIndex = 203
        Me.txtICMSReducOpeInterVarReduc1InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterVarAliq1InterEst
        '
        Me.txtICMSReducOpeInterVarAliq1InterEst.Location = New System.Drawing.Point(407, 136)
        Me.txtICMSReducOpeInterVarAliq1InterEst.Name = "txtICMSReducOpeInterVarAliq1InterEst"
        Me.txtICMSReducOpeInterVarAliq1InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterVarAliq1InterEst.TabIndex = 202
        Me.txtICMSReducOpeInterVarAliq1InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiBenefEspEntradaVarInterEst
        '
        Me.txtLeiBenefEspEntradaVarInterEst.Location = New System.Drawing.Point(482, 42)
        Me.txtLeiBenefEspEntradaVarInterEst.Name = "txtLeiBenefEspEntradaVarInterEst"
        Me.txtLeiBenefEspEntradaVarInterEst.Size = New System.Drawing.Size(89, 20)
        Me.txtLeiBenefEspEntradaVarInterEst.TabIndex = 198
    End Sub

End Class
