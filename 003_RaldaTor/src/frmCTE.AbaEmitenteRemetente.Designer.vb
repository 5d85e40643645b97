Partial Class frmCTE
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'GroupBox6
        '
        Me.GroupBox6.Size = New System.Drawing.Size(245, 50)
        Me.GroupBox6.TabIndex = 63
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Natureza da Operação"
        '
        'txtNaturezaOperacao
        '
        Me.txtNaturezaOperacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNaturezaOperacao.Location = New System.Drawing.Point(10, 20)
        Me.txtNaturezaOperacao.MaxLength = 30
        Me.txtNaturezaOperacao.Name = "txtNaturezaOperacao"
        Me.txtNaturezaOperacao.ReadOnly = True
        Me.txtNaturezaOperacao.Size = New System.Drawing.Size(225, 20)
        Me.txtNaturezaOperacao.TabIndex = 64
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtDataEmissao)
        Me.GroupBox9.Controls.Add(Me.Label76)
        Me.GroupBox9.Controls.Add(Me.txtNumeroCTE)
        Me.GroupBox9.Controls.Add(Me.Label4)
        Me.GroupBox9.Controls.Add(Me.Label3)
        Me.GroupBox9.Controls.Add(Me.Label1)
        Me.GroupBox9.Controls.Add(Me.txtNumero)
        Me.GroupBox9.Controls.Add(Me.txtSerie)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(495, 50)
        Me.GroupBox9.TabIndex = 62
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Identificação da CTE"
        '
        'txtDataEmissao
        '
        Me.txtDataEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataEmissao.Location = New System.Drawing.Point(275, 20)
        Me.txtDataEmissao.MaxLength = 10
        Me.txtDataEmissao.Name = "txtDataEmissao"
        Me.txtDataEmissao.Size = New System.Drawing.Size(70, 20)
        Me.txtDataEmissao.TabIndex = 67
        Me.txtDataEmissao.Text = "9999999999"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(355, 25)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(51, 13)
        Me.Label76.TabIndex = 63
        Me.Label76.Text = "No. CTE:"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumeroCTE
        '
        Me.txtNumeroCTE.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumeroCTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroCTE.ForeColor = System.Drawing.Color.Blue
        Me.txtNumeroCTE.Location = New System.Drawing.Point(410, 20)
        Me.txtNumeroCTE.MaxLength = 9
        Me.txtNumeroCTE.Name = "txtNumeroCTE"
        Me.txtNumeroCTE.ReadOnly = True
        Me.txtNumeroCTE.Size = New System.Drawing.Size(80, 20)
        Me.txtNumeroCTE.TabIndex = 62
        Me.txtNumeroCTE.Text = "999999999"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(200, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Data Emissão:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(80, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Número:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Série:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumero
        '
        Me.txtNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Location = New System.Drawing.Point(130, 20)
        Me.txtNumero.MaxLength = 9
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(60, 20)
        Me.txtNumero.TabIndex = 51
        Me.txtNumero.Text = "999999999"
        Me.txtNumero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSerie
        '
        Me.txtSerie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerie.Location = New System.Drawing.Point(60, 20)
        Me.txtSerie.MaxLength = 3
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(15, 20)
        Me.txtSerie.TabIndex = 50
        Me.txtSerie.Text = "A"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.optOutros)
        Me.GroupBox7.Controls.Add(Me.optPrazo)
        Me.GroupBox7.Controls.Add(Me.optAvista)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(325, 60)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(130, 50)
        Me.GroupBox7.TabIndex = 60
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Tipo Pagto"
        '
        'optOutros
        '
        Me.optOutros.AutoSize = True
        Me.optOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOutros.Location = New System.Drawing.Point(70, 15)
        Me.optOutros.Name = "optOutros"
        Me.optOutros.Size = New System.Drawing.Size(56, 17)
        Me.optOutros.TabIndex = 52
        Me.optOutros.Text = "Outros"
        Me.optOutros.UseVisualStyleBackColor = True
        '
        'optPrazo
        '
        Me.optPrazo.AutoSize = True
        Me.optPrazo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPrazo.Location = New System.Drawing.Point(10, 30)
        Me.optPrazo.Name = "optPrazo"
        Me.optPrazo.Size = New System.Drawing.Size(62, 17)
        Me.optPrazo.TabIndex = 51
        Me.optPrazo.Text = "À Prazo"
        Me.optPrazo.UseVisualStyleBackColor = True
        '
        'optAvista
        '
        Me.optAvista.AutoSize = True
        Me.optAvista.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAvista.Location = New System.Drawing.Point(10, 15)
        Me.optAvista.Name = "optAvista"
        Me.optAvista.Size = New System.Drawing.Size(58, 17)
        Me.optAvista.TabIndex = 50
        Me.optAvista.Text = "À Vista"
        Me.optAvista.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtCFOP)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(5, 170)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(245, 50)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "CFOP Principal"
        '
        'txtCFOP
        '
        Me.txtCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCFOP.Location = New System.Drawing.Point(10, 20)
        Me.txtCFOP.MaxLength = 30
        Me.txtCFOP.Name = "txtCFOP"
        Me.txtCFOP.ReadOnly = True
        Me.txtCFOP.Size = New System.Drawing.Size(225, 20)
        Me.txtCFOP.TabIndex = 65
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.optC)
        Me.GroupBox4.Controls.Add(Me.optN)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(5, 60)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(100, 50)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tipo Emissão"
        '
        'optC
        '
        Me.optC.AutoSize = True
        Me.optC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optC.Location = New System.Drawing.Point(5, 30)
        Me.optC.Name = "optC"
        Me.optC.Size = New System.Drawing.Size(87, 17)
        Me.optC.TabIndex = 55
        Me.optC.Text = "Contingência"
        Me.optC.UseVisualStyleBackColor = True
        '
        'optN
        '
        Me.optN.AutoSize = True
        Me.optN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optN.Location = New System.Drawing.Point(5, 15)
        Me.optN.Name = "optN"
        Me.optN.Size = New System.Drawing.Size(58, 17)
        Me.optN.TabIndex = 54
        Me.optN.Text = "Normal"
        Me.optN.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.grpEmissor)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1097, 229)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Dados de Emitente e Remetente"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtUFRemetente)
        Me.GroupBox1.Controls.Add(Me.Label104)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtFoneRemetente)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtPaisRemetente)
        Me.GroupBox1.Controls.Add(Me.txtCodigoPaisRemetente)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.txtComplementoRemetente)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtCodigoCidadeRemetente)
        Me.GroupBox1.Controls.Add(Me.txtIERemetente)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtCNPJCPFRemetente)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.txtCidadeRemetente)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtCEPRemetente)
        Me.GroupBox1.Controls.Add(Me.txtBairroRemetente)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txtNroRemetente)
        Me.GroupBox1.Controls.Add(Me.txtEnderecoRemetente)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.txtRazaoSocialRemetente)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(505, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(495, 220)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Remetente"
        '
        'txtUFRemetente
        '
        Me.txtUFRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFRemetente.Location = New System.Drawing.Point(425, 120)
        Me.txtUFRemetente.MaxLength = 8
        Me.txtUFRemetente.Name = "txtUFRemetente"
        Me.txtUFRemetente.ReadOnly = True
        Me.txtUFRemetente.Size = New System.Drawing.Size(25, 20)
        Me.txtUFRemetente.TabIndex = 112
        Me.txtUFRemetente.Text = "AA"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(397, 125)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(24, 13)
        Me.Label104.TabIndex = 106
        Me.Label104.Text = "UF:"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(164, 200)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 13)
        Me.Label16.TabIndex = 103
        Me.Label16.Text = "(10 dígitos)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoneRemetente
        '
        Me.txtFoneRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoneRemetente.Location = New System.Drawing.Point(90, 195)
        Me.txtFoneRemetente.MaxLength = 10
        Me.txtFoneRemetente.Name = "txtFoneRemetente"
        Me.txtFoneRemetente.ReadOnly = True
        Me.txtFoneRemetente.Size = New System.Drawing.Size(65, 20)
        Me.txtFoneRemetente.TabIndex = 102
        Me.txtFoneRemetente.Text = "9999999999"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(5, 200)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 13)
        Me.Label17.TabIndex = 101
        Me.Label17.Text = "DDD+Telefone :"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaisRemetente
        '
        Me.txtPaisRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaisRemetente.Location = New System.Drawing.Point(160, 170)
        Me.txtPaisRemetente.MaxLength = 50
        Me.txtPaisRemetente.Name = "txtPaisRemetente"
        Me.txtPaisRemetente.ReadOnly = True
        Me.txtPaisRemetente.Size = New System.Drawing.Size(200, 20)
        Me.txtPaisRemetente.TabIndex = 100
        Me.txtPaisRemetente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'txtCodigoPaisRemetente
        '
        Me.txtCodigoPaisRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoPaisRemetente.Location = New System.Drawing.Point(90, 170)
        Me.txtCodigoPaisRemetente.MaxLength = 4
        Me.txtCodigoPaisRemetente.Name = "txtCodigoPaisRemetente"
        Me.txtCodigoPaisRemetente.ReadOnly = True
        Me.txtCodigoPaisRemetente.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoPaisRemetente.TabIndex = 99
        Me.txtCodigoPaisRemetente.Text = "9999"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(60, 175)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 13)
        Me.Label18.TabIndex = 98
        Me.Label18.Text = "Pais:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(580, 125)
        Me.TextBox7.MaxLength = 8
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(30, 20)
        Me.TextBox7.TabIndex = 97
        Me.TextBox7.Text = "AA"
        '
        'txtComplementoRemetente
        '
        Me.txtComplementoRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplementoRemetente.Location = New System.Drawing.Point(290, 95)
        Me.txtComplementoRemetente.MaxLength = 30
        Me.txtComplementoRemetente.Name = "txtComplementoRemetente"
        Me.txtComplementoRemetente.ReadOnly = True
        Me.txtComplementoRemetente.Size = New System.Drawing.Size(200, 20)
        Me.txtComplementoRemetente.TabIndex = 85
        Me.txtComplementoRemetente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(215, 100)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 13)
        Me.Label19.TabIndex = 84
        Me.Label19.Text = "Complemento:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigoCidadeRemetente
        '
        Me.txtCodigoCidadeRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidadeRemetente.Location = New System.Drawing.Point(90, 145)
        Me.txtCodigoCidadeRemetente.MaxLength = 7
        Me.txtCodigoCidadeRemetente.Name = "txtCodigoCidadeRemetente"
        Me.txtCodigoCidadeRemetente.ReadOnly = True
        Me.txtCodigoCidadeRemetente.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoCidadeRemetente.TabIndex = 65
        Me.txtCodigoCidadeRemetente.Text = "9999999"
        '
        'txtIERemetente
        '
        Me.txtIERemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIERemetente.Location = New System.Drawing.Point(400, 20)
        Me.txtIERemetente.MaxLength = 14
        Me.txtIERemetente.Name = "txtIERemetente"
        Me.txtIERemetente.ReadOnly = True
        Me.txtIERemetente.Size = New System.Drawing.Size(90, 20)
        Me.txtIERemetente.TabIndex = 79
        Me.txtIERemetente.Text = "99999999999999"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(320, 25)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 13)
        Me.Label20.TabIndex = 78
        Me.Label20.Text = "Insc. Estadual:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(28, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 13)
        Me.Label21.TabIndex = 77
        Me.Label21.Text = "CNPJ/CPF:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCNPJCPFRemetente
        '
        Me.txtCNPJCPFRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJCPFRemetente.Location = New System.Drawing.Point(90, 20)
        Me.txtCNPJCPFRemetente.MaxLength = 14
        Me.txtCNPJCPFRemetente.Name = "txtCNPJCPFRemetente"
        Me.txtCNPJCPFRemetente.ReadOnly = True
        Me.txtCNPJCPFRemetente.Size = New System.Drawing.Size(90, 20)
        Me.txtCNPJCPFRemetente.TabIndex = 76
        Me.txtCNPJCPFRemetente.Text = "99999999999999"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(43, 100)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 13)
        Me.Label22.TabIndex = 75
        Me.Label22.Text = "Número:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCidadeRemetente
        '
        Me.txtCidadeRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidadeRemetente.Location = New System.Drawing.Point(160, 145)
        Me.txtCidadeRemetente.MaxLength = 30
        Me.txtCidadeRemetente.Name = "txtCidadeRemetente"
        Me.txtCidadeRemetente.ReadOnly = True
        Me.txtCidadeRemetente.Size = New System.Drawing.Size(200, 20)
        Me.txtCidadeRemetente.TabIndex = 74
        Me.txtCidadeRemetente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(550, 127)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 13)
        Me.Label23.TabIndex = 70
        Me.Label23.Text = "UF:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(47, 150)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 13)
        Me.Label24.TabIndex = 69
        Me.Label24.Text = "Cidade:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(390, 150)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(31, 13)
        Me.Label25.TabIndex = 68
        Me.Label25.Text = "CEP:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCEPRemetente
        '
        Me.txtCEPRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCEPRemetente.Location = New System.Drawing.Point(425, 145)
        Me.txtCEPRemetente.MaxLength = 8
        Me.txtCEPRemetente.Name = "txtCEPRemetente"
        Me.txtCEPRemetente.ReadOnly = True
        Me.txtCEPRemetente.Size = New System.Drawing.Size(65, 20)
        Me.txtCEPRemetente.TabIndex = 67
        Me.txtCEPRemetente.Text = "99999999"
        '
        'txtBairroRemetente
        '
        Me.txtBairroRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairroRemetente.Location = New System.Drawing.Point(90, 120)
        Me.txtBairroRemetente.MaxLength = 30
        Me.txtBairroRemetente.Name = "txtBairroRemetente"
        Me.txtBairroRemetente.ReadOnly = True
        Me.txtBairroRemetente.Size = New System.Drawing.Size(200, 20)
        Me.txtBairroRemetente.TabIndex = 66
        Me.txtBairroRemetente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(53, 125)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(37, 13)
        Me.Label26.TabIndex = 65
        Me.Label26.Text = "Bairro:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNroRemetente
        '
        Me.txtNroRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroRemetente.Location = New System.Drawing.Point(90, 95)
        Me.txtNroRemetente.MaxLength = 10
        Me.txtNroRemetente.Name = "txtNroRemetente"
        Me.txtNroRemetente.ReadOnly = True
        Me.txtNroRemetente.Size = New System.Drawing.Size(59, 20)
        Me.txtNroRemetente.TabIndex = 64
        Me.txtNroRemetente.Text = "AAAAAAAAAX"
        '
        'txtEnderecoRemetente
        '
        Me.txtEnderecoRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoRemetente.Location = New System.Drawing.Point(90, 70)
        Me.txtEnderecoRemetente.MaxLength = 50
        Me.txtEnderecoRemetente.Name = "txtEnderecoRemetente"
        Me.txtEnderecoRemetente.ReadOnly = True
        Me.txtEnderecoRemetente.Size = New System.Drawing.Size(400, 20)
        Me.txtEnderecoRemetente.TabIndex = 63
        Me.txtEnderecoRemetente.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(-505, -380)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 12)
        Me.Label27.TabIndex = 62
        Me.Label27.Text = "Número:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(34, 75)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 13)
        Me.Label28.TabIndex = 61
        Me.Label28.Text = "Endereço:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(17, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(73, 13)
        Me.Label29.TabIndex = 60
        Me.Label29.Text = "Razão Social:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRazaoSocialRemetente
        '
        Me.txtRazaoSocialRemetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocialRemetente.Location = New System.Drawing.Point(90, 45)
        Me.txtRazaoSocialRemetente.MaxLength = 60
        Me.txtRazaoSocialRemetente.Name = "txtRazaoSocialRemetente"
        Me.txtRazaoSocialRemetente.ReadOnly = True
        Me.txtRazaoSocialRemetente.Size = New System.Drawing.Size(400, 20)
        Me.txtRazaoSocialRemetente.TabIndex = 59
        Me.txtRazaoSocialRemetente.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'grpEmissor
        '
        Me.grpEmissor.Controls.Add(Me.txtUFEmitente)
        Me.grpEmissor.Controls.Add(Me.Label103)
        Me.grpEmissor.Controls.Add(Me.Label119)
        Me.grpEmissor.Controls.Add(Me.txtFoneEmitente)
        Me.grpEmissor.Controls.Add(Me.Label120)
        Me.grpEmissor.Controls.Add(Me.txtPaisEmitente)
        Me.grpEmissor.Controls.Add(Me.txtCodigoPaisEmitente)
        Me.grpEmissor.Controls.Add(Me.Label118)
        Me.grpEmissor.Controls.Add(Me.txtComplementoEmitente)
        Me.grpEmissor.Controls.Add(Me.Label90)
        Me.grpEmissor.Controls.Add(Me.txtCodigoCidadeEmitente)
        Me.grpEmissor.Controls.Add(Me.txtIEEmitente)
        Me.grpEmissor.Controls.Add(Me.Label92)
        Me.grpEmissor.Controls.Add(Me.Label93)
        Me.grpEmissor.Controls.Add(Me.txtCNPJCPFEmitente)
        Me.grpEmissor.Controls.Add(Me.Label94)
        Me.grpEmissor.Controls.Add(Me.txtCidadeEmitente)
        Me.grpEmissor.Controls.Add(Me.Label95)
        Me.grpEmissor.Controls.Add(Me.Label96)
        Me.grpEmissor.Controls.Add(Me.Label97)
        Me.grpEmissor.Controls.Add(Me.txtCEPEmitente)
        Me.grpEmissor.Controls.Add(Me.txtBairroEmitente)
        Me.grpEmissor.Controls.Add(Me.Label98)
        Me.grpEmissor.Controls.Add(Me.txtNroEmitente)
        Me.grpEmissor.Controls.Add(Me.txtEnderecoEmitente)
        Me.grpEmissor.Controls.Add(Me.Label99)
        Me.grpEmissor.Controls.Add(Me.Label100)
        Me.grpEmissor.Controls.Add(Me.Label101)
        Me.grpEmissor.Controls.Add(Me.txtRazaoSocialEmitente)
        Me.grpEmissor.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEmissor.Location = New System.Drawing.Point(5, 5)
        Me.grpEmissor.Name = "grpEmissor"
        Me.grpEmissor.Size = New System.Drawing.Size(495, 220)
        Me.grpEmissor.TabIndex = 68
        Me.grpEmissor.TabStop = False
        Me.grpEmissor.Text = "Dados do Emitente"
        '
        'txtUFEmitente
        '
        Me.txtUFEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFEmitente.Location = New System.Drawing.Point(425, 120)
        Me.txtUFEmitente.MaxLength = 8
        Me.txtUFEmitente.Name = "txtUFEmitente"
        Me.txtUFEmitente.ReadOnly = True
        Me.txtUFEmitente.Size = New System.Drawing.Size(25, 20)
        Me.txtUFEmitente.TabIndex = 112
        Me.txtUFEmitente.Text = "AA"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(397, 125)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(24, 13)
        Me.Label103.TabIndex = 104
        Me.Label103.Text = "UF:"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(164, 200)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(60, 13)
        Me.Label119.TabIndex = 103
        Me.Label119.Text = "(10 dígitos)"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoneEmitente
        '
        Me.txtFoneEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoneEmitente.Location = New System.Drawing.Point(90, 195)
        Me.txtFoneEmitente.MaxLength = 10
        Me.txtFoneEmitente.Name = "txtFoneEmitente"
        Me.txtFoneEmitente.ReadOnly = True
        Me.txtFoneEmitente.Size = New System.Drawing.Size(65, 20)
        Me.txtFoneEmitente.TabIndex = 102
        Me.txtFoneEmitente.Text = "9999999999"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(5, 200)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(85, 13)
        Me.Label120.TabIndex = 101
        Me.Label120.Text = "DDD+Telefone :"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaisEmitente
        '
        Me.txtPaisEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaisEmitente.Location = New System.Drawing.Point(160, 170)
        Me.txtPaisEmitente.MaxLength = 50
        Me.txtPaisEmitente.Name = "txtPaisEmitente"
        Me.txtPaisEmitente.ReadOnly = True
        Me.txtPaisEmitente.Size = New System.Drawing.Size(200, 20)
        Me.txtPaisEmitente.TabIndex = 100
        Me.txtPaisEmitente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'txtCodigoPaisEmitente
        '
        Me.txtCodigoPaisEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoPaisEmitente.Location = New System.Drawing.Point(90, 170)
        Me.txtCodigoPaisEmitente.MaxLength = 4
        Me.txtCodigoPaisEmitente.Name = "txtCodigoPaisEmitente"
        Me.txtCodigoPaisEmitente.ReadOnly = True
        Me.txtCodigoPaisEmitente.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoPaisEmitente.TabIndex = 99
        Me.txtCodigoPaisEmitente.Text = "9999"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(60, 175)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(30, 13)
        Me.Label118.TabIndex = 98
        Me.Label118.Text = "Pais:"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComplementoEmitente
        '
        Me.txtComplementoEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplementoEmitente.Location = New System.Drawing.Point(290, 95)
        Me.txtComplementoEmitente.MaxLength = 30
        Me.txtComplementoEmitente.Name = "txtComplementoEmitente"
        Me.txtComplementoEmitente.ReadOnly = True
        Me.txtComplementoEmitente.Size = New System.Drawing.Size(200, 20)
        Me.txtComplementoEmitente.TabIndex = 85
        Me.txtComplementoEmitente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(215, 100)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(74, 13)
        Me.Label90.TabIndex = 84
        Me.Label90.Text = "Complemento:"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigoCidadeEmitente
        '
        Me.txtCodigoCidadeEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidadeEmitente.Location = New System.Drawing.Point(90, 145)
        Me.txtCodigoCidadeEmitente.MaxLength = 7
        Me.txtCodigoCidadeEmitente.Name = "txtCodigoCidadeEmitente"
        Me.txtCodigoCidadeEmitente.ReadOnly = True
        Me.txtCodigoCidadeEmitente.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoCidadeEmitente.TabIndex = 65
        Me.txtCodigoCidadeEmitente.Text = "9999999"
        '
        'txtIEEmitente
        '
        Me.txtIEEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIEEmitente.Location = New System.Drawing.Point(400, 20)
        Me.txtIEEmitente.MaxLength = 14
        Me.txtIEEmitente.Name = "txtIEEmitente"
        Me.txtIEEmitente.ReadOnly = True
        Me.txtIEEmitente.Size = New System.Drawing.Size(90, 20)
        Me.txtIEEmitente.TabIndex = 79
        Me.txtIEEmitente.Text = "99999999999999"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(320, 25)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(77, 13)
        Me.Label92.TabIndex = 78
        Me.Label92.Text = "Insc. Estadual:"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(28, 25)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(62, 13)
        Me.Label93.TabIndex = 77
        Me.Label93.Text = "CNPJ/CPF:"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCNPJCPFEmitente
        '
        Me.txtCNPJCPFEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJCPFEmitente.Location = New System.Drawing.Point(90, 20)
        Me.txtCNPJCPFEmitente.MaxLength = 14
        Me.txtCNPJCPFEmitente.Name = "txtCNPJCPFEmitente"
        Me.txtCNPJCPFEmitente.ReadOnly = True
        Me.txtCNPJCPFEmitente.Size = New System.Drawing.Size(90, 20)
        Me.txtCNPJCPFEmitente.TabIndex = 76
        Me.txtCNPJCPFEmitente.Text = "99999999999999"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(43, 100)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(47, 13)
        Me.Label94.TabIndex = 75
        Me.Label94.Text = "Número:"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCidadeEmitente
        '
        Me.txtCidadeEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidadeEmitente.Location = New System.Drawing.Point(160, 145)
        Me.txtCidadeEmitente.MaxLength = 30
        Me.txtCidadeEmitente.Name = "txtCidadeEmitente"
        Me.txtCidadeEmitente.ReadOnly = True
        Me.txtCidadeEmitente.Size = New System.Drawing.Size(200, 20)
        Me.txtCidadeEmitente.TabIndex = 74
        Me.txtCidadeEmitente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(550, 127)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(24, 13)
        Me.Label95.TabIndex = 70
        Me.Label95.Text = "UF:"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(47, 150)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(43, 13)
        Me.Label96.TabIndex = 69
        Me.Label96.Text = "Cidade:"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(390, 150)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(31, 13)
        Me.Label97.TabIndex = 68
        Me.Label97.Text = "CEP:"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCEPEmitente
        '
        Me.txtCEPEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCEPEmitente.Location = New System.Drawing.Point(425, 145)
        Me.txtCEPEmitente.MaxLength = 8
        Me.txtCEPEmitente.Name = "txtCEPEmitente"
        Me.txtCEPEmitente.ReadOnly = True
        Me.txtCEPEmitente.Size = New System.Drawing.Size(65, 20)
        Me.txtCEPEmitente.TabIndex = 67
        Me.txtCEPEmitente.Text = "99999999"
        '
        'txtBairroEmitente
        '
        Me.txtBairroEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairroEmitente.Location = New System.Drawing.Point(90, 120)
        Me.txtBairroEmitente.MaxLength = 30
        Me.txtBairroEmitente.Name = "txtBairroEmitente"
        Me.txtBairroEmitente.ReadOnly = True
        Me.txtBairroEmitente.Size = New System.Drawing.Size(200, 20)
        Me.txtBairroEmitente.TabIndex = 66
        Me.txtBairroEmitente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(53, 125)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(37, 13)
        Me.Label98.TabIndex = 65
        Me.Label98.Text = "Bairro:"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNroEmitente
        '
        Me.txtNroEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroEmitente.Location = New System.Drawing.Point(90, 95)
        Me.txtNroEmitente.MaxLength = 10
        Me.txtNroEmitente.Name = "txtNroEmitente"
        Me.txtNroEmitente.ReadOnly = True
        Me.txtNroEmitente.Size = New System.Drawing.Size(59, 20)
        Me.txtNroEmitente.TabIndex = 64
        Me.txtNroEmitente.Text = "AAAAAAAAAX"
        '
        'txtEnderecoEmitente
        '
        Me.txtEnderecoEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoEmitente.Location = New System.Drawing.Point(90, 70)
        Me.txtEnderecoEmitente.MaxLength = 50
        Me.txtEnderecoEmitente.Name = "txtEnderecoEmitente"
        Me.txtEnderecoEmitente.ReadOnly = True
        Me.txtEnderecoEmitente.Size = New System.Drawing.Size(400, 20)
        Me.txtEnderecoEmitente.TabIndex = 63
        Me.txtEnderecoEmitente.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(-505, -380)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(48, 12)
        Me.Label99.TabIndex = 62
        Me.Label99.Text = "Número:"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(34, 75)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(56, 13)
        Me.Label100.TabIndex = 61
        Me.Label100.Text = "Endereço:"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(17, 50)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(73, 13)
        Me.Label101.TabIndex = 60
        Me.Label101.Text = "Razão Social:"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRazaoSocialEmitente
        '
        Me.txtRazaoSocialEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocialEmitente.Location = New System.Drawing.Point(90, 45)
        Me.txtRazaoSocialEmitente.MaxLength = 60
        Me.txtRazaoSocialEmitente.Name = "txtRazaoSocialEmitente"
        Me.txtRazaoSocialEmitente.ReadOnly = True
        Me.txtRazaoSocialEmitente.Size = New System.Drawing.Size(400, 20)
        Me.txtRazaoSocialEmitente.TabIndex = 59
        Me.txtRazaoSocialEmitente.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox2)
        Me.TabPage5.Controls.Add(Me.GroupBox8)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1097, 229)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Dados de Destinatário e Expedidor"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtUFExpedidor)
        Me.GroupBox2.Controls.Add(Me.Label106)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.txtFoneExpedidor)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.txtPaisExpedidor)
        Me.GroupBox2.Controls.Add(Me.txtCodigoPaisExpedidor)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.txtComplementoExpedidor)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.txtCodigoCidadeExpedidor)
        Me.GroupBox2.Controls.Add(Me.txtIEExpedidor)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.txtCNPJCPFExpedidor)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.txtCidadeExpedidor)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.txtCEPExpedidor)
        Me.GroupBox2.Controls.Add(Me.txtBairroExpedidor)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.txtNroExpedidor)
        Me.GroupBox2.Controls.Add(Me.txtEnderecoExpedidor)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label43)
    End Sub
End Class
