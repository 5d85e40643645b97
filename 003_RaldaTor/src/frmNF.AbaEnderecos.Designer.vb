Partial Class frmNF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.txtValorICMSSubs.Location = New System.Drawing.Point(270, 37)
        Me.txtValorICMSSubs.MaxLength = 15
        Me.txtValorICMSSubs.Name = "txtValorICMSSubs"
        Me.txtValorICMSSubs.ReadOnly = True
        Me.txtValorICMSSubs.Size = New System.Drawing.Size(94, 20)
        Me.txtValorICMSSubs.TabIndex = 129
        Me.txtValorICMSSubs.Text = "999999999999999"
        Me.txtValorICMSSubs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorICMS
        '
        Me.txtValorICMS.BackColor = System.Drawing.Color.White
        Me.txtValorICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMS.ForeColor = System.Drawing.Color.Blue
        Me.txtValorICMS.Location = New System.Drawing.Point(270, 15)
        Me.txtValorICMS.MaxLength = 15
        Me.txtValorICMS.Name = "txtValorICMS"
        Me.txtValorICMS.ReadOnly = True
        Me.txtValorICMS.Size = New System.Drawing.Size(94, 20)
        Me.txtValorICMS.TabIndex = 128
        Me.txtValorICMS.Text = "999999999999999"
        Me.txtValorICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(211, 43)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(58, 13)
        Me.Label35.TabIndex = 117
        Me.Label35.Text = "ICMS Sub:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(206, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(63, 13)
        Me.Label36.TabIndex = 115
        Me.Label36.Text = "Valor ICMS:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(20, 43)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(77, 13)
        Me.Label34.TabIndex = 113
        Me.Label34.Text = "Base Sub.Trib:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(25, 21)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 13)
        Me.Label33.TabIndex = 71
        Me.Label33.Text = "Base Cálculo:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        '
        'tabEnderecos
        '
        Me.tabEnderecos.Controls.Add(Me.GroupBox19)
        Me.tabEnderecos.Controls.Add(Me.GroupBox1)
        Me.tabEnderecos.Controls.Add(Me.GroupBox21)
        Me.tabEnderecos.Controls.Add(Me.GroupBox20)
        Me.tabEnderecos.Location = New System.Drawing.Point(4, 22)
        Me.tabEnderecos.Name = "tabEnderecos"
        Me.tabEnderecos.Size = New System.Drawing.Size(1051, 354)
        Me.tabEnderecos.TabIndex = 3
        Me.tabEnderecos.Text = "Endereços da NF"
        Me.tabEnderecos.UseVisualStyleBackColor = True

        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.txtConsultaCadEmitXML)
        Me.GroupBox19.Controls.Add(Me.txtConteudoXML)
        Me.GroupBox19.Controls.Add(Me.Label105)
        Me.GroupBox19.Controls.Add(Me.txtExportaLocal)
        Me.GroupBox19.Controls.Add(Me.cmbExportaUF)
        Me.GroupBox19.Controls.Add(Me.Label106)
        Me.GroupBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(610, 5)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(380, 240)
        Me.GroupBox19.TabIndex = 95
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Dados da Exportação"

        Me.txtConsultaCadEmitXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsultaCadEmitXML.Location = New System.Drawing.Point(44, 142)
        Me.txtConsultaCadEmitXML.MaxLength = 0
        Me.txtConsultaCadEmitXML.Name = "txtConsultaCadEmitXML"
        Me.txtConsultaCadEmitXML.Size = New System.Drawing.Size(169, 20)
        Me.txtConsultaCadEmitXML.TabIndex = 95
        Me.txtConsultaCadEmitXML.Text = "txtConsultaCadEmitXML(invisivel)"
        Me.txtConsultaCadEmitXML.Visible = False
        '
        'txtConteudoXML
        '
        Me.txtConteudoXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConteudoXML.Location = New System.Drawing.Point(44, 116)
        Me.txtConteudoXML.MaxLength = 0
        Me.txtConteudoXML.Name = "txtConteudoXML"
        Me.txtConteudoXML.Size = New System.Drawing.Size(169, 20)
        Me.txtConteudoXML.TabIndex = 94
        Me.txtConteudoXML.Text = "txtConteudoXML (invisivel)"
        Me.txtConteudoXML.Visible = False
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(6, 63)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(102, 13)
        Me.Label105.TabIndex = 93
        Me.Label105.Text = "Local do Embarque:"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtExportaLocal
        '
        Me.txtExportaLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExportaLocal.Location = New System.Drawing.Point(114, 59)
        Me.txtExportaLocal.MaxLength = 60
        Me.txtExportaLocal.Name = "txtExportaLocal"
        Me.txtExportaLocal.Size = New System.Drawing.Size(260, 20)
        Me.txtExportaLocal.TabIndex = 92
        Me.txtExportaLocal.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'cmbExportaUF
        '
        Me.cmbExportaUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExportaUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExportaUF.FormattingEnabled = True
        Me.cmbExportaUF.Location = New System.Drawing.Point(114, 37)
        Me.cmbExportaUF.Name = "cmbExportaUF"
        Me.cmbExportaUF.Size = New System.Drawing.Size(40, 21)
        Me.cmbExportaUF.TabIndex = 83
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(18, 43)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(90, 13)
        Me.Label106.TabIndex = 82
        Me.Label106.Text = "UF do Embarque:"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Group Email
        '
        Me.GroupBox1.Controls.Add(Me.txtEmail)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 200)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(600, 45)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Email para Envio da Nota Fiscal Eletronica e Copia da DANFE"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(10, 15)
        Me.txtEmail.MaxLength = 60
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(512, 20)
        Me.txtEmail.TabIndex = 75
        Me.txtEmail.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.txtEntregaComplemento)
        Me.GroupBox21.Controls.Add(Me.Label47)
        Me.GroupBox21.Controls.Add(Me.txtEntregaCodigoCidade)
        Me.GroupBox21.Controls.Add(Me.Label48)
        Me.GroupBox21.Controls.Add(Me.txtEntregaCNPJ)
        Me.GroupBox21.Controls.Add(Me.Label50)
        Me.GroupBox21.Controls.Add(Me.txtEntregaCidade)
        Me.GroupBox21.Controls.Add(Me.cmbEntregaUF)
        Me.GroupBox21.Controls.Add(Me.Label51)
        Me.GroupBox21.Controls.Add(Me.Label56)
        Me.GroupBox21.Controls.Add(Me.txtEntregaBairro)
        Me.GroupBox21.Controls.Add(Me.Label60)
        Me.GroupBox21.Controls.Add(Me.txtEntregaNro)
        Me.GroupBox21.Controls.Add(Me.txtEntregaEndereco)
        Me.GroupBox21.Controls.Add(Me.Label61)
        Me.GroupBox21.Controls.Add(Me.Label62)
        Me.GroupBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(5, 100)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(600, 85)
        Me.GroupBox21.TabIndex = 66
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Local de Entrega ( Preencher Somente se for diferente do Endereço do Destinatário " & _
            ")"
        '
        'txtEntregaComplemento
        '
        Me.txtEntregaComplemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntregaComplemento.Location = New System.Drawing.Point(87, 37)
        Me.txtEntregaComplemento.MaxLength = 30
        Me.txtEntregaComplemento.Name = "txtEntregaComplemento"
        Me.txtEntregaComplemento.Size = New System.Drawing.Size(180, 20)
        Me.txtEntregaComplemento.TabIndex = 85
        Me.txtEntregaComplemento.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(10, 43)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(74, 13)
        Me.Label47.TabIndex = 84
        Me.Label47.Text = "Complemento:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEntregaCodigoCidade
        '
        Me.txtEntregaCodigoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntregaCodigoCidade.Location = New System.Drawing.Point(87, 59)
        Me.txtEntregaCodigoCidade.MaxLength = 7
        Me.txtEntregaCodigoCidade.Name = "txtEntregaCodigoCidade"
        Me.txtEntregaCodigoCidade.Size = New System.Drawing.Size(65, 20)
        Me.txtEntregaCodigoCidade.TabIndex = 82
        Me.txtEntregaCodigoCidade.Text = "9999999"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(435, 63)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(62, 13)
        Me.Label48.TabIndex = 77
        Me.Label48.Text = "CNPJ/CPF:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEntregaCNPJ
        '
        Me.txtEntregaCNPJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntregaCNPJ.Location = New System.Drawing.Point(500, 59)
        Me.txtEntregaCNPJ.MaxLength = 14
        Me.txtEntregaCNPJ.Name = "txtEntregaCNPJ"
        Me.txtEntregaCNPJ.Size = New System.Drawing.Size(90, 20)
        Me.txtEntregaCNPJ.TabIndex = 76
        Me.txtEntregaCNPJ.Text = "99999999999999"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(475, 21)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(47, 13)
        Me.Label50.TabIndex = 75
        Me.Label50.Text = "Número:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEntregaCidade
        '
        Me.txtEntregaCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntregaCidade.Location = New System.Drawing.Point(160, 59)
        Me.txtEntregaCidade.MaxLength = 30
        Me.txtEntregaCidade.Name = "txtEntregaCidade"
        Me.txtEntregaCidade.Size = New System.Drawing.Size(200, 20)
        Me.txtEntregaCidade.TabIndex = 74
        Me.txtEntregaCidade.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'cmbEntregaUF
        '
        Me.cmbEntregaUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEntregaUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEntregaUF.FormattingEnabled = True
        Me.cmbEntregaUF.Location = New System.Drawing.Point(550, 37)
        Me.cmbEntregaUF.Name = "cmbEntregaUF"
        Me.cmbEntregaUF.Size = New System.Drawing.Size(40, 21)
        Me.cmbEntregaUF.TabIndex = 73
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(525, 43)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(24, 13)
        Me.Label51.TabIndex = 70
        Me.Label51.Text = "UF:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(41, 63)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(43, 13)
        Me.Label56.TabIndex = 69
        Me.Label56.Text = "Cidade:"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEntregaBairro
        '
        Me.txtEntregaBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntregaBairro.Location = New System.Drawing.Point(316, 37)
        Me.txtEntregaBairro.MaxLength = 30
        Me.txtEntregaBairro.Name = "txtEntregaBairro"
        Me.txtEntregaBairro.Size = New System.Drawing.Size(200, 20)
        Me.txtEntregaBairro.TabIndex = 66
        Me.txtEntregaBairro.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(273, 43)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(37, 13)
        Me.Label60.TabIndex = 65
        Me.Label60.Text = "Bairro:"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEntregaNro
        '
        Me.txtEntregaNro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntregaNro.Location = New System.Drawing.Point(530, 15)
        Me.txtEntregaNro.MaxLength = 10
        Me.txtEntregaNro.Name = "txtEntregaNro"
        Me.txtEntregaNro.Size = New System.Drawing.Size(60, 20)
        Me.txtEntregaNro.TabIndex = 64
        Me.txtEntregaNro.Text = "AAAAAAAAAX"
        '
        'txtEntregaEndereco
        '
        Me.txtEntregaEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntregaEndereco.Location = New System.Drawing.Point(87, 15)
        Me.txtEntregaEndereco.MaxLength = 50
        Me.txtEntregaEndereco.Name = "txtEntregaEndereco"
        Me.txtEntregaEndereco.Size = New System.Drawing.Size(350, 20)
        Me.txtEntregaEndereco.TabIndex = 63
        Me.txtEntregaEndereco.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(-505, -380)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(48, 12)
        Me.Label61.TabIndex = 62
        Me.Label61.Text = "Número:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(28, 21)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(56, 13)
        Me.Label62.TabIndex = 61
        Me.Label62.Text = "Endereço:"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.txtRetiradaComplemento)
        Me.GroupBox20.Controls.Add(Me.Label49)
        Me.GroupBox20.Controls.Add(Me.txtRetiradaCodigoCidade)
        Me.GroupBox20.Controls.Add(Me.Label52)
        Me.GroupBox20.Controls.Add(Me.txtRetiradaCNPJ)
        Me.GroupBox20.Controls.Add(Me.Label53)
        Me.GroupBox20.Controls.Add(Me.txtRetiradaCidade)
        Me.GroupBox20.Controls.Add(Me.cmbRetiradaUF)
        Me.GroupBox20.Controls.Add(Me.Label54)
        Me.GroupBox20.Controls.Add(Me.Label55)
        Me.GroupBox20.Controls.Add(Me.txtRetiradaBairro)
        Me.GroupBox20.Controls.Add(Me.Label57)
        Me.GroupBox20.Controls.Add(Me.txtRetiradaNro)
        Me.GroupBox20.Controls.Add(Me.txtRetiradaEndereco)
        Me.GroupBox20.Controls.Add(Me.Label58)
        Me.GroupBox20.Controls.Add(Me.Label59)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(600, 85)
        Me.GroupBox20.TabIndex = 65
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Local de Retirada ( Preencher Somente se for diferente do Endereço do Emitente )"
        '
        'txtRetiradaComplemento
        '
        Me.txtRetiradaComplemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetiradaComplemento.Location = New System.Drawing.Point(87, 37)
        Me.txtRetiradaComplemento.MaxLength = 30
        Me.txtRetiradaComplemento.Name = "txtRetiradaComplemento"
        Me.txtRetiradaComplemento.Size = New System.Drawing.Size(180, 20)
        Me.txtRetiradaComplemento.TabIndex = 85
        Me.txtRetiradaComplemento.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(10, 43)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(74, 13)
        Me.Label49.TabIndex = 84
        Me.Label49.Text = "Complemento:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRetiradaCodigoCidade
        '
        Me.txtRetiradaCodigoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetiradaCodigoCidade.Location = New System.Drawing.Point(87, 59)
        Me.txtRetiradaCodigoCidade.MaxLength = 7
        Me.txtRetiradaCodigoCidade.Name = "txtRetiradaCodigoCidade"
        Me.txtRetiradaCodigoCidade.Size = New System.Drawing.Size(65, 20)
        Me.txtRetiradaCodigoCidade.TabIndex = 82
        Me.txtRetiradaCodigoCidade.Text = "9999999"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(435, 63)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(62, 13)
        Me.Label52.TabIndex = 77
        Me.Label52.Text = "CNPJ/CPF:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRetiradaCNPJ
        '
        Me.txtRetiradaCNPJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetiradaCNPJ.Location = New System.Drawing.Point(500, 59)
        Me.txtRetiradaCNPJ.MaxLength = 14
        Me.txtRetiradaCNPJ.Name = "txtRetiradaCNPJ"
        Me.txtRetiradaCNPJ.Size = New System.Drawing.Size(90, 20)
        Me.txtRetiradaCNPJ.TabIndex = 76
        Me.txtRetiradaCNPJ.Text = "99999999999999"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(475, 21)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(47, 13)
        Me.Label53.TabIndex = 75
        Me.Label53.Text = "Número:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRetiradaCidade
        '
        Me.txtRetiradaCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetiradaCidade.Location = New System.Drawing.Point(160, 59)
        Me.txtRetiradaCidade.MaxLength = 30
        Me.txtRetiradaCidade.Name = "txtRetiradaCidade"
        Me.txtRetiradaCidade.Size = New System.Drawing.Size(200, 20)
        Me.txtRetiradaCidade.TabIndex = 74
        Me.txtRetiradaCidade.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'cmbRetiradaUF
        '
        Me.cmbRetiradaUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRetiradaUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRetiradaUF.FormattingEnabled = True
        Me.cmbRetiradaUF.Location = New System.Drawing.Point(550, 37)
        Me.cmbRetiradaUF.Name = "cmbRetiradaUF"
        Me.cmbRetiradaUF.Size = New System.Drawing.Size(40, 21)
        Me.cmbRetiradaUF.TabIndex = 73
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(525, 43)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(24, 13)
        Me.Label54.TabIndex = 70
        Me.Label54.Text = "UF:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(41, 63)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(43, 13)
        Me.Label55.TabIndex = 69
        Me.Label55.Text = "Cidade:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRetiradaBairro
        '
        Me.txtRetiradaBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetiradaBairro.Location = New System.Drawing.Point(316, 37)
        Me.txtRetiradaBairro.MaxLength = 30
        Me.txtRetiradaBairro.Name = "txtRetiradaBairro"
        Me.txtRetiradaBairro.Size = New System.Drawing.Size(200, 20)
        Me.txtRetiradaBairro.TabIndex = 66
        Me.txtRetiradaBairro.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(273, 43)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(37, 13)
        Me.Label57.TabIndex = 65
        Me.Label57.Text = "Bairro:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRetiradaNro
        '
        Me.txtRetiradaNro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetiradaNro.Location = New System.Drawing.Point(530, 15)
        Me.txtRetiradaNro.MaxLength = 10
        Me.txtRetiradaNro.Name = "txtRetiradaNro"
        Me.txtRetiradaNro.Size = New System.Drawing.Size(60, 20)
        Me.txtRetiradaNro.TabIndex = 64
        Me.txtRetiradaNro.Text = "AAAAAAAAAX"
        '
        'txtRetiradaEndereco
        '
        Me.txtRetiradaEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetiradaEndereco.Location = New System.Drawing.Point(87, 15)
        Me.txtRetiradaEndereco.MaxLength = 50
        Me.txtRetiradaEndereco.Name = "txtRetiradaEndereco"
        Me.txtRetiradaEndereco.Size = New System.Drawing.Size(350, 20)
        Me.txtRetiradaEndereco.TabIndex = 63
        Me.txtRetiradaEndereco.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(-505, -380)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(48, 12)
        Me.Label58.TabIndex = 62
        Me.Label58.Text = "Número:"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(28, 21)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(56, 13)
        Me.Label59.TabIndex = 61
        Me.Label59.Text = "Endereço:"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        '
        'tabTransporte
        '
        Me.tabTransporte.Controls.Add(Me.GroupBox27)
        Me.tabTransporte.Controls.Add(Me.GroupBox11)
        Me.tabTransporte.Controls.Add(Me.GroupBox2)
        Me.tabTransporte.Controls.Add(Me.GroupBox12)
        Me.tabTransporte.Controls.Add(Me.GroupBox10)
        Me.tabTransporte.Location = New System.Drawing.Point(4, 22)
        Me.tabTransporte.Name = "tabTransporte"
        Me.tabTransporte.Size = New System.Drawing.Size(1051, 354)
        Me.tabTransporte.TabIndex = 2
        Me.tabTransporte.Text = "Dados de Transporte e Gerais"
        Me.tabTransporte.UseVisualStyleBackColor = True

        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.txtUFTransp)
        Me.GroupBox27.Controls.Add(Me.txtIETransp)
        Me.GroupBox27.Controls.Add(Me.Label17)
        Me.GroupBox27.Controls.Add(Me.Label18)
        Me.GroupBox27.Controls.Add(Me.txtCGCTransp)
        Me.GroupBox27.Controls.Add(Me.txtCidadeTransp)
        Me.GroupBox27.Controls.Add(Me.Label20)
        Me.GroupBox27.Controls.Add(Me.Label21)
        Me.GroupBox27.Controls.Add(Me.txtEnderecoTransp)
        Me.GroupBox27.Controls.Add(Me.Label25)
        Me.GroupBox27.Controls.Add(Me.Label26)
        Me.GroupBox27.Controls.Add(Me.txtTransportador)
        Me.GroupBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox27.Location = New System.Drawing.Point(303, 5)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(521, 110)
        Me.GroupBox27.TabIndex = 86
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Transportador"
        '
        'txtUFTransp
        '
        Me.txtUFTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFTransp.Location = New System.Drawing.Point(483, 62)
        Me.txtUFTransp.MaxLength = 2
        Me.txtUFTransp.Name = "txtUFTransp"
        Me.txtUFTransp.Size = New System.Drawing.Size(30, 20)
        Me.txtUFTransp.TabIndex = 96
        Me.txtUFTransp.Text = "XX"
        '
        'txtIETransp
        '
        Me.txtIETransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIETransp.Location = New System.Drawing.Point(423, 84)
        Me.txtIETransp.MaxLength = 14
        Me.txtIETransp.Name = "txtIETransp"
        Me.txtIETransp.Size = New System.Drawing.Size(90, 20)
        Me.txtIETransp.TabIndex = 95
        Me.txtIETransp.Text = "99999999999999"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(320, 90)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 13)
        Me.Label17.TabIndex = 94
        Me.Label17.Text = "Inscrição Estadual:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(52, 87)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 13)
        Me.Label18.TabIndex = 93
        Me.Label18.Text = "CNPJ/CPF:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCGCTransp
        '
        Me.txtCGCTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCGCTransp.Location = New System.Drawing.Point(119, 81)
        Me.txtCGCTransp.MaxLength = 14
        Me.txtCGCTransp.Name = "txtCGCTransp"
        Me.txtCGCTransp.Size = New System.Drawing.Size(90, 20)
        Me.txtCGCTransp.TabIndex = 92
        Me.txtCGCTransp.Text = "99999999999999"
        '
        'txtCidadeTransp
        '
        Me.txtCidadeTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidadeTransp.Location = New System.Drawing.Point(119, 59)
        Me.txtCidadeTransp.MaxLength = 30
        Me.txtCidadeTransp.Name = "txtCidadeTransp"
        Me.txtCidadeTransp.Size = New System.Drawing.Size(200, 20)
        Me.txtCidadeTransp.TabIndex = 91
        Me.txtCidadeTransp.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(453, 68)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 13)
        Me.Label20.TabIndex = 90
        Me.Label20.Text = "UF:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(71, 65)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 89
        Me.Label21.Text = "Cidade:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEnderecoTransp
        '
        Me.txtEnderecoTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoTransp.Location = New System.Drawing.Point(119, 37)
        Me.txtEnderecoTransp.MaxLength = 35
        Me.txtEnderecoTransp.Name = "txtEnderecoTransp"
        Me.txtEnderecoTransp.Size = New System.Drawing.Size(394, 20)
        Me.txtEnderecoTransp.TabIndex = 88
        Me.txtEnderecoTransp.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(58, 43)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 13)
        Me.Label25.TabIndex = 87
        Me.Label25.Text = "Endereço:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(4, 21)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 13)
        Me.Label26.TabIndex = 86
        Me.Label26.Text = "Razão Transportador:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTransportador
        '
        Me.txtTransportador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransportador.Location = New System.Drawing.Point(119, 15)
        Me.txtTransportador.MaxLength = 35
        Me.txtTransportador.Name = "txtTransportador"
        Me.txtTransportador.Size = New System.Drawing.Size(394, 20)
        Me.txtTransportador.TabIndex = 85
        Me.txtTransportador.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"

        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtCodObsFisco)
        Me.GroupBox11.Controls.Add(Me.Label23)
        Me.GroupBox11.Controls.Add(Me.txtObsContribuinte)
        Me.GroupBox11.Controls.Add(Me.Label22)
        Me.GroupBox11.Controls.Add(Me.txtObsFisco)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(5, 165)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(980, 85)
        Me.GroupBox11.TabIndex = 81
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Observações && Informações"
        '
        'txtCodObsFisco
        '
        Me.txtCodObsFisco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodObsFisco.Location = New System.Drawing.Point(108, 13)
        Me.txtCodObsFisco.MaxLength = 6
        Me.txtCodObsFisco.Name = "txtCodObsFisco"
        Me.txtCodObsFisco.Size = New System.Drawing.Size(48, 20)
        Me.txtCodObsFisco.TabIndex = 85
        Me.txtCodObsFisco.Text = "999999"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(500, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(127, 13)
        Me.Label23.TabIndex = 78
        Me.Label23.Text = "Interesse do Contribuinte:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtObsContribuinte
        '
        Me.txtObsContribuinte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObsContribuinte.Location = New System.Drawing.Point(500, 36)
        Me.txtObsContribuinte.MaxLength = 5000
        Me.txtObsContribuinte.Multiline = True
        Me.txtObsContribuinte.Name = "txtObsContribuinte"
        Me.txtObsContribuinte.Size = New System.Drawing.Size(470, 42)
        Me.txtObsContribuinte.TabIndex = 77
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(96, 13)
        Me.Label22.TabIndex = 76
        Me.Label22.Text = "Interesse do Fisco:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtObsFisco
        '
        Me.txtObsFisco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObsFisco.Location = New System.Drawing.Point(10, 36)
        Me.txtObsFisco.MaxLength = 250
        Me.txtObsFisco.Multiline = True
        Me.txtObsFisco.Name = "txtObsFisco"
        Me.txtObsFisco.Size = New System.Drawing.Size(470, 42)
        Me.txtObsFisco.TabIndex = 75
        '
        'Group Modalidade de Frete
        '
        Me.GroupBox2.Controls.Add(Me.cmbIND_FRT)
        Me.GroupBox2.Controls.Add(Me.optSemFrete)
        Me.GroupBox2.Controls.Add(Me.optTerceiros)
        Me.GroupBox2.Controls.Add(Me.optDestinatario)
        Me.GroupBox2.Controls.Add(Me.optEmitente)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(292, 110)
        Me.GroupBox2.TabIndex = 65
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Modalidade de Frete"
        '
        'cmbIND_FRT
        '
        Me.cmbIND_FRT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_FRT.DropDownWidth = 340
        Me.cmbIND_FRT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIND_FRT.FormattingEnabled = True
        Me.cmbIND_FRT.Location = New System.Drawing.Point(6, 16)
        Me.cmbIND_FRT.Name = "cmbIND_FRT"
        Me.cmbIND_FRT.Size = New System.Drawing.Size(274, 21)
        Me.cmbIND_FRT.TabIndex = 100
        '
        'optSemFrete
        '
        Me.optSemFrete.AutoSize = True
        Me.optSemFrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSemFrete.Location = New System.Drawing.Point(24, 81)
        Me.optSemFrete.Name = "optSemFrete"
        Me.optSemFrete.Size = New System.Drawing.Size(73, 17)
        Me.optSemFrete.TabIndex = 98
        Me.optSemFrete.Text = "Sem Frete"
        Me.optSemFrete.UseVisualStyleBackColor = True
        '
        'optTerceiros
        '
        Me.optTerceiros.AutoSize = True
        Me.optTerceiros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTerceiros.Location = New System.Drawing.Point(24, 59)
        Me.optTerceiros.Name = "optTerceiros"
        Me.optTerceiros.Size = New System.Drawing.Size(69, 17)
        Me.optTerceiros.TabIndex = 97
        Me.optTerceiros.Text = "Terceiros"
        Me.optTerceiros.UseVisualStyleBackColor = True
        '
        'optDestinatario
        '
        Me.optDestinatario.AutoSize = True
        Me.optDestinatario.Checked = True
        Me.optDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDestinatario.Location = New System.Drawing.Point(24, 37)
        Me.optDestinatario.Name = "optDestinatario"
        Me.optDestinatario.Size = New System.Drawing.Size(81, 17)
        Me.optDestinatario.TabIndex = 87
        Me.optDestinatario.TabStop = True
        Me.optDestinatario.Text = "Destinatário"
        Me.optDestinatario.UseVisualStyleBackColor = True
        '
        'optEmitente
        '
        Me.optEmitente.AutoSize = True
        Me.optEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmitente.Location = New System.Drawing.Point(24, 15)
        Me.optEmitente.Name = "optEmitente"
        Me.optEmitente.Size = New System.Drawing.Size(66, 17)
        Me.optEmitente.TabIndex = 86
        Me.optEmitente.Text = "Emitente"
        Me.optEmitente.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(-505, -380)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 12)
        Me.Label24.TabIndex = 62
        Me.Label24.Text = "Número:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtPesoBruto)
        Me.GroupBox12.Controls.Add(Me.Label32)
        Me.GroupBox12.Controls.Add(Me.txtPesoLiquido)
        Me.GroupBox12.Controls.Add(Me.Label31)
        Me.GroupBox12.Controls.Add(Me.txtNumeroVolume)
        Me.GroupBox12.Controls.Add(Me.Label30)
        Me.GroupBox12.Controls.Add(Me.txtMarcaVolume)
        Me.GroupBox12.Controls.Add(Me.Label29)
        Me.GroupBox12.Controls.Add(Me.txtEspecieVolume)
        Me.GroupBox12.Controls.Add(Me.Label28)
        Me.GroupBox12.Controls.Add(Me.txtQtdeVolume)
        Me.GroupBox12.Controls.Add(Me.Label27)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(5, 115)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(980, 50)
        Me.GroupBox12.TabIndex = 85
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Dados dos Volumes"
        '
        'txtPesoBruto
        '
        Me.txtPesoBruto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesoBruto.Location = New System.Drawing.Point(905, 15)
        Me.txtPesoBruto.MaxLength = 10
        Me.txtPesoBruto.Name = "txtPesoBruto"
        Me.txtPesoBruto.Size = New System.Drawing.Size(69, 20)
        Me.txtPesoBruto.TabIndex = 91
        Me.txtPesoBruto.Text = "9999999999"
        Me.txtPesoBruto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(837, 21)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(62, 13)
        Me.Label32.TabIndex = 90
        Me.Label32.Text = "Peso Bruto:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPesoLiquido
        '
        Me.txtPesoLiquido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesoLiquido.Location = New System.Drawing.Point(762, 15)
        Me.txtPesoLiquido.MaxLength = 10
        Me.txtPesoLiquido.Name = "txtPesoLiquido"
        Me.txtPesoLiquido.Size = New System.Drawing.Size(69, 20)
        Me.txtPesoLiquido.TabIndex = 89
        Me.txtPesoLiquido.Text = "9999999999"
        Me.txtPesoLiquido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(702, 21)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(54, 13)
        Me.Label31.TabIndex = 88
        Me.Label31.Text = "Peso Liq.:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumeroVolume
        '
        Me.txtNumeroVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroVolume.Location = New System.Drawing.Point(619, 15)
        Me.txtNumeroVolume.MaxLength = 10
        Me.txtNumeroVolume.Name = "txtNumeroVolume"
        Me.txtNumeroVolume.Size = New System.Drawing.Size(69, 20)
        Me.txtNumeroVolume.TabIndex = 87
        Me.txtNumeroVolume.Text = "9999999999"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(548, 21)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(65, 13)
        Me.Label30.TabIndex = 86
        Me.Label30.Text = "Numeração:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMarcaVolume
        '
        Me.txtMarcaVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarcaVolume.Location = New System.Drawing.Point(454, 15)
        Me.txtMarcaVolume.MaxLength = 10
        Me.txtMarcaVolume.Name = "txtMarcaVolume"
        Me.txtMarcaVolume.Size = New System.Drawing.Size(69, 20)
        Me.txtMarcaVolume.TabIndex = 85
        Me.txtMarcaVolume.Text = "9999999999"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(408, 21)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 13)
        Me.Label29.TabIndex = 84
        Me.Label29.Text = "Marca:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEspecieVolume
        '
        Me.txtEspecieVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEspecieVolume.Location = New System.Drawing.Point(317, 15)
        Me.txtEspecieVolume.MaxLength = 10
        Me.txtEspecieVolume.Name = "txtEspecieVolume"
    End Sub

End Class
