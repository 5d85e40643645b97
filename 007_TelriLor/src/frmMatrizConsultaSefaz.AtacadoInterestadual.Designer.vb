Partial Class frmMatrizConsultaSefaz
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.txtICMSReducOpeInt.TabIndex = 84
        Me.txtICMSReducOpeInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqOpeIntFCP
        '
        Me.txtICMSAliqOpeIntFCP.Location = New System.Drawing.Point(452, 259)
        Me.txtICMSAliqOpeIntFCP.Name = "txtICMSAliqOpeIntFCP"
        Me.txtICMSAliqOpeIntFCP.Size = New System.Drawing.Size(148, 20)
        Me.txtICMSAliqOpeIntFCP.TabIndex = 83
        Me.txtICMSAliqOpeIntFCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqOpeInt
        '
        Me.txtICMSAliqOpeInt.Location = New System.Drawing.Point(426, 235)
        Me.txtICMSAliqOpeInt.Name = "txtICMSAliqOpeInt"
        Me.txtICMSAliqOpeInt.Size = New System.Drawing.Size(174, 20)
        Me.txtICMSAliqOpeInt.TabIndex = 82
        Me.txtICMSAliqOpeInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspEntradaInd
        '
        Me.txtCSTBenefEspEntradaInd.Location = New System.Drawing.Point(490, 212)
        Me.txtCSTBenefEspEntradaInd.Name = "txtCSTBenefEspEntradaInd"
        Me.txtCSTBenefEspEntradaInd.Size = New System.Drawing.Size(110, 20)
        Me.txtCSTBenefEspEntradaInd.TabIndex = 81
        Me.txtCSTBenefEspEntradaInd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTInd
        '
        Me.txtCSTInd.Location = New System.Drawing.Point(399, 188)
        Me.txtCSTInd.Name = "txtCSTInd"
        Me.txtCSTInd.Size = New System.Drawing.Size(201, 20)
        Me.txtCSTInd.TabIndex = 80
        Me.txtCSTInd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtArtigo
        '
        Me.txtArtigo.Location = New System.Drawing.Point(399, 164)
        Me.txtArtigo.Name = "txtArtigo"
        Me.txtArtigo.Size = New System.Drawing.Size(202, 20)
        Me.txtArtigo.TabIndex = 79
        Me.txtArtigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAAjustadoImp
        '
        Me.txtIVAAjustadoImp.Location = New System.Drawing.Point(477, 69)
        Me.txtIVAAjustadoImp.Name = "txtIVAAjustadoImp"
        Me.txtIVAAjustadoImp.Size = New System.Drawing.Size(124, 20)
        Me.txtIVAAjustadoImp.TabIndex = 75
        Me.txtIVAAjustadoImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAAjustado
        '
        Me.txtIVAAjustado.Location = New System.Drawing.Point(465, 20)
        Me.txtIVAAjustado.Name = "txtIVAAjustado"
        Me.txtIVAAjustado.Size = New System.Drawing.Size(136, 20)
        Me.txtIVAAjustado.TabIndex = 73
        Me.txtIVAAjustado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAReduzidoOpeInt
        '
        Me.txtIVAReduzidoOpeInt.Location = New System.Drawing.Point(177, 492)
        Me.txtIVAReduzidoOpeInt.Name = "txtIVAReduzidoOpeInt"
        Me.txtIVAReduzidoOpeInt.Size = New System.Drawing.Size(123, 20)
        Me.txtIVAReduzidoOpeInt.TabIndex = 72
        Me.txtIVAReduzidoOpeInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAOpenInt
        '
        Me.txtIVAOpenInt.Location = New System.Drawing.Point(115, 469)
        Me.txtIVAOpenInt.Name = "txtIVAOpenInt"
        Me.txtIVAOpenInt.Size = New System.Drawing.Size(185, 20)
        Me.txtIVAOpenInt.TabIndex = 71
        Me.txtIVAOpenInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiBenefEspSaida0
        '
        Me.txtLeiBenefEspSaida0.Location = New System.Drawing.Point(177, 374)
        Me.txtLeiBenefEspSaida0.Name = "txtLeiBenefEspSaida0"
        Me.txtLeiBenefEspSaida0.Size = New System.Drawing.Size(122, 20)
        Me.txtLeiBenefEspSaida0.TabIndex = 67
        '
        'txtSaidaLeiICMS0
        '
        Me.txtSaidaLeiICMS0.Location = New System.Drawing.Point(80, 351)
        Me.txtSaidaLeiICMS0.Name = "txtSaidaLeiICMS0"
        Me.txtSaidaLeiICMS0.Size = New System.Drawing.Size(219, 20)
        Me.txtSaidaLeiICMS0.TabIndex = 66
        '
        'txtSaidaLeiICMSFCP0
        '
        Me.txtSaidaLeiICMSFCP0.Location = New System.Drawing.Point(108, 328)
        Me.txtSaidaLeiICMSFCP0.Name = "txtSaidaLeiICMSFCP0"
        Me.txtSaidaLeiICMSFCP0.Size = New System.Drawing.Size(192, 20)
        Me.txtSaidaLeiICMSFCP0.TabIndex = 65
        '
        'txtAliqBenefEspSaida0
        '
        Me.txtAliqBenefEspSaida0.Location = New System.Drawing.Point(193, 305)
        Me.txtAliqBenefEspSaida0.Name = "txtAliqBenefEspSaida0"
        Me.txtAliqBenefEspSaida0.Size = New System.Drawing.Size(107, 20)
        Me.txtAliqBenefEspSaida0.TabIndex = 64
        Me.txtAliqBenefEspSaida0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqECF0
        '
        Me.txtSaidaICMSAliqECF0.Location = New System.Drawing.Point(227, 257)
        Me.txtSaidaICMSAliqECF0.Name = "txtSaidaICMSAliqECF0"
        Me.txtSaidaICMSAliqECF0.Size = New System.Drawing.Size(73, 20)
        Me.txtSaidaICMSAliqECF0.TabIndex = 62
        Me.txtSaidaICMSAliqECF0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqReducaoBenefEsp0
        '
        Me.txtSaidaICMSAliqReducaoBenefEsp0.Location = New System.Drawing.Point(227, 233)
        Me.txtSaidaICMSAliqReducaoBenefEsp0.Name = "txtSaidaICMSAliqReducaoBenefEsp0"
        Me.txtSaidaICMSAliqReducaoBenefEsp0.Size = New System.Drawing.Size(72, 20)
        Me.txtSaidaICMSAliqReducaoBenefEsp0.TabIndex = 61
        Me.txtSaidaICMSAliqReducaoBenefEsp0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqReducao0
        '
        Me.txtSaidaICMSAliqReducao0.Location = New System.Drawing.Point(137, 209)
        Me.txtSaidaICMSAliqReducao0.Name = "txtSaidaICMSAliqReducao0"
        Me.txtSaidaICMSAliqReducao0.Size = New System.Drawing.Size(162, 20)
        Me.txtSaidaICMSAliqReducao0.TabIndex = 60
        Me.txtSaidaICMSAliqReducao0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqFCP0
        '
        Me.txtSaidaICMSAliqFCP0.Location = New System.Drawing.Point(138, 185)
        Me.txtSaidaICMSAliqFCP0.Name = "txtSaidaICMSAliqFCP0"
        Me.txtSaidaICMSAliqFCP0.Size = New System.Drawing.Size(162, 20)
        Me.txtSaidaICMSAliqFCP0.TabIndex = 59
        Me.txtSaidaICMSAliqFCP0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliq0
        '
        Me.txtSaidaICMSAliq0.Location = New System.Drawing.Point(116, 161)
        Me.txtSaidaICMSAliq0.Name = "txtSaidaICMSAliq0"
        Me.txtSaidaICMSAliq0.Size = New System.Drawing.Size(184, 20)
        Me.txtSaidaICMSAliq0.TabIndex = 58
        Me.txtSaidaICMSAliq0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCSTECF0
        '
        Me.txtSaidaCSTECF0.Location = New System.Drawing.Point(189, 114)
        Me.txtSaidaCSTECF0.Name = "txtSaidaCSTECF0"
        Me.txtSaidaCSTECF0.Size = New System.Drawing.Size(111, 20)
        Me.txtSaidaCSTECF0.TabIndex = 56
        Me.txtSaidaCSTECF0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspSaida0
        '
        Me.txtCSTBenefEspSaida0.Location = New System.Drawing.Point(188, 67)
        Me.txtCSTBenefEspSaida0.Name = "txtCSTBenefEspSaida0"
        Me.txtCSTBenefEspSaida0.Size = New System.Drawing.Size(112, 20)
        Me.txtCSTBenefEspSaida0.TabIndex = 54
        Me.txtCSTBenefEspSaida0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(309, 426)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(171, 13)
        Me.Label60.TabIndex = 27
        Me.Label60.Text = "Lei Benef/Especial Entrada :"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(309, 404)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(80, 13)
        Me.Label59.TabIndex = 26
        Me.Label59.Text = "Lei Entrada :"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(309, 381)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(107, 13)
        Me.Label58.TabIndex = 25
        Me.Label58.Text = "Lei FCP Entrada :"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(309, 358)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(200, 13)
        Me.Label57.TabIndex = 24
        Me.Label57.Text = "Aliquota Benef/Especial Entrada :"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(309, 336)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(140, 13)
        Me.Label56.TabIndex = 23
        Me.Label56.Text = "Aliquota Final Entrada :"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(309, 312)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(225, 13)
        Me.Label55.TabIndex = 22
        Me.Label55.Text = "Redução BC Benef/Especial Entrada :"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(309, 287)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(134, 13)
        Me.Label54.TabIndex = 21
        Me.Label54.Text = "Redução BC Entrada :"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(309, 264)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(136, 13)
        Me.Label53.TabIndex = 20
        Me.Label53.Text = "Aliquota FCP Entrada :"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(309, 240)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(109, 13)
        Me.Label52.TabIndex = 19
        Me.Label52.Text = "Aliquota Entrada :"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(309, 217)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(178, 13)
        Me.Label51.TabIndex = 18
        Me.Label51.Text = "CST Benef/Especial Entrada :"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(309, 193)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(87, 13)
        Me.Label50.TabIndex = 17
        Me.Label50.Text = "CST Entrada :"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(309, 169)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(84, 13)
        Me.Label49.TabIndex = 16
        Me.Label49.Text = "Artigo Saida :"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(309, 72)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(170, 13)
        Me.Label48.TabIndex = 15
        Me.Label48.Text = "IVA/MVA Importação Saida :"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(309, 25)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(156, 13)
        Me.Label47.TabIndex = 14
        Me.Label47.Text = "IVA/MVA Ajustado Saida :"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(9, 498)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(170, 13)
        Me.Label46.TabIndex = 13
        Me.Label46.Text = "IVA / MVA Reduzido Saída :"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(9, 475)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(103, 13)
        Me.Label45.TabIndex = 12
        Me.Label45.Text = "IVA/MVA Saida :"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(9, 380)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(159, 13)
        Me.Label44.TabIndex = 11
        Me.Label44.Text = "Lei Benef/Especial Saida :"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(9, 358)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(68, 13)
        Me.Label43.TabIndex = 10
        Me.Label43.Text = "Lei Saida :"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(9, 335)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(95, 13)
        Me.Label42.TabIndex = 9
        Me.Label42.Text = "Lei FCP Saida :"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(9, 311)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(188, 13)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "Aliquota Benef/Especial Saida :"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(9, 264)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(199, 13)
        Me.Label40.TabIndex = 7
        Me.Label40.Text = "Aliquota Consumidor Final Saída :"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(9, 240)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(213, 13)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "Redução BC Benef/Especial Saida :"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(9, 215)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(122, 13)
        Me.Label38.TabIndex = 5
        Me.Label38.Text = "Redução BC Saida :"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(9, 191)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(124, 13)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Aliquota FCP Saida :"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(9, 167)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(97, 13)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "Aliquota Saida :"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(9, 119)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(175, 13)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "CST Consumidor Final Saida :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(9, 74)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(166, 13)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "CST Benef/Especial Saida :"
        '
        'TabAtacado
        '
        Me.TabAtacado.BackColor = System.Drawing.Color.MistyRose
        Me.TabAtacado.Controls.Add(Me.GroupAtacadoInter)
        Me.TabAtacado.Controls.Add(Me.GroupAtacadoEst)
        Me.TabAtacado.Location = New System.Drawing.Point(4, 22)
        Me.TabAtacado.Name = "TabAtacado"
        Me.TabAtacado.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAtacado.Size = New System.Drawing.Size(1225, 534)
        Me.TabAtacado.TabIndex = 1
        Me.TabAtacado.Text = "Atacado"
        Me.TabAtacado.UseVisualStyleBackColor = True
        '
        'GroupAtacadoInter
        '
        Me.GroupAtacadoInter.Controls.Add(Me.Label287)
        Me.GroupAtacadoInter.Controls.Add(Me.Label286)
        Me.GroupAtacadoInter.Controls.Add(Me.txtCSTBenefEspSaida2InterEst_cBenef)
        Me.GroupAtacadoInter.Controls.Add(Me.txtSaidaCST2InterEst_cBenef)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducOpeInterAtcReduc6InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducOpeInterAtcAliq6InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducOpeInterAtcReduc5InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducOpeInterAtcAliq5InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducOpeInterAtcReduc4InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducOpeInterAtcAliq4InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducOpeInterAtcReduc3InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducOpeInterAtcAliq3InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducOpeInterAtcReduc2InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducOpeInterAtcAliq2InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducOpeInterAtcReduc1InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducOpeInterAtcAliq1InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtLeiBenefEspEntradaAtcInterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtLeiICMSOpetIntFCPAtcInterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtAliqBenefEspEntradaAtcInterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtLeiICMSOpetIntAtcInterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSReducBenefEspEntradaAtcInterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSAliqOpeIntFCPAtcInterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtCSTBenefEspEntradaAtcInterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtCSTAtcInterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtArtigoAtcInterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtICMSValorPautaOpeIntAtcInterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtCargaLiquidaAtcInterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtLeiBenefEspSaida2InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtSaidaLeiICMS2InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtSaidaLeiICMSFCP2InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtAliqBenefEspSaida2InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtSaidaICMSAliqReducaoBenefEsp2InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtSaidaICMSAliqFCP2InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.txtCSTBenefEspSaida2InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.Label166)
        Me.GroupAtacadoInter.Controls.Add(Me.Label167)
        Me.GroupAtacadoInter.Controls.Add(Me.Label168)
        Me.GroupAtacadoInter.Controls.Add(Me.Label169)
        Me.GroupAtacadoInter.Controls.Add(Me.Label170)
        Me.GroupAtacadoInter.Controls.Add(Me.Label171)
        Me.GroupAtacadoInter.Controls.Add(Me.Label172)
        Me.GroupAtacadoInter.Controls.Add(Me.Label173)
        Me.GroupAtacadoInter.Controls.Add(Me.Label174)
        Me.GroupAtacadoInter.Controls.Add(Me.Label175)
        Me.GroupAtacadoInter.Controls.Add(Me.Label176)
        Me.GroupAtacadoInter.Controls.Add(Me.Label177)
        Me.GroupAtacadoInter.Controls.Add(Me.Label178)
        Me.GroupAtacadoInter.Controls.Add(Me.Label179)
        Me.GroupAtacadoInter.Controls.Add(Me.Label180)
        Me.GroupAtacadoInter.Controls.Add(Me.Label181)
        Me.GroupAtacadoInter.Controls.Add(Me.Label183)
        Me.GroupAtacadoInter.Controls.Add(Me.Label185)
        Me.GroupAtacadoInter.Controls.Add(Me.Label187)
        Me.GroupAtacadoInter.Controls.Add(Me.Label188)
        Me.GroupAtacadoInter.Controls.Add(Me.Label189)
        Me.GroupAtacadoInter.Controls.Add(Me.Label198)
        Me.GroupAtacadoInter.Controls.Add(Me.Label199)
        Me.GroupAtacadoInter.Controls.Add(Me.Label201)
        Me.GroupAtacadoInter.Controls.Add(Me.Label202)
        Me.GroupAtacadoInter.Controls.Add(Me.Label203)
        Me.GroupAtacadoInter.Controls.Add(Me.Label204)
        Me.GroupAtacadoInter.Controls.Add(Me.Label205)
        Me.GroupAtacadoInter.Controls.Add(Me.Label207)
        Me.GroupAtacadoInter.Controls.Add(Me.Label209)
        Me.GroupAtacadoInter.Controls.Add(Me.txtSaidaCST2InterEst)
        Me.GroupAtacadoInter.Controls.Add(Me.Label210)
        Me.GroupAtacadoInter.Location = New System.Drawing.Point(6, 6)
        Me.GroupAtacadoInter.Name = "GroupAtacadoInter"
        Me.GroupAtacadoInter.Size = New System.Drawing.Size(587, 522)
        Me.GroupAtacadoInter.TabIndex = 151
        Me.GroupAtacadoInter.TabStop = False
        Me.GroupAtacadoInter.Text = " Inter Estadual "
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.Location = New System.Drawing.Point(7, 95)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(230, 13)
        Me.Label287.TabIndex = 166
        Me.Label287.Text = "CST Benef/Esp Saída Cód. Benefício :"
        '
        'Label286
        '
        Me.Label286.AutoSize = True
        Me.Label286.Location = New System.Drawing.Point(6, 49)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(166, 13)
        Me.Label286.TabIndex = 165
        Me.Label286.Text = "CST Saída Cód. Benefício :"
        '
        'txtCSTBenefEspSaida2InterEst_cBenef
        '
        Me.txtCSTBenefEspSaida2InterEst_cBenef.Location = New System.Drawing.Point(243, 89)
        Me.txtCSTBenefEspSaida2InterEst_cBenef.Name = "txtCSTBenefEspSaida2InterEst_cBenef"
        Me.txtCSTBenefEspSaida2InterEst_cBenef.Size = New System.Drawing.Size(35, 20)
        Me.txtCSTBenefEspSaida2InterEst_cBenef.TabIndex = 90
        Me.txtCSTBenefEspSaida2InterEst_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCST2InterEst_cBenef
        '
        Me.txtSaidaCST2InterEst_cBenef.Location = New System.Drawing.Point(178, 42)
        Me.txtSaidaCST2InterEst_cBenef.Name = "txtSaidaCST2InterEst_cBenef"
        Me.txtSaidaCST2InterEst_cBenef.Size = New System.Drawing.Size(100, 20)
        Me.txtSaidaCST2InterEst_cBenef.TabIndex = 88
        Me.txtSaidaCST2InterEst_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAtcReduc6InterEst
        '
        Me.txtICMSReducOpeInterAtcReduc6InterEst.Location = New System.Drawing.Point(406, 348)
        Me.txtICMSReducOpeInterAtcReduc6InterEst.Name = "txtICMSReducOpeInterAtcReduc6InterEst"
        Me.txtICMSReducOpeInterAtcReduc6InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterAtcReduc6InterEst.TabIndex = 131
        Me.txtICMSReducOpeInterAtcReduc6InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAtcAliq6InterEst
        '
        Me.txtICMSReducOpeInterAtcAliq6InterEst.Location = New System.Drawing.Point(406, 325)
        Me.txtICMSReducOpeInterAtcAliq6InterEst.Name = "txtICMSReducOpeInterAtcAliq6InterEst"
        Me.txtICMSReducOpeInterAtcAliq6InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterAtcAliq6InterEst.TabIndex = 130
        Me.txtICMSReducOpeInterAtcAliq6InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAtcReduc5InterEst
        '
        Me.txtICMSReducOpeInterAtcReduc5InterEst.Location = New System.Drawing.Point(406, 301)
        Me.txtICMSReducOpeInterAtcReduc5InterEst.Name = "txtICMSReducOpeInterAtcReduc5InterEst"
        Me.txtICMSReducOpeInterAtcReduc5InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterAtcReduc5InterEst.TabIndex = 129
        Me.txtICMSReducOpeInterAtcReduc5InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAtcAliq5InterEst
        '
        Me.txtICMSReducOpeInterAtcAliq5InterEst.Location = New System.Drawing.Point(406, 278)
        Me.txtICMSReducOpeInterAtcAliq5InterEst.Name = "txtICMSReducOpeInterAtcAliq5InterEst"
        Me.txtICMSReducOpeInterAtcAliq5InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterAtcAliq5InterEst.TabIndex = 128
        Me.txtICMSReducOpeInterAtcAliq5InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAtcReduc4InterEst
        '
        Me.txtICMSReducOpeInterAtcReduc4InterEst.Location = New System.Drawing.Point(406, 255)
        Me.txtICMSReducOpeInterAtcReduc4InterEst.Name = "txtICMSReducOpeInterAtcReduc4InterEst"
        Me.txtICMSReducOpeInterAtcReduc4InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterAtcReduc4InterEst.TabIndex = 127
        Me.txtICMSReducOpeInterAtcReduc4InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAtcAliq4InterEst
        '
        Me.txtICMSReducOpeInterAtcAliq4InterEst.Location = New System.Drawing.Point(406, 232)
        Me.txtICMSReducOpeInterAtcAliq4InterEst.Name = "txtICMSReducOpeInterAtcAliq4InterEst"
        Me.txtICMSReducOpeInterAtcAliq4InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterAtcAliq4InterEst.TabIndex = 126
        Me.txtICMSReducOpeInterAtcAliq4InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAtcReduc3InterEst
        '
        Me.txtICMSReducOpeInterAtcReduc3InterEst.Location = New System.Drawing.Point(406, 209)
        Me.txtICMSReducOpeInterAtcReduc3InterEst.Name = "txtICMSReducOpeInterAtcReduc3InterEst"
        Me.txtICMSReducOpeInterAtcReduc3InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterAtcReduc3InterEst.TabIndex = 125
        Me.txtICMSReducOpeInterAtcReduc3InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAtcAliq3InterEst
        '
        Me.txtICMSReducOpeInterAtcAliq3InterEst.Location = New System.Drawing.Point(406, 185)
        Me.txtICMSReducOpeInterAtcAliq3InterEst.Name = "txtICMSReducOpeInterAtcAliq3InterEst"
        Me.txtICMSReducOpeInterAtcAliq3InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterAtcAliq3InterEst.TabIndex = 124
        Me.txtICMSReducOpeInterAtcAliq3InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAtcReduc2InterEst
        '
        Me.txtICMSReducOpeInterAtcReduc2InterEst.Location = New System.Drawing.Point(406, 161)
        Me.txtICMSReducOpeInterAtcReduc2InterEst.Name = "txtICMSReducOpeInterAtcReduc2InterEst"
        Me.txtICMSReducOpeInterAtcReduc2InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterAtcReduc2InterEst.TabIndex = 123
        Me.txtICMSReducOpeInterAtcReduc2InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAtcAliq2InterEst
        '
        Me.txtICMSReducOpeInterAtcAliq2InterEst.Location = New System.Drawing.Point(406, 137)
        Me.txtICMSReducOpeInterAtcAliq2InterEst.Name = "txtICMSReducOpeInterAtcAliq2InterEst"
        Me.txtICMSReducOpeInterAtcAliq2InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterAtcAliq2InterEst.TabIndex = 122
        Me.txtICMSReducOpeInterAtcAliq2InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAtcReduc1InterEst
        '
        Me.txtICMSReducOpeInterAtcReduc1InterEst.Location = New System.Drawing.Point(406, 113)
        Me.txtICMSReducOpeInterAtcReduc1InterEst.Name = "txtICMSReducOpeInterAtcReduc1InterEst"
        Me.txtICMSReducOpeInterAtcReduc1InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterAtcReduc1InterEst.TabIndex = 121
        Me.txtICMSReducOpeInterAtcReduc1InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAtcAliq1InterEst
        '
        Me.txtICMSReducOpeInterAtcAliq1InterEst.Location = New System.Drawing.Point(406, 89)
        Me.txtICMSReducOpeInterAtcAliq1InterEst.Name = "txtICMSReducOpeInterAtcAliq1InterEst"
        Me.txtICMSReducOpeInterAtcAliq1InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterAtcAliq1InterEst.TabIndex = 120
        Me.txtICMSReducOpeInterAtcAliq1InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiBenefEspEntradaAtcInterEst
        '
        Me.txtLeiBenefEspEntradaAtcInterEst.Location = New System.Drawing.Point(481, 65)
        Me.txtLeiBenefEspEntradaAtcInterEst.Name = "txtLeiBenefEspEntradaAtcInterEst"
        Me.txtLeiBenefEspEntradaAtcInterEst.Size = New System.Drawing.Size(89, 20)
        Me.txtLeiBenefEspEntradaAtcInterEst.TabIndex = 119
        '
        'txtLeiICMSOpetIntFCPAtcInterEst
        '
        Me.txtLeiICMSOpetIntFCPAtcInterEst.Location = New System.Drawing.Point(412, 19)
        Me.txtLeiICMSOpetIntFCPAtcInterEst.Name = "txtLeiICMSOpetIntFCPAtcInterEst"
        Me.txtLeiICMSOpetIntFCPAtcInterEst.Size = New System.Drawing.Size(158, 20)
        Me.txtLeiICMSOpetIntFCPAtcInterEst.TabIndex = 117
        '
        'txtAliqBenefEspEntradaAtcInterEst
        '
        Me.txtAliqBenefEspEntradaAtcInterEst.Location = New System.Drawing.Point(212, 422)
        Me.txtAliqBenefEspEntradaAtcInterEst.Name = "txtAliqBenefEspEntradaAtcInterEst"
        Me.txtAliqBenefEspEntradaAtcInterEst.Size = New System.Drawing.Size(64, 20)
        Me.txtAliqBenefEspEntradaAtcInterEst.TabIndex = 116
        Me.txtAliqBenefEspEntradaAtcInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiICMSOpetIntAtcInterEst
        '
        Me.txtLeiICMSOpetIntAtcInterEst.Location = New System.Drawing.Point(384, 42)
        Me.txtLeiICMSOpetIntAtcInterEst.Name = "txtLeiICMSOpetIntAtcInterEst"
        Me.txtLeiICMSOpetIntAtcInterEst.Size = New System.Drawing.Size(186, 20)
        Me.txtLeiICMSOpetIntAtcInterEst.TabIndex = 118
        '
        'txtICMSReducBenefEspEntradaAtcInterEst
        '
        Me.txtICMSReducBenefEspEntradaAtcInterEst.Location = New System.Drawing.Point(232, 399)
        Me.txtICMSReducBenefEspEntradaAtcInterEst.Name = "txtICMSReducBenefEspEntradaAtcInterEst"
        Me.txtICMSReducBenefEspEntradaAtcInterEst.Size = New System.Drawing.Size(44, 20)
        Me.txtICMSReducBenefEspEntradaAtcInterEst.TabIndex = 114
        Me.txtICMSReducBenefEspEntradaAtcInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqOpeIntFCPAtcInterEst
        '
        Me.txtICMSAliqOpeIntFCPAtcInterEst.Location = New System.Drawing.Point(145, 375)
        Me.txtICMSAliqOpeIntFCPAtcInterEst.Name = "txtICMSAliqOpeIntFCPAtcInterEst"
        Me.txtICMSAliqOpeIntFCPAtcInterEst.Size = New System.Drawing.Size(131, 20)
        Me.txtICMSAliqOpeIntFCPAtcInterEst.TabIndex = 112
        Me.txtICMSAliqOpeIntFCPAtcInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspEntradaAtcInterEst
        '
        Me.txtCSTBenefEspEntradaAtcInterEst.Location = New System.Drawing.Point(187, 350)
        Me.txtCSTBenefEspEntradaAtcInterEst.Name = "txtCSTBenefEspEntradaAtcInterEst"
        Me.txtCSTBenefEspEntradaAtcInterEst.Size = New System.Drawing.Size(89, 20)
        Me.txtCSTBenefEspEntradaAtcInterEst.TabIndex = 110
        Me.txtCSTBenefEspEntradaAtcInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTAtcInterEst
        '
        Me.txtCSTAtcInterEst.Location = New System.Drawing.Point(95, 327)
        Me.txtCSTAtcInterEst.Name = "txtCSTAtcInterEst"
        Me.txtCSTAtcInterEst.Size = New System.Drawing.Size(181, 20)
        Me.txtCSTAtcInterEst.TabIndex = 109
        Me.txtCSTAtcInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtArtigoAtcInterEst
        '
        Me.txtArtigoAtcInterEst.Location = New System.Drawing.Point(99, 303)
        Me.txtArtigoAtcInterEst.Name = "txtArtigoAtcInterEst"
        Me.txtArtigoAtcInterEst.Size = New System.Drawing.Size(177, 20)
        Me.txtArtigoAtcInterEst.TabIndex = 108
        Me.txtArtigoAtcInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSValorPautaOpeIntAtcInterEst
        '
        Me.txtICMSValorPautaOpeIntAtcInterEst.Location = New System.Drawing.Point(125, 279)
        Me.txtICMSValorPautaOpeIntAtcInterEst.Name = "txtICMSValorPautaOpeIntAtcInterEst"
        Me.txtICMSValorPautaOpeIntAtcInterEst.Size = New System.Drawing.Size(151, 20)
        Me.txtICMSValorPautaOpeIntAtcInterEst.TabIndex = 99
        Me.txtICMSValorPautaOpeIntAtcInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCargaLiquidaAtcInterEst
        '
        Me.txtCargaLiquidaAtcInterEst.Location = New System.Drawing.Point(108, 255)
        Me.txtCargaLiquidaAtcInterEst.Name = "txtCargaLiquidaAtcInterEst"
        Me.txtCargaLiquidaAtcInterEst.Size = New System.Drawing.Size(168, 20)
        Me.txtCargaLiquidaAtcInterEst.TabIndex = 98
        Me.txtCargaLiquidaAtcInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiBenefEspSaida2InterEst
        '
        Me.txtLeiBenefEspSaida2InterEst.Location = New System.Drawing.Point(176, 231)
        Me.txtLeiBenefEspSaida2InterEst.Name = "txtLeiBenefEspSaida2InterEst"
        Me.txtLeiBenefEspSaida2InterEst.Size = New System.Drawing.Size(100, 20)
        Me.txtLeiBenefEspSaida2InterEst.TabIndex = 96
        '
        'txtSaidaLeiICMS2InterEst
        '
        Me.txtSaidaLeiICMS2InterEst.Location = New System.Drawing.Point(81, 208)
        Me.txtSaidaLeiICMS2InterEst.Name = "txtSaidaLeiICMS2InterEst"
        Me.txtSaidaLeiICMS2InterEst.Size = New System.Drawing.Size(195, 20)
        Me.txtSaidaLeiICMS2InterEst.TabIndex = 95
        '
        'txtSaidaLeiICMSFCP2InterEst
        '
        Me.txtSaidaLeiICMSFCP2InterEst.Location = New System.Drawing.Point(102, 184)
        Me.txtSaidaLeiICMSFCP2InterEst.Name = "txtSaidaLeiICMSFCP2InterEst"
        Me.txtSaidaLeiICMSFCP2InterEst.Size = New System.Drawing.Size(174, 20)
        Me.txtSaidaLeiICMSFCP2InterEst.TabIndex = 94
        '
        'txtAliqBenefEspSaida2InterEst
        '
        Me.txtAliqBenefEspSaida2InterEst.Location = New System.Drawing.Point(210, 160)
        Me.txtAliqBenefEspSaida2InterEst.Name = "txtAliqBenefEspSaida2InterEst"
        Me.txtAliqBenefEspSaida2InterEst.Size = New System.Drawing.Size(67, 20)
        Me.txtAliqBenefEspSaida2InterEst.TabIndex = 93
        Me.txtAliqBenefEspSaida2InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqReducaoBenefEsp2InterEst
        '
        Me.txtSaidaICMSAliqReducaoBenefEsp2InterEst.Location = New System.Drawing.Point(229, 136)
        Me.txtSaidaICMSAliqReducaoBenefEsp2InterEst.Name = "txtSaidaICMSAliqReducaoBenefEsp2InterEst"
        Me.txtSaidaICMSAliqReducaoBenefEsp2InterEst.Size = New System.Drawing.Size(47, 20)
        Me.txtSaidaICMSAliqReducaoBenefEsp2InterEst.TabIndex = 92
        Me.txtSaidaICMSAliqReducaoBenefEsp2InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqFCP2InterEst
        '
        Me.txtSaidaICMSAliqFCP2InterEst.Location = New System.Drawing.Point(137, 112)
        Me.txtSaidaICMSAliqFCP2InterEst.Name = "txtSaidaICMSAliqFCP2InterEst"
        Me.txtSaidaICMSAliqFCP2InterEst.Size = New System.Drawing.Size(141, 20)
        Me.txtSaidaICMSAliqFCP2InterEst.TabIndex = 91
        Me.txtSaidaICMSAliqFCP2InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspSaida2InterEst
        '
        Me.txtCSTBenefEspSaida2InterEst.Location = New System.Drawing.Point(178, 66)
        Me.txtCSTBenefEspSaida2InterEst.Name = "txtCSTBenefEspSaida2InterEst"
        Me.txtCSTBenefEspSaida2InterEst.Size = New System.Drawing.Size(100, 20)
        Me.txtCSTBenefEspSaida2InterEst.TabIndex = 89
        Me.txtCSTBenefEspSaida2InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(299, 354)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(102, 13)
        Me.Label166.TabIndex = 162
        Me.Label166.Text = "6ª Redução BC :"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(299, 332)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(77, 13)
        Me.Label167.TabIndex = 161
        Me.Label167.Text = "6ª Aliquota :"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(299, 309)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(102, 13)
        Me.Label168.TabIndex = 160
        Me.Label168.Text = "5ª Redução BC :"
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(299, 285)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(77, 13)
        Me.Label169.TabIndex = 159
        Me.Label169.Text = "5ª Aliquota :"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(299, 262)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(82, 13)
        Me.Label170.TabIndex = 158
        Me.Label170.Text = "4º Redução :"
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(299, 239)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(77, 13)
        Me.Label171.TabIndex = 157
        Me.Label171.Text = "4ª Aliquota :"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(299, 216)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(102, 13)
        Me.Label172.TabIndex = 156
        Me.Label172.Text = "3ª Redução BC :"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(299, 192)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(77, 13)
        Me.Label173.TabIndex = 155
        Me.Label173.Text = "3ª Aliquota :"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(299, 168)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(102, 13)
        Me.Label174.TabIndex = 154
        Me.Label174.Text = "2ª Redução BC :"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(299, 144)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(77, 13)
        Me.Label175.TabIndex = 153
        Me.Label175.Text = "2ª Aliquota :"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(299, 120)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(102, 13)
        Me.Label176.TabIndex = 152
        Me.Label176.Text = "1ª Redução BC :"
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(299, 96)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(77, 13)
        Me.Label177.TabIndex = 151
        Me.Label177.Text = "1ª Aliquota :"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(299, 73)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(179, 13)
        Me.Label178.TabIndex = 150
        Me.Label178.Text = "Lei Benef / Especial Entrada :"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(299, 49)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(80, 13)
        Me.Label179.TabIndex = 149
        Me.Label179.Text = "Lei Entrada :"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(299, 26)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(107, 13)
        Me.Label180.TabIndex = 148
        Me.Label180.Text = "Lei FCP Entrada :"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(5, 429)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(208, 13)
        Me.Label181.TabIndex = 147
        Me.Label181.Text = "Aliquota Benef / Especial Entrada :"
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(5, 406)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(229, 13)
        Me.Label183.TabIndex = 145
        Me.Label183.Text = "Redução BC Benef / Especial Entrada:"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(5, 382)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(136, 13)
        Me.Label185.TabIndex = 143
        Me.Label185.Text = "Aliquota FCP Entrada :"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(5, 357)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(186, 13)
        Me.Label187.TabIndex = 141
        Me.Label187.Text = "CST Benef / Especial Entrada :"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(5, 334)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(87, 13)
        Me.Label188.TabIndex = 140
        Me.Label188.Text = "CST Entrada :"
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(6, 310)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(86, 13)
        Me.Label189.TabIndex = 139
        Me.Label189.Text = "Artigo Saída :"
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(6, 286)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(119, 13)
        Me.Label198.TabIndex = 130
        Me.Label198.Text = "Valor Pauta Saída :"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(6, 262)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(95, 13)
        Me.Label199.TabIndex = 129
        Me.Label199.Text = "Carga Líquida :"
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(5, 238)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(169, 13)
        Me.Label201.TabIndex = 127
        Me.Label201.Text = "Lei Benef / Especial Saída :"
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Location = New System.Drawing.Point(5, 215)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(70, 13)
        Me.Label202.TabIndex = 126
        Me.Label202.Text = "Lei Saída :"
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(5, 191)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(97, 13)
        Me.Label203.TabIndex = 125
        Me.Label203.Text = "Lei FCP Saída :"
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(5, 167)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(198, 13)
        Me.Label204.TabIndex = 124
        Me.Label204.Text = "Aliquota Benef / Especial Saída :"
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Location = New System.Drawing.Point(5, 144)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(220, 13)
        Me.Label205.TabIndex = 123
        Me.Label205.Text = "Redução BC Befef / Especial Saída :"
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(5, 121)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(126, 13)
        Me.Label207.TabIndex = 121
        Me.Label207.Text = "Aliquota FCP Saída :"
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Location = New System.Drawing.Point(6, 73)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(169, 13)
        Me.Label209.TabIndex = 119
        Me.Label209.Text = "CST Benf / Especial Saída :"
        '
        'txtSaidaCST2InterEst
        '
        Me.txtSaidaCST2InterEst.Location = New System.Drawing.Point(87, 19)
        Me.txtSaidaCST2InterEst.Name = "txtSaidaCST2InterEst"
        Me.txtSaidaCST2InterEst.Size = New System.Drawing.Size(192, 20)
        Me.txtSaidaCST2InterEst.TabIndex = 87
        Me.txtSaidaCST2InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.Location = New System.Drawing.Point(6, 26)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(77, 13)
        Me.Label210.TabIndex = 117
        Me.Label210.Text = "CST Saída :"
        '
        'GroupAtacadoEst
        '
        Me.GroupAtacadoEst.BackColor = System.Drawing.Color.MistyRose
        Me.GroupAtacadoEst.Controls.Add(Me.Label290)
        Me.GroupAtacadoEst.Controls.Add(Me.Label289)
        Me.GroupAtacadoEst.Controls.Add(Me.Label288)
        Me.GroupAtacadoEst.Controls.Add(Me.txtSaidaCSTECF2_cBenef)
        Me.GroupAtacadoEst.Controls.Add(Me.txtCSTBenefEspSaida2_cBenef)
        Me.GroupAtacadoEst.Controls.Add(Me.txtSaidaCST2_cBenef)
        Me.GroupAtacadoEst.Controls.Add(Me.txtIVAReduzidoAjustadoAtc7)
        Me.GroupAtacadoEst.Controls.Add(Me.txtIVAAjustadoAtc7)
        Me.GroupAtacadoEst.Controls.Add(Me.txtIVAReduzidoImpAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.Label273)
        Me.GroupAtacadoEst.Controls.Add(Me.Label272)
        Me.GroupAtacadoEst.Controls.Add(Me.Label271)
        Me.GroupAtacadoEst.Controls.Add(Me.txtIVAReduzidoAjustadoAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.Label270)
        Me.GroupAtacadoEst.Controls.Add(Me.txtIVAReduzidoAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.Label269)
        Me.GroupAtacadoEst.Controls.Add(Me.txtCargaLiquidaAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.Label268)
        Me.GroupAtacadoEst.Controls.Add(Me.txtCargaMediaAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.Label267)
        Me.GroupAtacadoEst.Controls.Add(Me.txtSaidaICMSAliqConsFinalReducao2)
        Me.GroupAtacadoEst.Controls.Add(Me.Label256)
        Me.GroupAtacadoEst.Controls.Add(Me.txtLeiBenefEspEntradaAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtLeiICMSOpetIntAtc)
        Me.GroupAtacadoEst.Controls.Add(Me.txtLeiICMSOpeIntFCPAtc)
    End Sub

End Class
