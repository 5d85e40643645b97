Partial Class MatrizConsultaFederal
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnPesquisar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btnFiltros = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAdicionar = New System.Windows.Forms.ToolStripButton
        Me.btnCopyPasteUF = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.btnEditar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.btnConsistir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExportExcel = New System.Windows.Forms.ToolStripButton
        Me.btnUploadExcel = New System.Windows.Forms.ToolStripButton
        Me.btnAplicarParaProducao = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblFlagSalvar = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtVigenciaFinal = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDataVigenciaInicio = New System.Windows.Forms.TextBox
        Me.txtVigenciaInicial = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtobs = New System.Windows.Forms.TextBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.lblProduto = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtUnidPISCOFINS = New System.Windows.Forms.TextBox
        Me.txtLPresCOFINSMonofasico = New System.Windows.Forms.TextBox
        Me.txtLPresCOFINSValor = New System.Windows.Forms.TextBox
        Me.txtLRealCOFINSMonofasico = New System.Windows.Forms.TextBox
        Me.txtLRealCOFINSValor = New System.Windows.Forms.TextBox
        Me.txtLPresPISMonofasico = New System.Windows.Forms.TextBox
        Me.txtLPresPISValor = New System.Windows.Forms.TextBox
        Me.txtLRealPISMonofasico = New System.Windows.Forms.TextBox
        Me.txtLRealPISValor = New System.Windows.Forms.TextBox
        Me.txtIndicadorApuracaoIPI = New System.Windows.Forms.TextBox
        Me.txtValorIPIPauta = New System.Windows.Forms.TextBox
        Me.txtcEnq = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtIPI = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtLeiCOFINS0 = New System.Windows.Forms.TextBox
        Me.txtLeiPIS0 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtLRealCOFINSAliq0 = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINSLP0 = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINS0 = New System.Windows.Forms.TextBox
        Me.txtLRealPISAliq0 = New System.Windows.Forms.TextBox
        Me.txtCSTPISLP0 = New System.Windows.Forms.TextBox
        Me.txtCSTPIS0 = New System.Windows.Forms.TextBox
        Me.txtLPresCOFINSAliq0 = New System.Windows.Forms.TextBox
        Me.txtLRealCOFINSAliqSaida0 = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINSSaidaLP0 = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINSSaida0 = New System.Windows.Forms.TextBox
        Me.txtNatRecCOFINS0 = New System.Windows.Forms.TextBox
        Me.txtLPresPISAliq0 = New System.Windows.Forms.TextBox
        Me.txtLRealPISAliqSaida0 = New System.Windows.Forms.TextBox
        Me.txtCSTPISSaidaLP0 = New System.Windows.Forms.TextBox
        Me.txtCSTPISSaida0 = New System.Windows.Forms.TextBox
        Me.txtNatRecPIS0 = New System.Windows.Forms.TextBox
        Me.txtLeiIPI0 = New System.Windows.Forms.TextBox
        Me.txtCSTIpi0 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtLeiCOFINS2 = New System.Windows.Forms.TextBox
        Me.txtLeiPIS2 = New System.Windows.Forms.TextBox
        Me.txtLRealCOFINSAliq2 = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINSLP2 = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINS2 = New System.Windows.Forms.TextBox
        Me.txtLRealPISAliq2 = New System.Windows.Forms.TextBox
        Me.txtCSTPISLP2 = New System.Windows.Forms.TextBox
        Me.txtCSTPIS2 = New System.Windows.Forms.TextBox
        Me.txtLPresCOFINSAliq2 = New System.Windows.Forms.TextBox
        Me.txtLRealCOFINSAliqSaida2 = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINSSaidaLP2 = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINSSaida2 = New System.Windows.Forms.TextBox
        Me.txtNatRecCOFINS2 = New System.Windows.Forms.TextBox
        Me.txtLPresPISAliq2 = New System.Windows.Forms.TextBox
        Me.txtLRealPISAliqSaida2 = New System.Windows.Forms.TextBox
        Me.txtCSTPISSaidaLP2 = New System.Windows.Forms.TextBox
        Me.txtCSTPISSaida2 = New System.Windows.Forms.TextBox
        Me.txtNatRecPIS2 = New System.Windows.Forms.TextBox
        Me.txtLeiIPI2 = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtCSTIpi2 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtLeiCOFINS = New System.Windows.Forms.TextBox
        Me.txtLeiPIS = New System.Windows.Forms.TextBox
        Me.txtLRealCOFINSAliq = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINSLP = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINS = New System.Windows.Forms.TextBox
        Me.txtLRealPISAliq = New System.Windows.Forms.TextBox
        Me.txtCSTPISLP = New System.Windows.Forms.TextBox
        Me.txtCSTPIS = New System.Windows.Forms.TextBox
        Me.txtLPresCOFINSAliq = New System.Windows.Forms.TextBox
        Me.txtLRealCOFINSAliqSaida = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINSSaidaLP = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINSSaida = New System.Windows.Forms.TextBox
        Me.txtNatRecCOFINS = New System.Windows.Forms.TextBox
        Me.txtLPresPISAliq = New System.Windows.Forms.TextBox
        Me.txtLRealPISAliqSaida = New System.Windows.Forms.TextBox
        Me.txtCSTPISSaidaLP = New System.Windows.Forms.TextBox
        Me.txtCSTPISSaida = New System.Windows.Forms.TextBox
        Me.txtNatRecPIS = New System.Windows.Forms.TextBox
        Me.txtLeiIPI = New System.Windows.Forms.TextBox
        Me.txtCSTIpi = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator4, Me.btnPesquisar, Me.ToolStripSeparator7, Me.btnFiltros, Me.ToolStripSeparator13, Me.btnAdicionar, Me.btnCopyPasteUF, Me.ToolStripSeparator8, Me.btnEditar, Me.ToolStripSeparator10, Me.btnConsistir, Me.ToolStripSeparator14, Me.btnSalvar, Me.ToolStripSeparator11, Me.btnExcluir, Me.ToolStripSeparator6, Me.btnExportExcel, Me.btnUploadExcel, Me.btnAplicarParaProducao})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1235, 25)
        Me.ToolStrip.TabIndex = 10
        Me.ToolStrip.Text = "ToolStrip1"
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnPesquisar
        '
        Me.btnPesquisar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPesquisar.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(23, 22)
        Me.btnPesquisar.Text = "ToolStripButton1"
        Me.btnPesquisar.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnFiltros
        '
        Me.btnFiltros.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFiltros.Image = My.Resources.Resources.Filter2HS
        Me.btnFiltros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFiltros.Name = "btnFiltros"
        Me.btnFiltros.Size = New System.Drawing.Size(23, 22)
        Me.btnFiltros.Text = "ToolStripButton1"
        Me.btnFiltros.ToolTipText = "Filtros"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btnAdicionar
        '
        Me.btnAdicionar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAdicionar.Image = My.Resources.Resources.AddTableHS
        Me.btnAdicionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAdicionar.Name = "btnAdicionar"
        Me.btnAdicionar.Size = New System.Drawing.Size(23, 22)
        Me.btnAdicionar.Text = "ToolStripButton1"
        Me.btnAdicionar.ToolTipText = "Adicionar Registros"
        '
        'btnCopyPasteUF
        '
        Me.btnCopyPasteUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCopyPasteUF.Image = My.Resources.Resources.CopyHS
        Me.btnCopyPasteUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCopyPasteUF.Name = "btnCopyPasteUF"
        Me.btnCopyPasteUF.Size = New System.Drawing.Size(23, 22)
        Me.btnCopyPasteUF.Text = "Copiar Referencial da UF para NOVA UF"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'btnEditar
        '
        Me.btnEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEditar.Image = My.Resources.Resources.EditInformationHS
        Me.btnEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(23, 22)
        Me.btnEditar.Text = "ToolStripButton1"
        Me.btnEditar.ToolTipText = "Editar Registros"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'btnConsistir
        '
        Me.btnConsistir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConsistir.Image = My.Resources.Resources.CheckGrammarHS
        Me.btnConsistir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConsistir.Name = "btnConsistir"
        Me.btnConsistir.Size = New System.Drawing.Size(23, 22)
        Me.btnConsistir.Text = "ToolStripButton1"
        Me.btnConsistir.ToolTipText = "Consistir Registro da GRID"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton1"
        Me.btnSalvar.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "ToolStripButton1"
        Me.btnExcluir.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnExportExcel
        '
        Me.btnExportExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcel.Image = My.Resources.Resources.excel
        Me.btnExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcel.Text = "ToolStripButton2"
        Me.btnExportExcel.ToolTipText = "Exportar do Excel"
        '
        'btnUploadExcel
        '
        Me.btnUploadExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcel.Image = My.Resources.Resources.FillUpHS
        Me.btnUploadExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcel.Name = "btnUploadExcel"
        Me.btnUploadExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcel.Text = "ToolStripButton1"
        Me.btnUploadExcel.ToolTipText = "Importar do Excel"
        '
        'btnAplicarParaProducao
        '
        Me.btnAplicarParaProducao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAplicarParaProducao.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnAplicarParaProducao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAplicarParaProducao.Name = "btnAplicarParaProducao"
        Me.btnAplicarParaProducao.Size = New System.Drawing.Size(23, 22)
        Me.btnAplicarParaProducao.Text = "Aplicar Para Produção"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.lblFlagSalvar)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtVigenciaFinal)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtDataVigenciaInicio)
        Me.GroupBox1.Controls.Add(Me.txtVigenciaInicial)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtobs)
        Me.GroupBox1.Controls.Add(Me.Label121)
        Me.GroupBox1.Controls.Add(Me.Label120)
        Me.GroupBox1.Controls.Add(Me.lblProduto)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(6, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1212, 65)
        Me.GroupBox1.TabIndex = 134
        Me.GroupBox1.TabStop = False
        '
        'lblFlagSalvar
        '
        Me.lblFlagSalvar.AutoSize = True
        Me.lblFlagSalvar.Location = New System.Drawing.Point(1021, 15)
        Me.lblFlagSalvar.Name = "lblFlagSalvar"
        Me.lblFlagSalvar.Size = New System.Drawing.Size(51, 13)
        Me.lblFlagSalvar.TabIndex = 156
        Me.lblFlagSalvar.Text = "Label122"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(943, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 155
        Me.Label6.Text = "FlagSalvar :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVigenciaFinal
        '
        Me.txtVigenciaFinal.Location = New System.Drawing.Point(771, 11)
        Me.txtVigenciaFinal.Name = "txtVigenciaFinal"
        Me.txtVigenciaFinal.Size = New System.Drawing.Size(136, 20)
        Me.txtVigenciaFinal.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(677, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Vigencia Final :"
        '
        'txtDataVigenciaInicio
        '
        Me.txtDataVigenciaInicio.Location = New System.Drawing.Point(291, 12)
        Me.txtDataVigenciaInicio.Name = "txtDataVigenciaInicio"
        Me.txtDataVigenciaInicio.Size = New System.Drawing.Size(138, 20)
        Me.txtDataVigenciaInicio.TabIndex = 2
        '
        'txtVigenciaInicial
        '
        Me.txtVigenciaInicial.Location = New System.Drawing.Point(534, 12)
        Me.txtVigenciaInicial.Name = "txtVigenciaInicial"
        Me.txtVigenciaInicial.Size = New System.Drawing.Size(131, 20)
        Me.txtVigenciaInicial.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(444, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Vigencia Inicial :"
        '
        'txtobs
        '
        Me.txtobs.Location = New System.Drawing.Point(56, 37)
        Me.txtobs.Name = "txtobs"
        Me.txtobs.Size = New System.Drawing.Size(1141, 20)
        Me.txtobs.TabIndex = 5
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(11, 40)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(35, 13)
        Me.Label121.TabIndex = 5
        Me.Label121.Text = "OBS :"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(195, 17)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(90, 13)
        Me.Label120.TabIndex = 4
        Me.Label120.Text = "VigenciaInicioPK:"
        '
        'lblProduto
        '
        Me.lblProduto.AutoSize = True
        Me.lblProduto.Location = New System.Drawing.Point(85, 16)
        Me.lblProduto.Name = "lblProduto"
        Me.lblProduto.Size = New System.Drawing.Size(54, 13)
        Me.lblProduto.TabIndex = 3
        Me.lblProduto.Text = "lblProduto"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Referencial :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LightYellow
        Me.GroupBox2.Controls.Add(Me.txtUnidPISCOFINS)
        Me.GroupBox2.Controls.Add(Me.txtLPresCOFINSMonofasico)
        Me.GroupBox2.Controls.Add(Me.txtLPresCOFINSValor)
        Me.GroupBox2.Controls.Add(Me.txtLRealCOFINSMonofasico)
        Me.GroupBox2.Controls.Add(Me.txtLRealCOFINSValor)
        Me.GroupBox2.Controls.Add(Me.txtLPresPISMonofasico)
        Me.GroupBox2.Controls.Add(Me.txtLPresPISValor)
        Me.GroupBox2.Controls.Add(Me.txtLRealPISMonofasico)
        Me.GroupBox2.Controls.Add(Me.txtLRealPISValor)
        Me.GroupBox2.Controls.Add(Me.txtIndicadorApuracaoIPI)
        Me.GroupBox2.Controls.Add(Me.txtValorIPIPauta)
        Me.GroupBox2.Controls.Add(Me.txtcEnq)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtIPI)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 97)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(285, 558)
        Me.GroupBox2.TabIndex = 135
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Geral"
        '
        'txtUnidPISCOFINS
        '
        Me.txtUnidPISCOFINS.Location = New System.Drawing.Point(151, 333)
        Me.txtUnidPISCOFINS.Name = "txtUnidPISCOFINS"
        Me.txtUnidPISCOFINS.Size = New System.Drawing.Size(117, 20)
        Me.txtUnidPISCOFINS.TabIndex = 25
        '
        'txtLPresCOFINSMonofasico
        '
        Me.txtLPresCOFINSMonofasico.Location = New System.Drawing.Point(162, 308)
        Me.txtLPresCOFINSMonofasico.Name = "txtLPresCOFINSMonofasico"
        Me.txtLPresCOFINSMonofasico.Size = New System.Drawing.Size(106, 20)
        Me.txtLPresCOFINSMonofasico.TabIndex = 24
        '
        'txtLPresCOFINSValor
        '
        Me.txtLPresCOFINSValor.Location = New System.Drawing.Point(129, 283)
        Me.txtLPresCOFINSValor.Name = "txtLPresCOFINSValor"
        Me.txtLPresCOFINSValor.Size = New System.Drawing.Size(139, 20)
        Me.txtLPresCOFINSValor.TabIndex = 23
        '
        'txtLRealCOFINSMonofasico
        '
        Me.txtLRealCOFINSMonofasico.Location = New System.Drawing.Point(162, 257)
        Me.txtLRealCOFINSMonofasico.Name = "txtLRealCOFINSMonofasico"
        Me.txtLRealCOFINSMonofasico.Size = New System.Drawing.Size(106, 20)
        Me.txtLRealCOFINSMonofasico.TabIndex = 22
        '
        'txtLRealCOFINSValor
        '
        Me.txtLRealCOFINSValor.Location = New System.Drawing.Point(123, 230)
        Me.txtLRealCOFINSValor.Name = "txtLRealCOFINSValor"
        Me.txtLRealCOFINSValor.Size = New System.Drawing.Size(145, 20)
        Me.txtLRealCOFINSValor.TabIndex = 21
        '
        'txtLPresPISMonofasico
        '
        Me.txtLPresPISMonofasico.Location = New System.Drawing.Point(136, 204)
        Me.txtLPresPISMonofasico.Name = "txtLPresPISMonofasico"
        Me.txtLPresPISMonofasico.Size = New System.Drawing.Size(132, 20)
        Me.txtLPresPISMonofasico.TabIndex = 20
        '
        'txtLPresPISValor
        '
        Me.txtLPresPISValor.Location = New System.Drawing.Point(102, 180)
        Me.txtLPresPISValor.Name = "txtLPresPISValor"
        Me.txtLPresPISValor.Size = New System.Drawing.Size(166, 20)
        Me.txtLPresPISValor.TabIndex = 19
        '
        'txtLRealPISMonofasico
        '
        Me.txtLRealPISMonofasico.Location = New System.Drawing.Point(136, 152)
        Me.txtLRealPISMonofasico.Name = "txtLRealPISMonofasico"
        Me.txtLRealPISMonofasico.Size = New System.Drawing.Size(132, 20)
        Me.txtLRealPISMonofasico.TabIndex = 18
        '
        'txtLRealPISValor
        '
        Me.txtLRealPISValor.Location = New System.Drawing.Point(101, 127)
        Me.txtLRealPISValor.Name = "txtLRealPISValor"
        Me.txtLRealPISValor.Size = New System.Drawing.Size(167, 20)
        Me.txtLRealPISValor.TabIndex = 17
        '
        'txtIndicadorApuracaoIPI
        '
        Me.txtIndicadorApuracaoIPI.Location = New System.Drawing.Point(101, 101)
        Me.txtIndicadorApuracaoIPI.Name = "txtIndicadorApuracaoIPI"
        Me.txtIndicadorApuracaoIPI.Size = New System.Drawing.Size(167, 20)
        Me.txtIndicadorApuracaoIPI.TabIndex = 16
        '
        'txtValorIPIPauta
        '
        Me.txtValorIPIPauta.Location = New System.Drawing.Point(114, 74)
        Me.txtValorIPIPauta.Name = "txtValorIPIPauta"
        Me.txtValorIPIPauta.Size = New System.Drawing.Size(154, 20)
        Me.txtValorIPIPauta.TabIndex = 15
        '
        'txtcEnq
        '
        Me.txtcEnq.Location = New System.Drawing.Point(159, 47)
        Me.txtcEnq.Name = "txtcEnq"
        Me.txtcEnq.Size = New System.Drawing.Size(109, 20)
        Me.txtcEnq.TabIndex = 14
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(11, 340)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(137, 13)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "Unidade PIS/COFINS :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 317)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(148, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "LP COFINS Monofásico :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 290)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "LP COFINS Valor :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 264)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(149, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "LR COFINS Monofásico :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 237)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "LR COFINS Valor :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 211)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(123, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "LP PIS Monofásico :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 187)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "LP PIS Valor :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 159)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "LR PIS Monofásico :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "LR PIS Valor :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Indicador IPI :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Valor IPI Pauta :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Código Enquadramento :"
        '
        'txtIPI
        '
        Me.txtIPI.Location = New System.Drawing.Point(43, 20)
        Me.txtIPI.Name = "txtIPI"
        Me.txtIPI.Size = New System.Drawing.Size(225, 20)
        Me.txtIPI.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "IPI :"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Thistle
        Me.GroupBox3.Controls.Add(Me.txtLeiCOFINS0)
        Me.GroupBox3.Controls.Add(Me.txtLeiPIS0)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.txtLRealCOFINSAliq0)
        Me.GroupBox3.Controls.Add(Me.txtCSTCOFINSLP0)
        Me.GroupBox3.Controls.Add(Me.txtCSTCOFINS0)
        Me.GroupBox3.Controls.Add(Me.txtLRealPISAliq0)
        Me.GroupBox3.Controls.Add(Me.txtCSTPISLP0)
        Me.GroupBox3.Controls.Add(Me.txtCSTPIS0)
        Me.GroupBox3.Controls.Add(Me.txtLPresCOFINSAliq0)
        Me.GroupBox3.Controls.Add(Me.txtLRealCOFINSAliqSaida0)
        Me.GroupBox3.Controls.Add(Me.txtCSTCOFINSSaidaLP0)
        Me.GroupBox3.Controls.Add(Me.txtCSTCOFINSSaida0)
        Me.GroupBox3.Controls.Add(Me.txtNatRecCOFINS0)
        Me.GroupBox3.Controls.Add(Me.txtLPresPISAliq0)
        Me.GroupBox3.Controls.Add(Me.txtLRealPISAliqSaida0)
        Me.GroupBox3.Controls.Add(Me.txtCSTPISSaidaLP0)
        Me.GroupBox3.Controls.Add(Me.txtCSTPISSaida0)
        Me.GroupBox3.Controls.Add(Me.txtNatRecPIS0)
        Me.GroupBox3.Controls.Add(Me.txtLeiIPI0)
        Me.GroupBox3.Controls.Add(Me.txtCSTIpi0)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(316, 97)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(285, 558)
        Me.GroupBox3.TabIndex = 136
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Industria"
        '
        'txtLeiCOFINS0
        '
        Me.txtLeiCOFINS0.Location = New System.Drawing.Point(102, 506)
        Me.txtLeiCOFINS0.Name = "txtLeiCOFINS0"
        Me.txtLeiCOFINS0.Size = New System.Drawing.Size(164, 20)
        Me.txtLeiCOFINS0.TabIndex = 39
        '
        'txtLeiPIS0
        '
        Me.txtLeiPIS0.Location = New System.Drawing.Point(74, 480)
        Me.txtLeiPIS0.Name = "txtLeiPIS0"
        Me.txtLeiPIS0.Size = New System.Drawing.Size(192, 20)
        Me.txtLeiPIS0.TabIndex = 38
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(16, 509)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(81, 13)
        Me.Label37.TabIndex = 37
        Me.Label37.Text = "Lei COFINS :"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(16, 483)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 13)
        Me.Label36.TabIndex = 36
        Me.Label36.Text = "Lei PIS :"
        '
        'txtLRealCOFINSAliq0
        '
        Me.txtLRealCOFINSAliq0.Location = New System.Drawing.Point(200, 454)
        Me.txtLRealCOFINSAliq0.Name = "txtLRealCOFINSAliq0"
        Me.txtLRealCOFINSAliq0.Size = New System.Drawing.Size(66, 20)
        Me.txtLRealCOFINSAliq0.TabIndex = 35
        '
        'txtCSTCOFINSLP0
        '
        Me.txtCSTCOFINSLP0.Location = New System.Drawing.Point(175, 430)
        Me.txtCSTCOFINSLP0.Name = "txtCSTCOFINSLP0"
        Me.txtCSTCOFINSLP0.Size = New System.Drawing.Size(91, 20)
        Me.txtCSTCOFINSLP0.TabIndex = 34
        '
        'txtCSTCOFINS0
        '
        Me.txtCSTCOFINS0.Location = New System.Drawing.Point(175, 408)
        Me.txtCSTCOFINS0.Name = "txtCSTCOFINS0"
        Me.txtCSTCOFINS0.Size = New System.Drawing.Size(91, 20)
        Me.txtCSTCOFINS0.TabIndex = 33
        '
        'txtLRealPISAliq0
        '
        Me.txtLRealPISAliq0.Location = New System.Drawing.Point(175, 383)
        Me.txtLRealPISAliq0.Name = "txtLRealPISAliq0"
        Me.txtLRealPISAliq0.Size = New System.Drawing.Size(91, 20)
        Me.txtLRealPISAliq0.TabIndex = 32
        '
        'txtCSTPISLP0
        '
        Me.txtCSTPISLP0.Location = New System.Drawing.Point(148, 358)
        Me.txtCSTPISLP0.Name = "txtCSTPISLP0"
        Me.txtCSTPISLP0.Size = New System.Drawing.Size(118, 20)
        Me.txtCSTPISLP0.TabIndex = 31
        '
        'txtCSTPIS0
        '
        Me.txtCSTPIS0.Location = New System.Drawing.Point(148, 333)
        Me.txtCSTPIS0.Name = "txtCSTPIS0"
        Me.txtCSTPIS0.Size = New System.Drawing.Size(118, 20)
        Me.txtCSTPIS0.TabIndex = 30
        '
        'txtLPresCOFINSAliq0
        '
        Me.txtLPresCOFINSAliq0.Location = New System.Drawing.Point(187, 309)
        Me.txtLPresCOFINSAliq0.Name = "txtLPresCOFINSAliq0"
        Me.txtLPresCOFINSAliq0.Size = New System.Drawing.Size(79, 20)
        Me.txtLPresCOFINSAliq0.TabIndex = 29
        '
        'txtLRealCOFINSAliqSaida0
        '
        Me.txtLRealCOFINSAliqSaida0.Location = New System.Drawing.Point(187, 285)
        Me.txtLRealCOFINSAliqSaida0.Name = "txtLRealCOFINSAliqSaida0"
        Me.txtLRealCOFINSAliqSaida0.Size = New System.Drawing.Size(79, 20)
        Me.txtLRealCOFINSAliqSaida0.TabIndex = 28
        '
        'txtCSTCOFINSSaidaLP0
        '
        Me.txtCSTCOFINSSaidaLP0.Location = New System.Drawing.Point(162, 259)
        Me.txtCSTCOFINSSaidaLP0.Name = "txtCSTCOFINSSaidaLP0"
        Me.txtCSTCOFINSSaidaLP0.Size = New System.Drawing.Size(104, 20)
        Me.txtCSTCOFINSSaidaLP0.TabIndex = 27
        '
        'txtCSTCOFINSSaida0
        '
        Me.txtCSTCOFINSSaida0.Location = New System.Drawing.Point(162, 232)
        Me.txtCSTCOFINSSaida0.Name = "txtCSTCOFINSSaida0"
        Me.txtCSTCOFINSSaida0.Size = New System.Drawing.Size(104, 20)
        Me.txtCSTCOFINSSaida0.TabIndex = 26
        '
        'txtNatRecCOFINS0
        '
        Me.txtNatRecCOFINS0.Location = New System.Drawing.Point(129, 207)
        Me.txtNatRecCOFINS0.Name = "txtNatRecCOFINS0"
        Me.txtNatRecCOFINS0.Size = New System.Drawing.Size(137, 20)
        Me.txtNatRecCOFINS0.TabIndex = 25
        '
        'txtLPresPISAliq0
        '
        Me.txtLPresPISAliq0.Location = New System.Drawing.Point(162, 180)
        Me.txtLPresPISAliq0.Name = "txtLPresPISAliq0"
        Me.txtLPresPISAliq0.Size = New System.Drawing.Size(104, 20)
        Me.txtLPresPISAliq0.TabIndex = 24
        '
        'txtLRealPISAliqSaida0
        '
        Me.txtLRealPISAliqSaida0.Location = New System.Drawing.Point(162, 154)
        Me.txtLRealPISAliqSaida0.Name = "txtLRealPISAliqSaida0"
        Me.txtLRealPISAliqSaida0.Size = New System.Drawing.Size(104, 20)
        Me.txtLRealPISAliqSaida0.TabIndex = 23
        '
        'txtCSTPISSaidaLP0
        '
        Me.txtCSTPISSaidaLP0.Location = New System.Drawing.Point(137, 127)
        Me.txtCSTPISSaidaLP0.Name = "txtCSTPISSaidaLP0"
        Me.txtCSTPISSaidaLP0.Size = New System.Drawing.Size(129, 20)
        Me.txtCSTPISSaidaLP0.TabIndex = 22
        '
        'txtCSTPISSaida0
        '
        Me.txtCSTPISSaida0.Location = New System.Drawing.Point(137, 101)
        Me.txtCSTPISSaida0.Name = "txtCSTPISSaida0"
        Me.txtCSTPISSaida0.Size = New System.Drawing.Size(129, 20)
        Me.txtCSTPISSaida0.TabIndex = 21
        '
        'txtNatRecPIS0
        '
        Me.txtNatRecPIS0.Location = New System.Drawing.Point(100, 74)
        Me.txtNatRecPIS0.Name = "txtNatRecPIS0"
        Me.txtNatRecPIS0.Size = New System.Drawing.Size(166, 20)
        Me.txtNatRecPIS0.TabIndex = 20
        '
        'txtLeiIPI0
        '
        Me.txtLeiIPI0.Location = New System.Drawing.Point(72, 46)
        Me.txtLeiIPI0.Name = "txtLeiIPI0"
        Me.txtLeiIPI0.Size = New System.Drawing.Size(194, 20)
        Me.txtLeiIPI0.TabIndex = 19
        '
        'txtCSTIpi0
        '
        Me.txtCSTIpi0.Location = New System.Drawing.Point(79, 20)
        Me.txtCSTIpi0.Name = "txtCSTIpi0"
        Me.txtCSTIpi0.Size = New System.Drawing.Size(187, 20)
        Me.txtCSTIpi0.TabIndex = 18
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(16, 461)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(178, 13)
        Me.Label35.TabIndex = 17
        Me.Label35.Text = "Aliquota COFINS LR Entrada :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(16, 437)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(155, 13)
        Me.Label34.TabIndex = 16
        Me.Label34.Text = "CST COFINS LP Entrada :"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(16, 412)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(156, 13)
        Me.Label33.TabIndex = 15
        Me.Label33.Text = "CST COFINS LR Entrada :"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(16, 387)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(153, 13)
        Me.Label32.TabIndex = 14
        Me.Label32.Text = "Aliquota PIS LR Entrada :"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(16, 365)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(130, 13)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "CST PIS LP Entrada :"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(16, 340)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(131, 13)
        Me.Label30.TabIndex = 12
        Me.Label30.Text = "CST PIS LR Entrada :"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(16, 314)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(167, 13)
        Me.Label29.TabIndex = 11
        Me.Label29.Text = "Aliquota COFINS LP Saída :"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(16, 290)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(168, 13)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "Aliquota COFINS LR Saída :"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(16, 264)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(145, 13)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "CST COFINS LP Saída :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(16, 237)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(146, 13)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "CST COFINS LR Saída :"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(16, 211)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(107, 13)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "NatRec COFINS :"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(16, 187)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(142, 13)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Aliquota PIS LP Saída :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(16, 159)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(143, 13)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "Aliquota PIS LR Saída :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(16, 134)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 13)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "CST PIS LP Saída :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(16, 108)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(121, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "CST PIS LR Saída :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(16, 81)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "NatRec PIS :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(16, 54)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Lei IPI :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(16, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "CST IPI :"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.MistyRose
        Me.GroupBox4.Controls.Add(Me.txtLeiCOFINS2)
        Me.GroupBox4.Controls.Add(Me.txtLeiPIS2)
        Me.GroupBox4.Controls.Add(Me.txtLRealCOFINSAliq2)
        Me.GroupBox4.Controls.Add(Me.txtCSTCOFINSLP2)
        Me.GroupBox4.Controls.Add(Me.txtCSTCOFINS2)
        Me.GroupBox4.Controls.Add(Me.txtLRealPISAliq2)
        Me.GroupBox4.Controls.Add(Me.txtCSTPISLP2)
        Me.GroupBox4.Controls.Add(Me.txtCSTPIS2)
        Me.GroupBox4.Controls.Add(Me.txtLPresCOFINSAliq2)
        Me.GroupBox4.Controls.Add(Me.txtLRealCOFINSAliqSaida2)
        Me.GroupBox4.Controls.Add(Me.txtCSTCOFINSSaidaLP2)
        Me.GroupBox4.Controls.Add(Me.txtCSTCOFINSSaida2)
        Me.GroupBox4.Controls.Add(Me.txtNatRecCOFINS2)
        Me.GroupBox4.Controls.Add(Me.txtLPresPISAliq2)
        Me.GroupBox4.Controls.Add(Me.txtLRealPISAliqSaida2)
        Me.GroupBox4.Controls.Add(Me.txtCSTPISSaidaLP2)
        Me.GroupBox4.Controls.Add(Me.txtCSTPISSaida2)
        Me.GroupBox4.Controls.Add(Me.txtNatRecPIS2)
        Me.GroupBox4.Controls.Add(Me.txtLeiIPI2)
        Me.GroupBox4.Controls.Add(Me.Label57)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.Label55)
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.Label49)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.txtCSTIpi2)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(626, 97)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(285, 558)
        Me.GroupBox4.TabIndex = 137
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Atacado"
        '
        'txtLeiCOFINS2
        '
        Me.txtLeiCOFINS2.Location = New System.Drawing.Point(97, 506)
        Me.txtLeiCOFINS2.Name = "txtLeiCOFINS2"
        Me.txtLeiCOFINS2.Size = New System.Drawing.Size(168, 20)
        Me.txtLeiCOFINS2.TabIndex = 39
        '
        'txtLeiPIS2
        '
        Me.txtLeiPIS2.Location = New System.Drawing.Point(72, 481)
        Me.txtLeiPIS2.Name = "txtLeiPIS2"
        Me.txtLeiPIS2.Size = New System.Drawing.Size(193, 20)
        Me.txtLeiPIS2.TabIndex = 38
        '
        'txtLRealCOFINSAliq2
        '
        Me.txtLRealCOFINSAliq2.Location = New System.Drawing.Point(201, 458)
        Me.txtLRealCOFINSAliq2.Name = "txtLRealCOFINSAliq2"
        Me.txtLRealCOFINSAliq2.Size = New System.Drawing.Size(64, 20)
        Me.txtLRealCOFINSAliq2.TabIndex = 37
        '
        'txtCSTCOFINSLP2
        '
        Me.txtCSTCOFINSLP2.Location = New System.Drawing.Point(178, 434)
        Me.txtCSTCOFINSLP2.Name = "txtCSTCOFINSLP2"
        Me.txtCSTCOFINSLP2.Size = New System.Drawing.Size(87, 20)
        Me.txtCSTCOFINSLP2.TabIndex = 36
        '
        'txtCSTCOFINS2
        '
        Me.txtCSTCOFINS2.Location = New System.Drawing.Point(179, 409)
        Me.txtCSTCOFINS2.Name = "txtCSTCOFINS2"
        Me.txtCSTCOFINS2.Size = New System.Drawing.Size(86, 20)
        Me.txtCSTCOFINS2.TabIndex = 35
        '
        'txtLRealPISAliq2
        '
        Me.txtLRealPISAliq2.Location = New System.Drawing.Point(179, 383)
        Me.txtLRealPISAliq2.Name = "txtLRealPISAliq2"
        Me.txtLRealPISAliq2.Size = New System.Drawing.Size(86, 20)
        Me.txtLRealPISAliq2.TabIndex = 34
        '
        'txtCSTPISLP2
        '
        Me.txtCSTPISLP2.Location = New System.Drawing.Point(153, 358)
        Me.txtCSTPISLP2.Name = "txtCSTPISLP2"
        Me.txtCSTPISLP2.Size = New System.Drawing.Size(112, 20)
        Me.txtCSTPISLP2.TabIndex = 33
        '
        'txtCSTPIS2
        '
        Me.txtCSTPIS2.Location = New System.Drawing.Point(154, 335)
        Me.txtCSTPIS2.Name = "txtCSTPIS2"
        Me.txtCSTPIS2.Size = New System.Drawing.Size(111, 20)
        Me.txtCSTPIS2.TabIndex = 32
        '
        'txtLPresCOFINSAliq2
        '
        Me.txtLPresCOFINSAliq2.Location = New System.Drawing.Point(190, 311)
        Me.txtLPresCOFINSAliq2.Name = "txtLPresCOFINSAliq2"
        Me.txtLPresCOFINSAliq2.Size = New System.Drawing.Size(75, 20)
        Me.txtLPresCOFINSAliq2.TabIndex = 31
        '
        'txtLRealCOFINSAliqSaida2
        '
        Me.txtLRealCOFINSAliqSaida2.Location = New System.Drawing.Point(191, 285)
        Me.txtLRealCOFINSAliqSaida2.Name = "txtLRealCOFINSAliqSaida2"
        Me.txtLRealCOFINSAliqSaida2.Size = New System.Drawing.Size(74, 20)
        Me.txtLRealCOFINSAliqSaida2.TabIndex = 30
        '
        'txtCSTCOFINSSaidaLP2
        '
        Me.txtCSTCOFINSSaidaLP2.Location = New System.Drawing.Point(168, 261)
        Me.txtCSTCOFINSSaidaLP2.Name = "txtCSTCOFINSSaidaLP2"
        Me.txtCSTCOFINSSaidaLP2.Size = New System.Drawing.Size(97, 20)
        Me.txtCSTCOFINSSaidaLP2.TabIndex = 29
        '
        'txtCSTCOFINSSaida2
        '
        Me.txtCSTCOFINSSaida2.Location = New System.Drawing.Point(169, 232)
        Me.txtCSTCOFINSSaida2.Name = "txtCSTCOFINSSaida2"
        Me.txtCSTCOFINSSaida2.Size = New System.Drawing.Size(96, 20)
        Me.txtCSTCOFINSSaida2.TabIndex = 28
        '
        'txtNatRecCOFINS2
        '
        Me.txtNatRecCOFINS2.Location = New System.Drawing.Point(130, 207)
        Me.txtNatRecCOFINS2.Name = "txtNatRecCOFINS2"
        Me.txtNatRecCOFINS2.Size = New System.Drawing.Size(135, 20)
        Me.txtNatRecCOFINS2.TabIndex = 27
        '
        'txtLPresPISAliq2
        '
        Me.txtLPresPISAliq2.Location = New System.Drawing.Point(165, 180)
        Me.txtLPresPISAliq2.Name = "txtLPresPISAliq2"
        Me.txtLPresPISAliq2.Size = New System.Drawing.Size(100, 20)
        Me.txtLPresPISAliq2.TabIndex = 26
        '
        'txtLRealPISAliqSaida2
        '
        Me.txtLRealPISAliqSaida2.Location = New System.Drawing.Point(165, 153)
        Me.txtLRealPISAliqSaida2.Name = "txtLRealPISAliqSaida2"
        Me.txtLRealPISAliqSaida2.Size = New System.Drawing.Size(100, 20)
        Me.txtLRealPISAliqSaida2.TabIndex = 25
        '
        'txtCSTPISSaidaLP2
        '
        Me.txtCSTPISSaidaLP2.Location = New System.Drawing.Point(143, 127)
        Me.txtCSTPISSaidaLP2.Name = "txtCSTPISSaidaLP2"
        Me.txtCSTPISSaidaLP2.Size = New System.Drawing.Size(122, 20)
        Me.txtCSTPISSaidaLP2.TabIndex = 24
        '
        'txtCSTPISSaida2
        '
        Me.txtCSTPISSaida2.Location = New System.Drawing.Point(144, 100)
        Me.txtCSTPISSaida2.Name = "txtCSTPISSaida2"
        Me.txtCSTPISSaida2.Size = New System.Drawing.Size(121, 20)
        Me.txtCSTPISSaida2.TabIndex = 23
        '
        'txtNatRecPIS2
        '
        Me.txtNatRecPIS2.Location = New System.Drawing.Point(105, 74)
        Me.txtNatRecPIS2.Name = "txtNatRecPIS2"
        Me.txtNatRecPIS2.Size = New System.Drawing.Size(160, 20)
        Me.txtNatRecPIS2.TabIndex = 22
        '
        'txtLeiIPI2
        '
        Me.txtLeiIPI2.Location = New System.Drawing.Point(75, 47)
        Me.txtLeiIPI2.Name = "txtLeiIPI2"
        Me.txtLeiIPI2.Size = New System.Drawing.Size(190, 20)
        Me.txtLeiIPI2.TabIndex = 21
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(17, 509)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(81, 13)
        Me.Label57.TabIndex = 20
        Me.Label57.Text = "Lei COFINS :"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(17, 483)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(56, 13)
        Me.Label56.TabIndex = 19
        Me.Label56.Text = "Lei PIS :"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(17, 461)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(178, 13)
        Me.Label55.TabIndex = 18
        Me.Label55.Text = "Aliquota COFINS LR Entrada :"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(17, 437)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(155, 13)
        Me.Label54.TabIndex = 17
        Me.Label54.Text = "CST COFINS LP Entrada :"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(17, 412)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(156, 13)
        Me.Label53.TabIndex = 16
        Me.Label53.Text = "CST COFINS LR Entrada :"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(17, 387)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(153, 13)
        Me.Label52.TabIndex = 15
        Me.Label52.Text = "Aliquota PIS LR Entrada :"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(17, 365)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(130, 13)
        Me.Label51.TabIndex = 14
        Me.Label51.Text = "CST PIS LP Entrada :"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(17, 340)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(131, 13)
        Me.Label50.TabIndex = 13
        Me.Label50.Text = "CST PIS LR Entrada :"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(17, 317)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(167, 13)
        Me.Label49.TabIndex = 12
        Me.Label49.Text = "Aliquota COFINS LP Saída :"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(17, 290)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(168, 13)
        Me.Label48.TabIndex = 11
        Me.Label48.Text = "Aliquota COFINS LR Saída :"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(17, 266)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(145, 13)
        Me.Label47.TabIndex = 10
        Me.Label47.Text = "CST COFINS LP Saída :"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(17, 239)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(146, 13)
        Me.Label46.TabIndex = 9
        Me.Label46.Text = "CST COFINS LR Saída :"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(17, 214)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(107, 13)
        Me.Label45.TabIndex = 8
        Me.Label45.Text = "NatRec COFINS :"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(17, 183)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(142, 13)
        Me.Label44.TabIndex = 7
        Me.Label44.Text = "Aliquota PIS LP Saída :"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(17, 157)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(143, 13)
        Me.Label43.TabIndex = 6
        Me.Label43.Text = "Aliquota PIS LR Saída :"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(17, 130)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 13)
        Me.Label42.TabIndex = 5
        Me.Label42.Text = "CST PIS LP Saída :"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(17, 104)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(121, 13)
        Me.Label41.TabIndex = 4
        Me.Label41.Text = "CST PIS LR Saída :"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(17, 77)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(82, 13)
        Me.Label40.TabIndex = 3
        Me.Label40.Text = "NatRec PIS :"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(17, 49)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(52, 13)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "Lei IPI :"
        '
        'txtCSTIpi2
        '
        Me.txtCSTIpi2.Location = New System.Drawing.Point(75, 20)
        Me.txtCSTIpi2.Name = "txtCSTIpi2"
        Me.txtCSTIpi2.Size = New System.Drawing.Size(190, 20)
        Me.txtCSTIpi2.TabIndex = 1
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(17, 27)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 13)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "CST IPI :"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.LightCyan
        Me.GroupBox5.Controls.Add(Me.txtLeiCOFINS)
        Me.GroupBox5.Controls.Add(Me.txtLeiPIS)
        Me.GroupBox5.Controls.Add(Me.txtLRealCOFINSAliq)
        Me.GroupBox5.Controls.Add(Me.txtCSTCOFINSLP)
        Me.GroupBox5.Controls.Add(Me.txtCSTCOFINS)
        Me.GroupBox5.Controls.Add(Me.txtLRealPISAliq)
        Me.GroupBox5.Controls.Add(Me.txtCSTPISLP)
        Me.GroupBox5.Controls.Add(Me.txtCSTPIS)
        Me.GroupBox5.Controls.Add(Me.txtLPresCOFINSAliq)
        Me.GroupBox5.Controls.Add(Me.txtLRealCOFINSAliqSaida)
        Me.GroupBox5.Controls.Add(Me.txtCSTCOFINSSaidaLP)
        Me.GroupBox5.Controls.Add(Me.txtCSTCOFINSSaida)
        Me.GroupBox5.Controls.Add(Me.txtNatRecCOFINS)
        Me.GroupBox5.Controls.Add(Me.txtLPresPISAliq)
        Me.GroupBox5.Controls.Add(Me.txtLRealPISAliqSaida)
        Me.GroupBox5.Controls.Add(Me.txtCSTPISSaidaLP)
        Me.GroupBox5.Controls.Add(Me.txtCSTPISSaida)
        Me.GroupBox5.Controls.Add(Me.txtNatRecPIS)
        Me.GroupBox5.Controls.Add(Me.txtLeiIPI)
        Me.GroupBox5.Controls.Add(Me.txtCSTIpi)
        Me.GroupBox5.Controls.Add(Me.Label77)
        Me.GroupBox5.Controls.Add(Me.Label76)
        Me.GroupBox5.Controls.Add(Me.Label75)
        Me.GroupBox5.Controls.Add(Me.Label74)
        Me.GroupBox5.Controls.Add(Me.Label73)
        Me.GroupBox5.Controls.Add(Me.Label72)
        Me.GroupBox5.Controls.Add(Me.Label71)
        Me.GroupBox5.Controls.Add(Me.Label70)
        Me.GroupBox5.Controls.Add(Me.Label69)
        Me.GroupBox5.Controls.Add(Me.Label68)
        Me.GroupBox5.Controls.Add(Me.Label67)
        Me.GroupBox5.Controls.Add(Me.Label66)
        Me.GroupBox5.Controls.Add(Me.Label65)
        Me.GroupBox5.Controls.Add(Me.Label64)
        Me.GroupBox5.Controls.Add(Me.Label63)
        Me.GroupBox5.Controls.Add(Me.Label62)
        Me.GroupBox5.Controls.Add(Me.Label61)
        Me.GroupBox5.Controls.Add(Me.Label60)
        Me.GroupBox5.Controls.Add(Me.Label59)
        Me.GroupBox5.Controls.Add(Me.Label58)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(933, 97)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(285, 558)
        Me.GroupBox5.TabIndex = 138
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Varejo"
        '
        'txtLeiCOFINS
        '
        Me.txtLeiCOFINS.Location = New System.Drawing.Point(107, 506)
        Me.txtLeiCOFINS.Name = "txtLeiCOFINS"
        Me.txtLeiCOFINS.Size = New System.Drawing.Size(163, 20)
        Me.txtLeiCOFINS.TabIndex = 39
        '
        'txtLeiPIS
        '
        Me.txtLeiPIS.Location = New System.Drawing.Point(85, 481)
        Me.txtLeiPIS.Name = "txtLeiPIS"
        Me.txtLeiPIS.Size = New System.Drawing.Size(185, 20)
        Me.txtLeiPIS.TabIndex = 38
        '
        'txtLRealCOFINSAliq
        '
        Me.txtLRealCOFINSAliq.Location = New System.Drawing.Point(188, 458)
        Me.txtLRealCOFINSAliq.Name = "txtLRealCOFINSAliq"
        Me.txtLRealCOFINSAliq.Size = New System.Drawing.Size(82, 20)
        Me.txtLRealCOFINSAliq.TabIndex = 37
        '
        'txtCSTCOFINSLP
        '
        Me.txtCSTCOFINSLP.Location = New System.Drawing.Point(171, 434)
        Me.txtCSTCOFINSLP.Name = "txtCSTCOFINSLP"
        Me.txtCSTCOFINSLP.Size = New System.Drawing.Size(99, 20)
        Me.txtCSTCOFINSLP.TabIndex = 36
        '
        'txtCSTCOFINS
        '
        Me.txtCSTCOFINS.Location = New System.Drawing.Point(171, 409)
        Me.txtCSTCOFINS.Name = "txtCSTCOFINS"
        Me.txtCSTCOFINS.Size = New System.Drawing.Size(101, 20)
        Me.txtCSTCOFINS.TabIndex = 35
        '
        'txtLRealPISAliq
        '
        Me.txtLRealPISAliq.Location = New System.Drawing.Point(172, 383)
        Me.txtLRealPISAliq.Name = "txtLRealPISAliq"
        Me.txtLRealPISAliq.Size = New System.Drawing.Size(99, 20)
        Me.txtLRealPISAliq.TabIndex = 34
        '
        'txtCSTPISLP
        '
        Me.txtCSTPISLP.Location = New System.Drawing.Point(149, 359)
        Me.txtCSTPISLP.Name = "txtCSTPISLP"
        Me.txtCSTPISLP.Size = New System.Drawing.Size(121, 20)
        Me.txtCSTPISLP.TabIndex = 33
        '
        'txtCSTPIS
        '
        Me.txtCSTPIS.Location = New System.Drawing.Point(149, 336)
        Me.txtCSTPIS.Name = "txtCSTPIS"
        Me.txtCSTPIS.Size = New System.Drawing.Size(122, 20)
        Me.txtCSTPIS.TabIndex = 32
        '
        'txtLPresCOFINSAliq
        '
        Me.txtLPresCOFINSAliq.Location = New System.Drawing.Point(180, 312)
        Me.txtLPresCOFINSAliq.Name = "txtLPresCOFINSAliq"
        Me.txtLPresCOFINSAliq.Size = New System.Drawing.Size(92, 20)
        Me.txtLPresCOFINSAliq.TabIndex = 31
        '
        'txtLRealCOFINSAliqSaida
        '
        Me.txtLRealCOFINSAliqSaida.Location = New System.Drawing.Point(180, 286)
        Me.txtLRealCOFINSAliqSaida.Name = "txtLRealCOFINSAliqSaida"
        Me.txtLRealCOFINSAliqSaida.Size = New System.Drawing.Size(90, 20)
        Me.txtLRealCOFINSAliqSaida.TabIndex = 30
        '
        'txtCSTCOFINSSaidaLP
        '
        Me.txtCSTCOFINSSaidaLP.Location = New System.Drawing.Point(163, 261)
        Me.txtCSTCOFINSSaidaLP.Name = "txtCSTCOFINSSaidaLP"
        Me.txtCSTCOFINSSaidaLP.Size = New System.Drawing.Size(108, 20)
        Me.txtCSTCOFINSSaidaLP.TabIndex = 29
        '
        'txtCSTCOFINSSaida
        '
        Me.txtCSTCOFINSSaida.Location = New System.Drawing.Point(163, 234)
        Me.txtCSTCOFINSSaida.Name = "txtCSTCOFINSSaida"
        Me.txtCSTCOFINSSaida.Size = New System.Drawing.Size(108, 20)
        Me.txtCSTCOFINSSaida.TabIndex = 28
        '
        'txtNatRecCOFINS
        '
        Me.txtNatRecCOFINS.Location = New System.Drawing.Point(130, 207)
        Me.txtNatRecCOFINS.Name = "txtNatRecCOFINS"
        Me.txtNatRecCOFINS.Size = New System.Drawing.Size(141, 20)
        Me.txtNatRecCOFINS.TabIndex = 27
        '
        'txtLPresPISAliq
        '
        Me.txtLPresPISAliq.Location = New System.Drawing.Point(157, 180)
        Me.txtLPresPISAliq.Name = "txtLPresPISAliq"
        Me.txtLPresPISAliq.Size = New System.Drawing.Size(114, 20)
        Me.txtLPresPISAliq.TabIndex = 26
        '
        'txtLRealPISAliqSaida
        '
        Me.txtLRealPISAliqSaida.Location = New System.Drawing.Point(158, 152)
        Me.txtLRealPISAliqSaida.Name = "txtLRealPISAliqSaida"
        Me.txtLRealPISAliqSaida.Size = New System.Drawing.Size(113, 20)
        Me.txtLRealPISAliqSaida.TabIndex = 25
        '
        'txtCSTPISSaidaLP
        '
        Me.txtCSTPISSaidaLP.Location = New System.Drawing.Point(141, 127)
        Me.txtCSTPISSaidaLP.Name = "txtCSTPISSaidaLP"
        Me.txtCSTPISSaidaLP.Size = New System.Drawing.Size(130, 20)
        Me.txtCSTPISSaidaLP.TabIndex = 24
        '
        'txtCSTPISSaida
        '
        Me.txtCSTPISSaida.Location = New System.Drawing.Point(141, 100)
        Me.txtCSTPISSaida.Name = "txtCSTPISSaida"
        Me.txtCSTPISSaida.Size = New System.Drawing.Size(131, 20)
        Me.txtCSTPISSaida.TabIndex = 23
        '
        'txtNatRecPIS
        '
        Me.txtNatRecPIS.Location = New System.Drawing.Point(101, 73)
        Me.txtNatRecPIS.Name = "txtNatRecPIS"
        Me.txtNatRecPIS.Size = New System.Drawing.Size(171, 20)
        Me.txtNatRecPIS.TabIndex = 22
        '
        'txtLeiIPI
        '
        Me.txtLeiIPI.Location = New System.Drawing.Point(78, 46)
        Me.txtLeiIPI.Name = "txtLeiIPI"
        Me.txtLeiIPI.Size = New System.Drawing.Size(194, 20)
        Me.txtLeiIPI.TabIndex = 21
        '
        'txtCSTIpi
        '
        Me.txtCSTIpi.Location = New System.Drawing.Point(78, 20)
        Me.txtCSTIpi.Name = "txtCSTIpi"
        Me.txtCSTIpi.Size = New System.Drawing.Size(194, 20)
        Me.txtCSTIpi.TabIndex = 20
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(13, 509)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(81, 13)
        Me.Label77.TabIndex = 19
        Me.Label77.Text = "Lei COFINS :"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(13, 483)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(56, 13)
        Me.Label76.TabIndex = 18
        Me.Label76.Text = "Lei PIS :"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(13, 461)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(178, 13)
        Me.Label75.TabIndex = 17
        Me.Label75.Text = "Aliquota COFINS LR Entrada :"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(13, 437)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(155, 13)
        Me.Label74.TabIndex = 16
        Me.Label74.Text = "CST COFINS LP Entrada :"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(13, 412)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(156, 13)
        Me.Label73.TabIndex = 15
        Me.Label73.Text = "CST COFINS LR Entrada :"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(13, 387)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(153, 13)
        Me.Label72.TabIndex = 14
        Me.Label72.Text = "Aliquota PIS LR Entrada :"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(13, 365)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(130, 13)
        Me.Label71.TabIndex = 13
        Me.Label71.Text = "CST PIS LP Entrada :"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(13, 340)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(131, 13)
        Me.Label70.TabIndex = 12
        Me.Label70.Text = "CST PIS LR Entrada :"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(13, 317)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(167, 13)
        Me.Label69.TabIndex = 11
        Me.Label69.Text = "Aliquota COFINS LP Saída :"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(13, 290)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(168, 13)
        Me.Label68.TabIndex = 10
        Me.Label68.Text = "Aliquota COFINS LR Saída :"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(13, 264)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(145, 13)
        Me.Label67.TabIndex = 9
        Me.Label67.Text = "CST COFINS LP Saída :"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(13, 237)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(146, 13)
        Me.Label66.TabIndex = 8
        Me.Label66.Text = "CST COFINS LR Saída ;"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(13, 211)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(107, 13)
        Me.Label65.TabIndex = 7
        Me.Label65.Text = "NatRec COFINS :"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(13, 183)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(142, 13)
        Me.Label64.TabIndex = 6
        Me.Label64.Text = "Aliquota PIS LP Saída :"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(13, 157)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(143, 13)
        Me.Label63.TabIndex = 5
        Me.Label63.Text = "Aliquota PIS LR Saída :"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(13, 130)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(120, 13)
        Me.Label62.TabIndex = 4
        Me.Label62.Text = "CST PIS LP Saída :"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(13, 104)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(121, 13)
        Me.Label61.TabIndex = 3
        Me.Label61.Text = "CST PIS LR Saída :"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(13, 77)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(82, 13)
        Me.Label60.TabIndex = 2
        Me.Label60.Text = "NatRec PIS :"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(13, 49)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(52, 13)
        Me.Label59.TabIndex = 1
        Me.Label59.Text = "Lei IPI :"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(13, 23)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(59, 13)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "CST IPI :"
        '
        'MatrizConsultaFederal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1235, 667)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MatrizConsultaFederal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MatrizConsultaFederal"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
