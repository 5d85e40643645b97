Partial Class frmMatrizConsultaSefaz
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        'Label107
        Label107.Text = "Lei FCP Saida :"
        
        'Label108
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(7, 291)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(188, 13)
        Me.Label108.TabIndex = 36
        Me.Label108.Text = "Aliquota Benef/Especial Saida :"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(6, 243)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(195, 13)
        Me.Label109.TabIndex = 35
        Me.Label109.Text = "Aliquota Consumidor ECF Saída :"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(6, 221)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(213, 13)
        Me.Label110.TabIndex = 34
        Me.Label110.Text = "Redução BC Benef/Especial Saida :"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(6, 200)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(156, 13)
        Me.Label111.TabIndex = 33
        Me.Label111.Text = "Alíquota Redução Saída :"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(6, 177)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(124, 13)
        Me.Label112.TabIndex = 32
        Me.Label112.Text = "Aliquota FCP Saida :"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(6, 154)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(97, 13)
        Me.Label113.TabIndex = 31
        Me.Label113.Text = "Aliquota Saida :"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(6, 109)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(171, 13)
        Me.Label114.TabIndex = 30
        Me.Label114.Text = "CST Consumidor ECF Saida :"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(6, 65)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(166, 13)
        Me.Label115.TabIndex = 29
        Me.Label115.Text = "CST Benef/Especial Saida :"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(6, 21)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(75, 13)
        Me.Label116.TabIndex = 28
        Me.Label116.Text = "CST Saida :"
        '
        'TabInterEstadual
        '
        Me.TabInterEstadual.BackColor = System.Drawing.Color.LightYellow
        Me.TabInterEstadual.Controls.Add(Me.GroupInter)
        Me.TabInterEstadual.Location = New System.Drawing.Point(4, 22)
        Me.TabInterEstadual.Name = "TabInterEstadual"
        Me.TabInterEstadual.Size = New System.Drawing.Size(1225, 534)
        Me.TabInterEstadual.TabIndex = 3
        Me.TabInterEstadual.Text = "Campos Inativos"
        Me.TabInterEstadual.UseVisualStyleBackColor = True
        '
        'GroupInter
        '
        Me.GroupInter.BackColor = System.Drawing.Color.LightYellow
        Me.GroupInter.Controls.Add(Me.txtIVAAjustadoImpConfaz)
        Me.GroupInter.Controls.Add(Me.txtIVAAjustadoConfaz)
        Me.GroupInter.Controls.Add(Me.txtIVAConfaz)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterReduc6)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterAliq6)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterReduc5)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterAliq5)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterReduc4)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterAliq4)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterReduc3)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterAliq3)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterReduc2)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterAliq2)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterReduc1)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterAliq1)
        Me.GroupInter.Controls.Add(Me.txtLeiICMSOpeInterEst)
        Me.GroupInter.Controls.Add(Me.txtLeiICMSConfaz)
        Me.GroupInter.Controls.Add(Me.txtICMSAliqOpeInterEst)
        Me.GroupInter.Controls.Add(Me.txtICMSReducOpeInterEst)
        Me.GroupInter.Controls.Add(Me.txtICMSAliqConfaz)
        Me.GroupInter.Controls.Add(Me.Label30)
        Me.GroupInter.Controls.Add(Me.Label29)
        Me.GroupInter.Controls.Add(Me.Label28)
        Me.GroupInter.Controls.Add(Me.Label27)
        Me.GroupInter.Controls.Add(Me.Label26)
        Me.GroupInter.Controls.Add(Me.Label25)
        Me.GroupInter.Controls.Add(Me.Label24)
        Me.GroupInter.Controls.Add(Me.Label23)
        Me.GroupInter.Controls.Add(Me.Label22)
        Me.GroupInter.Controls.Add(Me.Label21)
        Me.GroupInter.Controls.Add(Me.Label20)
        Me.GroupInter.Controls.Add(Me.Label19)
        Me.GroupInter.Controls.Add(Me.Label18)
        Me.GroupInter.Controls.Add(Me.Label17)
        Me.GroupInter.Controls.Add(Me.Label16)
        Me.GroupInter.Controls.Add(Me.Label15)
        Me.GroupInter.Controls.Add(Me.Label14)
        Me.GroupInter.Controls.Add(Me.Label11)
        Me.GroupInter.Controls.Add(Me.Label9)
        Me.GroupInter.Controls.Add(Me.Label4)
        Me.GroupInter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupInter.Location = New System.Drawing.Point(6, 6)
        Me.GroupInter.Name = "GroupInter"
        Me.GroupInter.Size = New System.Drawing.Size(278, 519)
        Me.GroupInter.TabIndex = 150
        Me.GroupInter.TabStop = False
        Me.GroupInter.Text = "Inter Estadual"
        '
        'txtIVAAjustadoImpConfaz
        '
        Me.txtIVAAjustadoImpConfaz.Location = New System.Drawing.Point(178, 186)
        Me.txtIVAAjustadoImpConfaz.Name = "txtIVAAjustadoImpConfaz"
        Me.txtIVAAjustadoImpConfaz.Size = New System.Drawing.Size(79, 20)
        Me.txtIVAAjustadoImpConfaz.TabIndex = 260
        Me.txtIVAAjustadoImpConfaz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAAjustadoConfaz
        '
        Me.txtIVAAjustadoConfaz.Location = New System.Drawing.Point(167, 164)
        Me.txtIVAAjustadoConfaz.Name = "txtIVAAjustadoConfaz"
        Me.txtIVAAjustadoConfaz.Size = New System.Drawing.Size(92, 20)
        Me.txtIVAAjustadoConfaz.TabIndex = 259
        Me.txtIVAAjustadoConfaz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVAConfaz
        '
        Me.txtIVAConfaz.Location = New System.Drawing.Point(99, 142)
        Me.txtIVAConfaz.Name = "txtIVAConfaz"
        Me.txtIVAConfaz.Size = New System.Drawing.Size(159, 20)
        Me.txtIVAConfaz.TabIndex = 258
        Me.txtIVAConfaz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterReduc6
        '
        Me.txtICMSReducOpeInterReduc6.Location = New System.Drawing.Point(100, 457)
        Me.txtICMSReducOpeInterReduc6.Name = "txtICMSReducOpeInterReduc6"
        Me.txtICMSReducOpeInterReduc6.Size = New System.Drawing.Size(159, 20)
        Me.txtICMSReducOpeInterReduc6.TabIndex = 274
        Me.txtICMSReducOpeInterReduc6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAliq6
        '
        Me.txtICMSReducOpeInterAliq6.Location = New System.Drawing.Point(100, 434)
        Me.txtICMSReducOpeInterAliq6.Name = "txtICMSReducOpeInterAliq6"
        Me.txtICMSReducOpeInterAliq6.Size = New System.Drawing.Size(159, 20)
        Me.txtICMSReducOpeInterAliq6.TabIndex = 273
        Me.txtICMSReducOpeInterAliq6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterReduc5
        '
        Me.txtICMSReducOpeInterReduc5.Location = New System.Drawing.Point(100, 411)
        Me.txtICMSReducOpeInterReduc5.Name = "txtICMSReducOpeInterReduc5"
        Me.txtICMSReducOpeInterReduc5.Size = New System.Drawing.Size(159, 20)
        Me.txtICMSReducOpeInterReduc5.TabIndex = 272
        Me.txtICMSReducOpeInterReduc5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAliq5
        '
        Me.txtICMSReducOpeInterAliq5.Location = New System.Drawing.Point(100, 389)
        Me.txtICMSReducOpeInterAliq5.Name = "txtICMSReducOpeInterAliq5"
        Me.txtICMSReducOpeInterAliq5.Size = New System.Drawing.Size(159, 20)
        Me.txtICMSReducOpeInterAliq5.TabIndex = 271
        Me.txtICMSReducOpeInterAliq5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterReduc4
        '
        Me.txtICMSReducOpeInterReduc4.Location = New System.Drawing.Point(100, 366)
        Me.txtICMSReducOpeInterReduc4.Name = "txtICMSReducOpeInterReduc4"
        Me.txtICMSReducOpeInterReduc4.Size = New System.Drawing.Size(159, 20)
        Me.txtICMSReducOpeInterReduc4.TabIndex = 270
        Me.txtICMSReducOpeInterReduc4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAliq4
        '
        Me.txtICMSReducOpeInterAliq4.Location = New System.Drawing.Point(100, 344)
        Me.txtICMSReducOpeInterAliq4.Name = "txtICMSReducOpeInterAliq4"
        Me.txtICMSReducOpeInterAliq4.Size = New System.Drawing.Size(159, 20)
        Me.txtICMSReducOpeInterAliq4.TabIndex = 269
        Me.txtICMSReducOpeInterAliq4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterReduc3
        '
        Me.txtICMSReducOpeInterReduc3.Location = New System.Drawing.Point(100, 322)
        Me.txtICMSReducOpeInterReduc3.Name = "txtICMSReducOpeInterReduc3"
        Me.txtICMSReducOpeInterReduc3.Size = New System.Drawing.Size(159, 20)
        Me.txtICMSReducOpeInterReduc3.TabIndex = 268
        Me.txtICMSReducOpeInterReduc3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAliq3
        '
        Me.txtICMSReducOpeInterAliq3.Location = New System.Drawing.Point(100, 300)
        Me.txtICMSReducOpeInterAliq3.Name = "txtICMSReducOpeInterAliq3"
        Me.txtICMSReducOpeInterAliq3.Size = New System.Drawing.Size(159, 20)
        Me.txtICMSReducOpeInterAliq3.TabIndex = 267
        Me.txtICMSReducOpeInterAliq3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterReduc2
        '
        Me.txtICMSReducOpeInterReduc2.Location = New System.Drawing.Point(100, 278)
        Me.txtICMSReducOpeInterReduc2.Name = "txtICMSReducOpeInterReduc2"
        Me.txtICMSReducOpeInterReduc2.Size = New System.Drawing.Size(159, 20)
        Me.txtICMSReducOpeInterReduc2.TabIndex = 266
        Me.txtICMSReducOpeInterReduc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAliq2
        '
        Me.txtICMSReducOpeInterAliq2.Location = New System.Drawing.Point(100, 255)
        Me.txtICMSReducOpeInterAliq2.Name = "txtICMSReducOpeInterAliq2"
        Me.txtICMSReducOpeInterAliq2.Size = New System.Drawing.Size(159, 20)
        Me.txtICMSReducOpeInterAliq2.TabIndex = 265
        Me.txtICMSReducOpeInterAliq2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterReduc1
        '
        Me.txtICMSReducOpeInterReduc1.Location = New System.Drawing.Point(100, 232)
        Me.txtICMSReducOpeInterReduc1.Name = "txtICMSReducOpeInterReduc1"
        Me.txtICMSReducOpeInterReduc1.Size = New System.Drawing.Size(160, 20)
        Me.txtICMSReducOpeInterReduc1.TabIndex = 264
        Me.txtICMSReducOpeInterReduc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterAliq1
        '
        Me.txtICMSReducOpeInterAliq1.Location = New System.Drawing.Point(100, 209)
        Me.txtICMSReducOpeInterAliq1.Name = "txtICMSReducOpeInterAliq1"
        Me.txtICMSReducOpeInterAliq1.Size = New System.Drawing.Size(159, 20)
        Me.txtICMSReducOpeInterAliq1.TabIndex = 263
        Me.txtICMSReducOpeInterAliq1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeiICMSOpeInterEst
        '
        Me.txtLeiICMSOpeInterEst.Location = New System.Drawing.Point(124, 118)
        Me.txtLeiICMSOpeInterEst.Name = "txtLeiICMSOpeInterEst"
        Me.txtLeiICMSOpeInterEst.Size = New System.Drawing.Size(135, 20)
        Me.txtLeiICMSOpeInterEst.TabIndex = 257
        '
        'txtLeiICMSConfaz
        '
        Me.txtLeiICMSConfaz.Location = New System.Drawing.Point(40, 95)
        Me.txtLeiICMSConfaz.Name = "txtLeiICMSConfaz"
        Me.txtLeiICMSConfaz.Size = New System.Drawing.Size(219, 20)
        Me.txtLeiICMSConfaz.TabIndex = 256
        '
        'txtICMSAliqOpeInterEst
        '
        Me.txtICMSAliqOpeInterEst.Location = New System.Drawing.Point(104, 70)
        Me.txtICMSAliqOpeInterEst.Name = "txtICMSAliqOpeInterEst"
        Me.txtICMSAliqOpeInterEst.Size = New System.Drawing.Size(155, 20)
        Me.txtICMSAliqOpeInterEst.TabIndex = 255
        Me.txtICMSAliqOpeInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSReducOpeInterEst
        '
        Me.txtICMSReducOpeInterEst.Location = New System.Drawing.Point(104, 46)
        Me.txtICMSReducOpeInterEst.Name = "txtICMSReducOpeInterEst"
        Me.txtICMSReducOpeInterEst.Size = New System.Drawing.Size(156, 20)
        Me.txtICMSReducOpeInterEst.TabIndex = 254
        Me.txtICMSReducOpeInterEst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSAliqConfaz
        '
        Me.txtICMSAliqConfaz.Location = New System.Drawing.Point(76, 23)
        Me.txtICMSAliqConfaz.Name = "txtICMSAliqConfaz"
        Me.txtICMSAliqConfaz.Size = New System.Drawing.Size(183, 20)
        Me.txtICMSAliqConfaz.TabIndex = 253
        Me.txtICMSAliqConfaz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 193)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(170, 13)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "IVA/MVA Importação Saida :"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 171)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(156, 13)
        Me.Label29.TabIndex = 22
        Me.Label29.Text = "IVA/MVA Ajustado Saida :"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 149)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(67, 13)
        Me.Label28.TabIndex = 21
        Me.Label28.Text = "IVA/MVA :"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 464)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 13)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "6a. Redução :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 441)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(83, 13)
        Me.Label26.TabIndex = 19
        Me.Label26.Text = "6a. Aliquota :"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(8, 418)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 13)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "5a. Redução :"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 396)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(83, 13)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "5a. Aliquota :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 373)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 13)
        Me.Label23.TabIndex = 16
        Me.Label23.Text = "4a. Redução :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 351)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 13)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "4a. Aliquota :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 329)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 13)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "3a. Redução :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 307)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(83, 13)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "3a. Aliquota :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 285)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 13)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "2a. Redução :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 262)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 13)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "2a. Aliquota :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 239)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 13)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "1a. Redução :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 216)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 13)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "1a. Aliquota :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 125)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(107, 13)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Lei Redução BC :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 102)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Lei :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 77)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(92, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Aliquota Final :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Redução BC :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Aliquota :"
        '
        'frmMatrizConsultaSefaz
        '
        Me.ClientSize = New System.Drawing.Size(1235, 667)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMatrizConsultaSefaz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(TelriLor) - Consulta Matriz de Impostos SEFAZ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.mnuPopup.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabIndustria.ResumeLayout(False)
        Me.GroupIndustriaInter.ResumeLayout(False)
        Me.GroupIndustriaInter.PerformLayout()
        Me.GroupIndustriaEst.ResumeLayout(False)
        Me.GroupIndustriaEst.PerformLayout()
        Me.TabAtacado.ResumeLayout(False)
        Me.GroupAtacadoInter.ResumeLayout(False)
        Me.GroupAtacadoInter.PerformLayout()
        Me.GroupAtacadoEst.ResumeLayout(False)
        Me.GroupAtacadoEst.PerformLayout()
        Me.TabVarejo.ResumeLayout(False)
        Me.GroupVarejoInter.ResumeLayout(False)
        Me.GroupVarejoInter.PerformLayout()
        Me.GroupVarejoEst.ResumeLayout(False)
        Me.GroupVarejoEst.PerformLayout()
        Me.TabInterEstadual.ResumeLayout(False)
        Me.GroupInter.ResumeLayout(False)
        Me.GroupInter.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
