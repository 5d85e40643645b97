Partial Class frm02
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'chkAssumir70_PisCofins_ProdutorRural_Help
        '
        Me.chkAssumir70_PisCofins_ProdutorRural_Help.Image = My.Resources.Resources.Help
        Me.chkAssumir70_PisCofins_ProdutorRural_Help.Location = New System.Drawing.Point(750, 294)
        Me.chkAssumir70_PisCofins_ProdutorRural_Help.Name = "chkAssumir70_PisCofins_ProdutorRural_Help"
        Me.chkAssumir70_PisCofins_ProdutorRural_Help.Size = New System.Drawing.Size(20, 20)
        Me.chkAssumir70_PisCofins_ProdutorRural_Help.TabIndex = 163
        Me.chkAssumir70_PisCofins_ProdutorRural_Help.UseVisualStyleBackColor = True
        '
        'chkAssumir70_PisCofins_ProdutorRural
        '
        Me.chkAssumir70_PisCofins_ProdutorRural.AutoSize = True
        Me.chkAssumir70_PisCofins_ProdutorRural.Location = New System.Drawing.Point(269, 335)
        Me.chkAssumir70_PisCofins_ProdutorRural.Name = "chkAssumir70_PisCofins_ProdutorRural"
        Me.chkAssumir70_PisCofins_ProdutorRural.Size = New System.Drawing.Size(493, 17)
        Me.chkAssumir70_PisCofins_ProdutorRural.TabIndex = 162
        Me.chkAssumir70_PisCofins_ProdutorRural.Text = "Assumir CST 70 para PIS/COFINS para notas de Produtor Rural ( Tributadas no Cad. d" & _
            "e Produtos) "
        Me.chkAssumir70_PisCofins_ProdutorRural.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.txtCodigoAcessoSimplesNacional)
        Me.GroupBox16.Controls.Add(Me.Label145)
        Me.GroupBox16.Controls.Add(Me.txtCPFResponsavelSimplesNacional)
        Me.GroupBox16.Controls.Add(Me.Label144)
        Me.GroupBox16.Controls.Add(Me.txtCNPJSimplesNacional)
        Me.GroupBox16.Controls.Add(Me.Label93)
        Me.GroupBox16.Controls.Add(Me.ckbFatorR)
        Me.GroupBox16.Controls.Add(Me.ckbSeparaDAS)
        Me.GroupBox16.Controls.Add(Me.cmbAnexo)
        Me.GroupBox16.Controls.Add(Me.Label101)
        Me.GroupBox16.Location = New System.Drawing.Point(521, 9)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(246, 191)
        Me.GroupBox16.TabIndex = 159
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Simples Nacional"
        Me.GroupBox16.Visible = False
        '
        'txtCodigoAcessoSimplesNacional
        '
        Me.txtCodigoAcessoSimplesNacional.Location = New System.Drawing.Point(8, 169)
        Me.txtCodigoAcessoSimplesNacional.Name = "txtCodigoAcessoSimplesNacional"
        Me.txtCodigoAcessoSimplesNacional.Size = New System.Drawing.Size(164, 20)
        Me.txtCodigoAcessoSimplesNacional.TabIndex = 164
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(7, 153)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(96, 13)
        Me.Label145.TabIndex = 163
        Me.Label145.Text = "Código de Acesso:"
        '
        'txtCPFResponsavelSimplesNacional
        '
        Me.txtCPFResponsavelSimplesNacional.Location = New System.Drawing.Point(8, 131)
        Me.txtCPFResponsavelSimplesNacional.Name = "txtCPFResponsavelSimplesNacional"
        Me.txtCPFResponsavelSimplesNacional.Size = New System.Drawing.Size(164, 20)
        Me.txtCPFResponsavelSimplesNacional.TabIndex = 162
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(7, 115)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(165, 13)
        Me.Label144.TabIndex = 161
        Me.Label144.Text = "Número do CPF do Responsável:"
        '
        'txtCNPJSimplesNacional
        '
        Me.txtCNPJSimplesNacional.Location = New System.Drawing.Point(8, 94)
        Me.txtCNPJSimplesNacional.Name = "txtCNPJSimplesNacional"
        Me.txtCNPJSimplesNacional.Size = New System.Drawing.Size(164, 20)
        Me.txtCNPJSimplesNacional.TabIndex = 160
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(7, 80)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(92, 13)
        Me.Label93.TabIndex = 159
        Me.Label93.Text = "Número do CNPJ:"
        '
        'ckbFatorR
        '
        Me.ckbFatorR.AutoSize = True
        Me.ckbFatorR.Location = New System.Drawing.Point(8, 62)
        Me.ckbFatorR.Name = "ckbFatorR"
        Me.ckbFatorR.Size = New System.Drawing.Size(75, 17)
        Me.ckbFatorR.TabIndex = 158
        Me.ckbFatorR.Text = "Fator R (x)"
        Me.ckbFatorR.UseVisualStyleBackColor = True
        '
        'ckbSeparaDAS
        '
        Me.ckbSeparaDAS.AutoSize = True
        Me.ckbSeparaDAS.Location = New System.Drawing.Point(8, 42)
        Me.ckbSeparaDAS.Name = "ckbSeparaDAS"
        Me.ckbSeparaDAS.Size = New System.Drawing.Size(238, 17)
        Me.ckbSeparaDAS.TabIndex = 157
        Me.ckbSeparaDAS.Text = "Contribuinte recolhe o ISS Separado da DAS"
        Me.ckbSeparaDAS.UseVisualStyleBackColor = True
        '
        'cmbAnexo
        '
        Me.cmbAnexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnexo.Enabled = False
        Me.cmbAnexo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAnexo.FormattingEnabled = True
        Me.cmbAnexo.Items.AddRange(New Object() {"", "III", "IV", "V", "VI"})
        Me.cmbAnexo.Location = New System.Drawing.Point(52, 21)
        Me.cmbAnexo.Name = "cmbAnexo"
        Me.cmbAnexo.Size = New System.Drawing.Size(60, 21)
        Me.cmbAnexo.TabIndex = 131
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(6, 24)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(40, 13)
        Me.Label101.TabIndex = 132
        Me.Label101.Text = "Anexo:"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(18, 12)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(151, 13)
        Me.Label51.TabIndex = 118
        Me.Label51.Text = "Indicador de Ativ. (FEDERAL):"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkConsideraBaseComoReceita
        '
        Me.chkConsideraBaseComoReceita.AutoSize = True
        Me.chkConsideraBaseComoReceita.Location = New System.Drawing.Point(16, 578)
        Me.chkConsideraBaseComoReceita.Name = "chkConsideraBaseComoReceita"
        Me.chkConsideraBaseComoReceita.Size = New System.Drawing.Size(316, 17)
        Me.chkConsideraBaseComoReceita.TabIndex = 153
        Me.chkConsideraBaseComoReceita.Text = "Considerar a  Base de Calculo do PIS/COFINS como Receita"
        Me.chkConsideraBaseComoReceita.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.cmbPresuncaoCSLL)
        Me.GroupBox14.Controls.Add(Me.Label110)
        Me.GroupBox14.Controls.Add(Me.cmbPresuncaoIRPJServico)
        Me.GroupBox14.Controls.Add(Me.Label111)
        Me.GroupBox14.Controls.Add(Me.cmbPresuncaoIRPJComercio)
        Me.GroupBox14.Controls.Add(Me.Label109)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox14.Location = New System.Drawing.Point(521, 204)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(246, 90)
        Me.GroupBox14.TabIndex = 154
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Presunção do IRPJ"
        '
        'cmbPresuncaoCSLL
        '
        Me.cmbPresuncaoCSLL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPresuncaoCSLL.FormattingEnabled = True
        Me.cmbPresuncaoCSLL.Location = New System.Drawing.Point(93, 59)
        Me.cmbPresuncaoCSLL.Name = "cmbPresuncaoCSLL"
        Me.cmbPresuncaoCSLL.Size = New System.Drawing.Size(99, 21)
        Me.cmbPresuncaoCSLL.TabIndex = 144
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(34, 63)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(53, 13)
        Me.Label110.TabIndex = 145
        Me.Label110.Text = "CSLL (%):"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPresuncaoIRPJServico
        '
        Me.cmbPresuncaoIRPJServico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPresuncaoIRPJServico.FormattingEnabled = True
        Me.cmbPresuncaoIRPJServico.Location = New System.Drawing.Point(93, 37)
        Me.cmbPresuncaoIRPJServico.Name = "cmbPresuncaoIRPJServico"
        Me.cmbPresuncaoIRPJServico.Size = New System.Drawing.Size(99, 21)
        Me.cmbPresuncaoIRPJServico.TabIndex = 146
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(24, 40)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(63, 13)
        Me.Label111.TabIndex = 147
        Me.Label111.Text = "Serviço (%):"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPresuncaoIRPJComercio
        '
        Me.cmbPresuncaoIRPJComercio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPresuncaoIRPJComercio.FormattingEnabled = True
        Me.cmbPresuncaoIRPJComercio.Location = New System.Drawing.Point(93, 15)
        Me.cmbPresuncaoIRPJComercio.Name = "cmbPresuncaoIRPJComercio"
        Me.cmbPresuncaoIRPJComercio.Size = New System.Drawing.Size(99, 21)
        Me.cmbPresuncaoIRPJComercio.TabIndex = 142
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(16, 18)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(71, 13)
        Me.Label109.TabIndex = 143
        Me.Label109.Text = "Comércio (%):"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkBasePisCofinsXML
        '
        Me.chkBasePisCofinsXML.AutoSize = True
        Me.chkBasePisCofinsXML.Location = New System.Drawing.Point(16, 620)
        Me.chkBasePisCofinsXML.Name = "chkBasePisCofinsXML"
        Me.chkBasePisCofinsXML.Size = New System.Drawing.Size(460, 17)
        Me.chkBasePisCofinsXML.TabIndex = 152
        Me.chkBasePisCofinsXML.Text = "Assumir Base de Cálculo de PIS e COFINS do XML pra Notas Fiscais de Entrada Model" & _
            "o 55"
        Me.chkBasePisCofinsXML.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(18, 39)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(151, 13)
        Me.Label39.TabIndex = 107
        Me.Label39.Text = "Regime Tributário (FEDERAL):"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkGerarEstornoDevulucaoVendas
        '
        Me.chkGerarEstornoDevulucaoVendas.AutoSize = True
        Me.chkGerarEstornoDevulucaoVendas.Location = New System.Drawing.Point(16, 600)
        Me.chkGerarEstornoDevulucaoVendas.Name = "chkGerarEstornoDevulucaoVendas"
        Me.chkGerarEstornoDevulucaoVendas.Size = New System.Drawing.Size(274, 17)
        Me.chkGerarEstornoDevulucaoVendas.TabIndex = 151
        Me.chkGerarEstornoDevulucaoVendas.Text = "Gerar Estorno de Débitos de Devoluções de Vendas"
        Me.chkGerarEstornoDevulucaoVendas.UseVisualStyleBackColor = True
        '
        'cmbRegimeTributario
        '
        Me.cmbRegimeTributario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegimeTributario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRegimeTributario.FormattingEnabled = True
        Me.cmbRegimeTributario.Location = New System.Drawing.Point(173, 36)
        Me.cmbRegimeTributario.Name = "cmbRegimeTributario"
        Me.cmbRegimeTributario.Size = New System.Drawing.Size(292, 21)
        Me.cmbRegimeTributario.TabIndex = 108
        '
        'chkDesconsideraRateio
        '
        Me.chkDesconsideraRateio.AutoSize = True
        Me.chkDesconsideraRateio.Location = New System.Drawing.Point(16, 555)
        Me.chkDesconsideraRateio.Name = "chkDesconsideraRateio"
        Me.chkDesconsideraRateio.Size = New System.Drawing.Size(361, 17)
        Me.chkDesconsideraRateio.TabIndex = 150
        Me.chkDesconsideraRateio.Text = "Desconsiderar o Nat_BC_CRED 01 no Rateio do M105 (Regime Misto)"
        Me.chkDesconsideraRateio.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(6, 63)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(300, 13)
        Me.Label47.TabIndex = 109
        Me.Label47.Text = "Regime de Apuração da CS e Apropriação de Créditos (0110):"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSATComVisaoXML
        '
        Me.chkSATComVisaoXML.AutoSize = True
        Me.chkSATComVisaoXML.Location = New System.Drawing.Point(16, 532)
        Me.chkSATComVisaoXML.Name = "chkSATComVisaoXML"
        Me.chkSATComVisaoXML.Size = New System.Drawing.Size(297, 17)
        Me.chkSATComVisaoXML.TabIndex = 149
        Me.chkSATComVisaoXML.Text = "Importar SAT e NFC com a visão do XML ( PIS/COFINS)."
        Me.chkSATComVisaoXML.UseVisualStyleBackColor = True
        '
        'cmbCodIncTrib
        '
        Me.cmbCodIncTrib.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodIncTrib.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodIncTrib.FormattingEnabled = True
        Me.cmbCodIncTrib.Location = New System.Drawing.Point(9, 79)
        Me.cmbCodIncTrib.Name = "cmbCodIncTrib"
        Me.cmbCodIncTrib.Size = New System.Drawing.Size(506, 21)
        Me.cmbCodIncTrib.TabIndex = 110
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtCOD_CTA)
        Me.GroupBox9.Controls.Add(Me.Label120)
        Me.GroupBox9.Location = New System.Drawing.Point(267, 270)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(215, 54)
        Me.GroupBox9.TabIndex = 148
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Conta Contábil p/ Ajuste Automático"
        '
        'txtCOD_CTA
        '
        Me.txtCOD_CTA.Location = New System.Drawing.Point(7, 30)
        Me.txtCOD_CTA.MaxLength = 255
        Me.txtCOD_CTA.Name = "txtCOD_CTA"
        Me.txtCOD_CTA.Size = New System.Drawing.Size(200, 20)
        Me.txtCOD_CTA.TabIndex = 6
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(4, 16)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(79, 13)
        Me.Label120.TabIndex = 5
        Me.Label120.Text = "Registro F100 :"
        '
        'lblIndAproCred
        '
        Me.lblIndAproCred.AutoSize = True
        Me.lblIndAproCred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndAproCred.Location = New System.Drawing.Point(6, 105)
        Me.lblIndAproCred.Name = "lblIndAproCred"
        Me.lblIndAproCred.Size = New System.Drawing.Size(251, 13)
        Me.lblIndAproCred.TabIndex = 111
        Me.lblIndAproCred.Text = "Método de Apropriação de Créditos Comuns (0110):"
        Me.lblIndAproCred.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkGerarCadastroTipoItemDefault
        '
        Me.chkGerarCadastroTipoItemDefault.AutoSize = True
        Me.chkGerarCadastroTipoItemDefault.Location = New System.Drawing.Point(16, 510)
        Me.chkGerarCadastroTipoItemDefault.Name = "chkGerarCadastroTipoItemDefault"
        Me.chkGerarCadastroTipoItemDefault.Size = New System.Drawing.Size(336, 17)
        Me.chkGerarCadastroTipoItemDefault.TabIndex = 133
        Me.chkGerarCadastroTipoItemDefault.Text = "Gerar Cadastro Usando a Atividade como Default para o TipoItem"
        Me.chkGerarCadastroTipoItemDefault.UseVisualStyleBackColor = True
        '
        'cmbIndAproCred
        '
        Me.cmbIndAproCred.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndAproCred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIndAproCred.FormattingEnabled = True
        Me.cmbIndAproCred.Location = New System.Drawing.Point(9, 121)
        Me.cmbIndAproCred.Name = "cmbIndAproCred"
        Me.cmbIndAproCred.Size = New System.Drawing.Size(506, 21)
        Me.cmbIndAproCred.TabIndex = 112
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(6, 147)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(282, 13)
        Me.Label49.TabIndex = 113
        Me.Label49.Text = "Código Indicador do Tipo de Contribuição Apurada (0110):"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbCodTipoCont
        '
        Me.cmbCodTipoCont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodTipoCont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodTipoCont.FormattingEnabled = True
        Me.cmbCodTipoCont.Location = New System.Drawing.Point(9, 163)
        Me.cmbCodTipoCont.Name = "cmbCodTipoCont"
        Me.cmbCodTipoCont.Size = New System.Drawing.Size(506, 21)
        Me.cmbCodTipoCont.TabIndex = 114
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label201.Location = New System.Drawing.Point(6, 227)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(477, 13)
        Me.Label201.TabIndex = 115
        Me.Label201.Text = "Natureza de Rendimento Padrão para Integração de NFS Prestado com o Registro R408" & _
            "0 (REINF):"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(6, 187)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(362, 13)
        Me.Label50.TabIndex = 115
        Me.Label50.Text = "Código de Contribuição (PIS/COFINS) Default para Saídas/Débitos (4.3.5):"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbNatRendPadraoR4080
        '
        Me.cmbNatRendPadraoR4080.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNatRendPadraoR4080.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNatRendPadraoR4080.FormattingEnabled = True
        Me.cmbNatRendPadraoR4080.Location = New System.Drawing.Point(9, 243)
        Me.cmbNatRendPadraoR4080.Name = "cmbNatRendPadraoR4080"
        Me.cmbNatRendPadraoR4080.Size = New System.Drawing.Size(506, 21)
        Me.cmbNatRendPadraoR4080.TabIndex = 117
        '
        'chkConsiderarComoMatrizFederal
        '
        Me.chkConsiderarComoMatrizFederal.AutoSize = True
        Me.chkConsiderarComoMatrizFederal.Location = New System.Drawing.Point(16, 487)
        Me.chkConsiderarComoMatrizFederal.Name = "chkConsiderarComoMatrizFederal"
        Me.chkConsiderarComoMatrizFederal.Size = New System.Drawing.Size(382, 17)
        Me.chkConsiderarComoMatrizFederal.TabIndex = 129
        Me.chkConsiderarComoMatrizFederal.Text = "Considerar este CNPJ como sendo Matriz no Registro 0000 do PVA Federal"
        Me.chkConsiderarComoMatrizFederal.UseVisualStyleBackColor = True
        '
        'cmbCodContribuicao
        '
        Me.cmbCodContribuicao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodContribuicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodContribuicao.FormattingEnabled = True
        Me.cmbCodContribuicao.Location = New System.Drawing.Point(9, 203)
        Me.cmbCodContribuicao.Name = "cmbCodContribuicao"
        Me.cmbCodContribuicao.Size = New System.Drawing.Size(506, 21)
        Me.cmbCodContribuicao.TabIndex = 116
        '
        'chkLimparCOD_CTA
        '
        Me.chkLimparCOD_CTA.AutoSize = True
        Me.chkLimparCOD_CTA.Location = New System.Drawing.Point(16, 464)
        Me.chkLimparCOD_CTA.Name = "chkLimparCOD_CTA"
        Me.chkLimparCOD_CTA.Size = New System.Drawing.Size(335, 17)
        Me.chkLimparCOD_CTA.TabIndex = 128
        Me.chkLimparCOD_CTA.Text = "Não Informar Contas Contábeis nos Registros (Ignorar COD_CTA)"
        Me.chkLimparCOD_CTA.UseVisualStyleBackColor = True
        '
        'cmbIndAtivSPEDFederal
        '
        Me.cmbIndAtivSPEDFederal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndAtivSPEDFederal.DropDownWidth = 292
        Me.cmbIndAtivSPEDFederal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIndAtivSPEDFederal.FormattingEnabled = True
        Me.cmbIndAtivSPEDFederal.Location = New System.Drawing.Point(173, 9)
        Me.cmbIndAtivSPEDFederal.Name = "cmbIndAtivSPEDFederal"
        Me.cmbIndAtivSPEDFederal.Size = New System.Drawing.Size(292, 21)
        Me.cmbIndAtivSPEDFederal.TabIndex = 117
        '
        'chkBlocoP
        '
        Me.chkBlocoP.AutoSize = True
        Me.chkBlocoP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBlocoP.Location = New System.Drawing.Point(16, 441)
        Me.chkBlocoP.Name = "chkBlocoP"
        Me.chkBlocoP.Size = New System.Drawing.Size(188, 17)
        Me.chkBlocoP.TabIndex = 119
        Me.chkBlocoP.Text = "Processar ""Bloco P"" (Contr. Prev.)"
        Me.chkBlocoP.UseVisualStyleBackColor = True
        '
        'chkIntervensaoEmissaoPropriaPISCOFINS
        '
        Me.chkIntervensaoEmissaoPropriaPISCOFINS.AutoSize = True
        Me.chkIntervensaoEmissaoPropriaPISCOFINS.Location = New System.Drawing.Point(16, 395)
        Me.chkIntervensaoEmissaoPropriaPISCOFINS.Name = "chkIntervensaoEmissaoPropriaPISCOFINS"
        Me.chkIntervensaoEmissaoPropriaPISCOFINS.Size = New System.Drawing.Size(284, 17)
        Me.chkIntervensaoEmissaoPropriaPISCOFINS.TabIndex = 125
        Me.chkIntervensaoEmissaoPropriaPISCOFINS.Text = "Consistir Valor do PIS/COFINS na Saida com Cadastro"
        Me.chkIntervensaoEmissaoPropriaPISCOFINS.UseVisualStyleBackColor = True
        '
        'chkConsiderarIPInoPISCOFINS
        '
        Me.chkConsiderarIPInoPISCOFINS.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkConsiderarIPInoPISCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConsiderarIPInoPISCOFINS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkConsiderarIPInoPISCOFINS.Location = New System.Drawing.Point(16, 418)
        Me.chkConsiderarIPInoPISCOFINS.Name = "chkConsiderarIPInoPISCOFINS"
        Me.chkConsiderarIPInoPISCOFINS.Size = New System.Drawing.Size(448, 19)
        Me.chkConsiderarIPInoPISCOFINS.TabIndex = 120
        Me.chkConsiderarIPInoPISCOFINS.Text = "Incluir o IPI na Base de Cálculo do PIS/COFINS para fins de crédito IN 404/04."
        Me.chkConsiderarIPInoPISCOFINS.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkConsiderarIPInoPISCOFINS.UseVisualStyleBackColor = True
        '
        'chkIntervensaoEmissaoPropriaICMS
        '
        Me.chkIntervensaoEmissaoPropriaICMS.AutoSize = True
        Me.chkIntervensaoEmissaoPropriaICMS.Location = New System.Drawing.Point(16, 374)
        Me.chkIntervensaoEmissaoPropriaICMS.Name = "chkIntervensaoEmissaoPropriaICMS"
        Me.chkIntervensaoEmissaoPropriaICMS.Size = New System.Drawing.Size(257, 17)
        Me.chkIntervensaoEmissaoPropriaICMS.TabIndex = 124
        Me.chkIntervensaoEmissaoPropriaICMS.Text = "Consistir combinação CFOPxCST ICMS na Saida"
        Me.chkIntervensaoEmissaoPropriaICMS.UseVisualStyleBackColor = True
        '
        'txtCOD_ATIV_ECON
        '
        Me.txtCOD_ATIV_ECON.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOD_ATIV_ECON.Location = New System.Drawing.Point(375, 440)
        Me.txtCOD_ATIV_ECON.MaxLength = 8
        Me.txtCOD_ATIV_ECON.Name = "txtCOD_ATIV_ECON"
        Me.txtCOD_ATIV_ECON.Size = New System.Drawing.Size(64, 20)
        Me.txtCOD_ATIV_ECON.TabIndex = 121
        Me.txtCOD_ATIV_ECON.Text = "99999999"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtCodRecM605_08)
        Me.GroupBox7.Controls.Add(Me.txtCodRecM605_12)
        Me.GroupBox7.Controls.Add(Me.txtCodRecM205_08)
        Me.GroupBox7.Controls.Add(Me.txtCodRecM205_12)
        Me.GroupBox7.Controls.Add(Me.Label76)
        Me.GroupBox7.Controls.Add(Me.Label75)
        Me.GroupBox7.Controls.Add(Me.Label74)
        Me.GroupBox7.Controls.Add(Me.Label71)
        Me.GroupBox7.Location = New System.Drawing.Point(9, 270)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(254, 94)
        Me.GroupBox7.TabIndex = 123
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Bloco M - Códigos de Contribuição da Receita "
        '
        'txtCodRecM605_08
        '
        Me.txtCodRecM605_08.Location = New System.Drawing.Point(129, 69)
        Me.txtCodRecM605_08.MaxLength = 6
        Me.txtCodRecM605_08.Name = "txtCodRecM605_08"
        Me.txtCodRecM605_08.Size = New System.Drawing.Size(66, 20)
        Me.txtCodRecM605_08.TabIndex = 7
        '
        'txtCodRecM605_12
        '
        Me.txtCodRecM605_12.Location = New System.Drawing.Point(129, 30)
        Me.txtCodRecM605_12.MaxLength = 6
        Me.txtCodRecM605_12.Name = "txtCodRecM605_12"
        Me.txtCodRecM605_12.Size = New System.Drawing.Size(66, 20)
        Me.txtCodRecM605_12.TabIndex = 6
        '
        'txtCodRecM205_08
        '
        Me.txtCodRecM205_08.Location = New System.Drawing.Point(9, 69)
        Me.txtCodRecM205_08.MaxLength = 6
        Me.txtCodRecM205_08.Name = "txtCodRecM205_08"
        Me.txtCodRecM205_08.Size = New System.Drawing.Size(66, 20)
        Me.txtCodRecM205_08.TabIndex = 5
        '
        'txtCodRecM205_12
        '
        Me.txtCodRecM205_12.Location = New System.Drawing.Point(9, 30)
        Me.txtCodRecM205_12.MaxLength = 6
        Me.txtCodRecM205_12.Name = "txtCodRecM205_12"
        Me.txtCodRecM205_12.Size = New System.Drawing.Size(66, 20)
        Me.txtCodRecM205_12.TabIndex = 4
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(126, 55)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(130, 13)
        Me.Label76.TabIndex = 3
        Me.Label76.Text = "COFINS Não Cumulativo :"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(126, 16)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(107, 13)
        Me.Label75.TabIndex = 2
        Me.Label75.Text = "COFINS Cumulativo :"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(6, 55)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(108, 13)
        Me.Label74.TabIndex = 1
        Me.Label74.Text = "PIS Não Cumulativo :"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(6, 16)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(85, 13)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "PIS Cumulativo :"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(210, 443)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(156, 13)
        Me.Label46.TabIndex = 122
        Me.Label46.Text = "Código Ativ. Bloco P (comercio)"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AbaSefaz
        '
        Me.AbaSefaz.Controls.Add(Me.cmbCLAS_ESTAB_IND)
        Me.AbaSefaz.Controls.Add(Me.Label136)
        Me.AbaSefaz.Controls.Add(Me.gpCIAP)
        Me.AbaSefaz.Controls.Add(Me.GroupBox4)
        Me.AbaSefaz.Controls.Add(Me.GroupBox12)
        Me.AbaSefaz.Controls.Add(Me.GroupBox13)
        Me.AbaSefaz.Controls.Add(Me.GroupBox8)
        Me.AbaSefaz.Controls.Add(Me.cmbIndAtiv)
        Me.AbaSefaz.Controls.Add(Me.GroupBox6)
        Me.AbaSefaz.Controls.Add(Me.Label28)
        Me.AbaSefaz.Controls.Add(Me.cmbOptanteSimplesNacional)
        Me.AbaSefaz.Controls.Add(Me.Label37)
        Me.AbaSefaz.Controls.Add(Me.GroupBox10)
        Me.AbaSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.AbaSefaz.Location = New System.Drawing.Point(4, 22)
        Me.AbaSefaz.Name = "AbaSefaz"
        Me.AbaSefaz.Padding = New System.Windows.Forms.Padding(3)
        Me.AbaSefaz.Size = New System.Drawing.Size(773, 676)
        Me.AbaSefaz.TabIndex = 1
        Me.AbaSefaz.Text = "Sefaz"
        Me.AbaSefaz.UseVisualStyleBackColor = True
        '
        'cmbCLAS_ESTAB_IND
        '
        Me.cmbCLAS_ESTAB_IND.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCLAS_ESTAB_IND.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCLAS_ESTAB_IND.FormattingEnabled = True
        Me.cmbCLAS_ESTAB_IND.Location = New System.Drawing.Point(337, 18)
        Me.cmbCLAS_ESTAB_IND.Name = "cmbCLAS_ESTAB_IND"
        Me.cmbCLAS_ESTAB_IND.Size = New System.Drawing.Size(424, 21)
        Me.cmbCLAS_ESTAB_IND.TabIndex = 142
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.Location = New System.Drawing.Point(334, 4)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(347, 13)
        Me.Label136.TabIndex = 141
        Me.Label136.Text = "Classificação de Contribuinte do IPI(Indústria ou Equiparada e Indústria):"
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gpCIAP
        '
        Me.gpCIAP.Controls.Add(Me.txtCIAPDescricaoCusto)
        Me.gpCIAP.Controls.Add(Me.txtCIAPCentroCusto)
        Me.gpCIAP.Controls.Add(Me.Label135)
        Me.gpCIAP.Controls.Add(Me.Label134)
        Me.gpCIAP.Location = New System.Drawing.Point(475, 84)
        Me.gpCIAP.Name = "gpCIAP"
        Me.gpCIAP.Size = New System.Drawing.Size(291, 62)
        Me.gpCIAP.TabIndex = 139
        Me.gpCIAP.TabStop = False
        Me.gpCIAP.Text = "CIAP (Registro 0305)"
        '
        'txtCIAPDescricaoCusto
        '
        Me.txtCIAPDescricaoCusto.Location = New System.Drawing.Point(130, 34)
        Me.txtCIAPDescricaoCusto.Name = "txtCIAPDescricaoCusto"
        Me.txtCIAPDescricaoCusto.Size = New System.Drawing.Size(131, 20)
        Me.txtCIAPDescricaoCusto.TabIndex = 3
        '
        'txtCIAPCentroCusto
        '
        Me.txtCIAPCentroCusto.Location = New System.Drawing.Point(130, 10)
        Me.txtCIAPCentroCusto.Name = "txtCIAPCentroCusto"
        Me.txtCIAPCentroCusto.Size = New System.Drawing.Size(131, 20)
        Me.txtCIAPCentroCusto.TabIndex = 2
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(28, 36)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(103, 13)
        Me.Label135.TabIndex = 1
        Me.Label135.Text = "Descrição do Custo:"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(38, 15)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(86, 13)
        Me.Label134.TabIndex = 0
        Me.Label134.Text = "Centro de Custo:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtEMailResponsavel)
        Me.GroupBox4.Controls.Add(Me.Label133)
        Me.GroupBox4.Controls.Add(Me.txtNomeResponsavel)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.txtCpfResponsavel)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.txtCodigoContribuinte)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.txtCodigoUsuario)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Location = New System.Drawing.Point(475, 439)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(291, 141)
        Me.GroupBox4.TabIndex = 138
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Web Service - Prefeitura de Taubaté"
        '
        'txtEMailResponsavel
        '
        Me.txtEMailResponsavel.Location = New System.Drawing.Point(129, 118)
        Me.txtEMailResponsavel.Name = "txtEMailResponsavel"
        Me.txtEMailResponsavel.Size = New System.Drawing.Size(155, 20)
        Me.txtEMailResponsavel.TabIndex = 9
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(6, 68)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(104, 13)
        Me.Label133.TabIndex = 8
        Me.Label133.Text = "CPF do Contribuinte:"
        '
        'txtNomeResponsavel
        '
        Me.txtNomeResponsavel.Location = New System.Drawing.Point(129, 91)
        Me.txtNomeResponsavel.Name = "txtNomeResponsavel"
        Me.txtNomeResponsavel.Size = New System.Drawing.Size(156, 20)
        Me.txtNomeResponsavel.TabIndex = 7
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(6, 118)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(118, 13)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "E-mail do Responsável:"
        '
        'txtCpfResponsavel
        '
        Me.txtCpfResponsavel.Location = New System.Drawing.Point(130, 65)
        Me.txtCpfResponsavel.Name = "txtCpfResponsavel"
        Me.txtCpfResponsavel.Size = New System.Drawing.Size(154, 20)
        Me.txtCpfResponsavel.TabIndex = 5
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 94)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(118, 13)
        Me.Label44.TabIndex = 4
        Me.Label44.Text = "Nome do Responsável:"
        '
        'txtCodigoContribuinte
        '
        Me.txtCodigoContribuinte.Location = New System.Drawing.Point(129, 40)
        Me.txtCodigoContribuinte.Name = "txtCodigoContribuinte"
        Me.txtCodigoContribuinte.Size = New System.Drawing.Size(155, 20)
        Me.txtCodigoContribuinte.TabIndex = 3
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 43)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(117, 13)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "Código do Contribuinte:"
        '
        'txtCodigoUsuario
        '
        Me.txtCodigoUsuario.Location = New System.Drawing.Point(130, 15)
        Me.txtCodigoUsuario.Name = "txtCodigoUsuario"
        Me.txtCodigoUsuario.Size = New System.Drawing.Size(154, 20)
        Me.txtCodigoUsuario.TabIndex = 1
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(6, 18)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(97, 13)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Código do Usuário:"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtCContabilInventario)
        Me.GroupBox12.Controls.Add(Me.cmbCacularAjusteInventario2)
        Me.GroupBox12.Controls.Add(Me.Label126)
        Me.GroupBox12.Controls.Add(Me.Label113)
        Me.GroupBox12.Controls.Add(Me.cmbPermiteCalculoInventario)
        Me.GroupBox12.Controls.Add(Me.Label125)
        Me.GroupBox12.Location = New System.Drawing.Point(476, 152)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(291, 170)
        Me.GroupBox12.TabIndex = 137
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Inventário"
        '
        'txtCContabilInventario
        '
        Me.txtCContabilInventario.Location = New System.Drawing.Point(9, 118)
        Me.txtCContabilInventario.Name = "txtCContabilInventario"
        Me.txtCContabilInventario.Size = New System.Drawing.Size(173, 20)
        Me.txtCContabilInventario.TabIndex = 137
        '
        'cmbCacularAjusteInventario2
        '
        Me.cmbCacularAjusteInventario2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCacularAjusteInventario2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCacularAjusteInventario2.FormattingEnabled = True
        Me.cmbCacularAjusteInventario2.Location = New System.Drawing.Point(9, 33)
        Me.cmbCacularAjusteInventario2.Name = "cmbCacularAjusteInventario2"
        Me.cmbCacularAjusteInventario2.Size = New System.Drawing.Size(195, 21)
        Me.cmbCacularAjusteInventario2.TabIndex = 128
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.Location = New System.Drawing.Point(6, 102)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(176, 13)
        Me.Label126.TabIndex = 136
        Me.Label126.Text = "Conta Contábil Inventário (Bloco H):"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(6, 16)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(200, 13)
        Me.Label113.TabIndex = 127
        Me.Label113.Text = "Calcular o Ajuste de Perda do Inventário:"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbPermiteCalculoInventario
        '
        Me.cmbPermiteCalculoInventario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPermiteCalculoInventario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPermiteCalculoInventario.FormattingEnabled = True
        Me.cmbPermiteCalculoInventario.Location = New System.Drawing.Point(9, 75)
        Me.cmbPermiteCalculoInventario.Name = "cmbPermiteCalculoInventario"
        Me.cmbPermiteCalculoInventario.Size = New System.Drawing.Size(195, 21)
        Me.cmbPermiteCalculoInventario.TabIndex = 135
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.Location = New System.Drawing.Point(6, 59)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(147, 13)
        Me.Label125.TabIndex = 134
        Me.Label125.Text = "Permitir Cálculo do Inventário:"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.ChkIncluirSTLivroFiscal)
        Me.GroupBox13.Controls.Add(Me.LblIncluirSTLivroFiscal)
        Me.GroupBox13.Location = New System.Drawing.Point(476, 375)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(291, 58)
        Me.GroupBox13.TabIndex = 127
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Livro Fiscal"
        '
        'ChkIncluirSTLivroFiscal
        '
        Me.ChkIncluirSTLivroFiscal.AutoSize = True
        Me.ChkIncluirSTLivroFiscal.Checked = True
        Me.ChkIncluirSTLivroFiscal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkIncluirSTLivroFiscal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkIncluirSTLivroFiscal.Location = New System.Drawing.Point(9, 20)
        Me.ChkIncluirSTLivroFiscal.Name = "ChkIncluirSTLivroFiscal"
        Me.ChkIncluirSTLivroFiscal.Size = New System.Drawing.Size(15, 14)
        Me.ChkIncluirSTLivroFiscal.TabIndex = 87
        Me.ChkIncluirSTLivroFiscal.UseVisualStyleBackColor = True
        '
        'LblIncluirSTLivroFiscal
        '
        Me.LblIncluirSTLivroFiscal.AutoSize = True
        Me.LblIncluirSTLivroFiscal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIncluirSTLivroFiscal.Location = New System.Drawing.Point(30, 20)
        Me.LblIncluirSTLivroFiscal.Name = "LblIncluirSTLivroFiscal"
        Me.LblIncluirSTLivroFiscal.Size = New System.Drawing.Size(210, 26)
        Me.LblIncluirSTLivroFiscal.TabIndex = 82
        Me.LblIncluirSTLivroFiscal.Text = "Incluir Apuração da Substituição Tributária " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Junto à apuração do ICMS Próprio."
        Me.LblIncluirSTLivroFiscal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtVL_PADRAO_DIVERGENCIA)
        Me.GroupBox8.Controls.Add(Me.Label80)
        Me.GroupBox8.Location = New System.Drawing.Point(476, 328)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(291, 44)
        Me.GroupBox8.TabIndex = 126
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Relatório de Divergências"
        '
        'txtVL_PADRAO_DIVERGENCIA
        '
        Me.txtVL_PADRAO_DIVERGENCIA.Location = New System.Drawing.Point(80, 16)
        Me.txtVL_PADRAO_DIVERGENCIA.Name = "txtVL_PADRAO_DIVERGENCIA"
        Me.txtVL_PADRAO_DIVERGENCIA.Size = New System.Drawing.Size(205, 20)
        Me.txtVL_PADRAO_DIVERGENCIA.TabIndex = 83
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(6, 19)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(71, 13)
        Me.Label80.TabIndex = 82
        Me.Label80.Text = "Valor Padrão:"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbIndAtiv
        '
        Me.cmbIndAtiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndAtiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIndAtiv.FormattingEnabled = True
        Me.cmbIndAtiv.Location = New System.Drawing.Point(21, 19)
        Me.cmbIndAtiv.Name = "cmbIndAtiv"
        Me.cmbIndAtiv.Size = New System.Drawing.Size(307, 21)
        Me.cmbIndAtiv.TabIndex = 78
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkflagGeraNCM_Branco_TipoItemUsoConsumo)
        Me.GroupBox6.Controls.Add(Me.chkApuracaoCentralizada)
        Me.GroupBox6.Controls.Add(Me.gpRegimeEspecialICMS)
        Me.GroupBox6.Controls.Add(Me.chkProdInsConsICMS)
        Me.GroupBox6.Controls.Add(Me.chkLiminarEnergia)
        Me.GroupBox6.Controls.Add(Me.chkAjusteUnidC220)
        Me.GroupBox6.Controls.Add(Me.chkIncluirIPISTLivroFiscalRJ)
        Me.GroupBox6.Controls.Add(Me.txtVigenciaInicialLimiteCredito)
        Me.GroupBox6.Controls.Add(Me.txtVigenciaFinalLimiteCredito)
        Me.GroupBox6.Controls.Add(Me.Label131)
        Me.GroupBox6.Controls.Add(Me.Label132)
        Me.GroupBox6.Controls.Add(Me.chkLimiteCredito)
        Me.GroupBox6.Controls.Add(Me.txtVigenciaInicialCreditoOutorgado)
        Me.GroupBox6.Controls.Add(Me.txtVigenciaFinalCreditoOutorgado)
        Me.GroupBox6.Controls.Add(Me.Label130)
        Me.GroupBox6.Controls.Add(Me.Label99)
        Me.GroupBox6.Controls.Add(Me.chkCreditoOutorgado)
        Me.GroupBox6.Controls.Add(Me.chkCentralizaValores)
        Me.GroupBox6.Controls.Add(Me.chkGeraCreditoCombustivel)
        Me.GroupBox6.Controls.Add(Me.ChkRegraCestaBasicaRJ)
        Me.GroupBox6.Controls.Add(Me.txtDataRegimeEspecialICMS2)
        Me.GroupBox6.Controls.Add(Me.Label119)
        Me.GroupBox6.Controls.Add(Me.chkRegimeEspecialICMS2)
        Me.GroupBox6.Controls.Add(Me.chkRegimeBenefEspICMS)
        Me.GroupBox6.Controls.Add(Me.Label69)
        Me.GroupBox6.Controls.Add(Me.txtCod_Receita)
        Me.GroupBox6.Controls.Add(Me.txtDt_Vencimento)
        Me.GroupBox6.Controls.Add(Me.Label68)
        Me.GroupBox6.Controls.Add(Me.chkIgnoraLmc)

    End Sub

End Class
