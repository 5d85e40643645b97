Partial Class frmGia2
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvarDeclaranteGIAST = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnGerar = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGiaSemMovimento = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnOutrosDebitos = New System.Windows.Forms.ToolStripMenuItem
        Me.btnEstornoDeCreditos = New System.Windows.Forms.ToolStripMenuItem
        Me.btnOutrosCreditos = New System.Windows.Forms.ToolStripMenuItem
        Me.btnEstornoDeDebitos = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnCalc = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuVisualizarMensagem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.gbDadosContabilista = New System.Windows.Forms.GroupBox
        Me.txtContabilistaDDD = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtContabilistaTelefone = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtRepresentanteLegalDDD = New System.Windows.Forms.TextBox
        Me.cmbContador = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtRepresentanteLegalTelefone = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtRepresentanteLegalNome = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.gbObservacao = New System.Windows.Forms.GroupBox
        Me.txtObservacao = New System.Windows.Forms.TextBox
        Me.gbObservacaoST = New System.Windows.Forms.GroupBox
        Me.txtObservacaoST = New System.Windows.Forms.TextBox
        Me.tabRJ = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtArquivoRJ = New System.Windows.Forms.TextBox
        Me.btnBrowseRJ = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbSimplesRJ = New System.Windows.Forms.RadioButton
        Me.rbRESRJ = New System.Windows.Forms.RadioButton
        Me.rbDispensadoRJ = New System.Windows.Forms.RadioButton
        Me.rbRPARJ = New System.Windows.Forms.RadioButton
        Me.gbTipoDaGiaRJ = New System.Windows.Forms.GroupBox
        Me.rbSubstitutivaRJ = New System.Windows.Forms.RadioButton
        Me.rbNormalRJ = New System.Windows.Forms.RadioButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabSP = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtArquivoSP = New System.Windows.Forms.TextBox
        Me.btnBrowseSP = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rbSimplesSP = New System.Windows.Forms.RadioButton
        Me.rbRESSP = New System.Windows.Forms.RadioButton
        Me.rbDispensadoSP = New System.Windows.Forms.RadioButton
        Me.rbRPASP = New System.Windows.Forms.RadioButton
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.rbSubstitutivaSP = New System.Windows.Forms.RadioButton
        Me.rbNormalSP = New System.Windows.Forms.RadioButton
        Me.tabMG = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtArquivoMG = New System.Windows.Forms.TextBox
        Me.btnBrowseMG = New System.Windows.Forms.Button
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.rbSimplesMG = New System.Windows.Forms.RadioButton
        Me.rbRESMG = New System.Windows.Forms.RadioButton
        Me.rbDispensadoMG = New System.Windows.Forms.RadioButton
        Me.rbRPAMG = New System.Windows.Forms.RadioButton
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.rbSubstitutivaMG = New System.Windows.Forms.RadioButton
        Me.rbNormalMG = New System.Windows.Forms.RadioButton
        Me.tabST = New System.Windows.Forms.TabPage
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.rbSubstitutivaST = New System.Windows.Forms.RadioButton
        Me.rbNormalST = New System.Windows.Forms.RadioButton
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.cmbUF = New System.Windows.Forms.ComboBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.txtLocalDeclarante = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtEmailDeclarante = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtCargoDeclante = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtDDDFaxDeclarante = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtFaxDeclarante = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtCPFDeclarante = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtDDDeclarante = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtTelefoneDeclarente = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtNomeDeclarante = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.txtArquivoST = New System.Windows.Forms.TextBox
        Me.btnBrowseST = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.ToolBar1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.gbDadosContabilista.SuspendLayout()
        Me.gbObservacao.SuspendLayout()
        Me.gbObservacaoST.SuspendLayout()
        Me.tabRJ.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.gbTipoDaGiaRJ.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabSP.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tabMG.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.tabST.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnSalvarDeclaranteGIAST, Me.ToolStripSeparator6, Me.btnOpcoes, Me.ToolStripSeparator4, Me.btnCalc, Me.ToolStripSeparator2, Me.ToolStripLabel1})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(701, 25)
        Me.ToolBar1.TabIndex = 128
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvarDeclaranteGIAST
        '
        Me.btnSalvarDeclaranteGIAST.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarDeclaranteGIAST.Image = My.Resources.Resources.saveHS
        Me.btnSalvarDeclaranteGIAST.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarDeclaranteGIAST.Name = "btnSalvarDeclaranteGIAST"
        Me.btnSalvarDeclaranteGIAST.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarDeclaranteGIAST.Text = "ToolStripButton1"
        Me.btnSalvarDeclaranteGIAST.ToolTipText = "Salvar dados do Declarante (GIA-ST)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGerar, Me.ToolStripSeparator5, Me.mnuGiaSemMovimento, Me.ToolStripSeparator3, Me.btnOutrosDebitos, Me.btnEstornoDeCreditos, Me.btnOutrosCreditos, Me.btnEstornoDeDebitos})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        '
        'btnGerar
        '
        Me.btnGerar.Image = My.Resources.Resources.PrintHS
        Me.btnGerar.Name = "btnGerar"
        Me.btnGerar.Size = New System.Drawing.Size(181, 22)
        Me.btnGerar.Text = "Gerar Arquivo (TXT)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(178, 6)
        '
        'mnuGiaSemMovimento
        '
        Me.mnuGiaSemMovimento.Image = My.Resources.Resources.PrintHS
        Me.mnuGiaSemMovimento.Name = "mnuGiaSemMovimento"
        Me.mnuGiaSemMovimento.Size = New System.Drawing.Size(181, 22)
        Me.mnuGiaSemMovimento.Text = "Gia sem movimento"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(178, 6)
        '
        'btnOutrosDebitos
        '
        Me.btnOutrosDebitos.Image = My.Resources.Resources.EditInformationHS
        Me.btnOutrosDebitos.Name = "btnOutrosDebitos"
        Me.btnOutrosDebitos.Size = New System.Drawing.Size(181, 22)
        Me.btnOutrosDebitos.Text = "Outros Débitos"
        '
        'btnEstornoDeCreditos
        '
        Me.btnEstornoDeCreditos.Image = My.Resources.Resources.EditInformationHS
        Me.btnEstornoDeCreditos.Name = "btnEstornoDeCreditos"
        Me.btnEstornoDeCreditos.Size = New System.Drawing.Size(181, 22)
        Me.btnEstornoDeCreditos.Text = "Estorno de Créditos"
        '
        'btnOutrosCreditos
        '
        Me.btnOutrosCreditos.Image = My.Resources.Resources.EditInformationHS
        Me.btnOutrosCreditos.Name = "btnOutrosCreditos"
        Me.btnOutrosCreditos.Size = New System.Drawing.Size(181, 22)
        Me.btnOutrosCreditos.Text = "Outros Créditos"
        '
        'btnEstornoDeDebitos
        '
        Me.btnEstornoDeDebitos.Image = My.Resources.Resources.EditInformationHS
        Me.btnEstornoDeDebitos.Name = "btnEstornoDeDebitos"
        Me.btnEstornoDeDebitos.Size = New System.Drawing.Size(181, 22)
        Me.btnEstornoDeDebitos.Text = "Estorno de Débitos"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnCalc
        '
        Me.btnCalc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCalc.Image = My.Resources.Resources.compareversionsHS
        Me.btnCalc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(23, 22)
        Me.btnCalc.Text = "Cálculo da Apuração de ICMS"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripLabel1.Text = "Competência :"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuVisualizarMensagem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(186, 26)
        '
        'cmnuVisualizarMensagem
        '
        Me.cmnuVisualizarMensagem.Image = My.Resources.Resources.WarningHS
        Me.cmnuVisualizarMensagem.Name = "cmnuVisualizarMensagem"
        Me.cmnuVisualizarMensagem.Size = New System.Drawing.Size(185, 22)
        Me.cmnuVisualizarMensagem.Text = "Visualizar Mensagem"
        Me.cmnuVisualizarMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 389)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(701, 22)
        Me.StatusStrip1.TabIndex = 183
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(175, 16)
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(52, 17)
        Me.lblStatus.Text = "lblStatus"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(218, 4)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 186
        Me.dtpCompetencia.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'gbDadosContabilista
        '
        Me.gbDadosContabilista.Controls.Add(Me.txtContabilistaDDD)
        Me.gbDadosContabilista.Controls.Add(Me.Label3)
        Me.gbDadosContabilista.Controls.Add(Me.txtContabilistaTelefone)
        Me.gbDadosContabilista.Controls.Add(Me.Label4)
        Me.gbDadosContabilista.Controls.Add(Me.txtRepresentanteLegalDDD)
        Me.gbDadosContabilista.Controls.Add(Me.cmbContador)
        Me.gbDadosContabilista.Controls.Add(Me.Label15)
        Me.gbDadosContabilista.Controls.Add(Me.Label1)
        Me.gbDadosContabilista.Controls.Add(Me.txtRepresentanteLegalTelefone)
        Me.gbDadosContabilista.Controls.Add(Me.Label2)
        Me.gbDadosContabilista.Controls.Add(Me.txtRepresentanteLegalNome)
        Me.gbDadosContabilista.Controls.Add(Me.Label11)
        Me.gbDadosContabilista.Location = New System.Drawing.Point(6, 87)
        Me.gbDadosContabilista.Name = "gbDadosContabilista"
        Me.gbDadosContabilista.Size = New System.Drawing.Size(589, 110)
        Me.gbDadosContabilista.TabIndex = 197
        Me.gbDadosContabilista.TabStop = False
        Me.gbDadosContabilista.Text = "Dados do Contabilista"
        '
        'txtContabilistaDDD
        '
        Me.txtContabilistaDDD.Location = New System.Drawing.Point(492, 79)
        Me.txtContabilistaDDD.MaxLength = 2
        Me.txtContabilistaDDD.Name = "txtContabilistaDDD"
        Me.txtContabilistaDDD.Size = New System.Drawing.Size(25, 20)
        Me.txtContabilistaDDD.TabIndex = 194
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(490, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 196
        Me.Label3.Text = "DDD"
        '
        'txtContabilistaTelefone
        '
        Me.txtContabilistaTelefone.Location = New System.Drawing.Point(523, 79)
        Me.txtContabilistaTelefone.MaxLength = 8
        Me.txtContabilistaTelefone.Name = "txtContabilistaTelefone"
        Me.txtContabilistaTelefone.Size = New System.Drawing.Size(60, 20)
        Me.txtContabilistaTelefone.TabIndex = 195
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(526, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 197
        Me.Label4.Text = "Telefone"
        '
        'txtRepresentanteLegalDDD
        '
        Me.txtRepresentanteLegalDDD.Location = New System.Drawing.Point(492, 39)
        Me.txtRepresentanteLegalDDD.MaxLength = 2
        Me.txtRepresentanteLegalDDD.Name = "txtRepresentanteLegalDDD"
        Me.txtRepresentanteLegalDDD.Size = New System.Drawing.Size(25, 20)
        Me.txtRepresentanteLegalDDD.TabIndex = 2
        '
        'cmbContador
        '
        Me.cmbContador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbContador.FormattingEnabled = True
        Me.cmbContador.Location = New System.Drawing.Point(6, 79)
        Me.cmbContador.Name = "cmbContador"
        Me.cmbContador.Size = New System.Drawing.Size(480, 21)
        Me.cmbContador.TabIndex = 192
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 63)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(107, 13)
        Me.Label15.TabIndex = 193
        Me.Label15.Text = "Nome do Contabilista"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(490, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "DDD"
        '
        'txtRepresentanteLegalTelefone
        '
        Me.txtRepresentanteLegalTelefone.Location = New System.Drawing.Point(523, 39)
        Me.txtRepresentanteLegalTelefone.MaxLength = 8
        Me.txtRepresentanteLegalTelefone.Name = "txtRepresentanteLegalTelefone"
        Me.txtRepresentanteLegalTelefone.Size = New System.Drawing.Size(60, 20)
        Me.txtRepresentanteLegalTelefone.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(526, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 168
        Me.Label2.Text = "Telefone"
        '
        'txtRepresentanteLegalNome
        '
        Me.txtRepresentanteLegalNome.Location = New System.Drawing.Point(6, 39)
        Me.txtRepresentanteLegalNome.MaxLength = 65
        Me.txtRepresentanteLegalNome.Name = "txtRepresentanteLegalNome"
        Me.txtRepresentanteLegalNome.Size = New System.Drawing.Size(480, 20)
        Me.txtRepresentanteLegalNome.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(152, 13)
        Me.Label11.TabIndex = 184
        Me.Label11.Text = "Nome do Representante Legal"
        '
        'gbObservacao
        '
        Me.gbObservacao.Controls.Add(Me.txtObservacao)
        Me.gbObservacao.Location = New System.Drawing.Point(6, 203)
        Me.gbObservacao.Name = "gbObservacao"
        Me.gbObservacao.Size = New System.Drawing.Size(290, 76)
        Me.gbObservacao.TabIndex = 198
        Me.gbObservacao.TabStop = False
        Me.gbObservacao.Text = "Observação"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(6, 19)
        Me.txtObservacao.MaxLength = 255
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(278, 51)
        Me.txtObservacao.TabIndex = 7
        '
        'gbObservacaoST
        '
        Me.gbObservacaoST.Controls.Add(Me.txtObservacaoST)
        Me.gbObservacaoST.Location = New System.Drawing.Point(305, 203)
        Me.gbObservacaoST.Name = "gbObservacaoST"
        Me.gbObservacaoST.Size = New System.Drawing.Size(290, 76)
        Me.gbObservacaoST.TabIndex = 199
        Me.gbObservacaoST.TabStop = False
        Me.gbObservacaoST.Text = "Observação ST"
        '
        'txtObservacaoST
        '
        Me.txtObservacaoST.Location = New System.Drawing.Point(6, 19)
        Me.txtObservacaoST.MaxLength = 255
        Me.txtObservacaoST.Multiline = True
        Me.txtObservacaoST.Name = "txtObservacaoST"
        Me.txtObservacaoST.Size = New System.Drawing.Size(278, 51)
        Me.txtObservacaoST.TabIndex = 7
        '
        'tabRJ
        '
        Me.tabRJ.Controls.Add(Me.GroupBox4)
        Me.tabRJ.Controls.Add(Me.GroupBox5)
        Me.tabRJ.Controls.Add(Me.gbTipoDaGiaRJ)
        Me.tabRJ.Controls.Add(Me.gbDadosContabilista)
        Me.tabRJ.Controls.Add(Me.gbObservacao)
        Me.tabRJ.Controls.Add(Me.gbObservacaoST)
        Me.tabRJ.Location = New System.Drawing.Point(4, 22)
        Me.tabRJ.Name = "tabRJ"
        Me.tabRJ.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRJ.Size = New System.Drawing.Size(686, 336)
        Me.tabRJ.TabIndex = 1
        Me.tabRJ.Text = "GIA (RJ)"
        Me.tabRJ.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtArquivoRJ)
        Me.GroupBox4.Controls.Add(Me.btnBrowseRJ)
        Me.GroupBox4.Location = New System.Drawing.Point(272, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(344, 75)
        Me.GroupBox4.TabIndex = 202
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Pasta para geração do(s) arquivo(s) : "
        '
        'txtArquivoRJ
        '
        Me.txtArquivoRJ.Location = New System.Drawing.Point(6, 30)
        Me.txtArquivoRJ.Name = "txtArquivoRJ"
        Me.txtArquivoRJ.Size = New System.Drawing.Size(281, 20)
        Me.txtArquivoRJ.TabIndex = 159
        '
        'btnBrowseRJ
        '
        Me.btnBrowseRJ.Image = My.Resources.Resources.openHS
        Me.btnBrowseRJ.Location = New System.Drawing.Point(293, 28)
        Me.btnBrowseRJ.Name = "btnBrowseRJ"
        Me.btnBrowseRJ.Size = New System.Drawing.Size(45, 23)
        Me.btnBrowseRJ.TabIndex = 161
        Me.btnBrowseRJ.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbSimplesRJ)
        Me.GroupBox5.Controls.Add(Me.rbRESRJ)
        Me.GroupBox5.Controls.Add(Me.rbDispensadoRJ)
        Me.GroupBox5.Controls.Add(Me.rbRPARJ)
        Me.GroupBox5.Location = New System.Drawing.Point(106, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(160, 75)
        Me.GroupBox5.TabIndex = 201
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Regime Tributário"
        '
        'rbSimplesRJ
        '
        Me.rbSimplesRJ.AutoSize = True
        Me.rbSimplesRJ.Location = New System.Drawing.Point(59, 52)
        Me.rbSimplesRJ.Name = "rbSimplesRJ"
        Me.rbSimplesRJ.Size = New System.Drawing.Size(84, 17)
        Me.rbSimplesRJ.TabIndex = 4
        Me.rbSimplesRJ.TabStop = True
        Me.rbSimplesRJ.Text = "Simples - ST"
        Me.rbSimplesRJ.UseVisualStyleBackColor = True
        '
        'rbRESRJ
        '
        Me.rbRESRJ.AutoSize = True
        Me.rbRESRJ.Location = New System.Drawing.Point(6, 52)
        Me.rbRESRJ.Name = "rbRESRJ"
        Me.rbRESRJ.Size = New System.Drawing.Size(47, 17)
        Me.rbRESRJ.TabIndex = 3
        Me.rbRESRJ.TabStop = True
        Me.rbRESRJ.Text = "RES"
        Me.rbRESRJ.UseVisualStyleBackColor = True
        '
        'rbDispensadoRJ
        '
        Me.rbDispensadoRJ.AutoSize = True
        Me.rbDispensadoRJ.Location = New System.Drawing.Point(59, 29)
        Me.rbDispensadoRJ.Name = "rbDispensadoRJ"
        Me.rbDispensadoRJ.Size = New System.Drawing.Size(81, 17)
        Me.rbDispensadoRJ.TabIndex = 2
        Me.rbDispensadoRJ.TabStop = True
        Me.rbDispensadoRJ.Text = "Dispensado"
        Me.rbDispensadoRJ.UseVisualStyleBackColor = True
        '
        'rbRPARJ
        '
        Me.rbRPARJ.AutoSize = True
        Me.rbRPARJ.Checked = True
        Me.rbRPARJ.Location = New System.Drawing.Point(6, 29)
        Me.rbRPARJ.Name = "rbRPARJ"
        Me.rbRPARJ.Size = New System.Drawing.Size(47, 17)
        Me.rbRPARJ.TabIndex = 1
        Me.rbRPARJ.TabStop = True
        Me.rbRPARJ.Text = "RPA"
        Me.rbRPARJ.UseVisualStyleBackColor = True
        '
        'gbTipoDaGiaRJ
        '
        Me.gbTipoDaGiaRJ.Controls.Add(Me.rbSubstitutivaRJ)
        Me.gbTipoDaGiaRJ.Controls.Add(Me.rbNormalRJ)
        Me.gbTipoDaGiaRJ.Location = New System.Drawing.Point(6, 6)
        Me.gbTipoDaGiaRJ.Name = "gbTipoDaGiaRJ"
        Me.gbTipoDaGiaRJ.Size = New System.Drawing.Size(94, 75)
        Me.gbTipoDaGiaRJ.TabIndex = 200
        Me.gbTipoDaGiaRJ.TabStop = False
        Me.gbTipoDaGiaRJ.Text = "Tipo"
        '
        'rbSubstitutivaRJ
        '
        Me.rbSubstitutivaRJ.AutoSize = True
        Me.rbSubstitutivaRJ.Location = New System.Drawing.Point(6, 52)
        Me.rbSubstitutivaRJ.Name = "rbSubstitutivaRJ"
        Me.rbSubstitutivaRJ.Size = New System.Drawing.Size(80, 17)
        Me.rbSubstitutivaRJ.TabIndex = 1
        Me.rbSubstitutivaRJ.Text = "Substitutiva"
        Me.rbSubstitutivaRJ.UseVisualStyleBackColor = True
        '
        'rbNormalRJ
        '
        Me.rbNormalRJ.AutoSize = True
        Me.rbNormalRJ.Checked = True
        Me.rbNormalRJ.Location = New System.Drawing.Point(6, 29)
        Me.rbNormalRJ.Name = "rbNormalRJ"
        Me.rbNormalRJ.Size = New System.Drawing.Size(58, 17)
        Me.rbNormalRJ.TabIndex = 0
        Me.rbNormalRJ.TabStop = True
        Me.rbNormalRJ.Text = "Normal"
        Me.rbNormalRJ.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabSP)
        Me.TabControl1.Controls.Add(Me.tabRJ)
        Me.TabControl1.Controls.Add(Me.tabMG)
        Me.TabControl1.Controls.Add(Me.tabST)
        Me.TabControl1.Location = New System.Drawing.Point(4, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(694, 362)
        Me.TabControl1.TabIndex = 201
        '
        'tabSP
        '
        Me.tabSP.Controls.Add(Me.GroupBox6)
        Me.tabSP.Controls.Add(Me.GroupBox7)
        Me.tabSP.Controls.Add(Me.GroupBox8)
        Me.tabSP.Location = New System.Drawing.Point(4, 22)
        Me.tabSP.Name = "tabSP"
        Me.tabSP.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSP.Size = New System.Drawing.Size(686, 336)
        Me.tabSP.TabIndex = 1
        Me.tabSP.Text = "GIA (SP)"
        Me.tabSP.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtArquivoSP)
        Me.GroupBox6.Controls.Add(Me.btnBrowseSP)
        Me.GroupBox6.Location = New System.Drawing.Point(273, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(344, 75)
        Me.GroupBox6.TabIndex = 190
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Pasta para geração do(s) arquivo(s) : "
        '
        'txtArquivoSP
        '
        Me.txtArquivoSP.Location = New System.Drawing.Point(6, 30)
        Me.txtArquivoSP.Name = "txtArquivoSP"
        Me.txtArquivoSP.Size = New System.Drawing.Size(281, 20)
        Me.txtArquivoSP.TabIndex = 159
        '
        'btnBrowseSP
        '
        Me.btnBrowseSP.Image = My.Resources.Resources.openHS
        Me.btnBrowseSP.Location = New System.Drawing.Point(293, 28)
        Me.btnBrowseSP.Name = "btnBrowseSP"
        Me.btnBrowseSP.Size = New System.Drawing.Size(45, 23)
        Me.btnBrowseSP.TabIndex = 161
        Me.btnBrowseSP.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbSimplesSP)
        Me.GroupBox7.Controls.Add(Me.rbRESSP)
        Me.GroupBox7.Controls.Add(Me.rbDispensadoSP)
        Me.GroupBox7.Controls.Add(Me.rbRPASP)
        Me.GroupBox7.Location = New System.Drawing.Point(107, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(160, 75)
        Me.GroupBox7.TabIndex = 189
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Regime Tributário"
        '
        'rbSimplesSP
        '
        Me.rbSimplesSP.AutoSize = True
        Me.rbSimplesSP.Location = New System.Drawing.Point(59, 52)
        Me.rbSimplesSP.Name = "rbSimplesSP"
        Me.rbSimplesSP.Size = New System.Drawing.Size(84, 17)
        Me.rbSimplesSP.TabIndex = 4
        Me.rbSimplesSP.TabStop = True
        Me.rbSimplesSP.Text = "Simples - ST"
        Me.rbSimplesSP.UseVisualStyleBackColor = True
        '
        'rbRESSP
        '
        Me.rbRESSP.AutoSize = True
        Me.rbRESSP.Location = New System.Drawing.Point(6, 52)
        Me.rbRESSP.Name = "rbRESSP"
        Me.rbRESSP.Size = New System.Drawing.Size(47, 17)
        Me.rbRESSP.TabIndex = 3
        Me.rbRESSP.TabStop = True
        Me.rbRESSP.Text = "RES"
        Me.rbRESSP.UseVisualStyleBackColor = True
        '
        'rbDispensadoSP
        '
        Me.rbDispensadoSP.AutoSize = True
        Me.rbDispensadoSP.Location = New System.Drawing.Point(59, 29)
        Me.rbDispensadoSP.Name = "rbDispensadoSP"
        Me.rbDispensadoSP.Size = New System.Drawing.Size(81, 17)
        Me.rbDispensadoSP.TabIndex = 2
        Me.rbDispensadoSP.TabStop = True
        Me.rbDispensadoSP.Text = "Dispensado"
        Me.rbDispensadoSP.UseVisualStyleBackColor = True
        '
        'rbRPASP
        '
        Me.rbRPASP.AutoSize = True
        Me.rbRPASP.Checked = True
        Me.rbRPASP.Location = New System.Drawing.Point(6, 29)
        Me.rbRPASP.Name = "rbRPASP"
        Me.rbRPASP.Size = New System.Drawing.Size(47, 17)
        Me.rbRPASP.TabIndex = 1
        Me.rbRPASP.TabStop = True
        Me.rbRPASP.Text = "RPA"
        Me.rbRPASP.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rbSubstitutivaSP)
        Me.GroupBox8.Controls.Add(Me.rbNormalSP)
        Me.GroupBox8.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(94, 75)
        Me.GroupBox8.TabIndex = 188
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Tipo"
        '
        'rbSubstitutivaSP
        '
        Me.rbSubstitutivaSP.AutoSize = True
        Me.rbSubstitutivaSP.Location = New System.Drawing.Point(6, 52)
        Me.rbSubstitutivaSP.Name = "rbSubstitutivaSP"
        Me.rbSubstitutivaSP.Size = New System.Drawing.Size(80, 17)
        Me.rbSubstitutivaSP.TabIndex = 1
        Me.rbSubstitutivaSP.Text = "Substitutiva"
        Me.rbSubstitutivaSP.UseVisualStyleBackColor = True
        '
        'rbNormalSP
        '
        Me.rbNormalSP.AutoSize = True
        Me.rbNormalSP.Checked = True
        Me.rbNormalSP.Location = New System.Drawing.Point(6, 29)
        Me.rbNormalSP.Name = "rbNormalSP"
        Me.rbNormalSP.Size = New System.Drawing.Size(58, 17)
        Me.rbNormalSP.TabIndex = 0
        Me.rbNormalSP.TabStop = True
        Me.rbNormalSP.Text = "Normal"
        Me.rbNormalSP.UseVisualStyleBackColor = True
        '
        'tabMG
        '
        Me.tabMG.Controls.Add(Me.GroupBox9)
        Me.tabMG.Controls.Add(Me.GroupBox10)
        Me.tabMG.Controls.Add(Me.GroupBox11)
        Me.tabMG.Location = New System.Drawing.Point(4, 22)
        Me.tabMG.Name = "tabMG"
        Me.tabMG.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMG.Size = New System.Drawing.Size(686, 336)
        Me.tabMG.TabIndex = 0
        Me.tabMG.Text = "DAPI (MG)"
        Me.tabMG.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtArquivoMG)
        Me.GroupBox9.Controls.Add(Me.btnBrowseMG)
        Me.GroupBox9.Location = New System.Drawing.Point(272, 6)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(344, 75)
        Me.GroupBox9.TabIndex = 190
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Pasta para geração do(s) arquivo(s) : "
        '
        'txtArquivoMG
        '
        Me.txtArquivoMG.Location = New System.Drawing.Point(6, 30)
        Me.txtArquivoMG.Name = "txtArquivoMG"
        Me.txtArquivoMG.Size = New System.Drawing.Size(281, 20)
        Me.txtArquivoMG.TabIndex = 159
        '
        'btnBrowseMG
        '
        Me.btnBrowseMG.Image = My.Resources.Resources.openHS
        Me.btnBrowseMG.Location = New System.Drawing.Point(293, 28)
        Me.btnBrowseMG.Name = "btnBrowseMG"
        Me.btnBrowseMG.Size = New System.Drawing.Size(45, 23)
        Me.btnBrowseMG.TabIndex = 161
        Me.btnBrowseMG.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.rbSimplesMG)
        Me.GroupBox10.Controls.Add(Me.rbRESMG)
        Me.GroupBox10.Controls.Add(Me.rbDispensadoMG)
        Me.GroupBox10.Controls.Add(Me.rbRPAMG)
        Me.GroupBox10.Location = New System.Drawing.Point(106, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(160, 75)
        Me.GroupBox10.TabIndex = 189
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Regime Tributário"
        '
        'rbSimplesMG
        '
        Me.rbSimplesMG.AutoSize = True
        Me.rbSimplesMG.Location = New System.Drawing.Point(59, 52)
        Me.rbSimplesMG.Name = "rbSimplesMG"
        Me.rbSimplesMG.Size = New System.Drawing.Size(84, 17)
        Me.rbSimplesMG.TabIndex = 4
        Me.rbSimplesMG.TabStop = True
        Me.rbSimplesMG.Text = "Simples - ST"
        Me.rbSimplesMG.UseVisualStyleBackColor = True
        '
        'rbRESMG
        '
        Me.rbRESMG.AutoSize = True
        Me.rbRESMG.Location = New System.Drawing.Point(6, 52)
        Me.rbRESMG.Name = "rbRESMG"
        Me.rbRESMG.Size = New System.Drawing.Size(47, 17)
        Me.rbRESMG.TabIndex = 3
        Me.rbRESMG.TabStop = True
        Me.rbRESMG.Text = "RES"
        Me.rbRESMG.UseVisualStyleBackColor = True
        '
        'rbDispensadoMG
        '
        Me.rbDispensadoMG.AutoSize = True
        Me.rbDispensadoMG.Location = New System.Drawing.Point(59, 29)
        Me.rbDispensadoMG.Name = "rbDispensadoMG"
        Me.rbDispensadoMG.Size = New System.Drawing.Size(81, 17)
        Me.rbDispensadoMG.TabIndex = 2
        Me.rbDispensadoMG.TabStop = True
        Me.rbDispensadoMG.Text = "Dispensado"
        Me.rbDispensadoMG.UseVisualStyleBackColor = True
        '
        'rbRPAMG
        '
        Me.rbRPAMG.AutoSize = True
        Me.rbRPAMG.Checked = True
        Me.rbRPAMG.Location = New System.Drawing.Point(6, 29)
        Me.rbRPAMG.Name = "rbRPAMG"
        Me.rbRPAMG.Size = New System.Drawing.Size(47, 17)
        Me.rbRPAMG.TabIndex = 1
        Me.rbRPAMG.TabStop = True
        Me.rbRPAMG.Text = "RPA"
        Me.rbRPAMG.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.rbSubstitutivaMG)
        Me.GroupBox11.Controls.Add(Me.rbNormalMG)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(94, 75)
        Me.GroupBox11.TabIndex = 188
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Tipo"
        '
        'rbSubstitutivaMG
        '
        Me.rbSubstitutivaMG.AutoSize = True
        Me.rbSubstitutivaMG.Location = New System.Drawing.Point(6, 52)
        Me.rbSubstitutivaMG.Name = "rbSubstitutivaMG"
        Me.rbSubstitutivaMG.Size = New System.Drawing.Size(80, 17)
        Me.rbSubstitutivaMG.TabIndex = 1
        Me.rbSubstitutivaMG.Text = "Substitutiva"
        Me.rbSubstitutivaMG.UseVisualStyleBackColor = True
        '
        'rbNormalMG
        '
        Me.rbNormalMG.AutoSize = True
        Me.rbNormalMG.Checked = True
        Me.rbNormalMG.Location = New System.Drawing.Point(6, 29)
        Me.rbNormalMG.Name = "rbNormalMG"
        Me.rbNormalMG.Size = New System.Drawing.Size(58, 17)
        Me.rbNormalMG.TabIndex = 0
        Me.rbNormalMG.TabStop = True
        Me.rbNormalMG.Text = "Normal"
        Me.rbNormalMG.UseVisualStyleBackColor = True
        '
        'tabST
        '
        Me.tabST.Controls.Add(Me.GroupBox15)
        Me.tabST.Controls.Add(Me.GroupBox14)
        Me.tabST.Controls.Add(Me.GroupBox13)
        Me.tabST.Controls.Add(Me.GroupBox12)
        Me.tabST.Location = New System.Drawing.Point(4, 22)
        Me.tabST.Name = "tabST"
        Me.tabST.Size = New System.Drawing.Size(686, 336)
        Me.tabST.TabIndex = 2
        Me.tabST.Text = "GIA-ST"
        Me.tabST.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.rbSubstitutivaST)
        Me.GroupBox15.Controls.Add(Me.rbNormalST)
        Me.GroupBox15.Location = New System.Drawing.Point(109, 3)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(94, 75)
        Me.GroupBox15.TabIndex = 200
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Tipo"
        '
        'rbSubstitutivaST
        '
        Me.rbSubstitutivaST.AutoSize = True
        Me.rbSubstitutivaST.Location = New System.Drawing.Point(6, 52)
        Me.rbSubstitutivaST.Name = "rbSubstitutivaST"
        Me.rbSubstitutivaST.Size = New System.Drawing.Size(80, 17)
        Me.rbSubstitutivaST.TabIndex = 2
        Me.rbSubstitutivaST.Text = "Substitutiva"
        Me.rbSubstitutivaST.UseVisualStyleBackColor = True
        '
        'rbNormalST
        '
        Me.rbNormalST.AutoSize = True
        Me.rbNormalST.Checked = True
        Me.rbNormalST.Location = New System.Drawing.Point(6, 29)
        Me.rbNormalST.Name = "rbNormalST"
        Me.rbNormalST.Size = New System.Drawing.Size(58, 17)
        Me.rbNormalST.TabIndex = 1
        Me.rbNormalST.TabStop = True
        Me.rbNormalST.Text = "Normal"
        Me.rbNormalST.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.cmbUF)
        Me.GroupBox14.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(99, 75)
        Me.GroupBox14.TabIndex = 199
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "UF"
        '
        'cmbUF
        '
        Me.cmbUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUF.FormattingEnabled = True
        Me.cmbUF.Location = New System.Drawing.Point(8, 29)
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(78, 21)
        Me.cmbUF.TabIndex = 0
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txtLocalDeclarante)
        Me.GroupBox13.Controls.Add(Me.Label21)
        Me.GroupBox13.Controls.Add(Me.txtEmailDeclarante)
        Me.GroupBox13.Controls.Add(Me.Label20)
        Me.GroupBox13.Controls.Add(Me.txtCargoDeclante)
        Me.GroupBox13.Controls.Add(Me.Label19)
        Me.GroupBox13.Controls.Add(Me.txtDDDFaxDeclarante)
        Me.GroupBox13.Controls.Add(Me.Label13)
        Me.GroupBox13.Controls.Add(Me.txtFaxDeclarante)
        Me.GroupBox13.Controls.Add(Me.Label14)
        Me.GroupBox13.Controls.Add(Me.txtCPFDeclarante)
        Me.GroupBox13.Controls.Add(Me.Label12)
        Me.GroupBox13.Controls.Add(Me.txtDDDeclarante)
        Me.GroupBox13.Controls.Add(Me.Label16)
        Me.GroupBox13.Controls.Add(Me.txtTelefoneDeclarente)
        Me.GroupBox13.Controls.Add(Me.Label17)
        Me.GroupBox13.Controls.Add(Me.txtNomeDeclarante)
        Me.GroupBox13.Controls.Add(Me.Label18)
        Me.GroupBox13.Location = New System.Drawing.Point(3, 84)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(680, 166)
        Me.GroupBox13.TabIndex = 198
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Dados do Declarante"
        '
        'txtLocalDeclarante
        '
        Me.txtLocalDeclarante.Location = New System.Drawing.Point(360, 136)
        Me.txtLocalDeclarante.MaxLength = 30
        Me.txtLocalDeclarante.Name = "txtLocalDeclarante"
        Me.txtLocalDeclarante.Size = New System.Drawing.Size(314, 20)
        Me.txtLocalDeclarante.TabIndex = 13
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(360, 120)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 13)
        Me.Label21.TabIndex = 196
        Me.Label21.Text = "Local"
        '
        'txtEmailDeclarante
        '
        Me.txtEmailDeclarante.Location = New System.Drawing.Point(6, 136)
        Me.txtEmailDeclarante.MaxLength = 80
        Me.txtEmailDeclarante.Name = "txtEmailDeclarante"
        Me.txtEmailDeclarante.Size = New System.Drawing.Size(350, 20)
        Me.txtEmailDeclarante.TabIndex = 12
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 120)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 13)
        Me.Label20.TabIndex = 194
        Me.Label20.Text = "E-mail "
        '
        'txtCargoDeclante
        '
        Me.txtCargoDeclante.Location = New System.Drawing.Point(6, 86)
        Me.txtCargoDeclante.MaxLength = 30
        Me.txtCargoDeclante.Name = "txtCargoDeclante"
        Me.txtCargoDeclante.Size = New System.Drawing.Size(350, 20)
        Me.txtCargoDeclante.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 70)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(167, 13)
        Me.Label19.TabIndex = 192
        Me.Label19.Text = "Cargo do Declarante da  Empresa"
        '
        'txtDDDFaxDeclarante
        '
        Me.txtDDDFaxDeclarante.Location = New System.Drawing.Point(586, 39)
        Me.txtDDDFaxDeclarante.MaxLength = 2
        Me.txtDDDFaxDeclarante.Name = "txtDDDFaxDeclarante"
        Me.txtDDDFaxDeclarante.Size = New System.Drawing.Size(25, 20)
        Me.txtDDDFaxDeclarante.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(584, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 189
        Me.Label13.Text = "DDD"
        '
        'txtFaxDeclarante
        '
        Me.txtFaxDeclarante.Location = New System.Drawing.Point(617, 39)
        Me.txtFaxDeclarante.MaxLength = 9
        Me.txtFaxDeclarante.Name = "txtFaxDeclarante"
        Me.txtFaxDeclarante.Size = New System.Drawing.Size(60, 20)
        Me.txtFaxDeclarante.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(620, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 13)
        Me.Label14.TabIndex = 190
        Me.Label14.Text = "Fax"
        '
        'txtCPFDeclarante
        '
        Me.txtCPFDeclarante.Location = New System.Drawing.Point(360, 39)
        Me.txtCPFDeclarante.MaxLength = 11
        Me.txtCPFDeclarante.Name = "txtCPFDeclarante"
        Me.txtCPFDeclarante.Size = New System.Drawing.Size(124, 20)
        Me.txtCPFDeclarante.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(360, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 13)
        Me.Label12.TabIndex = 186
        Me.Label12.Text = "CPF"
        '
        'txtDDDeclarante
        '
        Me.txtDDDeclarante.Location = New System.Drawing.Point(489, 39)
        Me.txtDDDeclarante.MaxLength = 2
        Me.txtDDDeclarante.Name = "txtDDDeclarante"
        Me.txtDDDeclarante.Size = New System.Drawing.Size(25, 20)
        Me.txtDDDeclarante.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(487, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 13)
        Me.Label16.TabIndex = 155
        Me.Label16.Text = "DDD"
        '
        'txtTelefoneDeclarente
        '
        Me.txtTelefoneDeclarente.Location = New System.Drawing.Point(520, 39)
        Me.txtTelefoneDeclarente.MaxLength = 9
        Me.txtTelefoneDeclarente.Name = "txtTelefoneDeclarente"
        Me.txtTelefoneDeclarente.Size = New System.Drawing.Size(60, 20)
        Me.txtTelefoneDeclarente.TabIndex = 8
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(523, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 168
        Me.Label17.Text = "Telefone"
        '
        'txtNomeDeclarante
        '
        Me.txtNomeDeclarante.Location = New System.Drawing.Point(6, 39)
        Me.txtNomeDeclarante.MaxLength = 46
        Me.txtNomeDeclarante.Name = "txtNomeDeclarante"
        Me.txtNomeDeclarante.Size = New System.Drawing.Size(350, 20)
        Me.txtNomeDeclarante.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 13)
        Me.Label18.TabIndex = 184
        Me.Label18.Text = "Nome"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtArquivoST)
        Me.GroupBox12.Controls.Add(Me.btnBrowseST)
        Me.GroupBox12.Location = New System.Drawing.Point(209, 3)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(474, 75)
        Me.GroupBox12.TabIndex = 188
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Pasta para geração do(s) arquivo(s) : "
        '
        'txtArquivoST
        '
        Me.txtArquivoST.Location = New System.Drawing.Point(6, 30)
        Me.txtArquivoST.Name = "txtArquivoST"
        Me.txtArquivoST.Size = New System.Drawing.Size(372, 20)
        Me.txtArquivoST.TabIndex = 3
        '
        'btnBrowseST
        '
        Me.btnBrowseST.Image = My.Resources.Resources.openHS
        Me.btnBrowseST.Location = New System.Drawing.Point(384, 27)
        Me.btnBrowseST.Name = "btnBrowseST"
        Me.btnBrowseST.Size = New System.Drawing.Size(61, 23)
        Me.btnBrowseST.TabIndex = 4
        Me.btnBrowseST.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(602, 204)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Rio de Janeiro ( exclusivo )"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(589, 110)
        Me.GroupBox1.TabIndex = 197
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Contabilista"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(492, 79)
        Me.TextBox1.MaxLength = 2
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(25, 20)
        Me.TextBox1.TabIndex = 194
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(490, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 196
        Me.Label5.Text = "DDD"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(523, 79)
        Me.TextBox2.MaxLength = 8
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(60, 20)
        Me.TextBox2.TabIndex = 195
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(526, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 197
        Me.Label6.Text = "Telefone"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(492, 39)
        Me.TextBox3.MaxLength = 2
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(25, 20)
        Me.TextBox3.TabIndex = 2
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(6, 79)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(480, 21)
        Me.ComboBox1.TabIndex = 192
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 13)
        Me.Label7.TabIndex = 193
        Me.Label7.Text = "Nome do Contabilista"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(490, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 155
        Me.Label8.Text = "DDD"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(523, 39)
        Me.TextBox4.MaxLength = 8
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(60, 20)
        Me.TextBox4.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(526, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 168
        Me.Label9.Text = "Telefone"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(6, 39)
        Me.TextBox5.MaxLength = 65
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(480, 20)
        Me.TextBox5.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(152, 13)
        Me.Label10.TabIndex = 184
        Me.Label10.Text = "Nome do Representante Legal"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 122)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(290, 76)
        Me.GroupBox2.TabIndex = 198
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Observação"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(6, 19)
        Me.TextBox6.MaxLength = 255
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(278, 57)
        Me.TextBox6.TabIndex = 7
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox7)
        Me.GroupBox3.Location = New System.Drawing.Point(305, 122)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(290, 76)
        Me.GroupBox3.TabIndex = 199
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Observação ST"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(6, 19)
        Me.TextBox7.MaxLength = 255
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(278, 51)
        Me.TextBox7.TabIndex = 7
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 52)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(80, 17)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Text = "Substitutiva"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(6, 29)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(58, 17)
        Me.RadioButton2.TabIndex = 0
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Normal"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'frmGia2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(701, 411)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolBar1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGia2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(SPED) - GIA/GIA-ST/DAPI"
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.gbDadosContabilista.ResumeLayout(False)
        Me.gbDadosContabilista.PerformLayout()
        Me.gbObservacao.ResumeLayout(False)
        Me.gbObservacao.PerformLayout()
        Me.gbObservacaoST.ResumeLayout(False)
        Me.gbObservacaoST.PerformLayout()
        Me.tabRJ.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.gbTipoDaGiaRJ.ResumeLayout(False)
        Me.gbTipoDaGiaRJ.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabSP.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.tabMG.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.tabST.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
