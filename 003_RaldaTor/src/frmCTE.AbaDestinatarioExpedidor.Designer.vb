Partial Class frmCTE
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtRazaoSocialExpedidor)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(505, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(495, 220)
        Me.GroupBox2.TabIndex = 71
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados do Expedidor"
        '
        'txtUFExpedidor
        '
        Me.txtUFExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFExpedidor.Location = New System.Drawing.Point(425, 120)
        Me.txtUFExpedidor.MaxLength = 8
        Me.txtUFExpedidor.Name = "txtUFExpedidor"
        Me.txtUFExpedidor.ReadOnly = True
        Me.txtUFExpedidor.Size = New System.Drawing.Size(25, 20)
        Me.txtUFExpedidor.TabIndex = 111
        Me.txtUFExpedidor.Text = "AA"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(397, 125)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(24, 13)
        Me.Label106.TabIndex = 108
        Me.Label106.Text = "UF:"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(164, 200)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(60, 13)
        Me.Label30.TabIndex = 103
        Me.Label30.Text = "(10 dígitos)"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoneExpedidor
        '
        Me.txtFoneExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoneExpedidor.Location = New System.Drawing.Point(90, 195)
        Me.txtFoneExpedidor.MaxLength = 10
        Me.txtFoneExpedidor.Name = "txtFoneExpedidor"
        Me.txtFoneExpedidor.ReadOnly = True
        Me.txtFoneExpedidor.Size = New System.Drawing.Size(65, 20)
        Me.txtFoneExpedidor.TabIndex = 102
        Me.txtFoneExpedidor.Text = "9999999999"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(5, 200)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(85, 13)
        Me.Label31.TabIndex = 101
        Me.Label31.Text = "DDD+Telefone :"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaisExpedidor
        '
        Me.txtPaisExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaisExpedidor.Location = New System.Drawing.Point(160, 170)
        Me.txtPaisExpedidor.MaxLength = 50
        Me.txtPaisExpedidor.Name = "txtPaisExpedidor"
        Me.txtPaisExpedidor.ReadOnly = True
        Me.txtPaisExpedidor.Size = New System.Drawing.Size(200, 20)
        Me.txtPaisExpedidor.TabIndex = 100
        Me.txtPaisExpedidor.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'txtCodigoPaisExpedidor
        '
        Me.txtCodigoPaisExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoPaisExpedidor.Location = New System.Drawing.Point(90, 170)
        Me.txtCodigoPaisExpedidor.MaxLength = 4
        Me.txtCodigoPaisExpedidor.Name = "txtCodigoPaisExpedidor"
        Me.txtCodigoPaisExpedidor.ReadOnly = True
        Me.txtCodigoPaisExpedidor.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoPaisExpedidor.TabIndex = 99
        Me.txtCodigoPaisExpedidor.Text = "9999"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(60, 175)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(30, 13)
        Me.Label32.TabIndex = 98
        Me.Label32.Text = "Pais:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(580, 125)
        Me.TextBox4.MaxLength = 8
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(30, 20)
        Me.TextBox4.TabIndex = 97
        Me.TextBox4.Text = "AA"
        '
        'txtComplementoExpedidor
        '
        Me.txtComplementoExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplementoExpedidor.Location = New System.Drawing.Point(290, 95)
        Me.txtComplementoExpedidor.MaxLength = 30
        Me.txtComplementoExpedidor.Name = "txtComplementoExpedidor"
        Me.txtComplementoExpedidor.ReadOnly = True
        Me.txtComplementoExpedidor.Size = New System.Drawing.Size(200, 20)
        Me.txtComplementoExpedidor.TabIndex = 85
        Me.txtComplementoExpedidor.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(215, 100)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(74, 13)
        Me.Label33.TabIndex = 84
        Me.Label33.Text = "Complemento:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigoCidadeExpedidor
        '
        Me.txtCodigoCidadeExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidadeExpedidor.Location = New System.Drawing.Point(90, 145)
        Me.txtCodigoCidadeExpedidor.MaxLength = 7
        Me.txtCodigoCidadeExpedidor.Name = "txtCodigoCidadeExpedidor"
        Me.txtCodigoCidadeExpedidor.ReadOnly = True
        Me.txtCodigoCidadeExpedidor.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoCidadeExpedidor.TabIndex = 65
        Me.txtCodigoCidadeExpedidor.Text = "9999999"
        '
        'txtIEExpedidor
        '
        Me.txtIEExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIEExpedidor.Location = New System.Drawing.Point(400, 20)
        Me.txtIEExpedidor.MaxLength = 14
        Me.txtIEExpedidor.Name = "txtIEExpedidor"
        Me.txtIEExpedidor.ReadOnly = True
        Me.txtIEExpedidor.Size = New System.Drawing.Size(90, 20)
        Me.txtIEExpedidor.TabIndex = 79
        Me.txtIEExpedidor.Text = "99999999999999"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(320, 25)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(77, 13)
        Me.Label34.TabIndex = 78
        Me.Label34.Text = "Insc. Estadual:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(28, 25)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(62, 13)
        Me.Label35.TabIndex = 77
        Me.Label35.Text = "CNPJ/CPF:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCNPJCPFExpedidor
        '
        Me.txtCNPJCPFExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJCPFExpedidor.Location = New System.Drawing.Point(90, 20)
        Me.txtCNPJCPFExpedidor.MaxLength = 14
        Me.txtCNPJCPFExpedidor.Name = "txtCNPJCPFExpedidor"
        Me.txtCNPJCPFExpedidor.ReadOnly = True
        Me.txtCNPJCPFExpedidor.Size = New System.Drawing.Size(90, 20)
        Me.txtCNPJCPFExpedidor.TabIndex = 76
        Me.txtCNPJCPFExpedidor.Text = "99999999999999"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(43, 100)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(47, 13)
        Me.Label36.TabIndex = 75
        Me.Label36.Text = "Número:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCidadeExpedidor
        '
        Me.txtCidadeExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidadeExpedidor.Location = New System.Drawing.Point(160, 145)
        Me.txtCidadeExpedidor.MaxLength = 30
        Me.txtCidadeExpedidor.Name = "txtCidadeExpedidor"
        Me.txtCidadeExpedidor.ReadOnly = True
        Me.txtCidadeExpedidor.Size = New System.Drawing.Size(200, 20)
        Me.txtCidadeExpedidor.TabIndex = 74
        Me.txtCidadeExpedidor.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(550, 127)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(24, 13)
        Me.Label37.TabIndex = 70
        Me.Label37.Text = "UF:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(47, 150)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 13)
        Me.Label38.TabIndex = 69
        Me.Label38.Text = "Cidade:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(390, 150)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(31, 13)
        Me.Label39.TabIndex = 68
        Me.Label39.Text = "CEP:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCEPExpedidor
        '
        Me.txtCEPExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCEPExpedidor.Location = New System.Drawing.Point(425, 145)
        Me.txtCEPExpedidor.MaxLength = 8
        Me.txtCEPExpedidor.Name = "txtCEPExpedidor"
        Me.txtCEPExpedidor.ReadOnly = True
        Me.txtCEPExpedidor.Size = New System.Drawing.Size(65, 20)
        Me.txtCEPExpedidor.TabIndex = 67
        Me.txtCEPExpedidor.Text = "99999999"
        '
        'txtBairroExpedidor
        '
        Me.txtBairroExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairroExpedidor.Location = New System.Drawing.Point(90, 120)
        Me.txtBairroExpedidor.MaxLength = 30
        Me.txtBairroExpedidor.Name = "txtBairroExpedidor"
        Me.txtBairroExpedidor.ReadOnly = True
        Me.txtBairroExpedidor.Size = New System.Drawing.Size(200, 20)
        Me.txtBairroExpedidor.TabIndex = 66
        Me.txtBairroExpedidor.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(53, 125)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(37, 13)
        Me.Label40.TabIndex = 65
        Me.Label40.Text = "Bairro:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNroExpedidor
        '
        Me.txtNroExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroExpedidor.Location = New System.Drawing.Point(90, 95)
        Me.txtNroExpedidor.MaxLength = 10
        Me.txtNroExpedidor.Name = "txtNroExpedidor"
        Me.txtNroExpedidor.ReadOnly = True
        Me.txtNroExpedidor.Size = New System.Drawing.Size(59, 20)
        Me.txtNroExpedidor.TabIndex = 64
        Me.txtNroExpedidor.Text = "AAAAAAAAAX"
        '
        'txtEnderecoExpedidor
        '
        Me.txtEnderecoExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoExpedidor.Location = New System.Drawing.Point(90, 70)
        Me.txtEnderecoExpedidor.MaxLength = 50
        Me.txtEnderecoExpedidor.Name = "txtEnderecoExpedidor"
        Me.txtEnderecoExpedidor.ReadOnly = True
        Me.txtEnderecoExpedidor.Size = New System.Drawing.Size(400, 20)
        Me.txtEnderecoExpedidor.TabIndex = 63
        Me.txtEnderecoExpedidor.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(-505, -380)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(48, 12)
        Me.Label41.TabIndex = 62
        Me.Label41.Text = "Número:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(34, 75)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 13)
        Me.Label42.TabIndex = 61
        Me.Label42.Text = "Endereço:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(17, 50)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(73, 13)
        Me.Label43.TabIndex = 60
        Me.Label43.Text = "Razão Social:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRazaoSocialExpedidor
        '
        Me.txtRazaoSocialExpedidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocialExpedidor.Location = New System.Drawing.Point(90, 45)
        Me.txtRazaoSocialExpedidor.MaxLength = 60
        Me.txtRazaoSocialExpedidor.Name = "txtRazaoSocialExpedidor"
        Me.txtRazaoSocialExpedidor.ReadOnly = True
        Me.txtRazaoSocialExpedidor.Size = New System.Drawing.Size(400, 20)
        Me.txtRazaoSocialExpedidor.TabIndex = 59
        Me.txtRazaoSocialExpedidor.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtUFDestinatario)
        Me.GroupBox8.Controls.Add(Me.Label105)
        Me.GroupBox8.Controls.Add(Me.txtSuframaDestinatario)
        Me.GroupBox8.Controls.Add(Me.Label60)
        Me.GroupBox8.Controls.Add(Me.Label46)
        Me.GroupBox8.Controls.Add(Me.txtFoneDestinatario)
        Me.GroupBox8.Controls.Add(Me.Label47)
        Me.GroupBox8.Controls.Add(Me.txtPaisDestinatario)
        Me.GroupBox8.Controls.Add(Me.txtCodigoPaisDestinatario)
        Me.GroupBox8.Controls.Add(Me.Label48)
        Me.GroupBox8.Controls.Add(Me.TextBox19)
        Me.GroupBox8.Controls.Add(Me.txtComplementoDestinatario)
        Me.GroupBox8.Controls.Add(Me.Label49)
        Me.GroupBox8.Controls.Add(Me.txtCodigoCidadeDestinatario)
        Me.GroupBox8.Controls.Add(Me.txtIEDestinatario)
        Me.GroupBox8.Controls.Add(Me.Label50)
        Me.GroupBox8.Controls.Add(Me.Label51)
        Me.GroupBox8.Controls.Add(Me.txtCNPJCPFDestinatario)
        Me.GroupBox8.Controls.Add(Me.Label52)
        Me.GroupBox8.Controls.Add(Me.txtCidadeDestinatario)
        Me.GroupBox8.Controls.Add(Me.Label54)
        Me.GroupBox8.Controls.Add(Me.Label55)
        Me.GroupBox8.Controls.Add(Me.txtCEPDestinatario)
        Me.GroupBox8.Controls.Add(Me.txtBairroDestinatario)
        Me.GroupBox8.Controls.Add(Me.Label56)
        Me.GroupBox8.Controls.Add(Me.txtNroDestinatario)
        Me.GroupBox8.Controls.Add(Me.txtEnderecoDestinatario)
        Me.GroupBox8.Controls.Add(Me.Label57)
        Me.GroupBox8.Controls.Add(Me.Label58)
        Me.GroupBox8.Controls.Add(Me.Label59)
        Me.GroupBox8.Controls.Add(Me.txtRazaoSocialDestinatario)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(495, 220)
        Me.GroupBox8.TabIndex = 70
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Dados do Destinatário"
        '
        'txtUFDestinatario
        '
        Me.txtUFDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFDestinatario.Location = New System.Drawing.Point(425, 120)
        Me.txtUFDestinatario.MaxLength = 8
        Me.txtUFDestinatario.Name = "txtUFDestinatario"
        Me.txtUFDestinatario.ReadOnly = True
        Me.txtUFDestinatario.Size = New System.Drawing.Size(25, 20)
        Me.txtUFDestinatario.TabIndex = 111
        Me.txtUFDestinatario.Text = "AA"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(397, 125)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(24, 13)
        Me.Label105.TabIndex = 108
        Me.Label105.Text = "UF:"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSuframaDestinatario
        '
        Me.txtSuframaDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuframaDestinatario.Location = New System.Drawing.Point(400, 195)
        Me.txtSuframaDestinatario.MaxLength = 14
        Me.txtSuframaDestinatario.Name = "txtSuframaDestinatario"
        Me.txtSuframaDestinatario.ReadOnly = True
        Me.txtSuframaDestinatario.Size = New System.Drawing.Size(90, 20)
        Me.txtSuframaDestinatario.TabIndex = 105
        Me.txtSuframaDestinatario.Text = "99999999999999"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(350, 200)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(49, 13)
        Me.Label60.TabIndex = 104
        Me.Label60.Text = "Suframa:"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(164, 200)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(60, 13)
        Me.Label46.TabIndex = 103
        Me.Label46.Text = "(10 dígitos)"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoneDestinatario
        '
        Me.txtFoneDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoneDestinatario.Location = New System.Drawing.Point(90, 195)
        Me.txtFoneDestinatario.MaxLength = 10
        Me.txtFoneDestinatario.Name = "txtFoneDestinatario"
        Me.txtFoneDestinatario.ReadOnly = True
        Me.txtFoneDestinatario.Size = New System.Drawing.Size(65, 20)
        Me.txtFoneDestinatario.TabIndex = 102
        Me.txtFoneDestinatario.Text = "9999999999"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(5, 200)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(85, 13)
        Me.Label47.TabIndex = 101
        Me.Label47.Text = "DDD+Telefone :"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaisDestinatario
        '
        Me.txtPaisDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaisDestinatario.Location = New System.Drawing.Point(160, 170)
        Me.txtPaisDestinatario.MaxLength = 50
        Me.txtPaisDestinatario.Name = "txtPaisDestinatario"
        Me.txtPaisDestinatario.ReadOnly = True
        Me.txtPaisDestinatario.Size = New System.Drawing.Size(200, 20)
        Me.txtPaisDestinatario.TabIndex = 100
        Me.txtPaisDestinatario.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'txtCodigoPaisDestinatario
        '
        Me.txtCodigoPaisDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoPaisDestinatario.Location = New System.Drawing.Point(90, 170)
        Me.txtCodigoPaisDestinatario.MaxLength = 4
        Me.txtCodigoPaisDestinatario.Name = "txtCodigoPaisDestinatario"
        Me.txtCodigoPaisDestinatario.ReadOnly = True
        Me.txtCodigoPaisDestinatario.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoPaisDestinatario.TabIndex = 99
        Me.txtCodigoPaisDestinatario.Text = "9999"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(60, 175)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(30, 13)
        Me.Label48.TabIndex = 98
        Me.Label48.Text = "Pais:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox19
        '
        Me.TextBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox19.Location = New System.Drawing.Point(580, 125)
        Me.TextBox19.MaxLength = 8
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(30, 20)
        Me.TextBox19.TabIndex = 97
        Me.TextBox19.Text = "AA"
        '
        'txtComplementoDestinatario
        '
        Me.txtComplementoDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplementoDestinatario.Location = New System.Drawing.Point(290, 95)
        Me.txtComplementoDestinatario.MaxLength = 30
        Me.txtComplementoDestinatario.Name = "txtComplementoDestinatario"
        Me.txtComplementoDestinatario.ReadOnly = True
        Me.txtComplementoDestinatario.Size = New System.Drawing.Size(200, 20)
        Me.txtComplementoDestinatario.TabIndex = 85
        Me.txtComplementoDestinatario.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(215, 100)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(74, 13)
        Me.Label49.TabIndex = 84
        Me.Label49.Text = "Complemento:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigoCidadeDestinatario
        '
        Me.txtCodigoCidadeDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidadeDestinatario.Location = New System.Drawing.Point(90, 145)
        Me.txtCodigoCidadeDestinatario.MaxLength = 7
        Me.txtCodigoCidadeDestinatario.Name = "txtCodigoCidadeDestinatario"
        Me.txtCodigoCidadeDestinatario.ReadOnly = True
        Me.txtCodigoCidadeDestinatario.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoCidadeDestinatario.TabIndex = 65
        Me.txtCodigoCidadeDestinatario.Text = "9999999"
        '
        'txtIEDestinatario
        '
        Me.txtIEDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIEDestinatario.Location = New System.Drawing.Point(400, 20)
        Me.txtIEDestinatario.MaxLength = 14
        Me.txtIEDestinatario.Name = "txtIEDestinatario"
        Me.txtIEDestinatario.ReadOnly = True
        Me.txtIEDestinatario.Size = New System.Drawing.Size(90, 20)
        Me.txtIEDestinatario.TabIndex = 79
        Me.txtIEDestinatario.Text = "99999999999999"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(320, 25)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(77, 13)
        Me.Label50.TabIndex = 78
        Me.Label50.Text = "Insc. Estadual:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(28, 25)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(62, 13)
        Me.Label51.TabIndex = 77
        Me.Label51.Text = "CNPJ/CPF:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCNPJCPFDestinatario
        '
        Me.txtCNPJCPFDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJCPFDestinatario.Location = New System.Drawing.Point(90, 20)
        Me.txtCNPJCPFDestinatario.MaxLength = 14
        Me.txtCNPJCPFDestinatario.Name = "txtCNPJCPFDestinatario"
        Me.txtCNPJCPFDestinatario.ReadOnly = True
        Me.txtCNPJCPFDestinatario.Size = New System.Drawing.Size(90, 20)
        Me.txtCNPJCPFDestinatario.TabIndex = 76
        Me.txtCNPJCPFDestinatario.Text = "99999999999999"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(43, 100)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(47, 13)
        Me.Label52.TabIndex = 75
        Me.Label52.Text = "Número:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCidadeDestinatario
        '
        Me.txtCidadeDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidadeDestinatario.Location = New System.Drawing.Point(160, 145)
        Me.txtCidadeDestinatario.MaxLength = 30
        Me.txtCidadeDestinatario.Name = "txtCidadeDestinatario"
        Me.txtCidadeDestinatario.ReadOnly = True
        Me.txtCidadeDestinatario.Size = New System.Drawing.Size(200, 20)
        Me.txtCidadeDestinatario.TabIndex = 74
        Me.txtCidadeDestinatario.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(47, 150)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(43, 13)
        Me.Label54.TabIndex = 69
        Me.Label54.Text = "Cidade:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(390, 150)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(31, 13)
        Me.Label55.TabIndex = 68
        Me.Label55.Text = "CEP:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCEPDestinatario
        '
        Me.txtCEPDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCEPDestinatario.Location = New System.Drawing.Point(425, 145)
        Me.txtCEPDestinatario.MaxLength = 8
        Me.txtCEPDestinatario.Name = "txtCEPDestinatario"
        Me.txtCEPDestinatario.ReadOnly = True
        Me.txtCEPDestinatario.Size = New System.Drawing.Size(65, 20)
        Me.txtCEPDestinatario.TabIndex = 67
        Me.txtCEPDestinatario.Text = "99999999"
        '
        'txtBairroDestinatario
        '
        Me.txtBairroDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairroDestinatario.Location = New System.Drawing.Point(90, 120)
        Me.txtBairroDestinatario.MaxLength = 30
        Me.txtBairroDestinatario.Name = "txtBairroDestinatario"
        Me.txtBairroDestinatario.ReadOnly = True
        Me.txtBairroDestinatario.Size = New System.Drawing.Size(200, 20)
        Me.txtBairroDestinatario.TabIndex = 66
        Me.txtBairroDestinatario.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(53, 125)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(37, 13)
        Me.Label56.TabIndex = 65
        Me.Label56.Text = "Bairro:"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNroDestinatario
        '
        Me.txtNroDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroDestinatario.Location = New System.Drawing.Point(90, 95)
        Me.txtNroDestinatario.MaxLength = 10
        Me.txtNroDestinatario.Name = "txtNroDestinatario"
        Me.txtNroDestinatario.ReadOnly = True
        Me.txtNroDestinatario.Size = New System.Drawing.Size(59, 20)
        Me.txtNroDestinatario.TabIndex = 64
        Me.txtNroDestinatario.Text = "AAAAAAAAAX"
        '
        'txtEnderecoDestinatario
        '
        Me.txtEnderecoDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoDestinatario.Location = New System.Drawing.Point(90, 70)
        Me.txtEnderecoDestinatario.MaxLength = 50
        Me.txtEnderecoDestinatario.Name = "txtEnderecoDestinatario"
        Me.txtEnderecoDestinatario.ReadOnly = True
        Me.txtEnderecoDestinatario.Size = New System.Drawing.Size(400, 20)
        Me.txtEnderecoDestinatario.TabIndex = 63
        Me.txtEnderecoDestinatario.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(-505, -380)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(48, 12)
        Me.Label57.TabIndex = 62
        Me.Label57.Text = "Número:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(34, 75)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(56, 13)
        Me.Label58.TabIndex = 61
        Me.Label58.Text = "Endereço:"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(17, 50)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(73, 13)
        Me.Label59.TabIndex = 60
        Me.Label59.Text = "Razão Social:"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRazaoSocialDestinatario
        '
        Me.txtRazaoSocialDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocialDestinatario.Location = New System.Drawing.Point(90, 45)
        Me.txtRazaoSocialDestinatario.MaxLength = 60
        Me.txtRazaoSocialDestinatario.Name = "txtRazaoSocialDestinatario"
        Me.txtRazaoSocialDestinatario.ReadOnly = True
        Me.txtRazaoSocialDestinatario.Size = New System.Drawing.Size(400, 20)
        Me.txtRazaoSocialDestinatario.TabIndex = 59
        Me.txtRazaoSocialDestinatario.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox10)
        Me.TabPage6.Controls.Add(Me.GroupBox11)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1097, 229)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Dados de Recebedor e Tomador"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.txtUFTomadorOutros)
        Me.GroupBox10.Controls.Add(Me.Label108)
        Me.GroupBox10.Controls.Add(Me.Label61)
        Me.GroupBox10.Controls.Add(Me.txtFoneTomadorOutros)
        Me.GroupBox10.Controls.Add(Me.Label62)
        Me.GroupBox10.Controls.Add(Me.txtPaisTomadorOutros)
        Me.GroupBox10.Controls.Add(Me.txtCodigoPaisTomadorOutros)
        Me.GroupBox10.Controls.Add(Me.Label63)
        Me.GroupBox10.Controls.Add(Me.TextBox5)
        Me.GroupBox10.Controls.Add(Me.txtComplementoTomadorOutros)
        Me.GroupBox10.Controls.Add(Me.Label64)
        Me.GroupBox10.Controls.Add(Me.txtCodigoCidadeTomadorOutros)
        Me.GroupBox10.Controls.Add(Me.txtIETomadorOutros)
        Me.GroupBox10.Controls.Add(Me.Label65)
        Me.GroupBox10.Controls.Add(Me.Label66)
        Me.GroupBox10.Controls.Add(Me.txtCNPJCPFTomadorOutros)
        Me.GroupBox10.Controls.Add(Me.Label67)
        Me.GroupBox10.Controls.Add(Me.txtCidadeTomadorOutros)
        Me.GroupBox10.Controls.Add(Me.Label68)
        Me.GroupBox10.Controls.Add(Me.Label69)
        Me.GroupBox10.Controls.Add(Me.Label70)
        Me.GroupBox10.Controls.Add(Me.txtCEPTomadorOutros)
        Me.GroupBox10.Controls.Add(Me.txtBairroTomadorOutros)
        Me.GroupBox10.Controls.Add(Me.Label71)
        Me.GroupBox10.Controls.Add(Me.txtNroTomadorOutros)
        Me.GroupBox10.Controls.Add(Me.txtEnderecoTomadorOutros)
        Me.GroupBox10.Controls.Add(Me.Label72)
        Me.GroupBox10.Controls.Add(Me.Label73)
        Me.GroupBox10.Controls.Add(Me.Label74)
        Me.GroupBox10.Controls.Add(Me.txtRazaoSocialTomadorOutros)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(505, 5)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(495, 220)
        Me.GroupBox10.TabIndex = 71
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Dados do Tomador"
        '
        'txtUFTomadorOutros
        '
        Me.txtUFTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFTomadorOutros.Location = New System.Drawing.Point(425, 120)
        Me.txtUFTomadorOutros.MaxLength = 8
        Me.txtUFTomadorOutros.Name = "txtUFTomadorOutros"
        Me.txtUFTomadorOutros.ReadOnly = True
        Me.txtUFTomadorOutros.Size = New System.Drawing.Size(25, 20)
        Me.txtUFTomadorOutros.TabIndex = 111
        Me.txtUFTomadorOutros.Text = "AA"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(397, 125)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(24, 13)
        Me.Label108.TabIndex = 108
        Me.Label108.Text = "UF:"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(164, 200)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(60, 13)
        Me.Label61.TabIndex = 103
        Me.Label61.Text = "(10 dígitos)"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoneTomadorOutros
        '
        Me.txtFoneTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoneTomadorOutros.Location = New System.Drawing.Point(90, 195)
        Me.txtFoneTomadorOutros.MaxLength = 10
        Me.txtFoneTomadorOutros.Name = "txtFoneTomadorOutros"
        Me.txtFoneTomadorOutros.ReadOnly = True
        Me.txtFoneTomadorOutros.Size = New System.Drawing.Size(65, 20)
        Me.txtFoneTomadorOutros.TabIndex = 102
        Me.txtFoneTomadorOutros.Text = "9999999999"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(5, 200)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(85, 13)
        Me.Label62.TabIndex = 101
        Me.Label62.Text = "DDD+Telefone :"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaisTomadorOutros
        '
        Me.txtPaisTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaisTomadorOutros.Location = New System.Drawing.Point(160, 170)
        Me.txtPaisTomadorOutros.MaxLength = 50
        Me.txtPaisTomadorOutros.Name = "txtPaisTomadorOutros"
        Me.txtPaisTomadorOutros.ReadOnly = True
        Me.txtPaisTomadorOutros.Size = New System.Drawing.Size(200, 20)
        Me.txtPaisTomadorOutros.TabIndex = 100
        Me.txtPaisTomadorOutros.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'txtCodigoPaisTomadorOutros
        '
        Me.txtCodigoPaisTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoPaisTomadorOutros.Location = New System.Drawing.Point(90, 170)
        Me.txtCodigoPaisTomadorOutros.MaxLength = 4
        Me.txtCodigoPaisTomadorOutros.Name = "txtCodigoPaisTomadorOutros"
        Me.txtCodigoPaisTomadorOutros.ReadOnly = True
        Me.txtCodigoPaisTomadorOutros.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoPaisTomadorOutros.TabIndex = 99
        Me.txtCodigoPaisTomadorOutros.Text = "9999"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(60, 175)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(30, 13)
        Me.Label63.TabIndex = 98
        Me.Label63.Text = "Pais:"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(580, 125)
        Me.TextBox5.MaxLength = 8
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(30, 20)
        Me.TextBox5.TabIndex = 97
        Me.TextBox5.Text = "AA"
        '
        'txtComplementoTomadorOutros
        '
        Me.txtComplementoTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplementoTomadorOutros.Location = New System.Drawing.Point(290, 95)
        Me.txtComplementoTomadorOutros.MaxLength = 30
        Me.txtComplementoTomadorOutros.Name = "txtComplementoTomadorOutros"
        Me.txtComplementoTomadorOutros.ReadOnly = True
        Me.txtComplementoTomadorOutros.Size = New System.Drawing.Size(200, 20)
        Me.txtComplementoTomadorOutros.TabIndex = 85
        Me.txtComplementoTomadorOutros.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(215, 100)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(74, 13)
        Me.Label64.TabIndex = 84
        Me.Label64.Text = "Complemento:"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigoCidadeTomadorOutros
        '
        Me.txtCodigoCidadeTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidadeTomadorOutros.Location = New System.Drawing.Point(90, 145)
        Me.txtCodigoCidadeTomadorOutros.MaxLength = 7
        Me.txtCodigoCidadeTomadorOutros.Name = "txtCodigoCidadeTomadorOutros"
        Me.txtCodigoCidadeTomadorOutros.ReadOnly = True
        Me.txtCodigoCidadeTomadorOutros.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoCidadeTomadorOutros.TabIndex = 65
        Me.txtCodigoCidadeTomadorOutros.Text = "9999999"
        '
        'txtIETomadorOutros
        '
        Me.txtIETomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIETomadorOutros.Location = New System.Drawing.Point(400, 20)
        Me.txtIETomadorOutros.MaxLength = 14
        Me.txtIETomadorOutros.Name = "txtIETomadorOutros"
        Me.txtIETomadorOutros.ReadOnly = True
        Me.txtIETomadorOutros.Size = New System.Drawing.Size(90, 20)
        Me.txtIETomadorOutros.TabIndex = 79
        Me.txtIETomadorOutros.Text = "99999999999999"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(320, 25)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(77, 13)
        Me.Label65.TabIndex = 78
        Me.Label65.Text = "Insc. Estadual:"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(28, 25)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(62, 13)
        Me.Label66.TabIndex = 77
        Me.Label66.Text = "CNPJ/CPF:"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCNPJCPFTomadorOutros
        '
        Me.txtCNPJCPFTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJCPFTomadorOutros.Location = New System.Drawing.Point(90, 20)
        Me.txtCNPJCPFTomadorOutros.MaxLength = 14
        Me.txtCNPJCPFTomadorOutros.Name = "txtCNPJCPFTomadorOutros"
        Me.txtCNPJCPFTomadorOutros.ReadOnly = True
        Me.txtCNPJCPFTomadorOutros.Size = New System.Drawing.Size(90, 20)
        Me.txtCNPJCPFTomadorOutros.TabIndex = 76
        Me.txtCNPJCPFTomadorOutros.Text = "99999999999999"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(43, 100)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(47, 13)
        Me.Label67.TabIndex = 75
        Me.Label67.Text = "Número:"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCidadeTomadorOutros
        '
        Me.txtCidadeTomadorOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidadeTomadorOutros.Location = New System.Drawing.Point(160, 145)
        Me.txtCidadeTomadorOutros.MaxLength = 30
        Me.txtCidadeTomadorOutros.Name = "txtCidadeTomadorOutros"
        Me.txtCidadeTomadorOutros.ReadOnly = True
        Me.txtCidadeTomadorOutros.Size = New System.Drawing.Size(200, 20)
        Me.txtCidadeTomadorOutros.TabIndex = 74
        Me.txtCidadeTomadorOutros.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(550, 127)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(24, 13)
        Me.Label68.TabIndex = 70
        Me.Label68.Text = "UF:"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(47, 150)
        Me.Label69.Name = "Label69"
    End Sub

End Class
