Partial Class frmNF

    ' InitializeComponentPart2 of the designer is lost. This one lays out what the designer's other
    ' parts create and nothing lays out: the identification tab, the items grid and the groups of
    ' the totals tab. The captions of the labels were lost with it; those labels stay unplaced.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.tabIdentificacao.Controls.Add(Me.GroupBox6)
        Me.tabIdentificacao.Controls.Add(Me.GroupBox9)
        Me.tabIdentificacao.Controls.Add(Me.GroupBox7)
        Me.tabIdentificacao.Controls.Add(Me.GroupBox5)
        Me.tabIdentificacao.Controls.Add(Me.GroupBox4)
        Me.tabIdentificacao.Location = New System.Drawing.Point(4, 22)
        Me.tabIdentificacao.Name = "tabIdentificacao"
        Me.tabIdentificacao.Size = New System.Drawing.Size(1051, 354)
        Me.tabIdentificacao.TabIndex = 0
        Me.tabIdentificacao.Text = "Identificação"
        Me.tabIdentificacao.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.cmbIndFinal)
        Me.GroupBox29.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(250, 45)
        Me.GroupBox29.TabIndex = 0
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = ""
        '
        'cmbIndFinal
        '
        Me.cmbIndFinal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndFinal.Location = New System.Drawing.Point(6, 16)
        Me.cmbIndFinal.Name = "cmbIndFinal"
        Me.cmbIndFinal.Size = New System.Drawing.Size(238, 21)
        Me.cmbIndFinal.TabIndex = 0
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.cmbIndPres)
        Me.GroupBox24.Location = New System.Drawing.Point(260, 5)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(250, 45)
        Me.GroupBox24.TabIndex = 1
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = ""
        '
        'cmbIndPres
        '
        Me.cmbIndPres.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndPres.Location = New System.Drawing.Point(6, 16)
        Me.cmbIndPres.Name = "cmbIndPres"
        Me.cmbIndPres.Size = New System.Drawing.Size(238, 21)
        Me.cmbIndPres.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbFinalidadeNFE)
        Me.GroupBox3.Location = New System.Drawing.Point(515, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(250, 45)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ""
        '
        'cmbFinalidadeNFE
        '
        Me.cmbFinalidadeNFE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFinalidadeNFE.Location = New System.Drawing.Point(6, 16)
        Me.cmbFinalidadeNFE.Name = "cmbFinalidadeNFE"
        Me.cmbFinalidadeNFE.Size = New System.Drawing.Size(238, 21)
        Me.cmbFinalidadeNFE.TabIndex = 0
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.txtRazaoSocial)
        Me.GroupBox18.Controls.Add(Me.txtCnpjCpf)
        Me.GroupBox18.Controls.Add(Me.txtIE)
        Me.GroupBox18.Controls.Add(Me.txtIESubst)
        Me.GroupBox18.Controls.Add(Me.txtEndereco)
        Me.GroupBox18.Controls.Add(Me.txtNro)
        Me.GroupBox18.Controls.Add(Me.txtComplemento)
        Me.GroupBox18.Controls.Add(Me.txtBairro)
        Me.GroupBox18.Controls.Add(Me.txtCep)
        Me.GroupBox18.Controls.Add(Me.txtCidade)
        Me.GroupBox18.Controls.Add(Me.txtCodigoCidade)
        Me.GroupBox18.Controls.Add(Me.cmbUF)
        Me.GroupBox18.Controls.Add(Me.txtPais)
        Me.GroupBox18.Controls.Add(Me.txtCodigoPais)
        Me.GroupBox18.Controls.Add(Me.txtTelefone)
        Me.GroupBox18.Controls.Add(Me.txtSuframa)
        Me.GroupBox18.Controls.Add(Me.txtSituacaoContribuinteNaSefaz)
        Me.GroupBox18.Controls.Add(Me.txtIndicadorCredenciamentoNFE)
        Me.GroupBox18.Controls.Add(Me.chkIPInoICMS)
        Me.GroupBox18.Location = New System.Drawing.Point(5, 52)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(760, 150)
        Me.GroupBox18.TabIndex = 3
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Destinatário / Remetente"
        '
        'txtRazaoSocial
        '
        Me.txtRazaoSocial.ReadOnly = True
        Me.txtRazaoSocial.Location = New System.Drawing.Point(6, 16)
        Me.txtRazaoSocial.Name = "txtRazaoSocial"
        Me.txtRazaoSocial.Size = New System.Drawing.Size(180, 21)
        Me.txtRazaoSocial.TabIndex = 0
        '
        'txtCnpjCpf
        '
        Me.txtCnpjCpf.ReadOnly = True
        Me.txtCnpjCpf.Location = New System.Drawing.Point(194, 16)
        Me.txtCnpjCpf.Name = "txtCnpjCpf"
        Me.txtCnpjCpf.Size = New System.Drawing.Size(180, 21)
        Me.txtCnpjCpf.TabIndex = 1
        '
        'txtIE
        '
        Me.txtIE.ReadOnly = True
        Me.txtIE.Location = New System.Drawing.Point(382, 16)
        Me.txtIE.Name = "txtIE"
        Me.txtIE.Size = New System.Drawing.Size(180, 21)
        Me.txtIE.TabIndex = 2
        '
        'txtIESubst
        '
        Me.txtIESubst.ReadOnly = True
        Me.txtIESubst.Location = New System.Drawing.Point(570, 16)
        Me.txtIESubst.Name = "txtIESubst"
        Me.txtIESubst.Size = New System.Drawing.Size(180, 21)
        Me.txtIESubst.TabIndex = 3
        '
        'txtEndereco
        '
        Me.txtEndereco.ReadOnly = True
        Me.txtEndereco.Location = New System.Drawing.Point(6, 42)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(180, 21)
        Me.txtEndereco.TabIndex = 4
        '
        'txtNro
        '
        Me.txtNro.ReadOnly = True
        Me.txtNro.Location = New System.Drawing.Point(194, 42)
        Me.txtNro.Name = "txtNro"
        Me.txtNro.Size = New System.Drawing.Size(180, 21)
        Me.txtNro.TabIndex = 5
        '
        'txtComplemento
        '
        Me.txtComplemento.ReadOnly = True
        Me.txtComplemento.Location = New System.Drawing.Point(382, 42)
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.Size = New System.Drawing.Size(180, 21)
        Me.txtComplemento.TabIndex = 6
        '
        'txtBairro
        '
        Me.txtBairro.ReadOnly = True
        Me.txtBairro.Location = New System.Drawing.Point(570, 42)
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.Size = New System.Drawing.Size(180, 21)
        Me.txtBairro.TabIndex = 7
        '
        'txtCep
        '
        Me.txtCep.ReadOnly = True
        Me.txtCep.Location = New System.Drawing.Point(6, 68)
        Me.txtCep.Name = "txtCep"
        Me.txtCep.Size = New System.Drawing.Size(180, 21)
        Me.txtCep.TabIndex = 8
        '
        'txtCidade
        '
        Me.txtCidade.ReadOnly = True
        Me.txtCidade.Location = New System.Drawing.Point(194, 68)
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.Size = New System.Drawing.Size(180, 21)
        Me.txtCidade.TabIndex = 9
        '
        'txtCodigoCidade
        '
        Me.txtCodigoCidade.ReadOnly = True
        Me.txtCodigoCidade.Location = New System.Drawing.Point(382, 68)
        Me.txtCodigoCidade.Name = "txtCodigoCidade"
        Me.txtCodigoCidade.Size = New System.Drawing.Size(180, 21)
        Me.txtCodigoCidade.TabIndex = 10
        '
        'cmbUF
        '
        Me.cmbUF.Location = New System.Drawing.Point(570, 68)
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(180, 21)
        Me.cmbUF.TabIndex = 11
        '
        'txtPais
        '
        Me.txtPais.ReadOnly = True
        Me.txtPais.Location = New System.Drawing.Point(6, 94)
        Me.txtPais.Name = "txtPais"
        Me.txtPais.Size = New System.Drawing.Size(180, 21)
        Me.txtPais.TabIndex = 12
        '
        'txtCodigoPais
        '
        Me.txtCodigoPais.ReadOnly = True
        Me.txtCodigoPais.Location = New System.Drawing.Point(194, 94)
        Me.txtCodigoPais.Name = "txtCodigoPais"
        Me.txtCodigoPais.Size = New System.Drawing.Size(180, 21)
        Me.txtCodigoPais.TabIndex = 13
        '
        'txtTelefone
        '
        Me.txtTelefone.ReadOnly = True
        Me.txtTelefone.Location = New System.Drawing.Point(382, 94)
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(180, 21)
        Me.txtTelefone.TabIndex = 14
        '
        'txtSuframa
        '
        Me.txtSuframa.ReadOnly = True
        Me.txtSuframa.Location = New System.Drawing.Point(570, 94)
        Me.txtSuframa.Name = "txtSuframa"
        Me.txtSuframa.Size = New System.Drawing.Size(180, 21)
        Me.txtSuframa.TabIndex = 15
        '
        'txtSituacaoContribuinteNaSefaz
        '
        Me.txtSituacaoContribuinteNaSefaz.ReadOnly = True
        Me.txtSituacaoContribuinteNaSefaz.Location = New System.Drawing.Point(6, 120)
        Me.txtSituacaoContribuinteNaSefaz.Name = "txtSituacaoContribuinteNaSefaz"
        Me.txtSituacaoContribuinteNaSefaz.Size = New System.Drawing.Size(180, 21)
        Me.txtSituacaoContribuinteNaSefaz.TabIndex = 16
        '
        'txtIndicadorCredenciamentoNFE
        '
        Me.txtIndicadorCredenciamentoNFE.ReadOnly = True
        Me.txtIndicadorCredenciamentoNFE.Location = New System.Drawing.Point(194, 120)
        Me.txtIndicadorCredenciamentoNFE.Name = "txtIndicadorCredenciamentoNFE"
        Me.txtIndicadorCredenciamentoNFE.Size = New System.Drawing.Size(180, 21)
        Me.txtIndicadorCredenciamentoNFE.TabIndex = 17
        '
        'chkIPInoICMS
        '
        Me.chkIPInoICMS.Location = New System.Drawing.Point(382, 120)
        Me.chkIPInoICMS.Name = "chkIPInoICMS"
        Me.chkIPInoICMS.Size = New System.Drawing.Size(180, 17)
        Me.chkIPInoICMS.TabIndex = 18
        Me.chkIPInoICMS.Text = "IPI no ICMS"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtNaturezaOperacao)
        Me.GroupBox6.Location = New System.Drawing.Point(5, 205)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(760, 45)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Natureza da Operação"
        '
        'txtNaturezaOperacao
        '
        Me.txtNaturezaOperacao.ReadOnly = True
        Me.txtNaturezaOperacao.Location = New System.Drawing.Point(6, 16)
        Me.txtNaturezaOperacao.Name = "txtNaturezaOperacao"
        Me.txtNaturezaOperacao.Size = New System.Drawing.Size(746, 20)
        Me.txtNaturezaOperacao.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GroupBox25)
        Me.GroupBox9.Controls.Add(Me.txtNumeroNFE)
        Me.GroupBox9.Controls.Add(Me.txtSerie)
        Me.GroupBox9.Controls.Add(Me.txtNumero)
        Me.GroupBox9.Controls.Add(Me.txtDataEmissao)
        Me.GroupBox9.Controls.Add(Me.txtMotivoCancelamento)
        Me.GroupBox9.Location = New System.Drawing.Point(5, 252)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(760, 98)
        Me.GroupBox9.TabIndex = 5
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Nota Fiscal"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.optN)
        Me.GroupBox25.Controls.Add(Me.optC)
        Me.GroupBox25.Controls.Add(Me.optR)
        Me.GroupBox25.Controls.Add(Me.optI)
        Me.GroupBox25.Location = New System.Drawing.Point(6, 14)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(200, 40)
        Me.GroupBox25.TabIndex = 0
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = ""
        '
        'optN
        '
        Me.optN.Location = New System.Drawing.Point(6, 15)
        Me.optN.Name = "optN"
        Me.optN.Size = New System.Drawing.Size(44, 17)
        Me.optN.TabIndex = 0
        Me.optN.Text = "N"
        '
        'optC
        '
        Me.optC.Location = New System.Drawing.Point(54, 15)
        Me.optC.Name = "optC"
        Me.optC.Size = New System.Drawing.Size(44, 17)
        Me.optC.TabIndex = 1
        Me.optC.Text = "C"
        '
        'optR
        '
        Me.optR.Location = New System.Drawing.Point(102, 15)
        Me.optR.Name = "optR"
        Me.optR.Size = New System.Drawing.Size(44, 17)
        Me.optR.TabIndex = 2
        Me.optR.Text = "R"
        '
        'optI
        '
        Me.optI.Location = New System.Drawing.Point(150, 15)
        Me.optI.Name = "optI"
        Me.optI.Size = New System.Drawing.Size(44, 17)
        Me.optI.TabIndex = 3
        Me.optI.Text = "I"
        '
        'txtNumeroNFE
        '
        Me.txtNumeroNFE.ReadOnly = True
        Me.txtNumeroNFE.Location = New System.Drawing.Point(212, 30)
        Me.txtNumeroNFE.Name = "txtNumeroNFE"
        Me.txtNumeroNFE.Size = New System.Drawing.Size(180, 20)
        Me.txtNumeroNFE.TabIndex = 1
        '
        'txtSerie
        '
        Me.txtSerie.ReadOnly = True
        Me.txtSerie.Location = New System.Drawing.Point(398, 30)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(60, 20)
        Me.txtSerie.TabIndex = 2
        '
        'txtNumero
        '
        Me.txtNumero.ReadOnly = True
        Me.txtNumero.Location = New System.Drawing.Point(464, 30)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(120, 20)
        Me.txtNumero.TabIndex = 3
        '
        'txtDataEmissao
        '
        Me.txtDataEmissao.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtDataEmissao.Location = New System.Drawing.Point(590, 30)
        Me.txtDataEmissao.Name = "txtDataEmissao"
        Me.txtDataEmissao.Size = New System.Drawing.Size(160, 20)
        Me.txtDataEmissao.TabIndex = 4
        '
        'txtMotivoCancelamento
        '
        Me.txtMotivoCancelamento.ReadOnly = True
        Me.txtMotivoCancelamento.Location = New System.Drawing.Point(6, 60)
        Me.txtMotivoCancelamento.Name = "txtMotivoCancelamento"
        Me.txtMotivoCancelamento.Size = New System.Drawing.Size(746, 20)
        Me.txtMotivoCancelamento.TabIndex = 5
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.optAvista)
        Me.GroupBox7.Controls.Add(Me.optPrazo)
        Me.GroupBox7.Controls.Add(Me.optOutros)
        Me.GroupBox7.Controls.Add(Me.txtCondicaoPagto)
        Me.GroupBox7.Location = New System.Drawing.Point(770, 5)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(275, 70)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Condição de Pagamento"
        '
        'optAvista
        '
        Me.optAvista.Location = New System.Drawing.Point(6, 16)
        Me.optAvista.Name = "optAvista"
        Me.optAvista.Size = New System.Drawing.Size(80, 17)
        Me.optAvista.TabIndex = 0
        Me.optAvista.Text = "À Vista"
        '
        'optPrazo
        '
        Me.optPrazo.Location = New System.Drawing.Point(91, 16)
        Me.optPrazo.Name = "optPrazo"
        Me.optPrazo.Size = New System.Drawing.Size(80, 17)
        Me.optPrazo.TabIndex = 1
        Me.optPrazo.Text = "A Prazo"
        '
        'optOutros
        '
        Me.optOutros.Location = New System.Drawing.Point(176, 16)
        Me.optOutros.Name = "optOutros"
        Me.optOutros.Size = New System.Drawing.Size(80, 17)
        Me.optOutros.TabIndex = 2
        Me.optOutros.Text = "Outros"
        '
        'txtCondicaoPagto
        '
        Me.txtCondicaoPagto.ReadOnly = True
        Me.txtCondicaoPagto.Location = New System.Drawing.Point(6, 40)
        Me.txtCondicaoPagto.Name = "txtCondicaoPagto"
        Me.txtCondicaoPagto.Size = New System.Drawing.Size(262, 20)
        Me.txtCondicaoPagto.TabIndex = 3
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmbCFOP)
        Me.GroupBox5.Location = New System.Drawing.Point(770, 78)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(275, 45)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "CFOP"
        '
        'cmbCFOP
        '
        Me.cmbCFOP.Location = New System.Drawing.Point(6, 16)
        Me.cmbCFOP.Name = "cmbCFOP"
        Me.cmbCFOP.Size = New System.Drawing.Size(262, 21)
        Me.cmbCFOP.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.optE)
        Me.GroupBox4.Controls.Add(Me.optS)
        Me.GroupBox4.Controls.Add(Me.lblDataEntradaSaida)
        Me.GroupBox4.Controls.Add(Me.txtDataEntradaSaida)
        Me.GroupBox4.Location = New System.Drawing.Point(770, 126)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(275, 70)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = ""
        '
        'optE
        '
        Me.optE.Location = New System.Drawing.Point(6, 16)
        Me.optE.Name = "optE"
        Me.optE.Size = New System.Drawing.Size(80, 17)
        Me.optE.TabIndex = 0
        Me.optE.Text = "Entrada"
        '
        'optS
        '
        Me.optS.Location = New System.Drawing.Point(90, 16)
        Me.optS.Name = "optS"
        Me.optS.Size = New System.Drawing.Size(80, 17)
        Me.optS.TabIndex = 1
        Me.optS.Text = "Saída"
        '
        'lblDataEntradaSaida
        '
        Me.lblDataEntradaSaida.AutoSize = True
        Me.lblDataEntradaSaida.Location = New System.Drawing.Point(6, 43)
        Me.lblDataEntradaSaida.Name = "lblDataEntradaSaida"
        Me.lblDataEntradaSaida.Size = New System.Drawing.Size(120, 13)
        Me.lblDataEntradaSaida.TabIndex = 2
        Me.lblDataEntradaSaida.Text = "Data Entrada/Saída"
        '
        'txtDataEntradaSaida
        '
        Me.txtDataEntradaSaida.Mask = "00/00/0000"
        Me.txtDataEntradaSaida.Location = New System.Drawing.Point(130, 40)
        Me.txtDataEntradaSaida.Name = "txtDataEntradaSaida"
        Me.txtDataEntradaSaida.Size = New System.Drawing.Size(100, 20)
        Me.txtDataEntradaSaida.TabIndex = 3
        '
        'tabItens
        '
        Me.tabItens.Controls.Add(Me.DataGridItens)
        Me.tabItens.Location = New System.Drawing.Point(4, 22)
        Me.tabItens.Name = "tabItens"
        Me.tabItens.Size = New System.Drawing.Size(1051, 354)
        Me.tabItens.TabIndex = 1
        Me.tabItens.Text = "Itens"
        Me.tabItens.UseVisualStyleBackColor = True
        '
        'DataGridItens
        '
        Me.DataGridItens.AllowUserToAddRows = False
        Me.DataGridItens.AllowUserToDeleteRows = False
        Me.DataGridItens.ReadOnly = True
        Me.DataGridItens.Location = New System.Drawing.Point(3, 3)
        Me.DataGridItens.Name = "DataGridItens"
        Me.DataGridItens.Size = New System.Drawing.Size(1045, 348)
        Me.DataGridItens.TabIndex = 0
        '
        'tabTotais
        '
        Me.tabTotais.Controls.Add(Me.GroupBox13)
        Me.tabTotais.Controls.Add(Me.GroupBox14)
        Me.tabTotais.Controls.Add(Me.GroupBox8)
        Me.tabTotais.Controls.Add(Me.GroupBox15)
        Me.tabTotais.Controls.Add(Me.frmSuframa)
        Me.tabTotais.Controls.Add(Me.GroupBox16)
        Me.tabTotais.Controls.Add(Me.GroupBox23)
        Me.tabTotais.Controls.Add(Me.GroupBox26)
        Me.tabTotais.Controls.Add(Me.txtvTotTrib)
        Me.tabTotais.Location = New System.Drawing.Point(4, 22)
        Me.tabTotais.Name = "tabTotais"
        Me.tabTotais.Size = New System.Drawing.Size(1051, 354)
        Me.tabTotais.TabIndex = 2
        Me.tabTotais.Text = "Totais"
        Me.tabTotais.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.txtTotalValorBaseII)
        Me.GroupBox23.Controls.Add(Me.txtTotalValorII)
        Me.GroupBox23.Controls.Add(Me.txtTotalValorIOFII)
        Me.GroupBox23.Controls.Add(Me.txtTotalValorDespAdu)
        Me.GroupBox23.Controls.Add(Me.Label87)
        Me.GroupBox23.Controls.Add(Me.Label88)
        Me.GroupBox23.Controls.Add(Me.Label89)
        Me.GroupBox23.Controls.Add(Me.Label91)
        Me.GroupBox23.Location = New System.Drawing.Point(380, 210)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(380, 90)
        Me.GroupBox23.TabIndex = 146
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Importação"
        '
        'txtTotalValorDespAdu
        '
        Me.txtTotalValorDespAdu.ReadOnly = True
        Me.txtTotalValorDespAdu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalValorDespAdu.Location = New System.Drawing.Point(100, 37)
        Me.txtTotalValorDespAdu.Name = "txtTotalValorDespAdu"
        Me.txtTotalValorDespAdu.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalValorDespAdu.TabIndex = 131
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.txtValorTotal)
        Me.GroupBox26.Location = New System.Drawing.Point(765, 210)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(225, 45)
        Me.GroupBox26.TabIndex = 147
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Valor Total da Nota"
        '
        'txtValorTotal
        '
        Me.txtValorTotal.ReadOnly = True
        Me.txtValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValorTotal.Location = New System.Drawing.Point(6, 16)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.Size = New System.Drawing.Size(212, 20)
        Me.txtValorTotal.TabIndex = 0
        '
        'txtvTotTrib
        '
        Me.txtvTotTrib.ReadOnly = True
        Me.txtvTotTrib.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtvTotTrib.Location = New System.Drawing.Point(765, 265)
        Me.txtvTotTrib.Name = "txtvTotTrib"
        Me.txtvTotTrib.Size = New System.Drawing.Size(225, 20)
        Me.txtvTotTrib.TabIndex = 148
    End Sub

End Class
