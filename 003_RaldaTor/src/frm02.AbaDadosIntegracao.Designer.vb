Partial Class frm02
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtCaixaEntradaBaseRelacionaProdutoOld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaixaEntradaBaseRelacionaProdutoOld.Location = New System.Drawing.Point(211, 150)
        Me.txtCaixaEntradaBaseRelacionaProdutoOld.MaxLength = 14
        Me.txtCaixaEntradaBaseRelacionaProdutoOld.Name = "txtCaixaEntradaBaseRelacionaProdutoOld"
        Me.txtCaixaEntradaBaseRelacionaProdutoOld.ReadOnly = True
        Me.txtCaixaEntradaBaseRelacionaProdutoOld.Size = New System.Drawing.Size(105, 20)
        Me.txtCaixaEntradaBaseRelacionaProdutoOld.TabIndex = 109
        Me.txtCaixaEntradaBaseRelacionaProdutoOld.Text = "99999999999999"
        '
        'cmbDefaulUsoNFEntrada
        '
        Me.cmbDefaulUsoNFEntrada.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDefaulUsoNFEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDefaulUsoNFEntrada.FormattingEnabled = True
        Me.cmbDefaulUsoNFEntrada.Location = New System.Drawing.Point(9, 224)
        Me.cmbDefaulUsoNFEntrada.Name = "cmbDefaulUsoNFEntrada"
        Me.cmbDefaulUsoNFEntrada.Size = New System.Drawing.Size(166, 21)
        Me.cmbDefaulUsoNFEntrada.TabIndex = 108
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(6, 205)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(73, 13)
        Me.Label38.TabIndex = 107
        Me.Label38.Text = "Aplic. Default:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grtpNomeRegraConversao
        '
        Me.grtpNomeRegraConversao.Controls.Add(Me.btnCopiaRegraDePara)
        Me.grtpNomeRegraConversao.Controls.Add(Me.txtAliqCOFINSDefault)
        Me.grtpNomeRegraConversao.Controls.Add(Me.Label57)
        Me.grtpNomeRegraConversao.Controls.Add(Me.Label56)
        Me.grtpNomeRegraConversao.Controls.Add(Me.txtAliqPISDefault)
        Me.grtpNomeRegraConversao.Controls.Add(Me.cmbNomeRegraConversaoPISCOFINS)
        Me.grtpNomeRegraConversao.Controls.Add(Me.Label54)
        Me.grtpNomeRegraConversao.Controls.Add(Me.cmbNomeRegraConversaoIPI)
        Me.grtpNomeRegraConversao.Controls.Add(Me.Label53)
        Me.grtpNomeRegraConversao.Controls.Add(Me.cmbNomeRegraConversaoICMS)
        Me.grtpNomeRegraConversao.Controls.Add(Me.Label52)
        Me.grtpNomeRegraConversao.Location = New System.Drawing.Point(9, 578)
        Me.grtpNomeRegraConversao.Name = "grtpNomeRegraConversao"
        Me.grtpNomeRegraConversao.Size = New System.Drawing.Size(770, 79)
        Me.grtpNomeRegraConversao.TabIndex = 106
        Me.grtpNomeRegraConversao.TabStop = False
        Me.grtpNomeRegraConversao.Text = "Nome da regra para conversão Sintegra"
        '
        'btnCopiaRegraDePara
        '
        Me.btnCopiaRegraDePara.Image = My.Resources.Resources.CopyHS
        Me.btnCopiaRegraDePara.Location = New System.Drawing.Point(493, 29)
        Me.btnCopiaRegraDePara.Name = "btnCopiaRegraDePara"
        Me.btnCopiaRegraDePara.Size = New System.Drawing.Size(135, 35)
        Me.btnCopiaRegraDePara.TabIndex = 137
        Me.btnCopiaRegraDePara.Text = " Copiar Regra De/Para"
        Me.btnCopiaRegraDePara.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCopiaRegraDePara.UseVisualStyleBackColor = True
        '
        'txtAliqCOFINSDefault
        '
        Me.txtAliqCOFINSDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqCOFINSDefault.Location = New System.Drawing.Point(694, 37)
        Me.txtAliqCOFINSDefault.MaxLength = 5
        Me.txtAliqCOFINSDefault.Name = "txtAliqCOFINSDefault"
        Me.txtAliqCOFINSDefault.Size = New System.Drawing.Size(54, 20)
        Me.txtAliqCOFINSDefault.TabIndex = 130
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(691, 22)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(57, 13)
        Me.Label57.TabIndex = 129
        Me.Label57.Text = "% COFINS"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(635, 22)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(35, 13)
        Me.Label56.TabIndex = 128
        Me.Label56.Text = "% PIS"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAliqPISDefault
        '
        Me.txtAliqPISDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqPISDefault.Location = New System.Drawing.Point(634, 37)
        Me.txtAliqPISDefault.MaxLength = 5
        Me.txtAliqPISDefault.Name = "txtAliqPISDefault"
        Me.txtAliqPISDefault.Size = New System.Drawing.Size(54, 20)
        Me.txtAliqPISDefault.TabIndex = 127
        '
        'cmbNomeRegraConversaoPISCOFINS
        '
        Me.cmbNomeRegraConversaoPISCOFINS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNomeRegraConversaoPISCOFINS.FormattingEnabled = True
        Me.cmbNomeRegraConversaoPISCOFINS.Location = New System.Drawing.Point(334, 38)
        Me.cmbNomeRegraConversaoPISCOFINS.Name = "cmbNomeRegraConversaoPISCOFINS"
        Me.cmbNomeRegraConversaoPISCOFINS.Size = New System.Drawing.Size(150, 21)
        Me.cmbNomeRegraConversaoPISCOFINS.TabIndex = 74
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(331, 22)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(69, 17)
        Me.Label54.TabIndex = 75
        Me.Label54.Text = "PIS/COFINS:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNomeRegraConversaoIPI
        '
        Me.cmbNomeRegraConversaoIPI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNomeRegraConversaoIPI.FormattingEnabled = True
        Me.cmbNomeRegraConversaoIPI.Location = New System.Drawing.Point(171, 38)
        Me.cmbNomeRegraConversaoIPI.Name = "cmbNomeRegraConversaoIPI"
        Me.cmbNomeRegraConversaoIPI.Size = New System.Drawing.Size(150, 21)
        Me.cmbNomeRegraConversaoIPI.TabIndex = 72
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(168, 19)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(26, 19)
        Me.Label53.TabIndex = 73
        Me.Label53.Text = "IPI"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNomeRegraConversaoICMS
        '
        Me.cmbNomeRegraConversaoICMS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNomeRegraConversaoICMS.FormattingEnabled = True
        Me.cmbNomeRegraConversaoICMS.Location = New System.Drawing.Point(9, 37)
        Me.cmbNomeRegraConversaoICMS.Name = "cmbNomeRegraConversaoICMS"
        Me.cmbNomeRegraConversaoICMS.Size = New System.Drawing.Size(150, 21)
        Me.cmbNomeRegraConversaoICMS.TabIndex = 70
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(6, 19)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(38, 19)
        Me.Label52.TabIndex = 71
        Me.Label52.Text = "ICMS"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCaixaEntradaBaseRelacionaProduto
        '
        Me.txtCaixaEntradaBaseRelacionaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaixaEntradaBaseRelacionaProduto.Location = New System.Drawing.Point(9, 150)
        Me.txtCaixaEntradaBaseRelacionaProduto.MaxLength = 14
        Me.txtCaixaEntradaBaseRelacionaProduto.Name = "txtCaixaEntradaBaseRelacionaProduto"
        Me.txtCaixaEntradaBaseRelacionaProduto.ReadOnly = True
        Me.txtCaixaEntradaBaseRelacionaProduto.Size = New System.Drawing.Size(138, 20)
        Me.txtCaixaEntradaBaseRelacionaProduto.TabIndex = 105
        Me.txtCaixaEntradaBaseRelacionaProduto.Text = "99999999999999"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtSerieRPS)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtInscricaoMunicipal)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtCodigoServicoISS)
        Me.GroupBox2.Location = New System.Drawing.Point(264, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(251, 98)
        Me.GroupBox2.TabIndex = 70
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados Prefeitura ( Serviços )"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 72)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(101, 15)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "Série do RPS"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSerieRPS
        '
        Me.txtSerieRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerieRPS.Location = New System.Drawing.Point(113, 70)
        Me.txtSerieRPS.MaxLength = 5
        Me.txtSerieRPS.Name = "txtSerieRPS"
        Me.txtSerieRPS.Size = New System.Drawing.Size(84, 20)
        Me.txtSerieRPS.TabIndex = 37
        Me.txtSerieRPS.Text = "99999"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(102, 13)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "Inscrição Municipal"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInscricaoMunicipal
        '
        Me.txtInscricaoMunicipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInscricaoMunicipal.Location = New System.Drawing.Point(113, 44)
        Me.txtInscricaoMunicipal.MaxLength = 13
        Me.txtInscricaoMunicipal.Name = "txtInscricaoMunicipal"
        Me.txtInscricaoMunicipal.Size = New System.Drawing.Size(84, 20)
        Me.txtInscricaoMunicipal.TabIndex = 35
        Me.txtInscricaoMunicipal.Text = "9999999X"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(102, 13)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "Codigo Serviço ISS"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigoServicoISS
        '
        Me.txtCodigoServicoISS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoServicoISS.Location = New System.Drawing.Point(113, 20)
        Me.txtCodigoServicoISS.MaxLength = 5
        Me.txtCodigoServicoISS.Name = "txtCodigoServicoISS"
        Me.txtCodigoServicoISS.Size = New System.Drawing.Size(84, 20)
        Me.txtCodigoServicoISS.TabIndex = 15
        Me.txtCodigoServicoISS.Text = "99999"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnVerSenha)
        Me.GroupBox1.Controls.Add(Me.cmbCategoriaUsuarioSefaz)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtSenhaSefaz)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtUsuarioSefaz)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(251, 98)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados para Logon na SEFAZ"
        '
        'btnVerSenha
        '
        Me.btnVerSenha.Location = New System.Drawing.Point(6, 44)
        Me.btnVerSenha.Name = "btnVerSenha"
        Me.btnVerSenha.Size = New System.Drawing.Size(46, 21)
        Me.btnVerSenha.TabIndex = 38
        Me.btnVerSenha.Text = "Ver->"
        Me.btnVerSenha.UseVisualStyleBackColor = True
        '
        'cmbCategoriaUsuarioSefaz
        '
        Me.cmbCategoriaUsuarioSefaz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoriaUsuarioSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategoriaUsuarioSefaz.FormattingEnabled = True
        Me.cmbCategoriaUsuarioSefaz.Location = New System.Drawing.Point(102, 70)
        Me.cmbCategoriaUsuarioSefaz.Name = "cmbCategoriaUsuarioSefaz"
        Me.cmbCategoriaUsuarioSefaz.Size = New System.Drawing.Size(119, 21)
        Me.cmbCategoriaUsuarioSefaz.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 73)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 13)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "Categoria Usuário"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(59, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Senha"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSenhaSefaz
        '
        Me.txtSenhaSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenhaSefaz.Location = New System.Drawing.Point(102, 45)
        Me.txtSenhaSefaz.MaxLength = 30
        Me.txtSenhaSefaz.Name = "txtSenhaSefaz"
        Me.txtSenhaSefaz.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenhaSefaz.Size = New System.Drawing.Size(119, 20)
        Me.txtSenhaSefaz.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(24, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 13)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Usuário Sefaz"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUsuarioSefaz
        '
        Me.txtUsuarioSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuarioSefaz.Location = New System.Drawing.Point(102, 20)
        Me.txtUsuarioSefaz.MaxLength = 30
        Me.txtUsuarioSefaz.Name = "txtUsuarioSefaz"
        Me.txtUsuarioSefaz.Size = New System.Drawing.Size(119, 20)
        Me.txtUsuarioSefaz.TabIndex = 15
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lblUltimaAlteracao)
        Me.TabPage3.Controls.Add(Me.Label176)
        Me.TabPage3.Controls.Add(Me.lblUsuarioAlteracao)
        Me.TabPage3.Controls.Add(Me.Label129)
        Me.TabPage3.Controls.Add(Me.TcLog)
        Me.TabPage3.Controls.Add(Me.btnExportarLog)
        Me.TabPage3.Controls.Add(Me.Label67)
        Me.TabPage3.Controls.Add(Me.DataGridView2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(787, 712)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Insc. Subst. Tributário"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'lblUltimaAlteracao
        '
        Me.lblUltimaAlteracao.AutoSize = True
        Me.lblUltimaAlteracao.Location = New System.Drawing.Point(455, 247)
        Me.lblUltimaAlteracao.Name = "lblUltimaAlteracao"
        Me.lblUltimaAlteracao.Size = New System.Drawing.Size(91, 13)
        Me.lblUltimaAlteracao.TabIndex = 135
        Me.lblUltimaAlteracao.Text = "lblUltimaAlteracao"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(323, 247)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(137, 13)
        Me.Label176.TabIndex = 134
        Me.Label176.Text = "Data hora ultima alteração :"
        '
        'lblUsuarioAlteracao
        '
        Me.lblUsuarioAlteracao.AutoSize = True
        Me.lblUsuarioAlteracao.Location = New System.Drawing.Point(136, 247)
        Me.lblUsuarioAlteracao.Name = "lblUsuarioAlteracao"
        Me.lblUsuarioAlteracao.Size = New System.Drawing.Size(98, 13)
        Me.lblUsuarioAlteracao.TabIndex = 133
        Me.lblUsuarioAlteracao.Text = "lblUsuarioAlteracao"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(13, 247)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(126, 13)
        Me.Label129.TabIndex = 131
        Me.Label129.Text = "Usuario ultima alteração :"
        '
        'TcLog
        '
        Me.TcLog.Controls.Add(Me.tabDadosCadastrais)
        Me.TcLog.Controls.Add(Me.tabDadosIntegracao)
        Me.TcLog.Controls.Add(Me.tabInscSubstTributario)
        Me.TcLog.Controls.Add(Me.tabDadosComplementares)
        Me.TcLog.Controls.Add(Me.tabSPEDFederal)
        Me.TcLog.Controls.Add(Me.tabSPEDSefaz)
        Me.TcLog.Controls.Add(Me.tabSPEDSefaz2)
        Me.TcLog.Controls.Add(Me.tabCodAjuste1)
        Me.TcLog.Controls.Add(Me.tabCodAjuste2)
        Me.TcLog.Controls.Add(Me.tabCodAjuste3)
        Me.TcLog.Controls.Add(Me.tabCodAjuste4)
        Me.TcLog.Controls.Add(Me.tabCodAjuste5)
        Me.TcLog.Location = New System.Drawing.Point(9, 270)
        Me.TcLog.Name = "TcLog"
        Me.TcLog.SelectedIndex = 0
        Me.TcLog.Size = New System.Drawing.Size(770, 423)
        Me.TcLog.TabIndex = 130
        '
        'tabDadosCadastrais
        '
        Me.tabDadosCadastrais.Controls.Add(Me.dtgLogDadosCadastrais)
        Me.tabDadosCadastrais.Location = New System.Drawing.Point(4, 22)
        Me.tabDadosCadastrais.Name = "tabDadosCadastrais"
        Me.tabDadosCadastrais.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDadosCadastrais.Size = New System.Drawing.Size(762, 397)
        Me.tabDadosCadastrais.TabIndex = 0
        Me.tabDadosCadastrais.Text = "Dados Cadastrais"
        Me.tabDadosCadastrais.UseVisualStyleBackColor = True
        '
        'dtgLogDadosCadastrais
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgLogDadosCadastrais.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dtgLogDadosCadastrais.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgLogDadosCadastrais.DefaultCellStyle = DataGridViewCellStyle20
        Me.dtgLogDadosCadastrais.Location = New System.Drawing.Point(3, 3)
        Me.dtgLogDadosCadastrais.Name = "dtgLogDadosCadastrais"
        Me.dtgLogDadosCadastrais.Size = New System.Drawing.Size(753, 388)
        Me.dtgLogDadosCadastrais.TabIndex = 0
        '
        'tabDadosIntegracao
        '
        Me.tabDadosIntegracao.Controls.Add(Me.dtgLogDadosIntegracao)
        Me.tabDadosIntegracao.Location = New System.Drawing.Point(4, 22)
        Me.tabDadosIntegracao.Name = "tabDadosIntegracao"
        Me.tabDadosIntegracao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDadosIntegracao.Size = New System.Drawing.Size(762, 397)
        Me.tabDadosIntegracao.TabIndex = 1
        Me.tabDadosIntegracao.Text = "Dados Integração"
        Me.tabDadosIntegracao.UseVisualStyleBackColor = True
        '
        'dtgLogDadosIntegracao
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgLogDadosIntegracao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dtgLogDadosIntegracao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgLogDadosIntegracao.DefaultCellStyle = DataGridViewCellStyle22
        Me.dtgLogDadosIntegracao.Location = New System.Drawing.Point(5, 4)
        Me.dtgLogDadosIntegracao.Name = "dtgLogDadosIntegracao"
        Me.dtgLogDadosIntegracao.Size = New System.Drawing.Size(753, 388)
        Me.dtgLogDadosIntegracao.TabIndex = 1
        '
        'tabInscSubstTributario
        '
        Me.tabInscSubstTributario.Controls.Add(Me.dtgLogInscSubstTributario)
        Me.tabInscSubstTributario.Location = New System.Drawing.Point(4, 22)
        Me.tabInscSubstTributario.Name = "tabInscSubstTributario"
        Me.tabInscSubstTributario.Size = New System.Drawing.Size(762, 397)
        Me.tabInscSubstTributario.TabIndex = 11
        Me.tabInscSubstTributario.Text = "Insc. Subst. Tributário"
        Me.tabInscSubstTributario.UseVisualStyleBackColor = True
        '
        'dtgLogInscSubstTributario
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgLogInscSubstTributario.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dtgLogInscSubstTributario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgLogInscSubstTributario.DefaultCellStyle = DataGridViewCellStyle24
        Me.dtgLogInscSubstTributario.Location = New System.Drawing.Point(3, 3)
        Me.dtgLogInscSubstTributario.Name = "dtgLogInscSubstTributario"
        Me.dtgLogInscSubstTributario.Size = New System.Drawing.Size(755, 391)
        Me.dtgLogInscSubstTributario.TabIndex = 0
        '
        'tabDadosComplementares
        '
        Me.tabDadosComplementares.Controls.Add(Me.dtgLogDadosComplementares)
        Me.tabDadosComplementares.Location = New System.Drawing.Point(4, 22)
        Me.tabDadosComplementares.Name = "tabDadosComplementares"
        Me.tabDadosComplementares.Size = New System.Drawing.Size(762, 397)
        Me.tabDadosComplementares.TabIndex = 3
        Me.tabDadosComplementares.Text = "Dados Complementares"
        Me.tabDadosComplementares.UseVisualStyleBackColor = True
        '
        'dtgLogDadosComplementares
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgLogDadosComplementares.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.dtgLogDadosComplementares.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgLogDadosComplementares.DefaultCellStyle = DataGridViewCellStyle7
        Me.dtgLogDadosComplementares.Location = New System.Drawing.Point(3, 3)
        Me.dtgLogDadosComplementares.Name = "dtgLogDadosComplementares"
        Me.dtgLogDadosComplementares.Size = New System.Drawing.Size(756, 391)
        Me.dtgLogDadosComplementares.TabIndex = 0
        '
        'tabSPEDFederal
        '
        Me.tabSPEDFederal.Controls.Add(Me.dtgLogSPEDFederal)
        Me.tabSPEDFederal.Location = New System.Drawing.Point(4, 22)
        Me.tabSPEDFederal.Name = "tabSPEDFederal"
        Me.tabSPEDFederal.Size = New System.Drawing.Size(762, 397)
        Me.tabSPEDFederal.TabIndex = 4
        Me.tabSPEDFederal.Text = "SPED Federal"
        Me.tabSPEDFederal.UseVisualStyleBackColor = True
        '
        'dtgLogSPEDFederal
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgLogSPEDFederal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dtgLogSPEDFederal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgLogSPEDFederal.DefaultCellStyle = DataGridViewCellStyle9
        Me.dtgLogSPEDFederal.Location = New System.Drawing.Point(3, 3)
        Me.dtgLogSPEDFederal.Name = "dtgLogSPEDFederal"
        Me.dtgLogSPEDFederal.Size = New System.Drawing.Size(756, 391)
        Me.dtgLogSPEDFederal.TabIndex = 0
        '
        'tabSPEDSefaz
        '
        Me.tabSPEDSefaz.Controls.Add(Me.dtgLogSPEDSefaz)
        Me.tabSPEDSefaz.Location = New System.Drawing.Point(4, 22)
        Me.tabSPEDSefaz.Name = "tabSPEDSefaz"
        Me.tabSPEDSefaz.Size = New System.Drawing.Size(762, 397)
        Me.tabSPEDSefaz.TabIndex = 5
        Me.tabSPEDSefaz.Text = "SPED SEFAZ"
        Me.tabSPEDSefaz.UseVisualStyleBackColor = True
        '
        'dtgLogSPEDSefaz
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgLogSPEDSefaz.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dtgLogSPEDSefaz.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgLogSPEDSefaz.DefaultCellStyle = DataGridViewCellStyle11
        Me.dtgLogSPEDSefaz.Location = New System.Drawing.Point(3, 3)
        Me.dtgLogSPEDSefaz.Name = "dtgLogSPEDSefaz"
        Me.dtgLogSPEDSefaz.Size = New System.Drawing.Size(756, 391)
        Me.dtgLogSPEDSefaz.TabIndex = 0
        '
        'tabSPEDSefaz2
        '
        Me.tabSPEDSefaz2.Controls.Add(Me.dtgLogSPEDSefaz2)
        Me.tabSPEDSefaz2.Location = New System.Drawing.Point(4, 22)
        Me.tabSPEDSefaz2.Name = "tabSPEDSefaz2"
        Me.tabSPEDSefaz2.Size = New System.Drawing.Size(762, 397)
        Me.tabSPEDSefaz2.TabIndex = 9
        Me.tabSPEDSefaz2.Text = "SPED SEFAZ 2"
        Me.tabSPEDSefaz2.UseVisualStyleBackColor = True
        '
        'dtgLogSPEDSefaz2
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgLogSPEDSefaz2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dtgLogSPEDSefaz2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgLogSPEDSefaz2.DefaultCellStyle = DataGridViewCellStyle13
        Me.dtgLogSPEDSefaz2.Location = New System.Drawing.Point(3, 3)
        Me.dtgLogSPEDSefaz2.Name = "dtgLogSPEDSefaz2"
        Me.dtgLogSPEDSefaz2.Size = New System.Drawing.Size(756, 391)
        Me.dtgLogSPEDSefaz2.TabIndex = 0
        '
        'tabCodAjuste1
        '
        Me.tabCodAjuste1.Controls.Add(Me.dtgLogCodAjuste1)
        Me.tabCodAjuste1.Location = New System.Drawing.Point(4, 22)
        Me.tabCodAjuste1.Name = "tabCodAjuste1"
        Me.tabCodAjuste1.Size = New System.Drawing.Size(762, 397)
        Me.tabCodAjuste1.TabIndex = 6
        Me.tabCodAjuste1.Text = "Código de Ajuste 11-20"
        Me.tabCodAjuste1.UseVisualStyleBackColor = True
        '
        'dtgLogCodAjuste1
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgLogCodAjuste1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dtgLogCodAjuste1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgLogCodAjuste1.DefaultCellStyle = DataGridViewCellStyle15
        Me.dtgLogCodAjuste1.Location = New System.Drawing.Point(3, 3)
        Me.dtgLogCodAjuste1.Name = "dtgLogCodAjuste1"
        Me.dtgLogCodAjuste1.Size = New System.Drawing.Size(756, 391)
        Me.dtgLogCodAjuste1.TabIndex = 1
        '
        'tabCodAjuste2
        '
        Me.tabCodAjuste2.Controls.Add(Me.dtgLogCodAjuste2)
        Me.tabCodAjuste2.Location = New System.Drawing.Point(4, 22)
        Me.tabCodAjuste2.Name = "tabCodAjuste2"
        Me.tabCodAjuste2.Size = New System.Drawing.Size(762, 397)
        Me.tabCodAjuste2.TabIndex = 7
        Me.tabCodAjuste2.Text = "Código de Ajuste 21-29"
        Me.tabCodAjuste2.UseVisualStyleBackColor = True
        '
        'dtgLogCodAjuste2
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgLogCodAjuste2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dtgLogCodAjuste2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgLogCodAjuste2.DefaultCellStyle = DataGridViewCellStyle17
        Me.dtgLogCodAjuste2.Location = New System.Drawing.Point(3, 3)
        Me.dtgLogCodAjuste2.Name = "dtgLogCodAjuste2"
        Me.dtgLogCodAjuste2.Size = New System.Drawing.Size(756, 391)
        Me.dtgLogCodAjuste2.TabIndex = 1
        '
        'tabCodAjuste3
        '
        Me.tabCodAjuste3.Controls.Add(Me.dtgLogCodAjuste3)
        Me.tabCodAjuste3.Location = New System.Drawing.Point(4, 22)
        Me.tabCodAjuste3.Name = "tabCodAjuste3"
        Me.tabCodAjuste3.Size = New System.Drawing.Size(762, 397)
        Me.tabCodAjuste3.TabIndex = 8
        Me.tabCodAjuste3.Text = "Código de Ajuste 30-39"
        Me.tabCodAjuste3.UseVisualStyleBackColor = True
        '
        'dtgLogCodAjuste3
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgLogCodAjuste3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dtgLogCodAjuste3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgLogCodAjuste3.DefaultCellStyle = DataGridViewCellStyle26
        Me.dtgLogCodAjuste3.Location = New System.Drawing.Point(3, 3)
        Me.dtgLogCodAjuste3.Name = "dtgLogCodAjuste3"
        Me.dtgLogCodAjuste3.Size = New System.Drawing.Size(756, 391)
        Me.dtgLogCodAjuste3.TabIndex = 1
        '
        'tabCodAjuste4
        '
        Me.tabCodAjuste4.Controls.Add(Me.dtgLogCodAjuste4)
        Me.tabCodAjuste4.Location = New System.Drawing.Point(4, 22)
        Me.tabCodAjuste4.Name = "tabCodAjuste4"
        Me.tabCodAjuste4.Size = New System.Drawing.Size(762, 397)
        Me.tabCodAjuste4.TabIndex = 10
        Me.tabCodAjuste4.Text = "Código de Ajuste 40-50"
        Me.tabCodAjuste4.UseVisualStyleBackColor = True
        '
        'dtgLogCodAjuste4
        '
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgLogCodAjuste4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.dtgLogCodAjuste4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgLogCodAjuste4.DefaultCellStyle = DataGridViewCellStyle28
        Me.dtgLogCodAjuste4.Location = New System.Drawing.Point(3, 3)
        Me.dtgLogCodAjuste4.Name = "dtgLogCodAjuste4"
        Me.dtgLogCodAjuste4.Size = New System.Drawing.Size(756, 391)
        Me.dtgLogCodAjuste4.TabIndex = 2
        '
        'tabCodAjuste5
        '
        Me.tabCodAjuste5.Controls.Add(Me.dtgLogCodAjuste5)
        Me.tabCodAjuste5.Location = New System.Drawing.Point(4, 22)
        Me.tabCodAjuste5.Name = "tabCodAjuste5"
        Me.tabCodAjuste5.Size = New System.Drawing.Size(762, 397)
        Me.tabCodAjuste5.TabIndex = 12
        Me.tabCodAjuste5.Text = "Código de Ajuste 51-60"
        Me.tabCodAjuste5.UseVisualStyleBackColor = True
        '
        'dtgLogCodAjuste5
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgLogCodAjuste5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dtgLogCodAjuste5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgLogCodAjuste5.DefaultCellStyle = DataGridViewCellStyle30
        Me.dtgLogCodAjuste5.Location = New System.Drawing.Point(3, 3)
        Me.dtgLogCodAjuste5.Name = "dtgLogCodAjuste5"
        Me.dtgLogCodAjuste5.Size = New System.Drawing.Size(756, 391)
        Me.dtgLogCodAjuste5.TabIndex = 3
        '
        'btnExportarLog
        '
        Me.btnExportarLog.Image = My.Resources.Resources.excel
        Me.btnExportarLog.Location = New System.Drawing.Point(757, 218)
        Me.btnExportarLog.Name = "btnExportarLog"
        Me.btnExportarLog.Size = New System.Drawing.Size(20, 20)
        Me.btnExportarLog.TabIndex = 129
        Me.btnExportarLog.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Gray
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(4, 218)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(776, 22)
        Me.Label67.TabIndex = 127
        Me.Label67.Text = "Log de Alterações"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridView2.Location = New System.Drawing.Point(72, 21)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(622, 192)
        Me.DataGridView2.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtChaveConsultaSATSefaz)
        Me.TabPage4.Controls.Add(Me.Label100)
        Me.TabPage4.Controls.Add(Me.Label95)
        Me.TabPage4.Controls.Add(Me.Label94)
        Me.TabPage4.Controls.Add(Me.Label90)
        Me.TabPage4.Controls.Add(Me.Label59)
        Me.TabPage4.Controls.Add(Me.chkManifestacao)
        Me.TabPage4.Controls.Add(Me.lblManifestacao)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.txtUFInterventor)
        Me.TabPage4.Controls.Add(Me.Label35)
    End Sub

End Class
