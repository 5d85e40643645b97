Partial Class frm02
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm02))
        Me.TabPage4.Controls.Add(Me.Label34)
        Me.TabPage4.Controls.Add(Me.txtIMInterventor)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.txtIEInterventor)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.txtEnderecoInterventor)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Controls.Add(Me.txtNomeInterventor)
        Me.TabPage4.Controls.Add(Me.txtCNPJInterventor)
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(787, 712)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Dados Complementares"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtChaveConsultaSATSefaz
        '
        Me.txtChaveConsultaSATSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChaveConsultaSATSefaz.Location = New System.Drawing.Point(21, 569)
        Me.txtChaveConsultaSATSefaz.MaxLength = 40
        Me.txtChaveConsultaSATSefaz.Name = "txtChaveConsultaSATSefaz"
        Me.txtChaveConsultaSATSefaz.Size = New System.Drawing.Size(479, 20)
        Me.txtChaveConsultaSATSefaz.TabIndex = 115
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.Gray
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label100.Location = New System.Drawing.Point(6, 535)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(773, 20)
        Me.Label100.TabIndex = 114
        Me.Label100.Text = "Chave de Segurança da SEFAZ para Download de Chaves do SAT"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(36, 477)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(470, 49)
        Me.Label95.TabIndex = 113
        Me.Label95.Text = resources.GetString("Label95.Text")
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(36, 447)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(470, 30)
        Me.Label94.TabIndex = 112
        Me.Label94.Text = "3. Para obter segurança jurídica no uso do crédito fiscal correspondente, pois um" & _
            "a nota confirmada não poderá ser cancelada pelo seu emitente."
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(36, 422)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(470, 25)
        Me.Label90.TabIndex = 111
        Me.Label90.Text = "2. Para poder obter o XML das NF-e, que não tenham sido transmitidas pelo respect" & _
            "ivo emitente."
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(36, 377)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(470, 45)
        Me.Label59.TabIndex = 110
        Me.Label59.Text = resources.GetString("Label59.Text")
        '
        'chkManifestacao
        '
        Me.chkManifestacao.AutoSize = True
        Me.chkManifestacao.Location = New System.Drawing.Point(21, 357)
        Me.chkManifestacao.Name = "chkManifestacao"
        Me.chkManifestacao.Size = New System.Drawing.Size(406, 17)
        Me.chkManifestacao.TabIndex = 109
        Me.chkManifestacao.Text = "Permitir efetuar Manifestação do Destinatário para obter os seguintes benefícios:"
        Me.chkManifestacao.UseVisualStyleBackColor = True
        '
        'lblManifestacao
        '
        Me.lblManifestacao.BackColor = System.Drawing.Color.Gray
        Me.lblManifestacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManifestacao.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblManifestacao.Location = New System.Drawing.Point(6, 311)
        Me.lblManifestacao.Name = "lblManifestacao"
        Me.lblManifestacao.Size = New System.Drawing.Size(773, 20)
        Me.lblManifestacao.TabIndex = 108
        Me.lblManifestacao.Text = "MANIFESTAÇÃO DO DESTINATÁRIO"
        Me.lblManifestacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(495, 68)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(41, 17)
        Me.Label36.TabIndex = 95
        Me.Label36.Text = "UF:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUFInterventor
        '
        Me.txtUFInterventor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFInterventor.Location = New System.Drawing.Point(542, 67)
        Me.txtUFInterventor.MaxLength = 2
        Me.txtUFInterventor.Name = "txtUFInterventor"
        Me.txtUFInterventor.Size = New System.Drawing.Size(25, 20)
        Me.txtUFInterventor.TabIndex = 94
        Me.txtUFInterventor.Text = "AAAA"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Gray
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label35.Location = New System.Drawing.Point(6, 14)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(773, 20)
        Me.Label35.TabIndex = 93
        Me.Label35.Text = "Dados para a CAT 130/2009 (Interventor Técnico)"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(257, 93)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(87, 17)
        Me.Label34.TabIndex = 92
        Me.Label34.Text = "Insc. Municipal:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIMInterventor
        '
        Me.txtIMInterventor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIMInterventor.Location = New System.Drawing.Point(344, 93)
        Me.txtIMInterventor.MaxLength = 8
        Me.txtIMInterventor.Name = "txtIMInterventor"
        Me.txtIMInterventor.Size = New System.Drawing.Size(123, 20)
        Me.txtIMInterventor.TabIndex = 91
        Me.txtIMInterventor.Text = "XXXXXXXXXXXXXXZ"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(14, 93)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(89, 17)
        Me.Label30.TabIndex = 90
        Me.Label30.Text = "Inscr. Estadual:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIEInterventor
        '
        Me.txtIEInterventor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIEInterventor.Location = New System.Drawing.Point(109, 93)
        Me.txtIEInterventor.MaxLength = 14
        Me.txtIEInterventor.Name = "txtIEInterventor"
        Me.txtIEInterventor.Size = New System.Drawing.Size(121, 20)
        Me.txtIEInterventor.TabIndex = 89
        Me.txtIEInterventor.Text = "99999999999999"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(30, 70)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(73, 13)
        Me.Label31.TabIndex = 88
        Me.Label31.Text = "Endereço:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEnderecoInterventor
        '
        Me.txtEnderecoInterventor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoInterventor.Location = New System.Drawing.Point(109, 67)
        Me.txtEnderecoInterventor.MaxLength = 40
        Me.txtEnderecoInterventor.Name = "txtEnderecoInterventor"
        Me.txtEnderecoInterventor.Size = New System.Drawing.Size(358, 20)
        Me.txtEnderecoInterventor.TabIndex = 86
        Me.txtEnderecoInterventor.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEX"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(43, 42)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(62, 17)
        Me.Label32.TabIndex = 87
        Me.Label32.Text = "CNPJ/CPF:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNomeInterventor
        '
        Me.txtNomeInterventor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeInterventor.Location = New System.Drawing.Point(350, 41)
        Me.txtNomeInterventor.MaxLength = 40
        Me.txtNomeInterventor.Name = "txtNomeInterventor"
        Me.txtNomeInterventor.Size = New System.Drawing.Size(304, 20)
        Me.txtNomeInterventor.TabIndex = 84
        Me.txtNomeInterventor.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDX"
        '
        'txtCNPJInterventor
        '
        Me.txtCNPJInterventor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJInterventor.Location = New System.Drawing.Point(109, 41)
        Me.txtCNPJInterventor.MaxLength = 14
        Me.txtCNPJInterventor.Name = "txtCNPJInterventor"
        Me.txtCNPJInterventor.Size = New System.Drawing.Size(121, 20)
        Me.txtCNPJInterventor.TabIndex = 83
        Me.txtCNPJInterventor.Text = "99999999999999"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(271, 42)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(73, 17)
        Me.Label33.TabIndex = 85
        Me.Label33.Text = "Razão Social:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AbaSPED
        '
        Me.AbaSPED.Controls.Add(Me.TabControl1)
        Me.AbaSPED.Location = New System.Drawing.Point(4, 22)
        Me.AbaSPED.Name = "AbaSPED"
        Me.AbaSPED.Size = New System.Drawing.Size(787, 712)
        Me.AbaSPED.TabIndex = 4
        Me.AbaSPED.Text = "SPED"
        Me.AbaSPED.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.AbaFederal)
        Me.TabControl1.Controls.Add(Me.AbaSefaz)
        Me.TabControl1.Controls.Add(Me.AbaSefaz2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(781, 702)
        Me.TabControl1.TabIndex = 126
        '
        'AbaFederal
        '
        Me.AbaFederal.AllowDrop = True
        Me.AbaFederal.Controls.Add(Me.pnlDeduzirICMSdePISCOFINS)
        Me.AbaFederal.Controls.Add(Me.chkBasePisCofinsXMLSaidas)
        Me.AbaFederal.Controls.Add(Me.btnDeduzirICMSdePisConfins)
        Me.AbaFederal.Controls.Add(Me.chkAssumir70_PisCofins_ProdutorRural_Help)
        Me.AbaFederal.Controls.Add(Me.chkAssumir70_PisCofins_ProdutorRural)
        Me.AbaFederal.Controls.Add(Me.GroupBox16)
        Me.AbaFederal.Controls.Add(Me.Label51)
        Me.AbaFederal.Controls.Add(Me.chkConsideraBaseComoReceita)
        Me.AbaFederal.Controls.Add(Me.GroupBox14)
        Me.AbaFederal.Controls.Add(Me.chkBasePisCofinsXML)
        Me.AbaFederal.Controls.Add(Me.Label39)
        Me.AbaFederal.Controls.Add(Me.chkGerarEstornoDevulucaoVendas)
        Me.AbaFederal.Controls.Add(Me.cmbRegimeTributario)
        Me.AbaFederal.Controls.Add(Me.chkDesconsideraRateio)
        Me.AbaFederal.Controls.Add(Me.Label47)
        Me.AbaFederal.Controls.Add(Me.chkSATComVisaoXML)
        Me.AbaFederal.Controls.Add(Me.cmbCodIncTrib)
        Me.AbaFederal.Controls.Add(Me.GroupBox9)
        Me.AbaFederal.Controls.Add(Me.lblIndAproCred)
        Me.AbaFederal.Controls.Add(Me.chkGerarCadastroTipoItemDefault)
        Me.AbaFederal.Controls.Add(Me.cmbIndAproCred)
        Me.AbaFederal.Controls.Add(Me.Label49)
        Me.AbaFederal.Controls.Add(Me.cmbCodTipoCont)
        Me.AbaFederal.Controls.Add(Me.Label201)
        Me.AbaFederal.Controls.Add(Me.Label50)
        Me.AbaFederal.Controls.Add(Me.cmbNatRendPadraoR4080)
        Me.AbaFederal.Controls.Add(Me.chkConsiderarComoMatrizFederal)
        Me.AbaFederal.Controls.Add(Me.cmbCodContribuicao)
        Me.AbaFederal.Controls.Add(Me.chkLimparCOD_CTA)
        Me.AbaFederal.Controls.Add(Me.cmbIndAtivSPEDFederal)
        Me.AbaFederal.Controls.Add(Me.chkBlocoP)
        Me.AbaFederal.Controls.Add(Me.chkIntervensaoEmissaoPropriaPISCOFINS)
        Me.AbaFederal.Controls.Add(Me.chkConsiderarIPInoPISCOFINS)
        Me.AbaFederal.Controls.Add(Me.chkIntervensaoEmissaoPropriaICMS)
        Me.AbaFederal.Controls.Add(Me.txtCOD_ATIV_ECON)
        Me.AbaFederal.Controls.Add(Me.GroupBox7)
        Me.AbaFederal.Controls.Add(Me.Label46)
        Me.AbaFederal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.AbaFederal.Location = New System.Drawing.Point(4, 22)
        Me.AbaFederal.Name = "AbaFederal"
        Me.AbaFederal.Padding = New System.Windows.Forms.Padding(3)
        Me.AbaFederal.Size = New System.Drawing.Size(773, 676)
        Me.AbaFederal.TabIndex = 0
        Me.AbaFederal.Text = "Federal"
        Me.AbaFederal.UseVisualStyleBackColor = True
        '
        'pnlDeduzirICMSdePISCOFINS
        '
        Me.pnlDeduzirICMSdePISCOFINS.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlDeduzirICMSdePISCOFINS.Controls.Add(Me.btnVoltarDeduzirICMSdePisConfins)
        Me.pnlDeduzirICMSdePISCOFINS.Controls.Add(Me.btnOKDeduzirICMSdePisConfins)
        Me.pnlDeduzirICMSdePISCOFINS.Controls.Add(Me.GroupBox21)
        Me.pnlDeduzirICMSdePISCOFINS.Controls.Add(Me.gpR1010)
        Me.pnlDeduzirICMSdePISCOFINS.Controls.Add(Me.GroupBox26)
        Me.pnlDeduzirICMSdePISCOFINS.Controls.Add(Me.Label166)
        Me.pnlDeduzirICMSdePISCOFINS.Location = New System.Drawing.Point(687, 513)
        Me.pnlDeduzirICMSdePISCOFINS.Name = "pnlDeduzirICMSdePISCOFINS"
        Me.pnlDeduzirICMSdePISCOFINS.Size = New System.Drawing.Size(764, 668)
        Me.pnlDeduzirICMSdePISCOFINS.TabIndex = 164
        '
        'btnVoltarDeduzirICMSdePisConfins
        '
        Me.btnVoltarDeduzirICMSdePisConfins.Location = New System.Drawing.Point(671, 6)
        Me.btnVoltarDeduzirICMSdePisConfins.Name = "btnVoltarDeduzirICMSdePisConfins"
        Me.btnVoltarDeduzirICMSdePisConfins.Size = New System.Drawing.Size(75, 23)
        Me.btnVoltarDeduzirICMSdePisConfins.TabIndex = 171
        Me.btnVoltarDeduzirICMSdePisConfins.Text = "Voltar"
        Me.btnVoltarDeduzirICMSdePisConfins.UseVisualStyleBackColor = True
        '
        'btnOKDeduzirICMSdePisConfins
        '
        Me.btnOKDeduzirICMSdePisConfins.Location = New System.Drawing.Point(590, 6)
        Me.btnOKDeduzirICMSdePisConfins.Name = "btnOKDeduzirICMSdePisConfins"
        Me.btnOKDeduzirICMSdePisConfins.Size = New System.Drawing.Size(75, 23)
        Me.btnOKDeduzirICMSdePisConfins.TabIndex = 169
        Me.btnOKDeduzirICMSdePisConfins.Text = "Salvar"
        Me.btnOKDeduzirICMSdePisConfins.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label163)
        Me.GroupBox21.Controls.Add(Me.txtR1050_Info_Complementar)
        Me.GroupBox21.Controls.Add(Me.Label162)
        Me.GroupBox21.Controls.Add(Me.txtR1050_Num_Recibo)
        Me.GroupBox21.Controls.Add(Me.cmbR1050_Ind_Aprop_Ajuste)
        Me.GroupBox21.Controls.Add(Me.Label142)
        Me.GroupBox21.Controls.Add(Me.cmbR1050_Ind_Nat_Ajuste_BC)
        Me.GroupBox21.Controls.Add(Me.Label161)
        Me.GroupBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(6, 492)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(755, 135)
        Me.GroupBox21.TabIndex = 155
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "R1050 -  Detalhamento de Ajuste de Base de Cálculo Bloco M200/ M600"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.Location = New System.Drawing.Point(10, 113)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(103, 13)
        Me.Label163.TabIndex = 156
        Me.Label163.Text = "Informações Compl.:"
        Me.ToolTip1.SetToolTip(Me.Label163, "Informações Complementares do Registro ")
        '
        'txtR1050_Info_Complementar
        '
        Me.txtR1050_Info_Complementar.Location = New System.Drawing.Point(123, 109)
        Me.txtR1050_Info_Complementar.MaxLength = 255
        Me.txtR1050_Info_Complementar.Name = "txtR1050_Info_Complementar"
        Me.txtR1050_Info_Complementar.Size = New System.Drawing.Size(132, 20)
        Me.txtR1050_Info_Complementar.TabIndex = 157
        Me.ToolTip1.SetToolTip(Me.txtR1050_Info_Complementar, "Informações Complementares do Registro")
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label162.Location = New System.Drawing.Point(9, 86)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(99, 13)
        Me.Label162.TabIndex = 154
        Me.Label162.Text = "Número do Recibo:"
        Me.ToolTip1.SetToolTip(Me.Label162, "Número do Recibo da escrituração que se refere o ajuste")
        '
        'txtR1050_Num_Recibo
        '
        Me.txtR1050_Num_Recibo.Location = New System.Drawing.Point(122, 83)
        Me.txtR1050_Num_Recibo.MaxLength = 255
        Me.txtR1050_Num_Recibo.Name = "txtR1050_Num_Recibo"
        Me.txtR1050_Num_Recibo.Size = New System.Drawing.Size(132, 20)
        Me.txtR1050_Num_Recibo.TabIndex = 155
        Me.ToolTip1.SetToolTip(Me.txtR1050_Num_Recibo, "Número do Recibo da escrituração que se refere o ajuste")
        '
        'cmbR1050_Ind_Aprop_Ajuste
        '
        Me.cmbR1050_Ind_Aprop_Ajuste.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbR1050_Ind_Aprop_Ajuste.FormattingEnabled = True
        Me.cmbR1050_Ind_Aprop_Ajuste.Location = New System.Drawing.Point(188, 58)
        Me.cmbR1050_Ind_Aprop_Ajuste.Name = "cmbR1050_Ind_Aprop_Ajuste"
        Me.cmbR1050_Ind_Aprop_Ajuste.Size = New System.Drawing.Size(343, 21)
        Me.cmbR1050_Ind_Aprop_Ajuste.TabIndex = 149
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.Location = New System.Drawing.Point(3, 61)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(179, 13)
        Me.Label142.TabIndex = 150
        Me.Label142.Text = "Indicador de Apropriação do Ajuste :"
        Me.ToolTip1.SetToolTip(Me.Label142, "Indicador de Apropriação do Ajuste ")
        '
        'cmbR1050_Ind_Nat_Ajuste_BC
        '
        Me.cmbR1050_Ind_Nat_Ajuste_BC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbR1050_Ind_Nat_Ajuste_BC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbR1050_Ind_Nat_Ajuste_BC.FormattingEnabled = True
        Me.cmbR1050_Ind_Nat_Ajuste_BC.Location = New System.Drawing.Point(5, 32)
        Me.cmbR1050_Ind_Nat_Ajuste_BC.Name = "cmbR1050_Ind_Nat_Ajuste_BC"
        Me.cmbR1050_Ind_Nat_Ajuste_BC.Size = New System.Drawing.Size(526, 21)
        Me.cmbR1050_Ind_Nat_Ajuste_BC.TabIndex = 147
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.Location = New System.Drawing.Point(2, 18)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(257, 13)
        Me.Label161.TabIndex = 148
        Me.Label161.Text = "Indicador da Natureza do Ajuste da Base de Cálculo "
        Me.ToolTip1.SetToolTip(Me.Label161, "Indicador da Natureza do Ajuste da Base de Cálculo ")
        '
        'gpR1010
        '
        Me.gpR1010.Controls.Add(Me.Label137)
        Me.gpR1010.Controls.Add(Me.ChkDetalharR1011)
        Me.gpR1010.Controls.Add(Me.txtNUM_PROC)
        Me.gpR1010.Controls.Add(Me.txtR1010VigenciaInicial)
        Me.gpR1010.Controls.Add(Me.Label138)
        Me.gpR1010.Controls.Add(Me.txtR1010VigenciaFinal)
        Me.gpR1010.Controls.Add(Me.txtID_SEC_JUD)
        Me.gpR1010.Controls.Add(Me.Label139)
        Me.gpR1010.Controls.Add(Me.Label143)
        Me.gpR1010.Controls.Add(Me.txtID_VARA)
        Me.gpR1010.Controls.Add(Me.txtDESC_DEC_JUD)
        Me.gpR1010.Controls.Add(Me.cmbR1010NatAcaoJudicial)
        Me.gpR1010.Controls.Add(Me.Label141)
        Me.gpR1010.Controls.Add(Me.Label140)
        Me.gpR1010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpR1010.Location = New System.Drawing.Point(6, 308)
        Me.gpR1010.Name = "gpR1010"
        Me.gpR1010.Size = New System.Drawing.Size(755, 182)
        Me.gpR1010.TabIndex = 154
        Me.gpR1010.TabStop = False
        Me.gpR1010.Text = "R1010 - Ação Judicial "
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.Location = New System.Drawing.Point(7, 16)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(109, 13)
        Me.Label137.TabIndex = 5
        Me.Label137.Text = "Número do Processo:"
        '
        'ChkDetalharR1011
        '
        Me.ChkDetalharR1011.AutoSize = True
        Me.ChkDetalharR1011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDetalharR1011.Location = New System.Drawing.Point(10, 159)
        Me.ChkDetalharR1011.Name = "ChkDetalharR1011"
        Me.ChkDetalharR1011.Size = New System.Drawing.Size(266, 17)
        Me.ChkDetalharR1011.TabIndex = 153
        Me.ChkDetalharR1011.Text = "Informar Detalhamento dos Itens no registro R1011"
        Me.ChkDetalharR1011.UseVisualStyleBackColor = True
        '
        'txtNUM_PROC
        '
        Me.txtNUM_PROC.Location = New System.Drawing.Point(136, 13)
        Me.txtNUM_PROC.MaxLength = 255
        Me.txtNUM_PROC.Name = "txtNUM_PROC"
        Me.txtNUM_PROC.Size = New System.Drawing.Size(413, 20)
        Me.txtNUM_PROC.TabIndex = 6
        '
        'txtR1010VigenciaInicial
        '
        Me.txtR1010VigenciaInicial.Location = New System.Drawing.Point(189, 133)
        Me.txtR1010VigenciaInicial.Mask = "00/00/0000"
        Me.txtR1010VigenciaInicial.Name = "txtR1010VigenciaInicial"
        Me.txtR1010VigenciaInicial.Size = New System.Drawing.Size(78, 20)
        Me.txtR1010VigenciaInicial.TabIndex = 151
        Me.txtR1010VigenciaInicial.ValidatingType = GetType(Date)
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.Location = New System.Drawing.Point(4, 40)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(120, 13)
        Me.Label138.TabIndex = 7
        Me.Label138.Text = "Identificação da Seção:"
        '
        'txtR1010VigenciaFinal
        '
        Me.txtR1010VigenciaFinal.Location = New System.Drawing.Point(273, 133)
        Me.txtR1010VigenciaFinal.Mask = "00/00/0000"
        Me.txtR1010VigenciaFinal.Name = "txtR1010VigenciaFinal"
        Me.txtR1010VigenciaFinal.Size = New System.Drawing.Size(76, 20)
        Me.txtR1010VigenciaFinal.TabIndex = 152
        Me.txtR1010VigenciaFinal.ValidatingType = GetType(Date)
        '
        'txtID_SEC_JUD
        '
        Me.txtID_SEC_JUD.Location = New System.Drawing.Point(136, 37)
        Me.txtID_SEC_JUD.MaxLength = 255
        Me.txtID_SEC_JUD.Name = "txtID_SEC_JUD"
        Me.txtID_SEC_JUD.Size = New System.Drawing.Size(413, 20)
        Me.txtID_SEC_JUD.TabIndex = 8
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.Location = New System.Drawing.Point(4, 65)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(111, 13)
        Me.Label139.TabIndex = 9
        Me.Label139.Text = "Identificação da Vara:"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.Location = New System.Drawing.Point(7, 138)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(179, 13)
        Me.Label143.TabIndex = 150
        Me.Label143.Text = "Data da Sentença/Decisão Judicial:"
        '
        'txtID_VARA
        '
        Me.txtID_VARA.Location = New System.Drawing.Point(137, 62)
        Me.txtID_VARA.MaxLength = 2
        Me.txtID_VARA.Name = "txtID_VARA"
        Me.txtID_VARA.Size = New System.Drawing.Size(413, 20)
        Me.txtID_VARA.TabIndex = 10
        '
        'txtDESC_DEC_JUD
        '
        Me.txtDESC_DEC_JUD.Location = New System.Drawing.Point(74, 111)
        Me.txtDESC_DEC_JUD.MaxLength = 100
        Me.txtDESC_DEC_JUD.Name = "txtDESC_DEC_JUD"
        Me.txtDESC_DEC_JUD.Size = New System.Drawing.Size(336, 20)
        Me.txtDESC_DEC_JUD.TabIndex = 148
        Me.txtDESC_DEC_JUD.Text = "Exclusão do ICMS da Base de Cálculo PIS/COFINS"
        '
        'cmbR1010NatAcaoJudicial
        '
        Me.cmbR1010NatAcaoJudicial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbR1010NatAcaoJudicial.FormattingEnabled = True
        Me.cmbR1010NatAcaoJudicial.Location = New System.Drawing.Point(137, 87)
        Me.cmbR1010NatAcaoJudicial.Name = "cmbR1010NatAcaoJudicial"
        Me.cmbR1010NatAcaoJudicial.Size = New System.Drawing.Size(613, 21)
        Me.cmbR1010NatAcaoJudicial.TabIndex = 145
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.Location = New System.Drawing.Point(7, 114)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(58, 13)
        Me.Label141.TabIndex = 147
        Me.Label141.Text = "Descrição:"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.Location = New System.Drawing.Point(4, 91)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(134, 13)
        Me.Label140.TabIndex = 146
        Me.Label140.Text = "Natureza da Ação Judicial:"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.RDDeduzirICMSdePisConfinsNFEEntradasXML)
        Me.GroupBox26.Controls.Add(Me.RDDeduzirICMSdePisConfinsNFEEntradasEscriturado)
        Me.GroupBox26.Controls.Add(Me.Label199)
        Me.GroupBox26.Controls.Add(Me.btnAjudaVigenciaExclusaoICMSBasePisCofinsEntradas)
        Me.GroupBox26.Controls.Add(Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas)
        Me.GroupBox26.Controls.Add(Me.Label175)
        Me.GroupBox26.Controls.Add(Me.cmbDeduzirICMSdePisConfinsDevolucoesEntradas)
        Me.GroupBox26.Controls.Add(Me.Label174)
        Me.GroupBox26.Controls.Add(Me.cmbDeduzirICMSdePisConfinsCTESaidas)
        Me.GroupBox26.Controls.Add(Me.Label173)
        Me.GroupBox26.Controls.Add(Me.cmbDeduzirICMSdePisConfinsECF)
        Me.GroupBox26.Controls.Add(Me.Label172)
        Me.GroupBox26.Controls.Add(Me.cmbDeduzirICMSdePisConfinsSATNFC)
        Me.GroupBox26.Controls.Add(Me.Label171)
        Me.GroupBox26.Controls.Add(Me.btnDeduzirICMSdePisConfinsCFOPSaidas)
        Me.GroupBox26.Controls.Add(Me.cmbDeduzirICMSdePisConfinsDevolucoesSaidas)
        Me.GroupBox26.Controls.Add(Me.cmbDeduzirICMSdePisConfinsNFESaidas)
        Me.GroupBox26.Controls.Add(Me.Label170)
        Me.GroupBox26.Controls.Add(Me.btnDeduzirICMSdePisConfinsCFOP)
        Me.GroupBox26.Controls.Add(Me.Label169)
        Me.GroupBox26.Controls.Add(Me.cmbDeduzirICMSdePisConfinsNFEEntradas)
        Me.GroupBox26.Controls.Add(Me.txtDeduzirICMSdePisConfins_VigenciaInicialEntradas)
        Me.GroupBox26.Controls.Add(Me.txtDeduzirICMSdePisConfins_VigenciaInicialSaidas)
        Me.GroupBox26.Controls.Add(Me.txtDeduzirICMSdePisConfins_VigenciaFinalEntradas)
        Me.GroupBox26.Controls.Add(Me.Label198)
        Me.GroupBox26.Controls.Add(Me.txtDeduzirICMSdePisConfins_VigenciaFinalSaidas)
        Me.GroupBox26.Controls.Add(Me.Label167)
        Me.GroupBox26.Location = New System.Drawing.Point(6, 22)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(755, 281)
        Me.GroupBox26.TabIndex = 170
        Me.GroupBox26.TabStop = False
        '
        'RDDeduzirICMSdePisConfinsNFEEntradasXML
        '
        Me.RDDeduzirICMSdePisConfinsNFEEntradasXML.AutoSize = True
        Me.RDDeduzirICMSdePisConfinsNFEEntradasXML.Location = New System.Drawing.Point(303, 201)
        Me.RDDeduzirICMSdePisConfinsNFEEntradasXML.Name = "RDDeduzirICMSdePisConfinsNFEEntradasXML"
        Me.RDDeduzirICMSdePisConfinsNFEEntradasXML.Size = New System.Drawing.Size(76, 17)
        Me.RDDeduzirICMSdePisConfinsNFEEntradasXML.TabIndex = 184
        Me.RDDeduzirICMSdePisConfinsNFEEntradasXML.Text = "ICMS XML"
        Me.RDDeduzirICMSdePisConfinsNFEEntradasXML.UseVisualStyleBackColor = True
        '
        'RDDeduzirICMSdePisConfinsNFEEntradasEscriturado
        '
        Me.RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.AutoSize = True
        Me.RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.Location = New System.Drawing.Point(196, 201)
        Me.RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.Name = "RDDeduzirICMSdePisConfinsNFEEntradasEscriturado"
        Me.RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.Size = New System.Drawing.Size(107, 17)
        Me.RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.TabIndex = 183
        Me.RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.Text = "ICMS Escriturado"
        Me.RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.UseVisualStyleBackColor = True
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(6, 203)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(184, 13)
        Me.Label199.TabIndex = 182
        Me.Label199.Text = "Excluir o ICMS da Base de Pis/Cofins"
        '
        'btnAjudaVigenciaExclusaoICMSBasePisCofinsEntradas
        '
        Me.btnAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.Image = My.Resources.Resources.Help
        Me.btnAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.Location = New System.Drawing.Point(338, 170)
        Me.btnAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.Name = "btnAjudaVigenciaExclusaoICMSBasePisCofinsEntradas"
        Me.btnAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.Size = New System.Drawing.Size(26, 24)
        Me.btnAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.TabIndex = 180
        Me.btnAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.UseVisualStyleBackColor = True
        '
        'pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas
        '
        Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.Controls.Add(Me.Label200)
        Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.ForeColor = System.Drawing.Color.Maroon
        Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.Location = New System.Drawing.Point(312, 129)
        Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.Name = "pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas"
        Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.Size = New System.Drawing.Size(438, 41)
        Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.TabIndex = 181
        Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.Visible = False
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label200.Location = New System.Drawing.Point(4, 6)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(424, 26)
        Me.Label200.TabIndex = 104
        Me.Label200.Text = "A Exclusão do ICMS da Base de Cálculo do PIS/COFINS das Notas Fiscais de Entradas" & _
            vbCrLf & "serão aplicadas a partir de 01/05/2023, conforme Medida Provisória n° 1159, de 2" & _
            "023. " & vbCrLf
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(155, 94)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(27, 13)
        Me.Label175.TabIndex = 179
        Me.Label175.Text = "ECF"
        '
        'cmbDeduzirICMSdePisConfinsDevolucoesEntradas
        '
        Me.cmbDeduzirICMSdePisConfinsDevolucoesEntradas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeduzirICMSdePisConfinsDevolucoesEntradas.FormattingEnabled = True
        Me.cmbDeduzirICMSdePisConfinsDevolucoesEntradas.Location = New System.Drawing.Point(187, 246)
        Me.cmbDeduzirICMSdePisConfinsDevolucoesEntradas.Name = "cmbDeduzirICMSdePisConfinsDevolucoesEntradas"
        Me.cmbDeduzirICMSdePisConfinsDevolucoesEntradas.Size = New System.Drawing.Size(492, 21)
        Me.cmbDeduzirICMSdePisConfinsDevolucoesEntradas.TabIndex = 12
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(25, 249)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(156, 13)
        Me.Label174.TabIndex = 178
        Me.Label174.Text = "Devolução de Compra (Saídas)"
        '
        'cmbDeduzirICMSdePisConfinsCTESaidas
        '
        Me.cmbDeduzirICMSdePisConfinsCTESaidas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeduzirICMSdePisConfinsCTESaidas.FormattingEnabled = True
        Me.cmbDeduzirICMSdePisConfinsCTESaidas.Location = New System.Drawing.Point(187, 120)
        Me.cmbDeduzirICMSdePisConfinsCTESaidas.Name = "cmbDeduzirICMSdePisConfinsCTESaidas"
        Me.cmbDeduzirICMSdePisConfinsCTESaidas.Size = New System.Drawing.Size(492, 21)
        Me.cmbDeduzirICMSdePisConfinsCTESaidas.TabIndex = 6
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(117, 124)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(65, 13)
        Me.Label173.TabIndex = 176
        Me.Label173.Text = "CTE Saídas"
        '
        'cmbDeduzirICMSdePisConfinsECF
        '
        Me.cmbDeduzirICMSdePisConfinsECF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeduzirICMSdePisConfinsECF.FormattingEnabled = True
        Me.cmbDeduzirICMSdePisConfinsECF.Location = New System.Drawing.Point(187, 91)
        Me.cmbDeduzirICMSdePisConfinsECF.Name = "cmbDeduzirICMSdePisConfinsECF"
        Me.cmbDeduzirICMSdePisConfinsECF.Size = New System.Drawing.Size(492, 21)
        Me.cmbDeduzirICMSdePisConfinsECF.TabIndex = 5
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(112, 65)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(70, 13)
        Me.Label172.TabIndex = 175
        Me.Label172.Text = "SAT e NFC-e"
        '
        'cmbDeduzirICMSdePisConfinsSATNFC
        '
        Me.cmbDeduzirICMSdePisConfinsSATNFC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeduzirICMSdePisConfinsSATNFC.FormattingEnabled = True
        Me.cmbDeduzirICMSdePisConfinsSATNFC.Location = New System.Drawing.Point(187, 62)
        Me.cmbDeduzirICMSdePisConfinsSATNFC.Name = "cmbDeduzirICMSdePisConfinsSATNFC"
        Me.cmbDeduzirICMSdePisConfinsSATNFC.Size = New System.Drawing.Size(492, 21)
        Me.cmbDeduzirICMSdePisConfinsSATNFC.TabIndex = 4
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(117, 40)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(65, 13)
        Me.Label171.TabIndex = 174
        Me.Label171.Text = "NFE Saídas"
        '
        'btnDeduzirICMSdePisConfinsCFOPSaidas
        '
        Me.btnDeduzirICMSdePisConfinsCFOPSaidas.Image = My.Resources.Resources.AddTableHS
        Me.btnDeduzirICMSdePisConfinsCFOPSaidas.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeduzirICMSdePisConfinsCFOPSaidas.Location = New System.Drawing.Point(685, 35)
        Me.btnDeduzirICMSdePisConfinsCFOPSaidas.Name = "btnDeduzirICMSdePisConfinsCFOPSaidas"
        Me.btnDeduzirICMSdePisConfinsCFOPSaidas.Size = New System.Drawing.Size(63, 21)
        Me.btnDeduzirICMSdePisConfinsCFOPSaidas.TabIndex = 3
        Me.btnDeduzirICMSdePisConfinsCFOPSaidas.Text = "CFOPs"
        Me.btnDeduzirICMSdePisConfinsCFOPSaidas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeduzirICMSdePisConfinsCFOPSaidas.UseVisualStyleBackColor = True
        '
        'cmbDeduzirICMSdePisConfinsDevolucoesSaidas
        '
        Me.cmbDeduzirICMSdePisConfinsDevolucoesSaidas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeduzirICMSdePisConfinsDevolucoesSaidas.FormattingEnabled = True
        Me.cmbDeduzirICMSdePisConfinsDevolucoesSaidas.Location = New System.Drawing.Point(187, 147)
        Me.cmbDeduzirICMSdePisConfinsDevolucoesSaidas.Name = "cmbDeduzirICMSdePisConfinsDevolucoesSaidas"
        Me.cmbDeduzirICMSdePisConfinsDevolucoesSaidas.Size = New System.Drawing.Size(492, 21)
        Me.cmbDeduzirICMSdePisConfinsDevolucoesSaidas.TabIndex = 7
        '
        'cmbDeduzirICMSdePisConfinsNFESaidas
        '
        Me.cmbDeduzirICMSdePisConfinsNFESaidas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeduzirICMSdePisConfinsNFESaidas.FormattingEnabled = True
        Me.cmbDeduzirICMSdePisConfinsNFESaidas.Location = New System.Drawing.Point(187, 35)
        Me.cmbDeduzirICMSdePisConfinsNFESaidas.Name = "cmbDeduzirICMSdePisConfinsNFESaidas"
        Me.cmbDeduzirICMSdePisConfinsNFESaidas.Size = New System.Drawing.Size(492, 21)
        Me.cmbDeduzirICMSdePisConfinsNFESaidas.TabIndex = 2
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(23, 150)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(159, 13)
        Me.Label170.TabIndex = 173
        Me.Label170.Text = "Devolução de Venda (Entradas)"
        '
        'btnDeduzirICMSdePisConfinsCFOP
        '
        Me.btnDeduzirICMSdePisConfinsCFOP.Image = My.Resources.Resources.AddTableHS
        Me.btnDeduzirICMSdePisConfinsCFOP.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeduzirICMSdePisConfinsCFOP.Location = New System.Drawing.Point(686, 219)
        Me.btnDeduzirICMSdePisConfinsCFOP.Name = "btnDeduzirICMSdePisConfinsCFOP"
        Me.btnDeduzirICMSdePisConfinsCFOP.Size = New System.Drawing.Size(63, 21)
        Me.btnDeduzirICMSdePisConfinsCFOP.TabIndex = 11
        Me.btnDeduzirICMSdePisConfinsCFOP.Text = "CFOPs"
        Me.btnDeduzirICMSdePisConfinsCFOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeduzirICMSdePisConfinsCFOP.UseVisualStyleBackColor = True
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(6, 224)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(176, 13)
        Me.Label169.TabIndex = 154
        Me.Label169.Text = "NFs Entradas (NF-e/CT-e/Manuais)"
        '
        'cmbDeduzirICMSdePisConfinsNFEEntradas
        '
        Me.cmbDeduzirICMSdePisConfinsNFEEntradas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeduzirICMSdePisConfinsNFEEntradas.FormattingEnabled = True
        Me.cmbDeduzirICMSdePisConfinsNFEEntradas.Location = New System.Drawing.Point(187, 219)
        Me.cmbDeduzirICMSdePisConfinsNFEEntradas.Name = "cmbDeduzirICMSdePisConfinsNFEEntradas"
        Me.cmbDeduzirICMSdePisConfinsNFEEntradas.Size = New System.Drawing.Size(492, 21)
        Me.cmbDeduzirICMSdePisConfinsNFEEntradas.TabIndex = 10
        '
        'txtDeduzirICMSdePisConfins_VigenciaInicialEntradas
        '
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialEntradas.Location = New System.Drawing.Point(188, 174)
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialEntradas.Mask = "00/00/0000"
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialEntradas.Name = "txtDeduzirICMSdePisConfins_VigenciaInicialEntradas"
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialEntradas.Size = New System.Drawing.Size(72, 20)
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialEntradas.TabIndex = 8
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialEntradas.Text = "01102021"
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialEntradas.ValidatingType = GetType(Date)
        '
        'txtDeduzirICMSdePisConfins_VigenciaInicialSaidas
        '
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialSaidas.Location = New System.Drawing.Point(187, 11)
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialSaidas.Mask = "00/00/0000"
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialSaidas.Name = "txtDeduzirICMSdePisConfins_VigenciaInicialSaidas"
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialSaidas.Size = New System.Drawing.Size(72, 20)
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialSaidas.TabIndex = 0
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialSaidas.Text = "01102021"
        Me.txtDeduzirICMSdePisConfins_VigenciaInicialSaidas.ValidatingType = GetType(Date)
        '
        'txtDeduzirICMSdePisConfins_VigenciaFinalEntradas
        '
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalEntradas.Location = New System.Drawing.Point(261, 174)
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalEntradas.Mask = "00/00/0000"
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalEntradas.Name = "txtDeduzirICMSdePisConfins_VigenciaFinalEntradas"
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalEntradas.Size = New System.Drawing.Size(71, 20)
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalEntradas.TabIndex = 9
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalEntradas.Text = "31122050"
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalEntradas.ValidatingType = GetType(Date)
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(24, 177)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(157, 13)
        Me.Label198.TabIndex = 168
        Me.Label198.Text = "Vigência Entradas Inicial e Final"
        '
        'txtDeduzirICMSdePisConfins_VigenciaFinalSaidas
        '
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalSaidas.Location = New System.Drawing.Point(260, 11)
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalSaidas.Mask = "00/00/0000"
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalSaidas.Name = "txtDeduzirICMSdePisConfins_VigenciaFinalSaidas"
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalSaidas.Size = New System.Drawing.Size(71, 20)
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalSaidas.TabIndex = 1
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalSaidas.Text = "31122050"
        Me.txtDeduzirICMSdePisConfins_VigenciaFinalSaidas.ValidatingType = GetType(Date)
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(33, 14)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(149, 13)
        Me.Label167.TabIndex = 168
        Me.Label167.Text = "Vigência Saídas Inicial e Final"
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold)
        Me.Label166.Location = New System.Drawing.Point(31, 2)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(557, 25)
        Me.Label166.TabIndex = 168
        Me.Label166.Text = " Exclusão do ICMS da Base de Cálculo do PIS/COFINS "
        '
        'chkBasePisCofinsXMLSaidas
        '
        Me.chkBasePisCofinsXMLSaidas.AutoSize = True
        Me.chkBasePisCofinsXMLSaidas.Location = New System.Drawing.Point(16, 643)
        Me.chkBasePisCofinsXMLSaidas.Name = "chkBasePisCofinsXMLSaidas"
        Me.chkBasePisCofinsXMLSaidas.Size = New System.Drawing.Size(457, 17)
        Me.chkBasePisCofinsXMLSaidas.TabIndex = 166
        Me.chkBasePisCofinsXMLSaidas.Text = "Assumir Base de Cálculo de PIS e COFINS do XML pra Notas Fiscais de Saídas Modelo" & _
            " 55"
        Me.chkBasePisCofinsXMLSaidas.UseVisualStyleBackColor = True
        '
        'btnDeduzirICMSdePisConfins
        '
        Me.btnDeduzirICMSdePisConfins.Location = New System.Drawing.Point(433, 365)
        Me.btnDeduzirICMSdePisConfins.Name = "btnDeduzirICMSdePisConfins"
        Me.btnDeduzirICMSdePisConfins.Size = New System.Drawing.Size(289, 23)
        Me.btnDeduzirICMSdePisConfins.TabIndex = 165
        Me.btnDeduzirICMSdePisConfins.Text = "Exclusão do ICMS da Base de Cálculo do PIS/COFINS"
        Me.btnDeduzirICMSdePisConfins.UseVisualStyleBackColor = True
    End Sub

End Class
