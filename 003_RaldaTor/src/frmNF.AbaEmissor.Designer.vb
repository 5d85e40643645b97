Partial Class frmNF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNF))
        Me.txtEspecieVolume.Size = New System.Drawing.Size(69, 20)
        Me.txtEspecieVolume.TabIndex = 83
        Me.txtEspecieVolume.Text = "9999999999"
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(263, 21)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 13)
        Me.Label28.TabIndex = 82
        Me.Label28.Text = "Espécie:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtQtdeVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdeVolume.Location = New System.Drawing.Point(183, 15)
        Me.txtQtdeVolume.MaxLength = 10
        Me.txtQtdeVolume.Name = "txtQtdeVolume"
        Me.txtQtdeVolume.Size = New System.Drawing.Size(69, 20)
        Me.txtQtdeVolume.TabIndex = 81
        Me.txtQtdeVolume.Text = "9999999999"
        Me.txtQtdeVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(142, 21)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(36, 13)
        Me.Label27.TabIndex = 80
        Me.Label27.Text = "Qtde.:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label80)
        Me.GroupBox10.Controls.Add(Me.txtANTTPlaca)
        Me.GroupBox10.Controls.Add(Me.Label19)
        Me.GroupBox10.Controls.Add(Me.Label16)
        Me.GroupBox10.Controls.Add(Me.txtUFPlaca)
        Me.GroupBox10.Controls.Add(Me.txtPlacaTransp)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(822, 5)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(165, 110)
        Me.GroupBox10.TabIndex = 81
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Placa"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(16, 65)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(39, 13)
        Me.Label80.TabIndex = 74
        Me.Label80.Text = "ANTT:"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtANTTPlaca
        '
        Me.txtANTTPlaca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtANTTPlaca.Location = New System.Drawing.Point(56, 59)
        Me.txtANTTPlaca.MaxLength = 20
        Me.txtANTTPlaca.Name = "txtANTTPlaca"
        Me.txtANTTPlaca.Size = New System.Drawing.Size(100, 20)
        Me.txtANTTPlaca.TabIndex = 73
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 21)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 13)
        Me.Label19.TabIndex = 72
        Me.Label19.Text = "Número:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(31, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 13)
        Me.Label16.TabIndex = 71
        Me.Label16.Text = "UF:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUFPlaca
        '
        Me.txtUFPlaca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFPlaca.Location = New System.Drawing.Point(56, 37)
        Me.txtUFPlaca.MaxLength = 2
        Me.txtUFPlaca.Name = "txtUFPlaca"
        Me.txtUFPlaca.Size = New System.Drawing.Size(31, 20)
        Me.txtUFPlaca.TabIndex = 51
        Me.txtUFPlaca.Text = "XX"
        '
        'txtPlacaTransp
        '
        Me.txtPlacaTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlacaTransp.Location = New System.Drawing.Point(56, 15)
        Me.txtPlacaTransp.MaxLength = 7
        Me.txtPlacaTransp.Name = "txtPlacaTransp"
        Me.txtPlacaTransp.Size = New System.Drawing.Size(58, 20)
        Me.txtPlacaTransp.TabIndex = 49
        Me.txtPlacaTransp.Text = "AAA1234"
        '
        'tabInfReferenciadas
        '
        Me.tabInfReferenciadas.Controls.Add(Me.Label127)
        Me.tabInfReferenciadas.Controls.Add(Me.txtFoiDevolConsumidor)
        Me.tabInfReferenciadas.Controls.Add(Me.Label126)
        Me.tabInfReferenciadas.Controls.Add(Me.txtNFEReferenciadas)
        Me.tabInfReferenciadas.Controls.Add(Me.Label78)
        Me.tabInfReferenciadas.Controls.Add(Me.GroupBox22)
        Me.tabInfReferenciadas.Controls.Add(Me.txtChaveAcessoNFE)
        Me.tabInfReferenciadas.Controls.Add(Me.Label79)
        Me.tabInfReferenciadas.Controls.Add(Me.GroupBox17)
        Me.tabInfReferenciadas.Location = New System.Drawing.Point(4, 22)
        Me.tabInfReferenciadas.Name = "tabInfReferenciadas"
        Me.tabInfReferenciadas.Size = New System.Drawing.Size(1051, 354)
        Me.tabInfReferenciadas.TabIndex = 5
        Me.tabInfReferenciadas.Text = "Informações Referenciadas"
        Me.tabInfReferenciadas.UseVisualStyleBackColor = True
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.Location = New System.Drawing.Point(667, 279)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(132, 12)
        Me.Label127.TabIndex = 153
        Me.Label127.Text = "(no GFE a partir de 06/05/2016)"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoiDevolConsumidor
        '
        Me.txtFoiDevolConsumidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoiDevolConsumidor.Location = New System.Drawing.Point(601, 274)
        Me.txtFoiDevolConsumidor.MaxLength = 8
        Me.txtFoiDevolConsumidor.Name = "txtFoiDevolConsumidor"
        Me.txtFoiDevolConsumidor.ReadOnly = True
        Me.txtFoiDevolConsumidor.Size = New System.Drawing.Size(60, 20)
        Me.txtFoiDevolConsumidor.TabIndex = 152
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.Location = New System.Drawing.Point(473, 279)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(122, 12)
        Me.Label126.TabIndex = 150
        Me.Label126.Text = "Ref. Consumidor Final:"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNFEReferenciadas
        '
        Me.txtNFEReferenciadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNFEReferenciadas.Location = New System.Drawing.Point(5, 225)
        Me.txtNFEReferenciadas.MaxLength = 44
        Me.txtNFEReferenciadas.Multiline = True
        Me.txtNFEReferenciadas.Name = "txtNFEReferenciadas"
        Me.txtNFEReferenciadas.ReadOnly = True
        Me.txtNFEReferenciadas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNFEReferenciadas.Size = New System.Drawing.Size(445, 80)
        Me.txtNFEReferenciadas.TabIndex = 149
        Me.txtNFEReferenciadas.Text = "35150911222333000181550010000000011000000015" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "35150911222333000181550010000000011000000015"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(5, 208)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(264, 12)
        Me.Label78.TabIndex = 148
        Me.Label78.Text = "Chave NF-e Referenciada (Emitida Anteriormente):"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.txtECFCupons)
        Me.GroupBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(6, 126)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(1039, 79)
        Me.GroupBox22.TabIndex = 144
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Informações Sobre Cupons Fiscais Referenciados Nesta NF-e"
        '
        'txtECFCupons
        '
        Me.txtECFCupons.BackColor = System.Drawing.Color.White
        Me.txtECFCupons.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtECFCupons.Location = New System.Drawing.Point(6, 15)
        Me.txtECFCupons.MaxLength = 450
        Me.txtECFCupons.Multiline = True
        Me.txtECFCupons.Name = "txtECFCupons"
        Me.txtECFCupons.ReadOnly = True
        Me.txtECFCupons.Size = New System.Drawing.Size(973, 58)
        Me.txtECFCupons.TabIndex = 113
        Me.txtECFCupons.Text = "MM, NNN, CCCCCC"
        '
        'txtChaveAcessoNFE
        '
        Me.txtChaveAcessoNFE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChaveAcessoNFE.ForeColor = System.Drawing.Color.Blue
        Me.txtChaveAcessoNFE.Location = New System.Drawing.Point(628, 225)
        Me.txtChaveAcessoNFE.MaxLength = 44
        Me.txtChaveAcessoNFE.Name = "txtChaveAcessoNFE"
        Me.txtChaveAcessoNFE.Size = New System.Drawing.Size(362, 20)
        Me.txtChaveAcessoNFE.TabIndex = 142
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(626, 208)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(66, 12)
        Me.Label79.TabIndex = 141
        Me.Label79.Text = "Chave NF-e"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.DataGridFaturas)
        Me.GroupBox17.Controls.Add(Me.txtFaturas)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(1040, 117)
        Me.GroupBox17.TabIndex = 137
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Informações Sobre Duplicatas para a DANFE"
        '
        'DataGridFaturas
        '
        Me.DataGridFaturas.AllowUserToAddRows = False
        Me.DataGridFaturas.AllowUserToDeleteRows = False
        Me.DataGridFaturas.AllowUserToOrderColumns = True
        Me.DataGridFaturas.AllowUserToResizeColumns = False
        Me.DataGridFaturas.AllowUserToResizeRows = False
        Me.DataGridFaturas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridFaturas.Location = New System.Drawing.Point(7, 15)
        Me.DataGridFaturas.Name = "DataGridFaturas"
        Me.DataGridFaturas.Size = New System.Drawing.Size(378, 96)
        Me.DataGridFaturas.TabIndex = 114
        '
        'txtFaturas
        '
        Me.txtFaturas.BackColor = System.Drawing.Color.White
        Me.txtFaturas.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaturas.Location = New System.Drawing.Point(391, 15)
        Me.txtFaturas.MaxLength = 450
        Me.txtFaturas.Multiline = True
        Me.txtFaturas.Name = "txtFaturas"
        Me.txtFaturas.ReadOnly = True
        Me.txtFaturas.Size = New System.Drawing.Size(643, 92)
        Me.txtFaturas.TabIndex = 113
        Me.txtFaturas.Text = resources.GetString("txtFaturas.Text")
        '
        'tabEmissor
        '
        Me.tabEmissor.Controls.Add(Me.grpDadosValidacao)
        Me.tabEmissor.Controls.Add(Me.grpEmissor)
        Me.tabEmissor.Location = New System.Drawing.Point(4, 22)
        Me.tabEmissor.Name = "tabEmissor"
        Me.tabEmissor.Size = New System.Drawing.Size(1051, 354)
        Me.tabEmissor.TabIndex = 6
        Me.tabEmissor.Text = "Dados do Emissor"
        Me.tabEmissor.UseVisualStyleBackColor = True
        '
        'grpDadosValidacao
        '
        Me.grpDadosValidacao.Controls.Add(Me.Label123)
        Me.grpDadosValidacao.Controls.Add(Me.txtTipoValidacao)
        Me.grpDadosValidacao.Controls.Add(Me.txtIdentificacaoUsuarioConsultaNFe)
        Me.grpDadosValidacao.Controls.Add(Me.Label125)
        Me.grpDadosValidacao.Controls.Add(Me.btnSalvarDataEntradaApuracao)
        Me.grpDadosValidacao.Controls.Add(Me.Label117)
        Me.grpDadosValidacao.Controls.Add(Me.txtUsuarioImpSPED)
        Me.grpDadosValidacao.Controls.Add(Me.txtTudoCertoParaSPED)
        Me.grpDadosValidacao.Controls.Add(Me.Label110)
        Me.grpDadosValidacao.Controls.Add(Me.txtDataHoraImpSPED)
        Me.grpDadosValidacao.Controls.Add(Me.Label74)
        Me.grpDadosValidacao.Controls.Add(Me.txtDataEntradaSaidaApuracao)
        Me.grpDadosValidacao.Controls.Add(Me.Label115)
        Me.grpDadosValidacao.Controls.Add(Me.txtDataHoraConsultaNFe)
        Me.grpDadosValidacao.Controls.Add(Me.Label104)
        Me.grpDadosValidacao.Controls.Add(Me.txtUsuarioConsultaNFe)
        Me.grpDadosValidacao.Controls.Add(Me.Label103)
        Me.grpDadosValidacao.Controls.Add(Me.txtStatusConsultaNFe)
        Me.grpDadosValidacao.Controls.Add(Me.Label102)
        Me.grpDadosValidacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDadosValidacao.Location = New System.Drawing.Point(640, 10)
        Me.grpDadosValidacao.Name = "grpDadosValidacao"
        Me.grpDadosValidacao.Size = New System.Drawing.Size(350, 262)
        Me.grpDadosValidacao.TabIndex = 68
        Me.grpDadosValidacao.TabStop = False
        Me.grpDadosValidacao.Text = "Validação da DANFE && Integração SPED"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(49, 146)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(81, 13)
        Me.Label123.TabIndex = 98
        Me.Label123.Text = "Tipo Validação:"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTipoValidacao
        '
        Me.txtTipoValidacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoValidacao.Location = New System.Drawing.Point(136, 146)
        Me.txtTipoValidacao.MaxLength = 0
        Me.txtTipoValidacao.Name = "txtTipoValidacao"
        Me.txtTipoValidacao.ReadOnly = True
        Me.txtTipoValidacao.Size = New System.Drawing.Size(200, 20)
        Me.txtTipoValidacao.TabIndex = 97
        '
        'txtIdentificacaoUsuarioConsultaNFe
        '
        Me.txtIdentificacaoUsuarioConsultaNFe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdentificacaoUsuarioConsultaNFe.Location = New System.Drawing.Point(136, 69)
        Me.txtIdentificacaoUsuarioConsultaNFe.MaxLength = 0
        Me.txtIdentificacaoUsuarioConsultaNFe.Name = "txtIdentificacaoUsuarioConsultaNFe"
        Me.txtIdentificacaoUsuarioConsultaNFe.ReadOnly = True
        Me.txtIdentificacaoUsuarioConsultaNFe.Size = New System.Drawing.Size(200, 20)
        Me.txtIdentificacaoUsuarioConsultaNFe.TabIndex = 96
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.Location = New System.Drawing.Point(17, 69)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(113, 13)
        Me.Label125.TabIndex = 95
        Me.Label125.Text = "Identificação Usuário :"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSalvarDataEntradaApuracao
        '
        Me.btnSalvarDataEntradaApuracao.Image = My.Resources.Resources.SaveAllHS
        Me.btnSalvarDataEntradaApuracao.Location = New System.Drawing.Point(309, 120)
        Me.btnSalvarDataEntradaApuracao.Name = "btnSalvarDataEntradaApuracao"
        Me.btnSalvarDataEntradaApuracao.Size = New System.Drawing.Size(29, 21)
        Me.btnSalvarDataEntradaApuracao.TabIndex = 94
        Me.btnSalvarDataEntradaApuracao.TabStop = False
        Me.btnSalvarDataEntradaApuracao.UseVisualStyleBackColor = True
        Me.btnSalvarDataEntradaApuracao.Visible = False
        '
        'Label117
        '
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(6, 223)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(124, 31)
        Me.Label117.TabIndex = 93
        Me.Label117.Text = "Usuário Importação SPED:"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUsuarioImpSPED
        '
        Me.txtUsuarioImpSPED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuarioImpSPED.Location = New System.Drawing.Point(136, 229)
        Me.txtUsuarioImpSPED.MaxLength = 0
        Me.txtUsuarioImpSPED.Name = "txtUsuarioImpSPED"
        Me.txtUsuarioImpSPED.ReadOnly = True
        Me.txtUsuarioImpSPED.Size = New System.Drawing.Size(200, 20)
        Me.txtUsuarioImpSPED.TabIndex = 92
        '
        'txtTudoCertoParaSPED
        '
        Me.txtTudoCertoParaSPED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTudoCertoParaSPED.Location = New System.Drawing.Point(136, 203)
        Me.txtTudoCertoParaSPED.MaxLength = 0
        Me.txtTudoCertoParaSPED.Name = "txtTudoCertoParaSPED"
        Me.txtTudoCertoParaSPED.ReadOnly = True
        Me.txtTudoCertoParaSPED.Size = New System.Drawing.Size(200, 20)
        Me.txtTudoCertoParaSPED.TabIndex = 90
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(6, 194)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(124, 31)
        Me.Label110.TabIndex = 89
        Me.Label110.Text = "Importado Sem Pendência:"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataHoraImpSPED
        '
        Me.txtDataHoraImpSPED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataHoraImpSPED.Location = New System.Drawing.Point(136, 175)
        Me.txtDataHoraImpSPED.MaxLength = 0
        Me.txtDataHoraImpSPED.Name = "txtDataHoraImpSPED"
        Me.txtDataHoraImpSPED.ReadOnly = True
        Me.txtDataHoraImpSPED.Size = New System.Drawing.Size(200, 20)
        Me.txtDataHoraImpSPED.TabIndex = 88
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(6, 165)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(124, 31)
        Me.Label74.TabIndex = 87
        Me.Label74.Text = "Data/Hora de Integração ao SPED:"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataEntradaSaidaApuracao
        '
        Me.txtDataEntradaSaidaApuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataEntradaSaidaApuracao.Location = New System.Drawing.Point(136, 120)
        Me.txtDataEntradaSaidaApuracao.MaxLength = 0
        Me.txtDataEntradaSaidaApuracao.Name = "txtDataEntradaSaidaApuracao"
        Me.txtDataEntradaSaidaApuracao.Size = New System.Drawing.Size(167, 20)
        Me.txtDataEntradaSaidaApuracao.TabIndex = 86
        '
        'Label115
        '
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(6, 110)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(124, 31)
        Me.Label115.TabIndex = 85
        Me.Label115.Text = "Data da entrada assumida p/ apuração :"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataHoraConsultaNFe
        '
        Me.txtDataHoraConsultaNFe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataHoraConsultaNFe.Location = New System.Drawing.Point(136, 95)
        Me.txtDataHoraConsultaNFe.MaxLength = 0
        Me.txtDataHoraConsultaNFe.Name = "txtDataHoraConsultaNFe"
        Me.txtDataHoraConsultaNFe.ReadOnly = True
        Me.txtDataHoraConsultaNFe.Size = New System.Drawing.Size(200, 20)
        Me.txtDataHoraConsultaNFe.TabIndex = 84
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(66, 95)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(64, 13)
        Me.Label104.TabIndex = 83
        Me.Label104.Text = "Data/Hora :"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUsuarioConsultaNFe
        '
        Me.txtUsuarioConsultaNFe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuarioConsultaNFe.Location = New System.Drawing.Point(136, 43)
        Me.txtUsuarioConsultaNFe.MaxLength = 0
        Me.txtUsuarioConsultaNFe.Name = "txtUsuarioConsultaNFe"
        Me.txtUsuarioConsultaNFe.ReadOnly = True
        Me.txtUsuarioConsultaNFe.Size = New System.Drawing.Size(200, 20)
        Me.txtUsuarioConsultaNFe.TabIndex = 82
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(81, 43)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(49, 13)
        Me.Label103.TabIndex = 81
        Me.Label103.Text = "Usuário :"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStatusConsultaNFe
        '
        Me.txtStatusConsultaNFe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatusConsultaNFe.Location = New System.Drawing.Point(136, 18)
        Me.txtStatusConsultaNFe.MaxLength = 0
        Me.txtStatusConsultaNFe.Name = "txtStatusConsultaNFe"
        Me.txtStatusConsultaNFe.ReadOnly = True
        Me.txtStatusConsultaNFe.Size = New System.Drawing.Size(200, 20)
        Me.txtStatusConsultaNFe.TabIndex = 80
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(87, 18)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(43, 13)
        Me.Label102.TabIndex = 61
        Me.Label102.Text = "Status :"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpEmissor
        '
        Me.grpEmissor.Controls.Add(Me.txtUFEmitente)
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
        Me.grpEmissor.Location = New System.Drawing.Point(10, 10)
        Me.grpEmissor.Name = "grpEmissor"
        Me.grpEmissor.Size = New System.Drawing.Size(620, 262)
        Me.grpEmissor.TabIndex = 67
        Me.grpEmissor.TabStop = False
        Me.grpEmissor.Text = "Dados do Emissor da Nota Fiscal Eletrônica"
        '
        'txtUFEmitente
        '
        Me.txtUFEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFEmitente.Location = New System.Drawing.Point(580, 125)
        Me.txtUFEmitente.MaxLength = 2
        Me.txtUFEmitente.Name = "txtUFEmitente"
        Me.txtUFEmitente.Size = New System.Drawing.Size(30, 20)
        Me.txtUFEmitente.TabIndex = 97
        Me.txtUFEmitente.Text = "AA"
        '
        'txtComplementoEmitente
        '
        Me.txtComplementoEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplementoEmitente.Location = New System.Drawing.Point(410, 75)
        Me.txtComplementoEmitente.MaxLength = 30
        Me.txtComplementoEmitente.Name = "txtComplementoEmitente"
        Me.txtComplementoEmitente.Size = New System.Drawing.Size(200, 20)
        Me.txtComplementoEmitente.TabIndex = 85
        Me.txtComplementoEmitente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(330, 76)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(74, 13)
        Me.Label90.TabIndex = 84
        Me.Label90.Text = "Complemento:"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigoCidadeEmitente
        '
        Me.txtCodigoCidadeEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidadeEmitente.Location = New System.Drawing.Point(210, 125)
        Me.txtCodigoCidadeEmitente.MaxLength = 7
        Me.txtCodigoCidadeEmitente.Name = "txtCodigoCidadeEmitente"
        Me.txtCodigoCidadeEmitente.Size = New System.Drawing.Size(65, 20)
        Me.txtCodigoCidadeEmitente.TabIndex = 65
        Me.txtCodigoCidadeEmitente.Text = "9999999"
        '
        'txtIEEmitente
        '
        Me.txtIEEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIEEmitente.Location = New System.Drawing.Point(520, 175)
        Me.txtIEEmitente.MaxLength = 14
        Me.txtIEEmitente.Name = "txtIEEmitente"
        Me.txtIEEmitente.Size = New System.Drawing.Size(90, 20)
        Me.txtIEEmitente.TabIndex = 79
        Me.txtIEEmitente.Text = "99999999999999"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(437, 178)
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
        Me.Label93.Location = New System.Drawing.Point(142, 182)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(62, 13)
        Me.Label93.TabIndex = 77
        Me.Label93.Text = "CNPJ/CPF:"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCNPJCPFEmitente
        '
        Me.txtCNPJCPFEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJCPFEmitente.Location = New System.Drawing.Point(210, 175)
        Me.txtCNPJCPFEmitente.MaxLength = 14
        Me.txtCNPJCPFEmitente.Name = "txtCNPJCPFEmitente"
        Me.txtCNPJCPFEmitente.Size = New System.Drawing.Size(90, 20)
        Me.txtCNPJCPFEmitente.TabIndex = 76
        Me.txtCNPJCPFEmitente.Text = "99999999999999"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(157, 76)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(47, 13)
        Me.Label94.TabIndex = 75
        Me.Label94.Text = "Número:"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCidadeEmitente
        '
        Me.txtCidadeEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidadeEmitente.Location = New System.Drawing.Point(281, 125)
        Me.txtCidadeEmitente.MaxLength = 30
        Me.txtCidadeEmitente.Name = "txtCidadeEmitente"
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
        Me.Label96.Location = New System.Drawing.Point(161, 127)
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
        Me.Label97.Location = New System.Drawing.Point(173, 156)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(31, 13)
        Me.Label97.TabIndex = 68
        Me.Label97.Text = "CEP:"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCEPEmitente
        '
        Me.txtCEPEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCEPEmitente.Location = New System.Drawing.Point(210, 150)
        Me.txtCEPEmitente.MaxLength = 8
        Me.txtCEPEmitente.Name = "txtCEPEmitente"
        Me.txtCEPEmitente.Size = New System.Drawing.Size(65, 20)
        Me.txtCEPEmitente.TabIndex = 67
        Me.txtCEPEmitente.Text = "99999999"
        '
        'txtBairroEmitente
        '
        Me.txtBairroEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairroEmitente.Location = New System.Drawing.Point(210, 100)
        Me.txtBairroEmitente.MaxLength = 30
        Me.txtBairroEmitente.Name = "txtBairroEmitente"
        Me.txtBairroEmitente.Size = New System.Drawing.Size(200, 20)
        Me.txtBairroEmitente.TabIndex = 66
        Me.txtBairroEmitente.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(167, 102)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(37, 13)
        Me.Label98.TabIndex = 65
        Me.Label98.Text = "Bairro:"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNroEmitente
        '
        Me.txtNroEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroEmitente.Location = New System.Drawing.Point(210, 75)
        Me.txtNroEmitente.MaxLength = 10
        Me.txtNroEmitente.Name = "txtNroEmitente"
        Me.txtNroEmitente.Size = New System.Drawing.Size(59, 20)
        Me.txtNroEmitente.TabIndex = 64
        Me.txtNroEmitente.Text = "AAAAAAAAAX"
        '
        'txtEnderecoEmitente
        '
        Me.txtEnderecoEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoEmitente.Location = New System.Drawing.Point(210, 50)
        Me.txtEnderecoEmitente.MaxLength = 50
        Me.txtEnderecoEmitente.Name = "txtEnderecoEmitente"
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
        Me.Label100.Location = New System.Drawing.Point(148, 50)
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
        Me.Label101.Location = New System.Drawing.Point(131, 25)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(73, 13)
        Me.Label101.TabIndex = 60
        Me.Label101.Text = "Razão Social:"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRazaoSocialEmitente
        '
        Me.txtRazaoSocialEmitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocialEmitente.Location = New System.Drawing.Point(210, 25)
        Me.txtRazaoSocialEmitente.MaxLength = 60
        Me.txtRazaoSocialEmitente.Name = "txtRazaoSocialEmitente"
        Me.txtRazaoSocialEmitente.Size = New System.Drawing.Size(400, 20)
        Me.txtRazaoSocialEmitente.TabIndex = 59
        Me.txtRazaoSocialEmitente.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'tabDocReferenciado
        '
        Me.tabDocReferenciado.Controls.Add(Me.grpDocReferenciado)
        Me.tabDocReferenciado.Location = New System.Drawing.Point(4, 22)
        Me.tabDocReferenciado.Name = "tabDocReferenciado"
        Me.tabDocReferenciado.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDocReferenciado.Size = New System.Drawing.Size(1051, 354)
        Me.tabDocReferenciado.TabIndex = 7
        Me.tabDocReferenciado.Text = "Doc Refer."
        Me.tabDocReferenciado.UseVisualStyleBackColor = True
        '
        'grpDocReferenciado
        '
        Me.grpDocReferenciado.Controls.Add(Me.txtC112_VL_JUROS_DA)
        Me.grpDocReferenciado.Controls.Add(Me.Label132)
        Me.grpDocReferenciado.Controls.Add(Me.txtC112_VL_MULTA_DA)
        Me.grpDocReferenciado.Controls.Add(Me.Label133)
        Me.grpDocReferenciado.Controls.Add(Me.txtC112_VL_TOT_DA)
        Me.grpDocReferenciado.Controls.Add(Me.Label134)
        Me.grpDocReferenciado.Controls.Add(Me.txtC112_COD_REC)
        Me.grpDocReferenciado.Controls.Add(Me.Label118)
        Me.grpDocReferenciado.Controls.Add(Me.GroupBox28)
        Me.grpDocReferenciado.Controls.Add(Me.btnSalvaDocReferenciado)
        Me.grpDocReferenciado.Controls.Add(Me.txtC112_NUM_DA)
        Me.grpDocReferenciado.Controls.Add(Me.Label107)
        Me.grpDocReferenciado.Controls.Add(Me.Label108)
        Me.grpDocReferenciado.Controls.Add(Me.txtC112_DT_PGTO)
        Me.grpDocReferenciado.Controls.Add(Me.Label109)
        Me.grpDocReferenciado.Controls.Add(Me.txtC112_DT_VCTO)
        Me.grpDocReferenciado.Controls.Add(Me.txtC112_VL_DA)
        Me.grpDocReferenciado.Controls.Add(Me.Label112)
        Me.grpDocReferenciado.Controls.Add(Me.cmbC112_COD_DA)
        Me.grpDocReferenciado.Controls.Add(Me.Label113)
        Me.grpDocReferenciado.Controls.Add(Me.cmbC112_UF)
        Me.grpDocReferenciado.Controls.Add(Me.Label114)
        Me.grpDocReferenciado.Location = New System.Drawing.Point(5, 5)
        Me.grpDocReferenciado.Name = "grpDocReferenciado"
        Me.grpDocReferenciado.Size = New System.Drawing.Size(980, 312)
        Me.grpDocReferenciado.TabIndex = 0
        Me.grpDocReferenciado.TabStop = False
        '
        'txtC112_VL_JUROS_DA
        '
        Me.txtC112_VL_JUROS_DA.Enabled = False
        Me.txtC112_VL_JUROS_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_VL_JUROS_DA.Location = New System.Drawing.Point(876, 123)
        Me.txtC112_VL_JUROS_DA.MaxLength = 15
        Me.txtC112_VL_JUROS_DA.Name = "txtC112_VL_JUROS_DA"
        Me.txtC112_VL_JUROS_DA.Size = New System.Drawing.Size(98, 23)
        Me.txtC112_VL_JUROS_DA.TabIndex = 160
        Me.txtC112_VL_JUROS_DA.Text = "99999.99"
        Me.txtC112_VL_JUROS_DA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.Location = New System.Drawing.Point(684, 181)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(186, 17)
        Me.Label132.TabIndex = 161
        Me.Label132.Text = "Valor Total da Arrecadação:"
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC112_VL_MULTA_DA
        '
        Me.txtC112_VL_MULTA_DA.Enabled = False
        Me.txtC112_VL_MULTA_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_VL_MULTA_DA.Location = New System.Drawing.Point(878, 152)
        Me.txtC112_VL_MULTA_DA.MaxLength = 15
        Me.txtC112_VL_MULTA_DA.Name = "txtC112_VL_MULTA_DA"
        Me.txtC112_VL_MULTA_DA.Size = New System.Drawing.Size(98, 23)
        Me.txtC112_VL_MULTA_DA.TabIndex = 158
        Me.txtC112_VL_MULTA_DA.Text = "99999.99"
        Me.txtC112_VL_MULTA_DA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.Location = New System.Drawing.Point(818, 126)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(47, 17)
        Me.Label133.TabIndex = 159
        Me.Label133.Text = "Juros:"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC112_VL_TOT_DA
        '
        Me.txtC112_VL_TOT_DA.Enabled = False
        Me.txtC112_VL_TOT_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_VL_TOT_DA.Location = New System.Drawing.Point(876, 181)
        Me.txtC112_VL_TOT_DA.MaxLength = 15
        Me.txtC112_VL_TOT_DA.Name = "txtC112_VL_TOT_DA"
        Me.txtC112_VL_TOT_DA.Size = New System.Drawing.Size(98, 23)
        Me.txtC112_VL_TOT_DA.TabIndex = 156
        Me.txtC112_VL_TOT_DA.Text = "99999.99"
        Me.txtC112_VL_TOT_DA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.Location = New System.Drawing.Point(824, 155)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(46, 17)
        Me.Label134.TabIndex = 157
        Me.Label134.Text = "Multa:"
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtC112_COD_REC
        '
        Me.txtC112_COD_REC.Enabled = False
        Me.txtC112_COD_REC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_COD_REC.Location = New System.Drawing.Point(259, 123)
        Me.txtC112_COD_REC.MaxLength = 10
        Me.txtC112_COD_REC.Name = "txtC112_COD_REC"
        Me.txtC112_COD_REC.Size = New System.Drawing.Size(118, 23)
        Me.txtC112_COD_REC.TabIndex = 154
        Me.txtC112_COD_REC.Text = "AAAAAAAAAX"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(123, 123)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(128, 17)
        Me.Label118.TabIndex = 155
        Me.Label118.Text = "Código da Receita:"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.txtC112_COD_AUT)
        Me.GroupBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.Location = New System.Drawing.Point(6, 268)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(970, 38)
        Me.GroupBox28.TabIndex = 153
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Código Completo Autenticação Bancária"
        '
        'txtC112_COD_AUT
        '
        Me.txtC112_COD_AUT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtC112_COD_AUT.Enabled = False
        Me.txtC112_COD_AUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_COD_AUT.Location = New System.Drawing.Point(4, 16)
        Me.txtC112_COD_AUT.MaxLength = 100
        Me.txtC112_COD_AUT.Name = "txtC112_COD_AUT"
        Me.txtC112_COD_AUT.Size = New System.Drawing.Size(960, 16)
        Me.txtC112_COD_AUT.TabIndex = 91
        Me.txtC112_COD_AUT.Text = "123456789012345678901234567890123456789012345678901234567890123456789012345678901" & _
            "234567890123456789X"
        Me.txtC112_COD_AUT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSalvaDocReferenciado
        '
        Me.btnSalvaDocReferenciado.Image = CType(resources.GetObject("btnSalvaDocReferenciado.Image"), System.Drawing.Image)
        Me.btnSalvaDocReferenciado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalvaDocReferenciado.Location = New System.Drawing.Point(587, 230)
        Me.btnSalvaDocReferenciado.Name = "btnSalvaDocReferenciado"
        Me.btnSalvaDocReferenciado.Size = New System.Drawing.Size(363, 32)
        Me.btnSalvaDocReferenciado.TabIndex = 152
        Me.btnSalvaDocReferenciado.Text = "(INVISIVEL) - Salvar Informações do Documento de Arrecadação"
        Me.btnSalvaDocReferenciado.UseVisualStyleBackColor = True
        '
        'txtC112_NUM_DA
        '
        Me.txtC112_NUM_DA.Enabled = False
        Me.txtC112_NUM_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC112_NUM_DA.Location = New System.Drawing.Point(259, 94)
        Me.txtC112_NUM_DA.MaxLength = 255
        Me.txtC112_NUM_DA.Name = "txtC112_NUM_DA"
        Me.txtC112_NUM_DA.Size = New System.Drawing.Size(342, 23)
        Me.txtC112_NUM_DA.TabIndex = 97
        Me.txtC112_NUM_DA.Text = "AAAAAAAAAA999999999X"
        Me.txtC112_NUM_DA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(8, 94)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(243, 17)
        Me.Label107.TabIndex = 98
        Me.Label107.Text = "Número Documento de Arrecadação:"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
