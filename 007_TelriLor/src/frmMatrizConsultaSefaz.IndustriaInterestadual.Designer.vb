Partial Class frmMatrizConsultaSefaz
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'Label31
        '
        Me.Label31.Size = New System.Drawing.Size(118, 13)
        Me.Label31.TabIndex = 24
        Me.Label31.Text = "Credito Outorgado :"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(905, 18)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 13)
        Me.Label32.TabIndex = 25
        Me.Label32.Text = "CEST Saida :"
        '
        'TabControl1
        '
        Me.TabControl1.AllowDrop = True
        Me.TabControl1.Controls.Add(Me.TabIndustria)
        Me.TabControl1.Controls.Add(Me.TabAtacado)
        Me.TabControl1.Controls.Add(Me.TabVarejo)
        Me.TabControl1.Controls.Add(Me.TabInterEstadual)
        Me.TabControl1.Location = New System.Drawing.Point(3, 93)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1233, 560)
        Me.TabControl1.TabIndex = 6
        '
        'TabIndustria
        '
        Me.TabIndustria.BackColor = System.Drawing.Color.Thistle
        Me.TabIndustria.Controls.Add(Me.GroupIndustriaInter)
        Me.TabIndustria.Controls.Add(Me.GroupIndustriaEst)
        Me.TabIndustria.Location = New System.Drawing.Point(4, 22)
        Me.TabIndustria.Name = "TabIndustria"
        Me.TabIndustria.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIndustria.Size = New System.Drawing.Size(1225, 534)
        Me.TabIndustria.TabIndex = 0
        Me.TabIndustria.Text = "Industria"
        Me.TabIndustria.UseVisualStyleBackColor = True
        '
        'GroupIndustriaInter
        '
        Me.GroupIndustriaInter.Controls.Add(Me.txtCSTBenefEspSaida0InterEst_cBenef)
        Me.GroupIndustriaInter.Controls.Add(Me.txtSaidaCST0InterEst_cBenef)
        Me.GroupIndustriaInter.Controls.Add(Me.Label282)
        Me.GroupIndustriaInter.Controls.Add(Me.Label13)
        Me.GroupIndustriaInter.Controls.Add(Me.txtSaidaCST0InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.Label1)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducOpeInterIndReduc6InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducOpeInterIndAliq6InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducOpeInterIndReduc5InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducOpeInterIndAliq5InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducOpeInterIndReduc4InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducOpeInterIndAliq4InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducOpeInterIndReduc3InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducOpeInterIndAliq3InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducOpeInterIndReduc2InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducOpeInterIndAliq2InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducOpeInterIndReduc1InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducOpeInterIndAliq1InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtLeiBenefEspEntradaIndInterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtLeiICMSOpetIntFCPInterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtAliqBenefEspEntradaIndInterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtLeiICMSOpetIntInterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSReducBenefEspEntradaIndInterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSAliqOpeIntFCPInterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtCSTBenefEspEntradaIndInterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtCSTIndInterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtArtigoInterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtICMSValorPautaOpeIntInterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtCargaLiquidaIndInterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtLeiBenefEspSaida0InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtSaidaLeiICMS0InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtSaidaLeiICMSFCP0InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtAliqBenefEspSaida0InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtSaidaICMSAliqReducaoBenefEsp0InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtSaidaICMSAliqFCP0InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.txtCSTBenefEspSaida0InterEst)
        Me.GroupIndustriaInter.Controls.Add(Me.Label165)
        Me.GroupIndustriaInter.Controls.Add(Me.Label164)
        Me.GroupIndustriaInter.Controls.Add(Me.Label163)
        Me.GroupIndustriaInter.Controls.Add(Me.Label162)
        Me.GroupIndustriaInter.Controls.Add(Me.Label161)
        Me.GroupIndustriaInter.Controls.Add(Me.Label160)
        Me.GroupIndustriaInter.Controls.Add(Me.Label159)
        Me.GroupIndustriaInter.Controls.Add(Me.Label158)
        Me.GroupIndustriaInter.Controls.Add(Me.Label157)
        Me.GroupIndustriaInter.Controls.Add(Me.Label156)
        Me.GroupIndustriaInter.Controls.Add(Me.Label155)
        Me.GroupIndustriaInter.Controls.Add(Me.Label154)
        Me.GroupIndustriaInter.Controls.Add(Me.Label153)
        Me.GroupIndustriaInter.Controls.Add(Me.Label152)
        Me.GroupIndustriaInter.Controls.Add(Me.Label151)
        Me.GroupIndustriaInter.Controls.Add(Me.Label150)
        Me.GroupIndustriaInter.Controls.Add(Me.Label148)
        Me.GroupIndustriaInter.Controls.Add(Me.Label146)
        Me.GroupIndustriaInter.Controls.Add(Me.Label144)
        Me.GroupIndustriaInter.Controls.Add(Me.Label143)
        Me.GroupIndustriaInter.Controls.Add(Me.Label142)
        Me.GroupIndustriaInter.Controls.Add(Me.Label133)
        Me.GroupIndustriaInter.Controls.Add(Me.Label132)
        Me.GroupIndustriaInter.Controls.Add(Me.Label130)
        Me.GroupIndustriaInter.Controls.Add(Me.Label129)
        Me.GroupIndustriaInter.Controls.Add(Me.Label128)
        Me.GroupIndustriaInter.Controls.Add(Me.Label127)
        Me.GroupIndustriaInter.Controls.Add(Me.Label126)
        Me.GroupIndustriaInter.Controls.Add(Me.Label124)
        Me.GroupIndustriaInter.Controls.Add(Me.Label122)
        Me.GroupIndustriaInter.Location = New System.Drawing.Point(6, 6)
        Me.GroupIndustriaInter.Name = "GroupIndustriaInter"
        Me.GroupIndustriaInter.Size = New System.Drawing.Size(587, 522)
        Me.GroupIndustriaInter.TabIndex = 150
        Me.GroupIndustriaInter.TabStop = False
        Me.GroupIndustriaInter.Text = " Inter Estadual "
        '
        'txtCSTBenefEspSaida0InterEst_cBenef
        '
        Me.txtCSTBenefEspSaida0InterEst_cBenef.Location = New System.Drawing.Point(212, 90)
        Me.txtCSTBenefEspSaida0InterEst_cBenef.Name = "txtCSTBenefEspSaida0InterEst_cBenef"
        Me.txtCSTBenefEspSaida0InterEst_cBenef.Size = New System.Drawing.Size(66, 20)
        Me.txtCSTBenefEspSaida0InterEst_cBenef.TabIndex = 10
        Me.txtCSTBenefEspSaida0InterEst_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCST0InterEst_cBenef
        '
        Me.txtSaidaCST0InterEst_cBenef.Location = New System.Drawing.Point(178, 42)
        Me.txtSaidaCST0InterEst_cBenef.Name = "txtSaidaCST0InterEst_cBenef"
        Me.txtSaidaCST0InterEst_cBenef.Size = New System.Drawing.Size(100, 20)
        Me.txtSaidaCST0InterEst_cBenef.TabIndex = 8
        Me.txtSaidaCST0InterEst_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label282
        '
        Me.Label282.AutoSize = True
        Me.Label282.Location = New System.Drawing.Point(6, 95)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(204, 13)
        Me.Label282.TabIndex = 75
        Me.Label282.Text = "CST Benef/Esp Saída Cód Benef :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 49)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(166, 13)
        Me.Label13.TabIndex = 74
        Me.Label13.Text = "CST Saída Cód. Benefício :"
        '
        'txtSaidaCST0InterEst
        '
        Me.txtSaidaCST0InterEst.Location = New System.Drawing.Point(87, 19)
        Me.txtSaidaCST0InterEst.Name = "txtSaidaCST0InterEst"
        Me.txtSaidaCST0InterEst.Size = New System.Drawing.Size(192, 20)
        Me.txtSaidaCST0InterEst.TabIndex = 7
        Me.txtSaidaCST0InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "CST Saída :"
        '
        'txtICMSReducOpeInterIndReduc6InterEst
        '
        Me.txtICMSReducOpeInterIndReduc6InterEst.Location = New System.Drawing.Point(407, 348)
        Me.txtICMSReducOpeInterIndReduc6InterEst.Name = "txtICMSReducOpeInterIndReduc6InterEst"
        Me.txtICMSReducOpeInterIndReduc6InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterIndReduc6InterEst.TabIndex = 51
        Me.txtICMSReducOpeInterIndReduc6InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterIndAliq6InterEst
        '
        Me.txtICMSReducOpeInterIndAliq6InterEst.Location = New System.Drawing.Point(407, 325)
        Me.txtICMSReducOpeInterIndAliq6InterEst.Name = "txtICMSReducOpeInterIndAliq6InterEst"
        Me.txtICMSReducOpeInterIndAliq6InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterIndAliq6InterEst.TabIndex = 50
        Me.txtICMSReducOpeInterIndAliq6InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterIndReduc5InterEst
        '
        Me.txtICMSReducOpeInterIndReduc5InterEst.Location = New System.Drawing.Point(407, 301)
        Me.txtICMSReducOpeInterIndReduc5InterEst.Name = "txtICMSReducOpeInterIndReduc5InterEst"
        Me.txtICMSReducOpeInterIndReduc5InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterIndReduc5InterEst.TabIndex = 49
        Me.txtICMSReducOpeInterIndReduc5InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterIndAliq5InterEst
        '
        Me.txtICMSReducOpeInterIndAliq5InterEst.Location = New System.Drawing.Point(407, 278)
        Me.txtICMSReducOpeInterIndAliq5InterEst.Name = "txtICMSReducOpeInterIndAliq5InterEst"
        Me.txtICMSReducOpeInterIndAliq5InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterIndAliq5InterEst.TabIndex = 48
        Me.txtICMSReducOpeInterIndAliq5InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterIndReduc4InterEst
        '
        Me.txtICMSReducOpeInterIndReduc4InterEst.Location = New System.Drawing.Point(407, 255)
        Me.txtICMSReducOpeInterIndReduc4InterEst.Name = "txtICMSReducOpeInterIndReduc4InterEst"
        Me.txtICMSReducOpeInterIndReduc4InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterIndReduc4InterEst.TabIndex = 47
        Me.txtICMSReducOpeInterIndReduc4InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterIndAliq4InterEst
        '
        Me.txtICMSReducOpeInterIndAliq4InterEst.Location = New System.Drawing.Point(407, 232)
        Me.txtICMSReducOpeInterIndAliq4InterEst.Name = "txtICMSReducOpeInterIndAliq4InterEst"
        Me.txtICMSReducOpeInterIndAliq4InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterIndAliq4InterEst.TabIndex = 46
        Me.txtICMSReducOpeInterIndAliq4InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterIndReduc3InterEst
        '
        Me.txtICMSReducOpeInterIndReduc3InterEst.Location = New System.Drawing.Point(407, 209)
        Me.txtICMSReducOpeInterIndReduc3InterEst.Name = "txtICMSReducOpeInterIndReduc3InterEst"
        Me.txtICMSReducOpeInterIndReduc3InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterIndReduc3InterEst.TabIndex = 45
        Me.txtICMSReducOpeInterIndReduc3InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterIndAliq3InterEst
        '
        Me.txtICMSReducOpeInterIndAliq3InterEst.Location = New System.Drawing.Point(407, 185)
        Me.txtICMSReducOpeInterIndAliq3InterEst.Name = "txtICMSReducOpeInterIndAliq3InterEst"
        Me.txtICMSReducOpeInterIndAliq3InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterIndAliq3InterEst.TabIndex = 44
        Me.txtICMSReducOpeInterIndAliq3InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterIndReduc2InterEst
        '
        Me.txtICMSReducOpeInterIndReduc2InterEst.Location = New System.Drawing.Point(407, 161)
        Me.txtICMSReducOpeInterIndReduc2InterEst.Name = "txtICMSReducOpeInterIndReduc2InterEst"
        Me.txtICMSReducOpeInterIndReduc2InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterIndReduc2InterEst.TabIndex = 43
        Me.txtICMSReducOpeInterIndReduc2InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterIndAliq2InterEst
        '
        Me.txtICMSReducOpeInterIndAliq2InterEst.Location = New System.Drawing.Point(407, 137)
        Me.txtICMSReducOpeInterIndAliq2InterEst.Name = "txtICMSReducOpeInterIndAliq2InterEst"
        Me.txtICMSReducOpeInterIndAliq2InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterIndAliq2InterEst.TabIndex = 42
        Me.txtICMSReducOpeInterIndAliq2InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterIndReduc1InterEst
        '
        Me.txtICMSReducOpeInterIndReduc1InterEst.Location = New System.Drawing.Point(407, 113)
        Me.txtICMSReducOpeInterIndReduc1InterEst.Name = "txtICMSReducOpeInterIndReduc1InterEst"
        Me.txtICMSReducOpeInterIndReduc1InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterIndReduc1InterEst.TabIndex = 41
        Me.txtICMSReducOpeInterIndReduc1InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterIndAliq1InterEst
        '
        Me.txtICMSReducOpeInterIndAliq1InterEst.Location = New System.Drawing.Point(407, 89)
        Me.txtICMSReducOpeInterIndAliq1InterEst.Name = "txtICMSReducOpeInterIndAliq1InterEst"
        Me.txtICMSReducOpeInterIndAliq1InterEst.Size = New System.Drawing.Size(164, 20)
        Me.txtICMSReducOpeInterIndAliq1InterEst.TabIndex = 40
        Me.txtICMSReducOpeInterIndAliq1InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiBenefEspEntradaIndInterEst
        '
        Me.txtLeiBenefEspEntradaIndInterEst.Location = New System.Drawing.Point(482, 66)
        Me.txtLeiBenefEspEntradaIndInterEst.Name = "txtLeiBenefEspEntradaIndInterEst"
        Me.txtLeiBenefEspEntradaIndInterEst.Size = New System.Drawing.Size(89, 20)
        Me.txtLeiBenefEspEntradaIndInterEst.TabIndex = 39
        '
        'txtLeiICMSOpetIntFCPInterEst
        '
        Me.txtLeiICMSOpetIntFCPInterEst.Location = New System.Drawing.Point(412, 19)
        Me.txtLeiICMSOpetIntFCPInterEst.Name = "txtLeiICMSOpetIntFCPInterEst"
        Me.txtLeiICMSOpetIntFCPInterEst.Size = New System.Drawing.Size(159, 20)
        Me.txtLeiICMSOpetIntFCPInterEst.TabIndex = 37
        '
        'txtAliqBenefEspEntradaIndInterEst
        '
        Me.txtAliqBenefEspEntradaIndInterEst.Location = New System.Drawing.Point(214, 421)
        Me.txtAliqBenefEspEntradaIndInterEst.Name = "txtAliqBenefEspEntradaIndInterEst"
        Me.txtAliqBenefEspEntradaIndInterEst.Size = New System.Drawing.Size(64, 20)
        Me.txtAliqBenefEspEntradaIndInterEst.TabIndex = 36
        Me.txtAliqBenefEspEntradaIndInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiICMSOpetIntInterEst
        '
        Me.txtLeiICMSOpetIntInterEst.Location = New System.Drawing.Point(385, 43)
        Me.txtLeiICMSOpetIntInterEst.Name = "txtLeiICMSOpetIntInterEst"
        Me.txtLeiICMSOpetIntInterEst.Size = New System.Drawing.Size(186, 20)
        Me.txtLeiICMSOpetIntInterEst.TabIndex = 38
        '
        'txtICMSReducBenefEspEntradaIndInterEst
        '
        Me.txtICMSReducBenefEspEntradaIndInterEst.Location = New System.Drawing.Point(234, 397)
        Me.txtICMSReducBenefEspEntradaIndInterEst.Name = "txtICMSReducBenefEspEntradaIndInterEst"
        Me.txtICMSReducBenefEspEntradaIndInterEst.Size = New System.Drawing.Size(44, 20)
        Me.txtICMSReducBenefEspEntradaIndInterEst.TabIndex = 34
        Me.txtICMSReducBenefEspEntradaIndInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqOpeIntFCPInterEst
        '
        Me.txtICMSAliqOpeIntFCPInterEst.Location = New System.Drawing.Point(148, 373)
        Me.txtICMSAliqOpeIntFCPInterEst.Name = "txtICMSAliqOpeIntFCPInterEst"
        Me.txtICMSAliqOpeIntFCPInterEst.Size = New System.Drawing.Size(131, 20)
        Me.txtICMSAliqOpeIntFCPInterEst.TabIndex = 32
        Me.txtICMSAliqOpeIntFCPInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspEntradaIndInterEst
        '
        Me.txtCSTBenefEspEntradaIndInterEst.Location = New System.Drawing.Point(190, 348)
        Me.txtCSTBenefEspEntradaIndInterEst.Name = "txtCSTBenefEspEntradaIndInterEst"
        Me.txtCSTBenefEspEntradaIndInterEst.Size = New System.Drawing.Size(89, 20)
        Me.txtCSTBenefEspEntradaIndInterEst.TabIndex = 30
        Me.txtCSTBenefEspEntradaIndInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTIndInterEst
        '
        Me.txtCSTIndInterEst.Location = New System.Drawing.Point(98, 326)
        Me.txtCSTIndInterEst.Name = "txtCSTIndInterEst"
        Me.txtCSTIndInterEst.Size = New System.Drawing.Size(181, 20)
        Me.txtCSTIndInterEst.TabIndex = 29
        Me.txtCSTIndInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtArtigoInterEst
        '
        Me.txtArtigoInterEst.Location = New System.Drawing.Point(102, 302)
        Me.txtArtigoInterEst.Name = "txtArtigoInterEst"
        Me.txtArtigoInterEst.Size = New System.Drawing.Size(177, 20)
        Me.txtArtigoInterEst.TabIndex = 28
        Me.txtArtigoInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSValorPautaOpeIntInterEst
        '
        Me.txtICMSValorPautaOpeIntInterEst.Location = New System.Drawing.Point(128, 279)
        Me.txtICMSValorPautaOpeIntInterEst.Name = "txtICMSValorPautaOpeIntInterEst"
        Me.txtICMSValorPautaOpeIntInterEst.Size = New System.Drawing.Size(151, 20)
        Me.txtICMSValorPautaOpeIntInterEst.TabIndex = 19
        Me.txtICMSValorPautaOpeIntInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCargaLiquidaIndInterEst
        '
        Me.txtCargaLiquidaIndInterEst.Location = New System.Drawing.Point(111, 255)
        Me.txtCargaLiquidaIndInterEst.Name = "txtCargaLiquidaIndInterEst"
        Me.txtCargaLiquidaIndInterEst.Size = New System.Drawing.Size(168, 20)
        Me.txtCargaLiquidaIndInterEst.TabIndex = 18
        Me.txtCargaLiquidaIndInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiBenefEspSaida0InterEst
        '
        Me.txtLeiBenefEspSaida0InterEst.Location = New System.Drawing.Point(178, 232)
        Me.txtLeiBenefEspSaida0InterEst.Name = "txtLeiBenefEspSaida0InterEst"
        Me.txtLeiBenefEspSaida0InterEst.Size = New System.Drawing.Size(100, 20)
        Me.txtLeiBenefEspSaida0InterEst.TabIndex = 16
        '
        'txtSaidaLeiICMS0InterEst
        '
        Me.txtSaidaLeiICMS0InterEst.Location = New System.Drawing.Point(83, 209)
        Me.txtSaidaLeiICMS0InterEst.Name = "txtSaidaLeiICMS0InterEst"
        Me.txtSaidaLeiICMS0InterEst.Size = New System.Drawing.Size(195, 20)
        Me.txtSaidaLeiICMS0InterEst.TabIndex = 15
        '
        'txtSaidaLeiICMSFCP0InterEst
        '
        Me.txtSaidaLeiICMSFCP0InterEst.Location = New System.Drawing.Point(104, 185)
        Me.txtSaidaLeiICMSFCP0InterEst.Name = "txtSaidaLeiICMSFCP0InterEst"
        Me.txtSaidaLeiICMSFCP0InterEst.Size = New System.Drawing.Size(174, 20)
        Me.txtSaidaLeiICMSFCP0InterEst.TabIndex = 14
        '
        'txtAliqBenefEspSaida0InterEst
        '
        Me.txtAliqBenefEspSaida0InterEst.Location = New System.Drawing.Point(212, 161)
        Me.txtAliqBenefEspSaida0InterEst.Name = "txtAliqBenefEspSaida0InterEst"
        Me.txtAliqBenefEspSaida0InterEst.Size = New System.Drawing.Size(67, 20)
        Me.txtAliqBenefEspSaida0InterEst.TabIndex = 13
        Me.txtAliqBenefEspSaida0InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqReducaoBenefEsp0InterEst
        '
        Me.txtSaidaICMSAliqReducaoBenefEsp0InterEst.Location = New System.Drawing.Point(231, 137)
        Me.txtSaidaICMSAliqReducaoBenefEsp0InterEst.Name = "txtSaidaICMSAliqReducaoBenefEsp0InterEst"
        Me.txtSaidaICMSAliqReducaoBenefEsp0InterEst.Size = New System.Drawing.Size(47, 20)
        Me.txtSaidaICMSAliqReducaoBenefEsp0InterEst.TabIndex = 12
        Me.txtSaidaICMSAliqReducaoBenefEsp0InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaICMSAliqFCP0InterEst
        '
        Me.txtSaidaICMSAliqFCP0InterEst.Location = New System.Drawing.Point(137, 113)
        Me.txtSaidaICMSAliqFCP0InterEst.Name = "txtSaidaICMSAliqFCP0InterEst"
        Me.txtSaidaICMSAliqFCP0InterEst.Size = New System.Drawing.Size(141, 20)
        Me.txtSaidaICMSAliqFCP0InterEst.TabIndex = 11
        Me.txtSaidaICMSAliqFCP0InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspSaida0InterEst
        '
        Me.txtCSTBenefEspSaida0InterEst.Location = New System.Drawing.Point(179, 66)
        Me.txtCSTBenefEspSaida0InterEst.Name = "txtCSTBenefEspSaida0InterEst"
        Me.txtCSTBenefEspSaida0InterEst.Size = New System.Drawing.Size(100, 20)
        Me.txtCSTBenefEspSaida0InterEst.TabIndex = 9
        Me.txtCSTBenefEspSaida0InterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(299, 353)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(102, 13)
        Me.Label165.TabIndex = 72
        Me.Label165.Text = "6ª Redução BC :"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(299, 332)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(77, 13)
        Me.Label164.TabIndex = 71
        Me.Label164.Text = "6ª Aliquota :"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(299, 309)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(102, 13)
        Me.Label163.TabIndex = 70
        Me.Label163.Text = "5ª Redução BC :"
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(299, 285)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(77, 13)
        Me.Label162.TabIndex = 69
        Me.Label162.Text = "5ª Aliquota :"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(299, 262)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(82, 13)
        Me.Label161.TabIndex = 68
        Me.Label161.Text = "4º Redução :"
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(299, 239)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(77, 13)
        Me.Label160.TabIndex = 67
        Me.Label160.Text = "4ª Aliquota :"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(299, 216)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(102, 13)
        Me.Label159.TabIndex = 66
        Me.Label159.Text = "3ª Redução BC :"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(299, 192)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(77, 13)
        Me.Label158.TabIndex = 65
        Me.Label158.Text = "3ª Aliquota :"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(299, 168)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(102, 13)
        Me.Label157.TabIndex = 64
        Me.Label157.Text = "2ª Redução BC :"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(299, 144)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(77, 13)
        Me.Label156.TabIndex = 63
        Me.Label156.Text = "2ª Aliquota :"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(299, 120)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(102, 13)
        Me.Label155.TabIndex = 62
        Me.Label155.Text = "1ª Redução BC :"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(299, 96)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(77, 13)
        Me.Label154.TabIndex = 61
        Me.Label154.Text = "1ª Aliquota :"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(299, 73)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(179, 13)
        Me.Label153.TabIndex = 60
        Me.Label153.Text = "Lei Benef / Especial Entrada :"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(299, 49)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(80, 13)
        Me.Label152.TabIndex = 59
        Me.Label152.Text = "Lei Entrada :"
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(299, 26)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(107, 13)
        Me.Label151.TabIndex = 58
        Me.Label151.Text = "Lei FCP Entrada :"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(5, 429)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(208, 13)
        Me.Label150.TabIndex = 57
        Me.Label150.Text = "Aliquota Benef / Especial Entrada :"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(5, 405)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(229, 13)
        Me.Label148.TabIndex = 55
        Me.Label148.Text = "Redução BC Benef / Especial Entrada:"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(5, 381)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(136, 13)
        Me.Label146.TabIndex = 53
        Me.Label146.Text = "Aliquota FCP Entrada :"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(5, 356)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(186, 13)
        Me.Label144.TabIndex = 51
        Me.Label144.Text = "CST Benef / Especial Entrada :"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(5, 333)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(87, 13)
        Me.Label143.TabIndex = 50
        Me.Label143.Text = "CST Entrada :"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(6, 310)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(86, 13)
        Me.Label142.TabIndex = 49
        Me.Label142.Text = "Artigo Saída :"
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(6, 286)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(119, 13)
        Me.Label133.TabIndex = 40
        Me.Label133.Text = "Valor Pauta Saída :"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(6, 262)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(95, 13)
        Me.Label132.TabIndex = 39
        Me.Label132.Text = "Carga Líquida :"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(5, 238)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(169, 13)
        Me.Label130.TabIndex = 37
        Me.Label130.Text = "Lei Benef / Especial Saída :"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(5, 215)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(70, 13)
        Me.Label129.TabIndex = 36
        Me.Label129.Text = "Lei Saída :"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(5, 191)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(97, 13)
        Me.Label128.TabIndex = 35
        Me.Label128.Text = "Lei FCP Saída :"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(5, 167)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(198, 13)
        Me.Label127.TabIndex = 34
        Me.Label127.Text = "Aliquota Benef / Especial Saída :"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(5, 144)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(220, 13)
        Me.Label126.TabIndex = 33
        Me.Label126.Text = "Redução BC Befef / Especial Saída :"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(5, 121)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(126, 13)
        Me.Label124.TabIndex = 31
        Me.Label124.Text = "Aliquota FCP Saída :"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(6, 73)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(169, 13)
        Me.Label122.TabIndex = 29
        Me.Label122.Text = "CST Benf / Especial Saída :"
        '
        'GroupIndustriaEst
        '
        Me.GroupIndustriaEst.BackColor = System.Drawing.Color.Thistle
        Me.GroupIndustriaEst.Controls.Add(Me.Label285)
        Me.GroupIndustriaEst.Controls.Add(Me.Label284)
        Me.GroupIndustriaEst.Controls.Add(Me.Label283)
        Me.GroupIndustriaEst.Controls.Add(Me.txtSaidaCSTECF0_cBenef)
        Me.GroupIndustriaEst.Controls.Add(Me.txtCSTBenefEspSaida0_cBenef)
        Me.GroupIndustriaEst.Controls.Add(Me.txtSaidaCST0_cBenef)
        Me.GroupIndustriaEst.Controls.Add(Me.txtICMSValorPautaOpeInt)
        Me.GroupIndustriaEst.Controls.Add(Me.Label12)
        Me.GroupIndustriaEst.Controls.Add(Me.txtSaidaCST0)
        Me.GroupIndustriaEst.Controls.Add(Me.Label33)
        Me.GroupIndustriaEst.Controls.Add(Me.txtIVAReduzidoAjustado7)
        Me.GroupIndustriaEst.Controls.Add(Me.txtIVAAjustado7)
        Me.GroupIndustriaEst.Controls.Add(Me.txtIVAReduzidoImp)
        Me.GroupIndustriaEst.Controls.Add(Me.txtIVAReduzidoAjustado)
        Me.GroupIndustriaEst.Controls.Add(Me.Label266)
        Me.GroupIndustriaEst.Controls.Add(Me.Label265)
        Me.GroupIndustriaEst.Controls.Add(Me.Label264)
        Me.GroupIndustriaEst.Controls.Add(Me.Label263)
        Me.GroupIndustriaEst.Controls.Add(Me.txtCargaLiquidaInd)
        Me.GroupIndustriaEst.Controls.Add(Me.Label262)
        Me.GroupIndustriaEst.Controls.Add(Me.txtCargaMediaInd)
        Me.GroupIndustriaEst.Controls.Add(Me.Label261)
        Me.GroupIndustriaEst.Controls.Add(Me.txtSaidaICMSAliqConsFinalReducao0)
        Me.GroupIndustriaEst.Controls.Add(Me.Label260)
        Me.GroupIndustriaEst.Controls.Add(Me.txtLeiBenefEspEntradaInd)
        Me.GroupIndustriaEst.Controls.Add(Me.txtLeiICMSOpetInt)
        Me.GroupIndustriaEst.Controls.Add(Me.txtLeiICMSOpenIntFCP)
        Me.GroupIndustriaEst.Controls.Add(Me.txtAliqBenefEspEntradaInd)
        Me.GroupIndustriaEst.Controls.Add(Me.txtICMSAliqFinalOpeInt)
        Me.GroupIndustriaEst.Controls.Add(Me.txtICMSReducBenefEspEntradaInd)
        Me.GroupIndustriaEst.Controls.Add(Me.txtICMSReducOpeInt)
        Me.GroupIndustriaEst.Controls.Add(Me.txtICMSAliqOpeIntFCP)
        Me.GroupIndustriaEst.Controls.Add(Me.txtICMSAliqOpeInt)
        Me.GroupIndustriaEst.Controls.Add(Me.txtCSTBenefEspEntradaInd)
        Me.GroupIndustriaEst.Controls.Add(Me.txtCSTInd)
        Me.GroupIndustriaEst.Controls.Add(Me.txtArtigo)
        Me.GroupIndustriaEst.Controls.Add(Me.txtIVAAjustadoImp)
        Me.GroupIndustriaEst.Controls.Add(Me.txtIVAAjustado)
        Me.GroupIndustriaEst.Controls.Add(Me.txtIVAReduzidoOpeInt)
        Me.GroupIndustriaEst.Controls.Add(Me.txtIVAOpenInt)
        Me.GroupIndustriaEst.Controls.Add(Me.txtLeiBenefEspSaida0)
        Me.GroupIndustriaEst.Controls.Add(Me.txtSaidaLeiICMS0)
        Me.GroupIndustriaEst.Controls.Add(Me.txtSaidaLeiICMSFCP0)
        Me.GroupIndustriaEst.Controls.Add(Me.txtAliqBenefEspSaida0)
        Me.GroupIndustriaEst.Controls.Add(Me.txtSaidaICMSAliqECF0)
        Me.GroupIndustriaEst.Controls.Add(Me.txtSaidaICMSAliqReducaoBenefEsp0)
        Me.GroupIndustriaEst.Controls.Add(Me.txtSaidaICMSAliqReducao0)
        Me.GroupIndustriaEst.Controls.Add(Me.txtSaidaICMSAliqFCP0)
        Me.GroupIndustriaEst.Controls.Add(Me.txtSaidaICMSAliq0)
        Me.GroupIndustriaEst.Controls.Add(Me.txtSaidaCSTECF0)
        Me.GroupIndustriaEst.Controls.Add(Me.txtCSTBenefEspSaida0)
        Me.GroupIndustriaEst.Controls.Add(Me.Label60)
        Me.GroupIndustriaEst.Controls.Add(Me.Label59)
        Me.GroupIndustriaEst.Controls.Add(Me.Label58)
        Me.GroupIndustriaEst.Controls.Add(Me.Label57)
        Me.GroupIndustriaEst.Controls.Add(Me.Label56)
        Me.GroupIndustriaEst.Controls.Add(Me.Label55)
        Me.GroupIndustriaEst.Controls.Add(Me.Label54)
        Me.GroupIndustriaEst.Controls.Add(Me.Label53)
        Me.GroupIndustriaEst.Controls.Add(Me.Label52)
        Me.GroupIndustriaEst.Controls.Add(Me.Label51)
        Me.GroupIndustriaEst.Controls.Add(Me.Label50)
        Me.GroupIndustriaEst.Controls.Add(Me.Label49)
        Me.GroupIndustriaEst.Controls.Add(Me.Label48)
        Me.GroupIndustriaEst.Controls.Add(Me.Label47)
        Me.GroupIndustriaEst.Controls.Add(Me.Label46)
        Me.GroupIndustriaEst.Controls.Add(Me.Label45)
        Me.GroupIndustriaEst.Controls.Add(Me.Label44)
        Me.GroupIndustriaEst.Controls.Add(Me.Label43)
        Me.GroupIndustriaEst.Controls.Add(Me.Label42)
        Me.GroupIndustriaEst.Controls.Add(Me.Label41)
        Me.GroupIndustriaEst.Controls.Add(Me.Label40)
        Me.GroupIndustriaEst.Controls.Add(Me.Label39)
        Me.GroupIndustriaEst.Controls.Add(Me.Label38)
        Me.GroupIndustriaEst.Controls.Add(Me.Label37)
        Me.GroupIndustriaEst.Controls.Add(Me.Label36)
        Me.GroupIndustriaEst.Controls.Add(Me.Label35)
        Me.GroupIndustriaEst.Controls.Add(Me.Label34)
        Me.GroupIndustriaEst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupIndustriaEst.Location = New System.Drawing.Point(612, 6)
        Me.GroupIndustriaEst.Name = "GroupIndustriaEst"
        Me.GroupIndustriaEst.Size = New System.Drawing.Size(607, 522)
        Me.GroupIndustriaEst.TabIndex = 151
        Me.GroupIndustriaEst.TabStop = False
        Me.GroupIndustriaEst.Text = "Estadual "
        '
        'Label285
        '
        Me.Label285.AutoSize = True
        Me.Label285.Location = New System.Drawing.Point(9, 142)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(211, 13)
        Me.Label285.TabIndex = 94
        Me.Label285.Text = "CST Cons. Final Saída Cód. Benef :"
        '
        'Label284
        '
        Me.Label284.AutoSize = True
        Me.Label284.Location = New System.Drawing.Point(9, 97)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(212, 13)
        Me.Label284.TabIndex = 93
        Me.Label284.Text = "CST Benef/Esp Saída Cód. Benef. :"
        '
        'Label283
        '
        Me.Label283.AutoSize = True
        Me.Label283.Location = New System.Drawing.Point(9, 50)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(166, 13)
        Me.Label283.TabIndex = 92
        Me.Label283.Text = "CST Saída Cód. Benefício :"
        '
        'txtSaidaCSTECF0_cBenef
        '
        Me.txtSaidaCSTECF0_cBenef.Location = New System.Drawing.Point(226, 137)
        Me.txtSaidaCSTECF0_cBenef.Name = "txtSaidaCSTECF0_cBenef"
        Me.txtSaidaCSTECF0_cBenef.Size = New System.Drawing.Size(74, 20)
        Me.txtSaidaCSTECF0_cBenef.TabIndex = 57
        Me.txtSaidaCSTECF0_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCSTBenefEspSaida0_cBenef
        '
        Me.txtCSTBenefEspSaida0_cBenef.Location = New System.Drawing.Point(227, 91)
        Me.txtCSTBenefEspSaida0_cBenef.Name = "txtCSTBenefEspSaida0_cBenef"
        Me.txtCSTBenefEspSaida0_cBenef.Size = New System.Drawing.Size(73, 20)
        Me.txtCSTBenefEspSaida0_cBenef.TabIndex = 55
        Me.txtCSTBenefEspSaida0_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaidaCST0_cBenef
        '
        Me.txtSaidaCST0_cBenef.Location = New System.Drawing.Point(189, 43)
        Me.txtSaidaCST0_cBenef.Name = "txtSaidaCST0_cBenef"
        Me.txtSaidaCST0_cBenef.Size = New System.Drawing.Size(111, 20)
        Me.txtSaidaCST0_cBenef.TabIndex = 53
        Me.txtSaidaCST0_cBenef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSValorPautaOpeInt
        '
        Me.txtICMSValorPautaOpeInt.Location = New System.Drawing.Point(129, 445)
        Me.txtICMSValorPautaOpeInt.Name = "txtICMSValorPautaOpeInt"
        Me.txtICMSValorPautaOpeInt.Size = New System.Drawing.Size(170, 20)
        Me.txtICMSValorPautaOpeInt.TabIndex = 70
        Me.txtICMSValorPautaOpeInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 450)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 13)
        Me.Label12.TabIndex = 87
        Me.Label12.Text = "Valor Pauta Saída :"
        '
        'txtSaidaCST0
        '
        Me.txtSaidaCST0.Location = New System.Drawing.Point(92, 19)
        Me.txtSaidaCST0.Name = "txtSaidaCST0"
        Me.txtSaidaCST0.Size = New System.Drawing.Size(208, 20)
        Me.txtSaidaCST0.TabIndex = 52
        Me.txtSaidaCST0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(9, 26)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(77, 13)
        Me.Label33.TabIndex = 85
        Me.Label33.Text = "CST Saída :"
        '
        'txtIVAReduzidoAjustado7
        '
        Me.txtIVAReduzidoAjustado7.Location = New System.Drawing.Point(548, 140)
        Me.txtIVAReduzidoAjustado7.Name = "txtIVAReduzidoAjustado7"
        Me.txtIVAReduzidoAjustado7.Size = New System.Drawing.Size(53, 20)
        Me.txtIVAReduzidoAjustado7.TabIndex = 78
        Me.txtIVAReduzidoAjustado7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAAjustado7
        '
        Me.txtIVAAjustado7.Location = New System.Drawing.Point(420, 116)
        Me.txtIVAAjustado7.Name = "txtIVAAjustado7"
        Me.txtIVAAjustado7.Size = New System.Drawing.Size(181, 20)
        Me.txtIVAAjustado7.TabIndex = 77
        Me.txtIVAAjustado7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAReduzidoImp
        '
        Me.txtIVAReduzidoImp.Location = New System.Drawing.Point(548, 92)
        Me.txtIVAReduzidoImp.Name = "txtIVAReduzidoImp"
        Me.txtIVAReduzidoImp.Size = New System.Drawing.Size(53, 20)
        Me.txtIVAReduzidoImp.TabIndex = 76
        Me.txtIVAReduzidoImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAReduzidoAjustado
        '
        Me.txtIVAReduzidoAjustado.Location = New System.Drawing.Point(531, 46)
        Me.txtIVAReduzidoAjustado.Name = "txtIVAReduzidoAjustado"
        Me.txtIVAReduzidoAjustado.Size = New System.Drawing.Size(70, 20)
        Me.txtIVAReduzidoAjustado.TabIndex = 74
        Me.txtIVAReduzidoAjustado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.Location = New System.Drawing.Point(309, 146)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(234, 13)
        Me.Label266.TabIndex = 67
        Me.Label266.Text = "IVA / MVA Ajustado Reduzido Saída 7 :"
        '
        'Label265
        '
        Me.Label265.AutoSize = True
        Me.Label265.Location = New System.Drawing.Point(309, 123)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(113, 13)
        Me.Label265.TabIndex = 66
        Me.Label265.Text = "Ajustado Saída 7 :"
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.Location = New System.Drawing.Point(309, 96)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(237, 13)
        Me.Label264.TabIndex = 65
        Me.Label264.Text = "IVA / MVA Importação Reduzido Saída :"
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.Location = New System.Drawing.Point(309, 49)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(223, 13)
        Me.Label263.TabIndex = 64
        Me.Label263.Text = "IVA / MVA Ajustado Reduzido Saída :"
        '
        'txtCargaLiquidaInd
        '
        Me.txtCargaLiquidaInd.Location = New System.Drawing.Point(101, 422)
        Me.txtCargaLiquidaInd.Name = "txtCargaLiquidaInd"
        Me.txtCargaLiquidaInd.Size = New System.Drawing.Size(199, 20)
        Me.txtCargaLiquidaInd.TabIndex = 69
        Me.txtCargaLiquidaInd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Location = New System.Drawing.Point(9, 427)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(95, 13)
        Me.Label262.TabIndex = 62
        Me.Label262.Text = "Carga Líquida :"
        '
        'txtCargaMediaInd
        '
        Me.txtCargaMediaInd.Location = New System.Drawing.Point(101, 398)
        Me.txtCargaMediaInd.Name = "txtCargaMediaInd"
        Me.txtCargaMediaInd.Size = New System.Drawing.Size(199, 20)
        Me.txtCargaMediaInd.TabIndex = 68
        Me.txtCargaMediaInd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Location = New System.Drawing.Point(9, 404)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(86, 13)
        Me.Label261.TabIndex = 60
        Me.Label261.Text = "Carga Média :"
        '
        'txtSaidaICMSAliqConsFinalReducao0
        '
        Me.txtSaidaICMSAliqConsFinalReducao0.Location = New System.Drawing.Point(227, 281)
        Me.txtSaidaICMSAliqConsFinalReducao0.Name = "txtSaidaICMSAliqConsFinalReducao0"
        Me.txtSaidaICMSAliqConsFinalReducao0.Size = New System.Drawing.Size(73, 20)
        Me.txtSaidaICMSAliqConsFinalReducao0.TabIndex = 63
        Me.txtSaidaICMSAliqConsFinalReducao0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.Location = New System.Drawing.Point(9, 288)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(218, 13)
        Me.Label260.TabIndex = 58
        Me.Label260.Text = "Alíquota Consumidor Final Redução :"
        '
        'txtLeiBenefEspEntradaInd
        '
        Me.txtLeiBenefEspEntradaInd.Location = New System.Drawing.Point(485, 422)
        Me.txtLeiBenefEspEntradaInd.Name = "txtLeiBenefEspEntradaInd"
        Me.txtLeiBenefEspEntradaInd.Size = New System.Drawing.Size(114, 20)
        Me.txtLeiBenefEspEntradaInd.TabIndex = 90
        '
        'txtLeiICMSOpetInt
        '
        Me.txtLeiICMSOpetInt.Location = New System.Drawing.Point(398, 399)
        Me.txtLeiICMSOpetInt.Name = "txtLeiICMSOpetInt"
        Me.txtLeiICMSOpetInt.Size = New System.Drawing.Size(202, 20)
        Me.txtLeiICMSOpetInt.TabIndex = 89
        '
        'txtLeiICMSOpenIntFCP
        '
        Me.txtLeiICMSOpenIntFCP.Location = New System.Drawing.Point(420, 376)
        Me.txtLeiICMSOpenIntFCP.Name = "txtLeiICMSOpenIntFCP"
        Me.txtLeiICMSOpenIntFCP.Size = New System.Drawing.Size(180, 20)
        Me.txtLeiICMSOpenIntFCP.TabIndex = 88
        '
        'txtAliqBenefEspEntradaInd
        '
        Me.txtAliqBenefEspEntradaInd.Location = New System.Drawing.Point(514, 353)
        Me.txtAliqBenefEspEntradaInd.Name = "txtAliqBenefEspEntradaInd"
        Me.txtAliqBenefEspEntradaInd.Size = New System.Drawing.Size(87, 20)
        Me.txtAliqBenefEspEntradaInd.TabIndex = 87
        Me.txtAliqBenefEspEntradaInd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqFinalOpeInt
        '
        Me.txtICMSAliqFinalOpeInt.Location = New System.Drawing.Point(452, 330)
        Me.txtICMSAliqFinalOpeInt.Name = "txtICMSAliqFinalOpeInt"
        Me.txtICMSAliqFinalOpeInt.Size = New System.Drawing.Size(148, 20)
        Me.txtICMSAliqFinalOpeInt.TabIndex = 86
        Me.txtICMSAliqFinalOpeInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducBenefEspEntradaInd
        '
        Me.txtICMSReducBenefEspEntradaInd.Location = New System.Drawing.Point(539, 307)
        Me.txtICMSReducBenefEspEntradaInd.Name = "txtICMSReducBenefEspEntradaInd"
        Me.txtICMSReducBenefEspEntradaInd.Size = New System.Drawing.Size(61, 20)
        Me.txtICMSReducBenefEspEntradaInd.TabIndex = 85
        Me.txtICMSReducBenefEspEntradaInd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInt
        '
        Me.txtICMSReducOpeInt.Location = New System.Drawing.Point(453, 283)
        Me.txtICMSReducOpeInt.Name = "txtICMSReducOpeInt"
        Me.txtICMSReducOpeInt.Size = New System.Drawing.Size(147, 20)
    End Sub

End Class
