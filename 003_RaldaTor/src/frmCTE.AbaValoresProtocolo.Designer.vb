Partial Class frmCTE
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.Label69.Size = New System.Drawing.Size(43, 13)
        Me.Label69.TabIndex = 69
        Me.Label69.Text = "Cidade:"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(390, 150)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(31, 13)
        Me.Label70.TabIndex = 68
        Me.Label70.Text = "CEP:"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCEPTomadorOutros
        '
        Me.txtCEPTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCEPTomadorOutros.Location = New System.Drawing.Point(425, 145)
        Me.txtCEPTomadorOutros.MaxLength = 8
        Me.txtCEPTomadorOutros.Name = "txtCEPTomadorOutros"
        Me.txtCEPTomadorOutros.ReadOnly = True
        Me.txtCEPTomadorOutros.Size = New System.Drawing.Size(65, 20)
        Me.txtCEPTomadorOutros.TabIndex = 67
        Me.txtCEPTomadorOutros.Text = "99999999"
        '
        'txtBairroTomadorOutros
        '
        Me.txtBairroTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairroTomadorOutros.Location = New System.Drawing.Point(90, 120)
        Me.txtBairroTomadorOutros.MaxLength = 30
        Me.txtBairroTomadorOutros.Name = "txtBairroTomadorOutros"
        Me.txtBairroTomadorOutros.ReadOnly = True
        Me.txtBairroTomadorOutros.Size = New System.Drawing.Size(200, 20)
        Me.txtBairroTomadorOutros.TabIndex = 66
        Me.txtBairroTomadorOutros.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(53, 125)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(37, 13)
        Me.Label71.TabIndex = 65
        Me.Label71.Text = "Bairro:"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNroTomadorOutros
        '
        Me.txtNroTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroTomadorOutros.Location = New System.Drawing.Point(90, 95)
        Me.txtNroTomadorOutros.MaxLength = 10
        Me.txtNroTomadorOutros.Name = "txtNroTomadorOutros"
        Me.txtNroTomadorOutros.ReadOnly = True
        Me.txtNroTomadorOutros.Size = New System.Drawing.Size(59, 20)
        Me.txtNroTomadorOutros.TabIndex = 64
        Me.txtNroTomadorOutros.Text = "AAAAAAAAAX"
        '
        'txtEnderecoTomadorOutros
        '
        Me.txtEnderecoTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoTomadorOutros.Location = New System.Drawing.Point(90, 70)
        Me.txtEnderecoTomadorOutros.MaxLength = 50
        Me.txtEnderecoTomadorOutros.Name = "txtEnderecoTomadorOutros"
        Me.txtEnderecoTomadorOutros.ReadOnly = True
        Me.txtEnderecoTomadorOutros.Size = New System.Drawing.Size(400, 20)
        Me.txtEnderecoTomadorOutros.TabIndex = 63
        Me.txtEnderecoTomadorOutros.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(-505, -380)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(48, 12)
        Me.Label72.TabIndex = 62
        Me.Label72.Text = "Número:"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(34, 75)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(56, 13)
        Me.Label73.TabIndex = 61
        Me.Label73.Text = "Endereço:"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(17, 50)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(73, 13)
        Me.Label74.TabIndex = 60
        Me.Label74.Text = "Razão Social:"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRazaoSocialTomadorOutros
        '
        Me.txtRazaoSocialTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocialTomadorOutros.Location = New System.Drawing.Point(90, 45)
        Me.txtRazaoSocialTomadorOutros.MaxLength = 60
        Me.txtRazaoSocialTomadorOutros.Name = "txtRazaoSocialTomadorOutros"
        Me.txtRazaoSocialTomadorOutros.ReadOnly = True
        Me.txtRazaoSocialTomadorOutros.Size = New System.Drawing.Size(400, 20)
        Me.txtRazaoSocialTomadorOutros.TabIndex = 59
        Me.txtRazaoSocialTomadorOutros.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtUFRecebedor)
        Me.GroupBox11.Controls.Add(Me.Label107)
        Me.GroupBox11.Controls.Add(Me.Label78)
        Me.GroupBox11.Controls.Add(Me.txtFoneRecebedor)
        Me.GroupBox11.Controls.Add(Me.Label79)
        Me.GroupBox11.Controls.Add(Me.txtPaisRecebedor)
        Me.GroupBox11.Controls.Add(Me.txtCodigoPaisRecebedor)
        Me.GroupBox11.Controls.Add(Me.Label80)
        Me.GroupBox11.Controls.Add(Me.TextBox21)
        Me.GroupBox11.Controls.Add(Me.txtComplementoRecebedor)
        Me.GroupBox11.Controls.Add(Me.Label81)
        Me.GroupBox11.Controls.Add(Me.txtCodigoCidadeRecebedor)
        Me.GroupBox11.Controls.Add(Me.txtIERecebedor)
        Me.GroupBox11.Controls.Add(Me.Label82)
        Me.GroupBox11.Controls.Add(Me.Label83)
        Me.GroupBox11.Controls.Add(Me.txtCNPJCPFRecebedor)
        Me.GroupBox11.Controls.Add(Me.Label84)
        Me.GroupBox11.Controls.Add(Me.txtCidadeRecebedor)
        Me.GroupBox11.Controls.Add(Me.Label85)
        Me.GroupBox11.Controls.Add(Me.Label86)
        Me.GroupBox11.Controls.Add(Me.Label87)
        Me.GroupBox11.Controls.Add(Me.txtCEPRecebedor)
        Me.GroupBox11.Controls.Add(Me.txtBairroRecebedor)
        Me.GroupBox11.Controls.Add(Me.Label88)
        Me.GroupBox11.Controls.Add(Me.txtNroRecebedor)
        Me.GroupBox11.Controls.Add(Me.txtEnderecoRecebedor)
        Me.GroupBox11.Controls.Add(Me.Label89)
        Me.GroupBox11.Controls.Add(Me.Label91)
        Me.GroupBox11.Controls.Add(Me.Label102)
        Me.GroupBox11.Controls.Add(Me.txtRazaoSocialRecebedor)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(495, 220)
        Me.GroupBox11.TabIndex = 70
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Dados do Recebedor"
        '
        'txtUFRecebedor
        '
        Me.txtUFRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFRecebedor.Location = New System.Drawing.Point(425, 120)
        Me.txtUFRecebedor.MaxLength = 8
        Me.txtUFRecebedor.Name = "txtUFRecebedor"
        Me.txtUFRecebedor.ReadOnly = True
        Me.txtUFRecebedor.Size = New System.Drawing.Size(25, 20)
        Me.txtUFRecebedor.TabIndex = 110
        Me.txtUFRecebedor.Text = "AA"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(397, 125)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(24, 13)
        Me.Label107.TabIndex = 108
        Me.Label107.Text = "UF:"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(164, 200)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(60, 13)
        Me.Label78.TabIndex = 103
        Me.Label78.Text = "(10 dígitos)"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoneRecebedor
        '
        Me.txtFoneRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoneRecebedor.Location = New System.Drawing.Point(90, 195)
        Me.txtFoneRecebedor.MaxLength = 10
        Me.txtFoneRecebedor.Name = "txtFoneRecebedor"
        Me.txtFoneRecebedor.ReadOnly = True
        Me.txtFoneRecebedor.Size = New System.Drawing.Size(65, 20)
        Me.txtFoneRecebedor.TabIndex = 102
        Me.txtFoneRecebedor.Text = "9999999999"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(5, 200)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(85, 13)
        Me.Label79.TabIndex = 101
        Me.Label79.Text = "DDD+Telefone :"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaisRecebedor
        '
        Me.txtPaisRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaisRecebedor.Location = New System.Drawing.Point(160, 170)
        Me.txtPaisRecebedor.MaxLength = 50
        Me.txtPaisRecebedor.Name = "txtPaisRecebedor"
        Me.txtPaisRecebedor.ReadOnly = True
        Me.txtPaisRecebedor.Size = New System.Drawing.Size(200, 20)
        Me.txtPaisRecebedor.TabIndex = 100
        Me.txtPaisRecebedor.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'txtCodigoPaisRecebedor
        '
        Me.txtCodigoPaisRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoPaisRecebedor.Location = New System.Drawing.Point(90, 170)
        Me.txtCodigoPaisRecebedor.MaxLength = 4
        Me.txtCodigoPaisRecebedor.Name = "txtCodigoPaisRecebedor"
        Me.txtCodigoPaisRecebedor.ReadOnly = True
        Me.txtCodigoPaisRecebedor.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoPaisRecebedor.TabIndex = 99
        Me.txtCodigoPaisRecebedor.Text = "9999"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(60, 175)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(30, 13)
        Me.Label80.TabIndex = 98
        Me.Label80.Text = "Pais:"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox21
        '
        Me.TextBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(580, 125)
        Me.TextBox21.MaxLength = 8
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(30, 20)
        Me.TextBox21.TabIndex = 97
        Me.TextBox21.Text = "AA"
        '
        'txtComplementoRecebedor
        '
        Me.txtComplementoRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplementoRecebedor.Location = New System.Drawing.Point(290, 95)
        Me.txtComplementoRecebedor.MaxLength = 30
        Me.txtComplementoRecebedor.Name = "txtComplementoRecebedor"
        Me.txtComplementoRecebedor.ReadOnly = True
        Me.txtComplementoRecebedor.Size = New System.Drawing.Size(200, 20)
        Me.txtComplementoRecebedor.TabIndex = 85
        Me.txtComplementoRecebedor.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(215, 100)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(74, 13)
        Me.Label81.TabIndex = 84
        Me.Label81.Text = "Complemento:"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigoCidadeRecebedor
        '
        Me.txtCodigoCidadeRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidadeRecebedor.Location = New System.Drawing.Point(90, 145)
        Me.txtCodigoCidadeRecebedor.MaxLength = 7
        Me.txtCodigoCidadeRecebedor.Name = "txtCodigoCidadeRecebedor"
        Me.txtCodigoCidadeRecebedor.ReadOnly = True
        Me.txtCodigoCidadeRecebedor.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoCidadeRecebedor.TabIndex = 65
        Me.txtCodigoCidadeRecebedor.Text = "9999999"
        '
        'txtIERecebedor
        '
        Me.txtIERecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIERecebedor.Location = New System.Drawing.Point(400, 20)
        Me.txtIERecebedor.MaxLength = 14
        Me.txtIERecebedor.Name = "txtIERecebedor"
        Me.txtIERecebedor.ReadOnly = True
        Me.txtIERecebedor.Size = New System.Drawing.Size(90, 20)
        Me.txtIERecebedor.TabIndex = 79
        Me.txtIERecebedor.Text = "99999999999999"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(320, 25)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(77, 13)
        Me.Label82.TabIndex = 78
        Me.Label82.Text = "Insc. Estadual:"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(28, 25)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(62, 13)
        Me.Label83.TabIndex = 77
        Me.Label83.Text = "CNPJ/CPF:"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCNPJCPFRecebedor
        '
        Me.txtCNPJCPFRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJCPFRecebedor.Location = New System.Drawing.Point(90, 20)
        Me.txtCNPJCPFRecebedor.MaxLength = 14
        Me.txtCNPJCPFRecebedor.Name = "txtCNPJCPFRecebedor"
        Me.txtCNPJCPFRecebedor.ReadOnly = True
        Me.txtCNPJCPFRecebedor.Size = New System.Drawing.Size(90, 20)
        Me.txtCNPJCPFRecebedor.TabIndex = 76
        Me.txtCNPJCPFRecebedor.Text = "99999999999999"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(43, 100)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(47, 13)
        Me.Label84.TabIndex = 75
        Me.Label84.Text = "Número:"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCidadeRecebedor
        '
        Me.txtCidadeRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidadeRecebedor.Location = New System.Drawing.Point(160, 145)
        Me.txtCidadeRecebedor.MaxLength = 30
        Me.txtCidadeRecebedor.Name = "txtCidadeRecebedor"
        Me.txtCidadeRecebedor.ReadOnly = True
        Me.txtCidadeRecebedor.Size = New System.Drawing.Size(200, 20)
        Me.txtCidadeRecebedor.TabIndex = 74
        Me.txtCidadeRecebedor.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(550, 127)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(24, 13)
        Me.Label85.TabIndex = 70
        Me.Label85.Text = "UF:"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(47, 150)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(43, 13)
        Me.Label86.TabIndex = 69
        Me.Label86.Text = "Cidade:"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(390, 150)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(31, 13)
        Me.Label87.TabIndex = 68
        Me.Label87.Text = "CEP:"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCEPRecebedor
        '
        Me.txtCEPRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCEPRecebedor.Location = New System.Drawing.Point(425, 145)
        Me.txtCEPRecebedor.MaxLength = 8
        Me.txtCEPRecebedor.Name = "txtCEPRecebedor"
        Me.txtCEPRecebedor.ReadOnly = True
        Me.txtCEPRecebedor.Size = New System.Drawing.Size(65, 20)
        Me.txtCEPRecebedor.TabIndex = 67
        Me.txtCEPRecebedor.Text = "99999999"
        '
        'txtBairroRecebedor
        '
        Me.txtBairroRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairroRecebedor.Location = New System.Drawing.Point(90, 120)
        Me.txtBairroRecebedor.MaxLength = 30
        Me.txtBairroRecebedor.Name = "txtBairroRecebedor"
        Me.txtBairroRecebedor.ReadOnly = True
        Me.txtBairroRecebedor.Size = New System.Drawing.Size(200, 20)
        Me.txtBairroRecebedor.TabIndex = 66
        Me.txtBairroRecebedor.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(53, 125)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(37, 13)
        Me.Label88.TabIndex = 65
        Me.Label88.Text = "Bairro:"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNroRecebedor
        '
        Me.txtNroRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroRecebedor.Location = New System.Drawing.Point(90, 95)
        Me.txtNroRecebedor.MaxLength = 10
        Me.txtNroRecebedor.Name = "txtNroRecebedor"
        Me.txtNroRecebedor.ReadOnly = True
        Me.txtNroRecebedor.Size = New System.Drawing.Size(59, 20)
        Me.txtNroRecebedor.TabIndex = 64
        Me.txtNroRecebedor.Text = "AAAAAAAAAX"
        '
        'txtEnderecoRecebedor
        '
        Me.txtEnderecoRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoRecebedor.Location = New System.Drawing.Point(90, 70)
        Me.txtEnderecoRecebedor.MaxLength = 50
        Me.txtEnderecoRecebedor.Name = "txtEnderecoRecebedor"
        Me.txtEnderecoRecebedor.ReadOnly = True
        Me.txtEnderecoRecebedor.Size = New System.Drawing.Size(400, 20)
        Me.txtEnderecoRecebedor.TabIndex = 63
        Me.txtEnderecoRecebedor.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(-505, -380)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(48, 12)
        Me.Label89.TabIndex = 62
        Me.Label89.Text = "Número:"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(34, 75)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(56, 13)
        Me.Label91.TabIndex = 61
        Me.Label91.Text = "Endereço:"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(17, 50)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(73, 13)
        Me.Label102.TabIndex = 60
        Me.Label102.Text = "Razão Social:"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRazaoSocialRecebedor
        '
        Me.txtRazaoSocialRecebedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocialRecebedor.Location = New System.Drawing.Point(90, 45)
        Me.txtRazaoSocialRecebedor.MaxLength = 60
        Me.txtRazaoSocialRecebedor.Name = "txtRazaoSocialRecebedor"
        Me.txtRazaoSocialRecebedor.ReadOnly = True
        Me.txtRazaoSocialRecebedor.Size = New System.Drawing.Size(400, 20)
        Me.txtRazaoSocialRecebedor.TabIndex = 59
        Me.txtRazaoSocialRecebedor.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'tabDocReferenciado
        '
        Me.tabDocReferenciado.Controls.Add(Me.GroupBox12)
        Me.tabDocReferenciado.Controls.Add(Me.GroupBox13)
        Me.tabDocReferenciado.Location = New System.Drawing.Point(4, 22)
        Me.tabDocReferenciado.Name = "tabDocReferenciado"
        Me.tabDocReferenciado.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDocReferenciado.Size = New System.Drawing.Size(1097, 229)
        Me.tabDocReferenciado.TabIndex = 7
        Me.tabDocReferenciado.Text = "Valores e Protocolo"
        Me.tabDocReferenciado.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtConteudoXML)
        Me.GroupBox12.Controls.Add(Me.Label2)
        Me.GroupBox12.Controls.Add(Me.txtMensagemResposta)
        Me.GroupBox12.Controls.Add(Me.Label122)
        Me.GroupBox12.Controls.Add(Me.txtCodigoResposta)
        Me.GroupBox12.Controls.Add(Me.txtMotivo)
        Me.GroupBox12.Controls.Add(Me.Label126)
        Me.GroupBox12.Controls.Add(Me.Label127)
        Me.GroupBox12.Controls.Add(Me.txtDataHoraRecibo)
        Me.GroupBox12.Controls.Add(Me.txtAmbienteSubmetido)
        Me.GroupBox12.Controls.Add(Me.txtProtocoloSefaz)
        Me.GroupBox12.Controls.Add(Me.txtVersaoAplicProcesamento)
        Me.GroupBox12.Controls.Add(Me.Label128)
        Me.GroupBox12.Controls.Add(Me.Label130)
        Me.GroupBox12.Controls.Add(Me.Label131)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(505, 5)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(495, 220)
        Me.GroupBox12.TabIndex = 143
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Protocolo"
        '
        'txtConteudoXML
        '
        Me.txtConteudoXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConteudoXML.Location = New System.Drawing.Point(44, 107)
        Me.txtConteudoXML.MaxLength = 0
        Me.txtConteudoXML.Name = "txtConteudoXML"
        Me.txtConteudoXML.Size = New System.Drawing.Size(169, 20)
        Me.txtConteudoXML.TabIndex = 146
        Me.txtConteudoXML.Text = "txtConteudoXML (invisivel)"
        Me.txtConteudoXML.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(280, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 145
        Me.Label2.Text = "Versão Aplicação:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMensagemResposta
        '
        Me.txtMensagemResposta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMensagemResposta.Location = New System.Drawing.Point(6, 145)
        Me.txtMensagemResposta.MaxLength = 60
        Me.txtMensagemResposta.Multiline = True
        Me.txtMensagemResposta.Name = "txtMensagemResposta"
        Me.txtMensagemResposta.ReadOnly = True
        Me.txtMensagemResposta.Size = New System.Drawing.Size(483, 69)
        Me.txtMensagemResposta.TabIndex = 144
        Me.txtMensagemResposta.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.Location = New System.Drawing.Point(6, 130)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(110, 13)
        Me.Label122.TabIndex = 140
        Me.Label122.Text = "Mensagem Resposta:"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigoResposta
        '
        Me.txtCodigoResposta.BackColor = System.Drawing.Color.White
        Me.txtCodigoResposta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoResposta.ForeColor = System.Drawing.Color.Blue
        Me.txtCodigoResposta.Location = New System.Drawing.Point(130, 70)
        Me.txtCodigoResposta.MaxLength = 15
        Me.txtCodigoResposta.Name = "txtCodigoResposta"
        Me.txtCodigoResposta.ReadOnly = True
        Me.txtCodigoResposta.Size = New System.Drawing.Size(114, 20)
        Me.txtCodigoResposta.TabIndex = 135
        Me.txtCodigoResposta.Text = "999999999999999"
        '
        'txtMotivo
        '
        Me.txtMotivo.BackColor = System.Drawing.Color.White
        Me.txtMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivo.ForeColor = System.Drawing.Color.Blue
        Me.txtMotivo.Location = New System.Drawing.Point(375, 70)
        Me.txtMotivo.MaxLength = 15
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.ReadOnly = True
        Me.txtMotivo.Size = New System.Drawing.Size(114, 20)
        Me.txtMotivo.TabIndex = 134
        Me.txtMotivo.Text = "999999999999999"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.Location = New System.Drawing.Point(280, 75)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(42, 13)
        Me.Label126.TabIndex = 133
        Me.Label126.Text = "Motivo:"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.Location = New System.Drawing.Point(41, 75)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(91, 13)
        Me.Label127.TabIndex = 132
        Me.Label127.Text = "Código Resposta:"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataHoraRecibo
        '
        Me.txtDataHoraRecibo.BackColor = System.Drawing.Color.White
        Me.txtDataHoraRecibo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataHoraRecibo.ForeColor = System.Drawing.Color.Blue
        Me.txtDataHoraRecibo.Location = New System.Drawing.Point(130, 45)
        Me.txtDataHoraRecibo.MaxLength = 15
        Me.txtDataHoraRecibo.Name = "txtDataHoraRecibo"
        Me.txtDataHoraRecibo.ReadOnly = True
        Me.txtDataHoraRecibo.Size = New System.Drawing.Size(114, 20)
        Me.txtDataHoraRecibo.TabIndex = 131
        Me.txtDataHoraRecibo.Text = "999999999999999"
        '
        'txtAmbienteSubmetido
        '
        Me.txtAmbienteSubmetido.BackColor = System.Drawing.Color.White
        Me.txtAmbienteSubmetido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmbienteSubmetido.ForeColor = System.Drawing.Color.Blue
        Me.txtAmbienteSubmetido.Location = New System.Drawing.Point(130, 20)
        Me.txtAmbienteSubmetido.MaxLength = 15
        Me.txtAmbienteSubmetido.Name = "txtAmbienteSubmetido"
        Me.txtAmbienteSubmetido.ReadOnly = True
        Me.txtAmbienteSubmetido.Size = New System.Drawing.Size(114, 20)
        Me.txtAmbienteSubmetido.TabIndex = 130
        Me.txtAmbienteSubmetido.Text = "999999999999999"
        '
        'txtProtocoloSefaz
        '
        Me.txtProtocoloSefaz.BackColor = System.Drawing.Color.White
        Me.txtProtocoloSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProtocoloSefaz.ForeColor = System.Drawing.Color.Blue
        Me.txtProtocoloSefaz.Location = New System.Drawing.Point(375, 45)
        Me.txtProtocoloSefaz.MaxLength = 15
        Me.txtProtocoloSefaz.Name = "txtProtocoloSefaz"
        Me.txtProtocoloSefaz.ReadOnly = True
        Me.txtProtocoloSefaz.Size = New System.Drawing.Size(114, 20)
        Me.txtProtocoloSefaz.TabIndex = 129
        Me.txtProtocoloSefaz.Text = "999999999999999"
        '
        'txtVersaoAplicProcesamento
        '
        Me.txtVersaoAplicProcesamento.BackColor = System.Drawing.Color.White
        Me.txtVersaoAplicProcesamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVersaoAplicProcesamento.ForeColor = System.Drawing.Color.Blue
        Me.txtVersaoAplicProcesamento.Location = New System.Drawing.Point(375, 20)
        Me.txtVersaoAplicProcesamento.MaxLength = 15
        Me.txtVersaoAplicProcesamento.Name = "txtVersaoAplicProcesamento"
        Me.txtVersaoAplicProcesamento.ReadOnly = True
        Me.txtVersaoAplicProcesamento.Size = New System.Drawing.Size(114, 20)
        Me.txtVersaoAplicProcesamento.TabIndex = 128
        Me.txtVersaoAplicProcesamento.Text = "999999999999999"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.Location = New System.Drawing.Point(280, 50)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(92, 13)
        Me.Label128.TabIndex = 117
        Me.Label128.Text = "Protocolo SEFAZ:"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(36, 48)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(96, 13)
        Me.Label130.TabIndex = 113
        Me.Label130.Text = "Data Hora Recibo:"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.Location = New System.Drawing.Point(25, 25)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(107, 13)
        Me.Label131.TabIndex = 71
        Me.Label131.Text = "Ambiente Submetido:"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txtinfAdFisco)
        Me.GroupBox13.Controls.Add(Me.Label123)
        Me.GroupBox13.Controls.Add(Me.txtValorICMS)
        Me.GroupBox13.Controls.Add(Me.txtValorCreditoOutorgado)
        Me.GroupBox13.Controls.Add(Me.Label117)
        Me.GroupBox13.Controls.Add(Me.Label121)
        Me.GroupBox13.Controls.Add(Me.txtReducaoBaseICMS)
        Me.GroupBox13.Controls.Add(Me.txtICMS)
        Me.GroupBox13.Controls.Add(Me.Label114)
        Me.GroupBox13.Controls.Add(Me.Label115)
        Me.GroupBox13.Controls.Add(Me.txtCSTICMS)
        Me.GroupBox13.Controls.Add(Me.txtValorPrestacao)
        Me.GroupBox13.Controls.Add(Me.txtBaseICMS)
        Me.GroupBox13.Controls.Add(Me.txtValorReceber)
        Me.GroupBox13.Controls.Add(Me.Label109)
        Me.GroupBox13.Controls.Add(Me.Label110)
        Me.GroupBox13.Controls.Add(Me.Label112)
        Me.GroupBox13.Controls.Add(Me.Label113)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(495, 220)
        Me.GroupBox13.TabIndex = 142
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Valores"
        '
        'txtinfAdFisco
        '
        Me.txtinfAdFisco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtinfAdFisco.Location = New System.Drawing.Point(6, 145)
        Me.txtinfAdFisco.MaxLength = 60
        Me.txtinfAdFisco.Multiline = True
        Me.txtinfAdFisco.Name = "txtinfAdFisco"
        Me.txtinfAdFisco.ReadOnly = True
        Me.txtinfAdFisco.Size = New System.Drawing.Size(483, 69)
        Me.txtinfAdFisco.TabIndex = 144
        Me.txtinfAdFisco.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(6, 130)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(152, 13)
        Me.Label123.TabIndex = 140
        Me.Label123.Text = "Informação Adicional do Fisco:"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValorICMS
        '
        Me.txtValorICMS.BackColor = System.Drawing.Color.White
        Me.txtValorICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorICMS.ForeColor = System.Drawing.Color.Blue
        Me.txtValorICMS.Location = New System.Drawing.Point(130, 95)
        Me.txtValorICMS.MaxLength = 15
        Me.txtValorICMS.Name = "txtValorICMS"
        Me.txtValorICMS.ReadOnly = True
        Me.txtValorICMS.Size = New System.Drawing.Size(114, 20)
        Me.txtValorICMS.TabIndex = 139
        Me.txtValorICMS.Text = "999999999999999"
        Me.txtValorICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorCreditoOutorgado
        '
        Me.txtValorCreditoOutorgado.BackColor = System.Drawing.Color.White
        Me.txtValorCreditoOutorgado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorCreditoOutorgado.ForeColor = System.Drawing.Color.Blue
        Me.txtValorCreditoOutorgado.Location = New System.Drawing.Point(375, 95)
        Me.txtValorCreditoOutorgado.MaxLength = 15
        Me.txtValorCreditoOutorgado.Name = "txtValorCreditoOutorgado"
        Me.txtValorCreditoOutorgado.ReadOnly = True
        Me.txtValorCreditoOutorgado.Size = New System.Drawing.Size(114, 20)
        Me.txtValorCreditoOutorgado.TabIndex = 138
        Me.txtValorCreditoOutorgado.Text = "999999999999999"
        Me.txtValorCreditoOutorgado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(250, 100)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(123, 13)
        Me.Label117.TabIndex = 137
        Me.Label117.Text = "Valor Crédito Outorgado:"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(62, 100)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(63, 13)
        Me.Label121.TabIndex = 136
        Me.Label121.Text = "Valor ICMS:"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReducaoBaseICMS
        '
        Me.txtReducaoBaseICMS.BackColor = System.Drawing.Color.White
        Me.txtReducaoBaseICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReducaoBaseICMS.ForeColor = System.Drawing.Color.Blue
        Me.txtReducaoBaseICMS.Location = New System.Drawing.Point(130, 70)
        Me.txtReducaoBaseICMS.MaxLength = 15
        Me.txtReducaoBaseICMS.Name = "txtReducaoBaseICMS"
        Me.txtReducaoBaseICMS.ReadOnly = True
        Me.txtReducaoBaseICMS.Size = New System.Drawing.Size(114, 20)
        Me.txtReducaoBaseICMS.TabIndex = 135
        Me.txtReducaoBaseICMS.Text = "999999999999999"
        Me.txtReducaoBaseICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMS
        '
        Me.txtICMS.BackColor = System.Drawing.Color.White
        Me.txtICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtICMS.ForeColor = System.Drawing.Color.Blue
        Me.txtICMS.Location = New System.Drawing.Point(375, 70)
        Me.txtICMS.MaxLength = 15
        Me.txtICMS.Name = "txtICMS"
        Me.txtICMS.ReadOnly = True
        Me.txtICMS.Size = New System.Drawing.Size(114, 20)
        Me.txtICMS.TabIndex = 134
        Me.txtICMS.Text = "999999999999999"
        Me.txtICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(337, 75)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(36, 13)
        Me.Label114.TabIndex = 133
        Me.Label114.Text = "ICMS:"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(15, 75)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(110, 13)
        Me.Label115.TabIndex = 132
        Me.Label115.Text = "Redução Base ICMS:"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCSTICMS
        '
        Me.txtCSTICMS.BackColor = System.Drawing.Color.White
        Me.txtCSTICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCSTICMS.ForeColor = System.Drawing.Color.Blue
        Me.txtCSTICMS.Location = New System.Drawing.Point(130, 45)
        Me.txtCSTICMS.MaxLength = 15
        Me.txtCSTICMS.Name = "txtCSTICMS"
        Me.txtCSTICMS.ReadOnly = True
        Me.txtCSTICMS.Size = New System.Drawing.Size(114, 20)
        Me.txtCSTICMS.TabIndex = 131
        Me.txtCSTICMS.Text = "999999999999999"
        Me.txtCSTICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorPrestacao
        '
        Me.txtValorPrestacao.BackColor = System.Drawing.Color.White
        Me.txtValorPrestacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorPrestacao.ForeColor = System.Drawing.Color.Blue
        Me.txtValorPrestacao.Location = New System.Drawing.Point(130, 20)
        Me.txtValorPrestacao.MaxLength = 15
        Me.txtValorPrestacao.Name = "txtValorPrestacao"
        Me.txtValorPrestacao.ReadOnly = True
        Me.txtValorPrestacao.Size = New System.Drawing.Size(114, 20)
    End Sub

End Class
