Partial Class frm02
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'Label55
        '
        Me.Label55.Size = New System.Drawing.Size(773, 20)
        Me.Label55.TabIndex = 127
        Me.Label55.Text = "Outros"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Gray
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label43.Location = New System.Drawing.Point(6, 245)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(773, 20)
        Me.Label43.TabIndex = 126
        Me.Label43.Text = "Configurações"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Gray
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label29.Location = New System.Drawing.Point(6, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(773, 20)
        Me.Label29.TabIndex = 125
        Me.Label29.Text = "Dados"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBuscaCEP
        '
        Me.btnBuscaCEP.Image = Global.RaldaTor.My.Resources.Resources.FindHS
        Me.btnBuscaCEP.Location = New System.Drawing.Point(476, 149)
        Me.btnBuscaCEP.Name = "btnBuscaCEP"
        Me.btnBuscaCEP.Size = New System.Drawing.Size(27, 23)
        Me.btnBuscaCEP.TabIndex = 95
        Me.btnBuscaCEP.UseVisualStyleBackColor = True
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(8, 417)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(90, 13)
        Me.Label82.TabIndex = 93
        Me.Label82.Text = "Descrição CNAE:"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCNAEDescricao
        '
        Me.lblCNAEDescricao.Location = New System.Drawing.Point(101, 418)
        Me.lblCNAEDescricao.Name = "lblCNAEDescricao"
        Me.lblCNAEDescricao.Size = New System.Drawing.Size(648, 36)
        Me.lblCNAEDescricao.TabIndex = 92
        Me.lblCNAEDescricao.Text = "lblCNAEDescricao"
        '
        'cmdCNAE
        '
        Me.cmdCNAE.Image = Global.RaldaTor.My.Resources.Resources.FindHS
        Me.cmdCNAE.Location = New System.Drawing.Point(179, 392)
        Me.cmdCNAE.Name = "cmdCNAE"
        Me.cmdCNAE.Size = New System.Drawing.Size(27, 23)
        Me.cmdCNAE.TabIndex = 91
        Me.cmdCNAE.UseVisualStyleBackColor = True
        '
        'txtCNAE
        '
        Me.txtCNAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNAE.Location = New System.Drawing.Point(102, 394)
        Me.txtCNAE.MaxLength = 7
        Me.txtCNAE.Name = "txtCNAE"
        Me.txtCNAE.Size = New System.Drawing.Size(71, 20)
        Me.txtCNAE.TabIndex = 90
        Me.txtCNAE.Text = "9999999"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(23, 397)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(75, 13)
        Me.Label25.TabIndex = 89
        Me.Label25.Text = "Código CNAE:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(457, 274)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(95, 13)
        Me.Label45.TabIndex = 88
        Me.Label45.Text = "Grupo Econômico:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGrupoEconomico
        '
        Me.txtGrupoEconomico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrupoEconomico.Location = New System.Drawing.Point(460, 289)
        Me.txtGrupoEconomico.MaxLength = 30
        Me.txtGrupoEconomico.Name = "txtGrupoEconomico"
        Me.txtGrupoEconomico.Size = New System.Drawing.Size(289, 20)
        Me.txtGrupoEconomico.TabIndex = 87
        Me.txtGrupoEconomico.Text = "XXXXXXXXXXXXXXXXXXXXXXXXXXXXZ"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(256, 47)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(89, 17)
        Me.Label24.TabIndex = 82
        Me.Label24.Text = "Inscr. Estadual:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIE
        '
        Me.txtIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIE.Location = New System.Drawing.Point(351, 46)
        Me.txtIE.MaxLength = 14
        Me.txtIE.Name = "txtIE"
        Me.txtIE.Size = New System.Drawing.Size(121, 20)
        Me.txtIE.TabIndex = 1
        Me.txtIE.Text = "99999999999999"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(397, 101)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 80
        Me.Label23.Text = "Nr.:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNro
        '
        Me.txtNro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNro.Location = New System.Drawing.Point(430, 98)
        Me.txtNro.MaxLength = 10
        Me.txtNro.Name = "txtNro"
        Me.txtNro.Size = New System.Drawing.Size(42, 20)
        Me.txtNro.TabIndex = 5
        Me.txtNro.Text = "AAAA"
        '
        'txtComplemento
        '
        Me.txtComplemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplemento.Location = New System.Drawing.Point(89, 150)
        Me.txtComplemento.MaxLength = 30
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.Size = New System.Drawing.Size(253, 20)
        Me.txtComplemento.TabIndex = 7
        Me.txtComplemento.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(5, 149)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(78, 14)
        Me.Label22.TabIndex = 77
        Me.Label22.Text = "Complemento:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnMunicipio
        '
        Me.btnMunicipio.Image = Global.RaldaTor.My.Resources.Resources.FindHS
        Me.btnMunicipio.Location = New System.Drawing.Point(146, 175)
        Me.btnMunicipio.Name = "btnMunicipio"
        Me.btnMunicipio.Size = New System.Drawing.Size(27, 23)
        Me.btnMunicipio.TabIndex = 76
        Me.btnMunicipio.UseVisualStyleBackColor = True
        '
        'txtCodigoCidade
        '
        Me.txtCodigoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidade.Location = New System.Drawing.Point(89, 176)
        Me.txtCodigoCidade.MaxLength = 7
        Me.txtCodigoCidade.Name = "txtCodigoCidade"
        Me.txtCodigoCidade.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoCidade.TabIndex = 9
        Me.txtCodigoCidade.Text = "9999999"
        '
        'cmbUF
        '
        Me.cmbUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUF.FormattingEnabled = True
        Me.cmbUF.Location = New System.Drawing.Point(430, 123)
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(42, 21)
        Me.cmbUF.TabIndex = 74
        '
        'panArquivo
        '
        Me.panArquivo.Controls.Add(Me.btnAtualizarOpcoes)
        Me.panArquivo.Controls.Add(Me.chkBAK)
        Me.panArquivo.Controls.Add(Me.chkRFDWeb)
        Me.panArquivo.Controls.Add(Me.chkNFE)
        Me.panArquivo.Controls.Add(Me.chkNFVC)
        Me.panArquivo.Controls.Add(Me.chkNF1)
        Me.panArquivo.Controls.Add(Me.chkECF)
        Me.panArquivo.Location = New System.Drawing.Point(0, 484)
        Me.panArquivo.Name = "panArquivo"
        Me.panArquivo.Size = New System.Drawing.Size(787, 183)
        Me.panArquivo.TabIndex = 70
        '
        'btnAtualizarOpcoes
        '
        Me.btnAtualizarOpcoes.Location = New System.Drawing.Point(348, 147)
        Me.btnAtualizarOpcoes.Name = "btnAtualizarOpcoes"
        Me.btnAtualizarOpcoes.Size = New System.Drawing.Size(104, 27)
        Me.btnAtualizarOpcoes.TabIndex = 27
        Me.btnAtualizarOpcoes.Text = "Atualizar Opções"
        Me.btnAtualizarOpcoes.UseVisualStyleBackColor = True
        '
        'chkBAK
        '
        Me.chkBAK.AutoSize = True
        Me.chkBAK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBAK.Location = New System.Drawing.Point(25, 95)
        Me.chkBAK.Name = "chkBAK"
        Me.chkBAK.Size = New System.Drawing.Size(48, 17)
        Me.chkBAK.TabIndex = 26
        Me.chkBAK.Text = "GFD"
        Me.chkBAK.UseVisualStyleBackColor = True
        '
        'chkRFDWeb
        '
        Me.chkRFDWeb.AutoSize = True
        Me.chkRFDWeb.Checked = True
        Me.chkRFDWeb.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRFDWeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRFDWeb.Location = New System.Drawing.Point(25, 153)
        Me.chkRFDWeb.Name = "chkRFDWeb"
        Me.chkRFDWeb.Size = New System.Drawing.Size(317, 17)
        Me.chkRFDWeb.TabIndex = 24
        Me.chkRFDWeb.Text = "Receber o Arquivo Enviando Simultaneamente para a SEFAZ"
        Me.chkRFDWeb.UseVisualStyleBackColor = True
        '
        'chkNFE
        '
        Me.chkNFE.AutoSize = True
        Me.chkNFE.Checked = True
        Me.chkNFE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNFE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNFE.Location = New System.Drawing.Point(25, 72)
        Me.chkNFE.Name = "chkNFE"
        Me.chkNFE.Size = New System.Drawing.Size(93, 17)
        Me.chkNFE.TabIndex = 22
        Me.chkNFE.Text = "NF-e (emissor)"
        Me.chkNFE.UseVisualStyleBackColor = True
        '
        'chkNFVC
        '
        Me.chkNFVC.AutoSize = True
        Me.chkNFVC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNFVC.Location = New System.Drawing.Point(25, 49)
        Me.chkNFVC.Name = "chkNFVC"
        Me.chkNFVC.Size = New System.Drawing.Size(95, 17)
        Me.chkNFVC.TabIndex = 21
        Me.chkNFVC.Text = "NFVC - mod. 2"
        Me.chkNFVC.UseVisualStyleBackColor = True
        '
        'chkNF1
        '
        Me.chkNF1.AutoSize = True
        Me.chkNF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNF1.Location = New System.Drawing.Point(25, 26)
        Me.chkNF1.Name = "chkNF1"
        Me.chkNF1.Size = New System.Drawing.Size(97, 17)
        Me.chkNF1.TabIndex = 20
        Me.chkNF1.Text = "NF mod. 1, 1-A"
        Me.chkNF1.UseVisualStyleBackColor = True
        '
        'chkECF
        '
        Me.chkECF.AutoSize = True
        Me.chkECF.Checked = True
        Me.chkECF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkECF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkECF.Location = New System.Drawing.Point(25, 3)
        Me.chkECF.Name = "chkECF"
        Me.chkECF.Size = New System.Drawing.Size(46, 17)
        Me.chkECF.TabIndex = 19
        Me.chkECF.Text = "ECF"
        Me.chkECF.UseVisualStyleBackColor = True
        '
        'chkAtivo
        '
        Me.chkAtivo.AutoSize = True
        Me.chkAtivo.Location = New System.Drawing.Point(460, 315)
        Me.chkAtivo.Name = "chkAtivo"
        Me.chkAtivo.Size = New System.Drawing.Size(132, 17)
        Me.chkAtivo.TabIndex = 67
        Me.chkAtivo.Text = "Ativo para Movimentar"
        Me.chkAtivo.UseVisualStyleBackColor = True
        '
        'cmbTipoArmazenagemECF
        '
        Me.cmbTipoArmazenagemECF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoArmazenagemECF.FormattingEnabled = True
        Me.cmbTipoArmazenagemECF.Location = New System.Drawing.Point(25, 362)
        Me.cmbTipoArmazenagemECF.Name = "cmbTipoArmazenagemECF"
        Me.cmbTipoArmazenagemECF.Size = New System.Drawing.Size(260, 21)
        Me.cmbTipoArmazenagemECF.TabIndex = 66
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(22, 344)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(162, 15)
        Me.Label16.TabIndex = 69
        Me.Label16.Text = "Tipo de Armazenagem da ECF:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigoAcesso
        '
        Me.txtCodigoAcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAcesso.Location = New System.Drawing.Point(460, 362)
        Me.txtCodigoAcesso.MaxLength = 4
        Me.txtCodigoAcesso.Name = "txtCodigoAcesso"
        Me.txtCodigoAcesso.Size = New System.Drawing.Size(94, 20)
        Me.txtCodigoAcesso.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(457, 342)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(101, 19)
        Me.Label15.TabIndex = 64
        Me.Label15.Text = "Código de Acesso:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(22, 272)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(304, 17)
        Me.Label14.TabIndex = 63
        Me.Label14.Text = "Observação ou Código do Cliente no Sistema Contábil && Fiscal:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtObs
        '
        Me.txtObs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObs.Location = New System.Drawing.Point(25, 289)
        Me.txtObs.MaxLength = 50
        Me.txtObs.Name = "txtObs"
        Me.txtObs.Size = New System.Drawing.Size(413, 20)
        Me.txtObs.TabIndex = 14
        Me.txtObs.Text = "BBBBBBBBBBCCCCCCCCCCDDDDDDDDDXAAAAAAAAAAJJJJJJJJJZ"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(496, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 17)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "Email:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(487, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 13)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "Contato:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(511, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 17)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "Telefone (DD+Número):"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(397, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "UF:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(365, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 17)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "CEP:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 179)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "Cidade:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Bairro:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTelefone
        '
        Me.txtTelefone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefone.Location = New System.Drawing.Point(638, 101)
        Me.txtTelefone.MaxLength = 11
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(141, 20)
        Me.txtTelefone.TabIndex = 11
        Me.txtTelefone.Text = "11995551234"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(544, 151)
        Me.txtEmail.MaxLength = 60
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(235, 20)
        Me.txtEmail.TabIndex = 13
        Me.txtEmail.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDXAAAAAAAAAAJJJJJJJJJZ"
        '
        'txtContato
        '
        Me.txtContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContato.Location = New System.Drawing.Point(544, 125)
        Me.txtContato.MaxLength = 30
        Me.txtContato.Name = "txtContato"
        Me.txtContato.Size = New System.Drawing.Size(235, 20)
        Me.txtContato.TabIndex = 12
        Me.txtContato.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'txtCEP
        '
        Me.txtCEP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCEP.Location = New System.Drawing.Point(407, 150)
        Me.txtCEP.MaxLength = 8
        Me.txtCEP.Name = "txtCEP"
        Me.txtCEP.Size = New System.Drawing.Size(65, 20)
        Me.txtCEP.TabIndex = 8
        Me.txtCEP.Text = "99999999"
        '
        'txtCidade
        '
        Me.txtCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidade.Location = New System.Drawing.Point(179, 176)
        Me.txtCidade.MaxLength = 30
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.ReadOnly = True
        Me.txtCidade.Size = New System.Drawing.Size(293, 20)
        Me.txtCidade.TabIndex = 10
        Me.txtCidade.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'txtBairro
        '
        Me.txtBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairro.Location = New System.Drawing.Point(89, 124)
        Me.txtBairro.MaxLength = 30
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.Size = New System.Drawing.Size(253, 20)
        Me.txtBairro.TabIndex = 6
        Me.txtBairro.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Endereço:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEndereco
        '
        Me.txtEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(89, 98)
        Me.txtEndereco.MaxLength = 40
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(304, 20)
        Me.txtEndereco.TabIndex = 4
        Me.txtEndereco.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDX"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(21, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 17)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "CNPJ/CPF:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNome
        '
        Me.txtNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.Location = New System.Drawing.Point(89, 72)
        Me.txtNome.MaxLength = 50
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(383, 20)
        Me.txtNome.TabIndex = 2
        Me.txtNome.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDX"
        '
        'txtIdentificacao
        '
        Me.txtIdentificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdentificacao.Location = New System.Drawing.Point(89, 46)
        Me.txtIdentificacao.MaxLength = 14
        Me.txtIdentificacao.Name = "txtIdentificacao"
        Me.txtIdentificacao.Size = New System.Drawing.Size(146, 20)
        Me.txtIdentificacao.TabIndex = 0
        Me.txtIdentificacao.Text = "99999999999999"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Razão Social:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkIgnorarZerosEsquerdaCodigoProduto)
        Me.TabPage2.Controls.Add(Me.chkRevalidarNotasJaImportadasTSPED)
        Me.TabPage2.Controls.Add(Me.pnlManifAutomatica)
        Me.TabPage2.Controls.Add(Me.GroupBox15)
        Me.TabPage2.Controls.Add(Me.ckbRelacionarProdutosNaoCadastrados)
        Me.TabPage2.Controls.Add(Me.ckbImportarNotasBarradasProxDiaUtil)
        Me.TabPage2.Controls.Add(Me.chkIgnoraRegraImportacao)
        Me.TabPage2.Controls.Add(Me.chkBloqueiaSemReferenciada)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.chkImportarAutomaticoNoErroValidacao)
        Me.TabPage2.Controls.Add(Me.cmbRegraConversaoCadProdutosSaida)
        Me.TabPage2.Controls.Add(Me.Label102)
        Me.TabPage2.Controls.Add(Me.chkBloqueiaProdutorRural)
        Me.TabPage2.Controls.Add(Me.chkBloqueiaSemGNRE)
        Me.TabPage2.Controls.Add(Me.Label81)
        Me.TabPage2.Controls.Add(Me.cmbValidacaoManifestacao)
        Me.TabPage2.Controls.Add(Me.chkObrigatorioValidarDuplicata)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.chkFlagCod9999)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.cmbRegraConversaoCadProdutos)
        Me.TabPage2.Controls.Add(Me.lblRegraConversaoCadProdutos)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.chkObrigatorioProdutoValidacao)
        Me.TabPage2.Controls.Add(Me.chkObrigatorioDigitarDataApuracao)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.txtCaixaEntradaBaseRelacionaProdutoOld)
        Me.TabPage2.Controls.Add(Me.cmbDefaulUsoNFEntrada)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.grtpNomeRegraConversao)
        Me.TabPage2.Controls.Add(Me.txtCaixaEntradaBaseRelacionaProduto)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(787, 712)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Dados de Integração"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkIgnorarZerosEsquerdaCodigoProduto
        '
        Me.chkIgnorarZerosEsquerdaCodigoProduto.AutoSize = True
        Me.chkIgnorarZerosEsquerdaCodigoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIgnorarZerosEsquerdaCodigoProduto.Location = New System.Drawing.Point(9, 491)
        Me.chkIgnorarZerosEsquerdaCodigoProduto.Name = "chkIgnorarZerosEsquerdaCodigoProduto"
        Me.chkIgnorarZerosEsquerdaCodigoProduto.Size = New System.Drawing.Size(419, 17)
        Me.chkIgnorarZerosEsquerdaCodigoProduto.TabIndex = 155
        Me.chkIgnorarZerosEsquerdaCodigoProduto.Text = "Não Ignorar os Zeros a Esquerda na importação dos Produtos de Notas de Saídas."
        Me.chkIgnorarZerosEsquerdaCodigoProduto.UseVisualStyleBackColor = True
        '
        'chkRevalidarNotasJaImportadasTSPED
        '
        Me.chkRevalidarNotasJaImportadasTSPED.AutoSize = True
        Me.chkRevalidarNotasJaImportadasTSPED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRevalidarNotasJaImportadasTSPED.Location = New System.Drawing.Point(9, 468)
        Me.chkRevalidarNotasJaImportadasTSPED.Name = "chkRevalidarNotasJaImportadasTSPED"
        Me.chkRevalidarNotasJaImportadasTSPED.Size = New System.Drawing.Size(311, 17)
        Me.chkRevalidarNotasJaImportadasTSPED.TabIndex = 154
        Me.chkRevalidarNotasJaImportadasTSPED.Text = "Permitir a revalidação de notas ja importadas para o TSPED."
        Me.chkRevalidarNotasJaImportadasTSPED.UseVisualStyleBackColor = True
        '
        'pnlManifAutomatica
        '
        Me.pnlManifAutomatica.Controls.Add(Me.txtDiasManifestNRealizadaEstadual)
        Me.pnlManifAutomatica.Controls.Add(Me.Label98)
        Me.pnlManifAutomatica.Controls.Add(Me.Label97)
        Me.pnlManifAutomatica.Controls.Add(Me.txtDiasManifestNRealizadaInterEstadual)
        Me.pnlManifAutomatica.Location = New System.Drawing.Point(521, 255)
        Me.pnlManifAutomatica.Name = "pnlManifAutomatica"
        Me.pnlManifAutomatica.Size = New System.Drawing.Size(258, 54)
        Me.pnlManifAutomatica.TabIndex = 143
        Me.pnlManifAutomatica.TabStop = False
        Me.pnlManifAutomatica.Text = "Dias p/ Manifest. Não Realizada Automática"
        '
        'txtDiasManifestNRealizadaEstadual
        '
        Me.txtDiasManifestNRealizadaEstadual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiasManifestNRealizadaEstadual.Location = New System.Drawing.Point(87, 26)
        Me.txtDiasManifestNRealizadaEstadual.MaxLength = 2
        Me.txtDiasManifestNRealizadaEstadual.Name = "txtDiasManifestNRealizadaEstadual"
        Me.txtDiasManifestNRealizadaEstadual.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDiasManifestNRealizadaEstadual.Size = New System.Drawing.Size(22, 20)
        Me.txtDiasManifestNRealizadaEstadual.TabIndex = 139
        Me.txtDiasManifestNRealizadaEstadual.Text = "99"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(6, 29)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(80, 13)
        Me.Label98.TabIndex = 140
        Me.Label98.Text = "Oper. Estadual:"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(115, 29)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(71, 13)
        Me.Label97.TabIndex = 142
        Me.Label97.Text = "Interestadual:"
        '
        'txtDiasManifestNRealizadaInterEstadual
        '
        Me.txtDiasManifestNRealizadaInterEstadual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiasManifestNRealizadaInterEstadual.Location = New System.Drawing.Point(187, 26)
        Me.txtDiasManifestNRealizadaInterEstadual.MaxLength = 2
        Me.txtDiasManifestNRealizadaInterEstadual.Name = "txtDiasManifestNRealizadaInterEstadual"
        Me.txtDiasManifestNRealizadaInterEstadual.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDiasManifestNRealizadaInterEstadual.Size = New System.Drawing.Size(25, 20)
        Me.txtDiasManifestNRealizadaInterEstadual.TabIndex = 141
        Me.txtDiasManifestNRealizadaInterEstadual.Text = "99"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label77)
        Me.GroupBox15.Controls.Add(Me.txtLimiteDiasManifestValidEstadual)
        Me.GroupBox15.Controls.Add(Me.txtLimiteDiasManifestValidInterEstadual)
        Me.GroupBox15.Controls.Add(Me.Label78)
        Me.GroupBox15.Location = New System.Drawing.Point(521, 205)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(258, 47)
        Me.GroupBox15.TabIndex = 153
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Limite (dias) p/ Manifest. na Validação:"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(6, 23)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(80, 13)
        Me.Label77.TabIndex = 131
        Me.Label77.Text = "Oper. Estadual:"
        '
        'txtLimiteDiasManifestValidEstadual
        '
        Me.txtLimiteDiasManifestValidEstadual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLimiteDiasManifestValidEstadual.Location = New System.Drawing.Point(87, 20)
        Me.txtLimiteDiasManifestValidEstadual.MaxLength = 2
        Me.txtLimiteDiasManifestValidEstadual.Name = "txtLimiteDiasManifestValidEstadual"
        Me.txtLimiteDiasManifestValidEstadual.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtLimiteDiasManifestValidEstadual.Size = New System.Drawing.Size(22, 20)
        Me.txtLimiteDiasManifestValidEstadual.TabIndex = 130
        Me.txtLimiteDiasManifestValidEstadual.Text = "99"
        '
        'txtLimiteDiasManifestValidInterEstadual
        '
        Me.txtLimiteDiasManifestValidInterEstadual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLimiteDiasManifestValidInterEstadual.Location = New System.Drawing.Point(187, 20)
        Me.txtLimiteDiasManifestValidInterEstadual.MaxLength = 2
        Me.txtLimiteDiasManifestValidInterEstadual.Name = "txtLimiteDiasManifestValidInterEstadual"
        Me.txtLimiteDiasManifestValidInterEstadual.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtLimiteDiasManifestValidInterEstadual.Size = New System.Drawing.Size(25, 20)
        Me.txtLimiteDiasManifestValidInterEstadual.TabIndex = 132
        Me.txtLimiteDiasManifestValidInterEstadual.Text = "99"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(115, 23)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(71, 13)
        Me.Label78.TabIndex = 133
        Me.Label78.Text = "Interestadual:"
        '
        'ckbRelacionarProdutosNaoCadastrados
        '
        Me.ckbRelacionarProdutosNaoCadastrados.AutoSize = True
        Me.ckbRelacionarProdutosNaoCadastrados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRelacionarProdutosNaoCadastrados.Location = New System.Drawing.Point(9, 422)
        Me.ckbRelacionarProdutosNaoCadastrados.Name = "ckbRelacionarProdutosNaoCadastrados"
        Me.ckbRelacionarProdutosNaoCadastrados.Size = New System.Drawing.Size(537, 17)
        Me.ckbRelacionarProdutosNaoCadastrados.TabIndex = 152
        Me.ckbRelacionarProdutosNaoCadastrados.Text = "Permitir relacionar produtos que não estejam cadastrados (Validação NFe e importaç" & _
            "ão da Produto Emitente)"
        Me.ckbRelacionarProdutosNaoCadastrados.UseVisualStyleBackColor = True
        '
        'ckbImportarNotasBarradasProxDiaUtil
        '
        Me.ckbImportarNotasBarradasProxDiaUtil.AutoSize = True
        Me.ckbImportarNotasBarradasProxDiaUtil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbImportarNotasBarradasProxDiaUtil.Location = New System.Drawing.Point(9, 445)
        Me.ckbImportarNotasBarradasProxDiaUtil.Name = "ckbImportarNotasBarradasProxDiaUtil"
        Me.ckbImportarNotasBarradasProxDiaUtil.Size = New System.Drawing.Size(579, 17)
        Me.ckbImportarNotasBarradasProxDiaUtil.TabIndex = 151
        Me.ckbImportarNotasBarradasProxDiaUtil.Text = "Importar notas de entrada para o primeiro dia da próxima competência quando a com" & _
            "petência atual estiver bloqueada"
        Me.ckbImportarNotasBarradasProxDiaUtil.UseVisualStyleBackColor = True
        '
        'chkIgnoraRegraImportacao
        '
        Me.chkIgnoraRegraImportacao.AutoSize = True
        Me.chkIgnoraRegraImportacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIgnoraRegraImportacao.Location = New System.Drawing.Point(9, 555)
        Me.chkIgnoraRegraImportacao.Name = "chkIgnoraRegraImportacao"
        Me.chkIgnoraRegraImportacao.Size = New System.Drawing.Size(341, 17)
        Me.chkIgnoraRegraImportacao.TabIndex = 149
        Me.chkIgnoraRegraImportacao.Text = "Ignorar Regras de Importação de Entrada na Geração do Cadastro"
        Me.chkIgnoraRegraImportacao.UseVisualStyleBackColor = True
        '
        'chkBloqueiaSemReferenciada
        '
        Me.chkBloqueiaSemReferenciada.AutoSize = True
        Me.chkBloqueiaSemReferenciada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBloqueiaSemReferenciada.Location = New System.Drawing.Point(9, 382)
        Me.chkBloqueiaSemReferenciada.Name = "chkBloqueiaSemReferenciada"
        Me.chkBloqueiaSemReferenciada.Size = New System.Drawing.Size(378, 17)
        Me.chkBloqueiaSemReferenciada.TabIndex = 148
        Me.chkBloqueiaSemReferenciada.Text = "Bloquear Notas c/ CFOPs de operação triangular sem chave referenciada "
        Me.chkBloqueiaSemReferenciada.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtCFOPSubs)
        Me.GroupBox5.Controls.Add(Me.Label73)
        Me.GroupBox5.Controls.Add(Me.txtCFOPIsentasTrib)
        Me.GroupBox5.Controls.Add(Me.Label72)
        Me.GroupBox5.Location = New System.Drawing.Point(521, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(258, 98)
        Me.GroupBox5.TabIndex = 75
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Integração Fiscal"
        '
        'txtCFOPSubs
        '
        Me.txtCFOPSubs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCFOPSubs.Location = New System.Drawing.Point(130, 44)
        Me.txtCFOPSubs.MaxLength = 5
        Me.txtCFOPSubs.Name = "txtCFOPSubs"
        Me.txtCFOPSubs.Size = New System.Drawing.Size(41, 20)
        Me.txtCFOPSubs.TabIndex = 128
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(12, 47)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(112, 13)
        Me.Label73.TabIndex = 127
        Me.Label73.Text = "CFOP Subs. Tributária"
        '
        'txtCFOPIsentasTrib
        '
        Me.txtCFOPIsentasTrib.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCFOPIsentasTrib.Location = New System.Drawing.Point(130, 20)
        Me.txtCFOPIsentasTrib.MaxLength = 5
        Me.txtCFOPIsentasTrib.Name = "txtCFOPIsentasTrib"
        Me.txtCFOPIsentasTrib.Size = New System.Drawing.Size(41, 20)
        Me.txtCFOPIsentasTrib.TabIndex = 126
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(6, 23)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(121, 13)
        Me.Label72.TabIndex = 125
        Me.Label72.Text = "CFOP Tributada/isentas"
        '
        'chkImportarAutomaticoNoErroValidacao
        '
        Me.chkImportarAutomaticoNoErroValidacao.AutoSize = True
        Me.chkImportarAutomaticoNoErroValidacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImportarAutomaticoNoErroValidacao.Location = New System.Drawing.Point(9, 402)
        Me.chkImportarAutomaticoNoErroValidacao.Name = "chkImportarAutomaticoNoErroValidacao"
        Me.chkImportarAutomaticoNoErroValidacao.Size = New System.Drawing.Size(700, 17)
        Me.chkImportarAutomaticoNoErroValidacao.TabIndex = 147
        Me.chkImportarAutomaticoNoErroValidacao.Text = "Tickets em ""Erro de Processamento"" (Dashboard - Validação/Relacionamento) serão i" & _
            "mportados compulsoriamente (válido para NFe Entradas)"
        Me.chkImportarAutomaticoNoErroValidacao.UseVisualStyleBackColor = True
        '
        'cmbRegraConversaoCadProdutosSaida
        '
        Me.cmbRegraConversaoCadProdutosSaida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegraConversaoCadProdutosSaida.FormattingEnabled = True
        Me.cmbRegraConversaoCadProdutosSaida.Location = New System.Drawing.Point(445, 529)
        Me.cmbRegraConversaoCadProdutosSaida.Name = "cmbRegraConversaoCadProdutosSaida"
        Me.cmbRegraConversaoCadProdutosSaida.Size = New System.Drawing.Size(252, 21)
        Me.cmbRegraConversaoCadProdutosSaida.TabIndex = 146
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(445, 512)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(159, 14)
        Me.Label102.TabIndex = 145
        Me.Label102.Text = "Regras de importação Saídas:"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkBloqueiaProdutorRural
        '
        Me.chkBloqueiaProdutorRural.AutoSize = True
        Me.chkBloqueiaProdutorRural.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBloqueiaProdutorRural.Location = New System.Drawing.Point(9, 362)
        Me.chkBloqueiaProdutorRural.Name = "chkBloqueiaProdutorRural"
        Me.chkBloqueiaProdutorRural.Size = New System.Drawing.Size(411, 17)
        Me.chkBloqueiaProdutorRural.TabIndex = 144
        Me.chkBloqueiaProdutorRural.Text = "Encaminhar notas de Produtor Rural para o Status X ( Na subida do arquivo XML)"
        Me.chkBloqueiaProdutorRural.UseVisualStyleBackColor = True
        '
        'chkBloqueiaSemGNRE
        '
        Me.chkBloqueiaSemGNRE.AutoSize = True
        Me.chkBloqueiaSemGNRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBloqueiaSemGNRE.Location = New System.Drawing.Point(9, 342)
        Me.chkBloqueiaSemGNRE.Name = "chkBloqueiaSemGNRE"
        Me.chkBloqueiaSemGNRE.Size = New System.Drawing.Size(214, 17)
        Me.chkBloqueiaSemGNRE.TabIndex = 143
        Me.chkBloqueiaSemGNRE.Text = "Bloquear notas sem lançamento GNRE "
        Me.chkBloqueiaSemGNRE.UseVisualStyleBackColor = True
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(209, 205)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(131, 13)
        Me.Label81.TabIndex = 135
        Me.Label81.Text = "Validação X Manifestação"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbValidacaoManifestacao
        '
        Me.cmbValidacaoManifestacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbValidacaoManifestacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbValidacaoManifestacao.FormattingEnabled = True
        Me.cmbValidacaoManifestacao.Location = New System.Drawing.Point(212, 224)
        Me.cmbValidacaoManifestacao.Name = "cmbValidacaoManifestacao"
        Me.cmbValidacaoManifestacao.Size = New System.Drawing.Size(281, 21)
        Me.cmbValidacaoManifestacao.TabIndex = 134
        '
        'chkObrigatorioValidarDuplicata
        '
        Me.chkObrigatorioValidarDuplicata.AutoSize = True
        Me.chkObrigatorioValidarDuplicata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkObrigatorioValidarDuplicata.Location = New System.Drawing.Point(9, 322)
        Me.chkObrigatorioValidarDuplicata.Name = "chkObrigatorioValidarDuplicata"
        Me.chkObrigatorioValidarDuplicata.Size = New System.Drawing.Size(162, 17)
        Me.chkObrigatorioValidarDuplicata.TabIndex = 128
        Me.chkObrigatorioValidarDuplicata.Text = "Obrigatório validar duplicatas"
        Me.chkObrigatorioValidarDuplicata.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Gray
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label65.Location = New System.Drawing.Point(6, 107)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(773, 20)
        Me.Label65.TabIndex = 126
        Me.Label65.Text = "Caixa de Entrada Referencial para Sincronização de Produtos Fornecedor Relacionad" & _
            "os (SPED)"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkFlagCod9999
        '
        Me.chkFlagCod9999.AutoSize = True
        Me.chkFlagCod9999.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFlagCod9999.Location = New System.Drawing.Point(9, 282)
        Me.chkFlagCod9999.Name = "chkFlagCod9999"
        Me.chkFlagCod9999.Size = New System.Drawing.Size(218, 17)
        Me.chkFlagCod9999.TabIndex = 125
        Me.chkFlagCod9999.Text = "Não utilizar códigos genéricos (9999....)  "
        Me.chkFlagCod9999.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Gray
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label64.Location = New System.Drawing.Point(6, 182)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(773, 20)
        Me.Label64.TabIndex = 124
        Me.Label64.Text = "Regras na Validação - NF-e Entradas"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbRegraConversaoCadProdutos
        '
        Me.cmbRegraConversaoCadProdutos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegraConversaoCadProdutos.FormattingEnabled = True
        Me.cmbRegraConversaoCadProdutos.Location = New System.Drawing.Point(3, 529)
        Me.cmbRegraConversaoCadProdutos.Name = "cmbRegraConversaoCadProdutos"
        Me.cmbRegraConversaoCadProdutos.Size = New System.Drawing.Size(400, 21)
        Me.cmbRegraConversaoCadProdutos.TabIndex = 77
        '
        'lblRegraConversaoCadProdutos
        '
        Me.lblRegraConversaoCadProdutos.Location = New System.Drawing.Point(0, 512)
        Me.lblRegraConversaoCadProdutos.Name = "lblRegraConversaoCadProdutos"
        Me.lblRegraConversaoCadProdutos.Size = New System.Drawing.Size(403, 14)
        Me.lblRegraConversaoCadProdutos.TabIndex = 76
        Me.lblRegraConversaoCadProdutos.Text = "Regras de importação Entradas:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblRegraConversaoCadProdutos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(6, 128)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(144, 19)
        Me.Label63.TabIndex = 123
        Me.Label63.Text = "Informação/conteúdo atual"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkObrigatorioProdutoValidacao
        '
        Me.chkObrigatorioProdutoValidacao.AutoSize = True
        Me.chkObrigatorioProdutoValidacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkObrigatorioProdutoValidacao.Location = New System.Drawing.Point(9, 262)
        Me.chkObrigatorioProdutoValidacao.Name = "chkObrigatorioProdutoValidacao"
        Me.chkObrigatorioProdutoValidacao.Size = New System.Drawing.Size(241, 17)
        Me.chkObrigatorioProdutoValidacao.TabIndex = 121
        Me.chkObrigatorioProdutoValidacao.Text = "Obrigatório Relacionar Produtos na Validação"
        Me.chkObrigatorioProdutoValidacao.UseVisualStyleBackColor = True
        '
        'chkObrigatorioDigitarDataApuracao
        '
        Me.chkObrigatorioDigitarDataApuracao.AutoSize = True
        Me.chkObrigatorioDigitarDataApuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkObrigatorioDigitarDataApuracao.Location = New System.Drawing.Point(9, 302)
        Me.chkObrigatorioDigitarDataApuracao.Name = "chkObrigatorioDigitarDataApuracao"
        Me.chkObrigatorioDigitarDataApuracao.Size = New System.Drawing.Size(225, 17)
        Me.chkObrigatorioDigitarDataApuracao.TabIndex = 120
        Me.chkObrigatorioDigitarDataApuracao.Text = "Obrigatório Digitar Data Entrada Apuração"
        Me.chkObrigatorioDigitarDataApuracao.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(208, 128)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(107, 19)
        Me.Label58.TabIndex = 110
        Me.Label58.Text = "Conteúdo anterior"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft

    End Sub

End Class
