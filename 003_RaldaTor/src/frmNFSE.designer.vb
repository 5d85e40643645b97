Partial Class frmNFSE
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNFSE))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNumero = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.cmbTipoOperacao = New System.Windows.Forms.ToolStripComboBox
        Me.sepOrigemInformacao = New System.Windows.Forms.ToolStripSeparator
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnWSSaoPaulo = New System.Windows.Forms.ToolStripMenuItem
        Me.btnWSSaoPauloEmitidas = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnWSSaoPauloRecebidas = New System.Windows.Forms.ToolStripMenuItem
        Me.sepGinfesWebService = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGinfesWebService = New System.Windows.Forms.ToolStripMenuItem
        Me.btnWSGinfesEmitidas = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.btnWSGinfesRecebidas = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImportarArquivosXML = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuArquivoNFSETomado = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuArquivoNFSEPrestado = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label21 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.BarraStatus = New System.Windows.Forms.StatusStrip
        Me.lblStatusUsuario = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblQtdeTotalDoc = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblIPInterno = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblValorTotalDoc = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblAte = New System.Windows.Forms.Label
        Me.txtAte = New System.Windows.Forms.DateTimePicker
        Me.txtDe = New System.Windows.Forms.DateTimePicker
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.tabDadosNF = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.grpCodigoVerificacao = New System.Windows.Forms.GroupBox
        Me.txtCodigoVerificacao = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtSER = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.optISSRetidoN = New System.Windows.Forms.RadioButton
        Me.optISSRetidoS = New System.Windows.Forms.RadioButton
        Me.Label59 = New System.Windows.Forms.Label
        Me.txtAliqServico = New System.Windows.Forms.TextBox
        Me.txtVL_ISS = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.btnCalcular = New System.Windows.Forms.Button
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtTotalPCC = New System.Windows.Forms.TextBox
        Me.txtVL_PIS_RET = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtVL_COFINS_RET = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtCSLL_RET = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtDiscriminacao = New System.Windows.Forms.TextBox
        Me.btnCodigoServico = New System.Windows.Forms.Button
        Me.lblCodigoServicoDesc = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtCodigoServico = New System.Windows.Forms.TextBox
        Me.lblDataCancelamento = New System.Windows.Forms.Label
        Me.txtDataCancelamento = New System.Windows.Forms.DateTimePicker
        Me.gp = New System.Windows.Forms.GroupBox
        Me.txtCEP = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdParticipante = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmdMunicipio = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSuframa = New System.Windows.Forms.TextBox
        Me.txtComplemento = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtCodigoCidade = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtIE = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCOD_PART = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCidade = New System.Windows.Forms.TextBox
        Me.cmbUF = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtBairro = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNro = New System.Windows.Forms.TextBox
        Me.txtEndereco = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtRazaoSocial = New System.Windows.Forms.TextBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtValorISSRetido = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtIRRF_RET = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtINSS_RET = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblValorTotalRecebido = New System.Windows.Forms.Label
        Me.txtValorTotalRecebido = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtTotalCredito = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTotalDeducoes = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtVL_DOC = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtDT_DOC = New System.Windows.Forms.DateTimePicker
        Me.cmbCOD_SIT = New System.Windows.Forms.ComboBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.txtNUM_DOC = New System.Windows.Forms.TextBox
        Me.cmbIND_OPER = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.BarraStatus.SuspendLayout()
        Me.tabDadosNF.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpCodigoVerificacao.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gp.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(1, 30)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1043, 204)
        Me.DataGridView1.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "eps_closedHS.png")
        Me.ImageList1.Images.SetKeyName(1, "spacer.gif")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.ToolStripSeparator4, Me.btnRefresh, Me.ToolStripSeparator9, Me.btnNumero, Me.ToolStripSeparator2, Me.btnExcel, Me.ToolStripSeparator3, Me.ToolStripLabel2, Me.cmbTipoOperacao, Me.sepOrigemInformacao, Me.btnOpcoes, Me.ToolStripSeparator6, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1044, 25)
        Me.ToolStrip1.TabIndex = 58
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "Novo"
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "Salvar"
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "Excluir"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Atualizar"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'btnNumero
        '
        Me.btnNumero.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNumero.Image = My.Resources.Resources.compareversionsHS
        Me.btnNumero.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNumero.Name = "btnNumero"
        Me.btnNumero.Size = New System.Drawing.Size(23, 22)
        Me.btnNumero.Text = "Buscar número"
        Me.btnNumero.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNumero.ToolTipText = "Procurar um Número de NF Específico"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcel
        '
        Me.btnExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExcel.Text = "Exportar para Excel"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(88, 22)
        Me.ToolStripLabel2.Text = "Tipo Operação:"
        '
        'cmbTipoOperacao
        '
        Me.cmbTipoOperacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoOperacao.Name = "cmbTipoOperacao"
        Me.cmbTipoOperacao.Size = New System.Drawing.Size(150, 25)
        '
        'sepOrigemInformacao
        '
        Me.sepOrigemInformacao.Name = "sepOrigemInformacao"
        Me.sepOrigemInformacao.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnWSSaoPaulo, Me.sepGinfesWebService, Me.mnuGinfesWebService, Me.btnImportarArquivosXML, Me.ToolStripMenuItem1, Me.ExportarToolStripMenuItem})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        '
        'btnWSSaoPaulo
        '
        Me.btnWSSaoPaulo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnWSSaoPauloEmitidas, Me.ToolStripMenuItem2, Me.btnWSSaoPauloRecebidas})
        Me.btnWSSaoPaulo.Name = "btnWSSaoPaulo"
        Me.btnWSSaoPaulo.Size = New System.Drawing.Size(246, 22)
        Me.btnWSSaoPaulo.Text = "WebService - São Paulo"
        '
        'btnWSSaoPauloEmitidas
        '
        Me.btnWSSaoPauloEmitidas.Name = "btnWSSaoPauloEmitidas"
        Me.btnWSSaoPauloEmitidas.Size = New System.Drawing.Size(162, 22)
        Me.btnWSSaoPauloEmitidas.Text = "NFS-e Emitidas"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(159, 6)
        '
        'btnWSSaoPauloRecebidas
        '
        Me.btnWSSaoPauloRecebidas.Name = "btnWSSaoPauloRecebidas"
        Me.btnWSSaoPauloRecebidas.Size = New System.Drawing.Size(162, 22)
        Me.btnWSSaoPauloRecebidas.Text = "NFS-e Recebidas"
        '
        'sepGinfesWebService
        '
        Me.sepGinfesWebService.Name = "sepGinfesWebService"
        Me.sepGinfesWebService.Size = New System.Drawing.Size(243, 6)
        '
        'mnuGinfesWebService
        '
        Me.mnuGinfesWebService.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnWSGinfesEmitidas, Me.ToolStripSeparator10, Me.btnWSGinfesRecebidas})
        Me.mnuGinfesWebService.Name = "mnuGinfesWebService"
        Me.mnuGinfesWebService.Size = New System.Drawing.Size(246, 22)
        Me.mnuGinfesWebService.Text = "WebService - GINFES"
        Me.mnuGinfesWebService.Visible = False
        '
        'btnWSGinfesEmitidas
        '
        Me.btnWSGinfesEmitidas.Name = "btnWSGinfesEmitidas"
        Me.btnWSGinfesEmitidas.Size = New System.Drawing.Size(162, 22)
        Me.btnWSGinfesEmitidas.Text = "NFS-e Emitidas"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(159, 6)
        '
        'btnWSGinfesRecebidas
        '
        Me.btnWSGinfesRecebidas.Name = "btnWSGinfesRecebidas"
        Me.btnWSGinfesRecebidas.Size = New System.Drawing.Size(162, 22)
        Me.btnWSGinfesRecebidas.Text = "NFS-e Recebidas"
        '
        'btnImportarArquivosXML
        '
        Me.btnImportarArquivosXML.Image = My.Resources.Resources.AddTableHS
        Me.btnImportarArquivosXML.Name = "btnImportarArquivosXML"
        Me.btnImportarArquivosXML.Size = New System.Drawing.Size(246, 22)
        Me.btnImportarArquivosXML.Text = "Importar Arquivos XML - GINFES"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(243, 6)
        '
        'ExportarToolStripMenuItem
        '
        Me.ExportarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArquivoNFSETomado, Me.mnuArquivoNFSEPrestado})
        Me.ExportarToolStripMenuItem.Name = "ExportarToolStripMenuItem"
        Me.ExportarToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.ExportarToolStripMenuItem.Text = "Exportar"
        '
        'mnuArquivoNFSETomado
        '
        Me.mnuArquivoNFSETomado.Image = My.Resources.Resources.AddTableHS
        Me.mnuArquivoNFSETomado.Name = "mnuArquivoNFSETomado"
        Me.mnuArquivoNFSETomado.Size = New System.Drawing.Size(260, 22)
        Me.mnuArquivoNFSETomado.Text = "Exportar Arquivo NFSe (0-Tomado)"
        '
        'mnuArquivoNFSEPrestado
        '
        Me.mnuArquivoNFSEPrestado.Image = My.Resources.Resources.AddTableHS
        Me.mnuArquivoNFSEPrestado.Name = "mnuArquivoNFSEPrestado"
        Me.mnuArquivoNFSEPrestado.Size = New System.Drawing.Size(260, 22)
        Me.mnuArquivoNFSEPrestado.Text = "Exportar Arquivo NFSe (1-Prestado)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripLabel1.Text = "Período Emissão:"
        '
        'ofd
        '
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.TextBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 302)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(383, 60)
        Me.GroupBox3.TabIndex = 166
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Retenções"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Blue
        Me.TextBox1.Location = New System.Drawing.Point(4, 34)
        Me.TextBox1.MaxLength = 15
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(80, 20)
        Me.TextBox1.TabIndex = 112
        Me.TextBox1.Text = "99999.99"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(4, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 13)
        Me.Label18.TabIndex = 131
        Me.Label18.Text = "Retido na fonte"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(87, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 13)
        Me.Label19.TabIndex = 132
        Me.Label19.Text = "Retido na fonte"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Blue
        Me.TextBox2.Location = New System.Drawing.Point(90, 34)
        Me.TextBox2.MaxLength = 15
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(80, 20)
        Me.TextBox2.TabIndex = 114
        Me.TextBox2.Text = "999999999999999"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(51, 216)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(267, 13)
        Me.Label20.TabIndex = 165
        Me.Label20.Text = "Código da Atividade Econômica para o Bloco P (5.1.1):"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(321, 213)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(549, 21)
        Me.ComboBox1.TabIndex = 164
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(281, 63)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(43, 13)
        Me.LinkLabel1.TabIndex = 163
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "(Atalho)"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(7, 363)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(398, 31)
        Me.Label21.TabIndex = 162
        Me.Label21.Text = "(*) Código da Nat. Receitas Isentas, Não Alcançadas pela Incidência (aliq. zero) "& _
            ": (Vide Tabela no Campo 2 (Nat_Rec) do Registro M410/M810 do EFD PIS/COFINS)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(321, 187)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(549, 21)
        Me.ComboBox2.TabIndex = 161
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(92, 190)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(226, 13)
        Me.Label22.TabIndex = 160
        Me.Label22.Text = "Código de Crédito Vinculado à Receita (4.3.6):"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(321, 160)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(549, 21)
        Me.ComboBox3.TabIndex = 159
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.TextBox3)
        Me.GroupBox4.Controls.Add(Me.TextBox4)
        Me.GroupBox4.Controls.Add(Me.TextBox5)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 236)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(337, 60)
        Me.GroupBox4.TabIndex = 142
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "PIS"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(277, 19)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 13)
        Me.Label23.TabIndex = 161
        Me.Label23.Text = "C. Nat. (*)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Blue
        Me.TextBox3.Location = New System.Drawing.Point(277, 33)
        Me.TextBox3.MaxLength = 3
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(48, 20)
        Me.TextBox3.TabIndex = 160
        Me.TextBox3.Text = "999"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Blue
        Me.TextBox4.Location = New System.Drawing.Point(10, 33)
        Me.TextBox4.MaxLength = 15
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(80, 20)
        Me.TextBox4.TabIndex = 130
        Me.TextBox4.Text = "999999999999999"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Blue
        Me.TextBox5.Location = New System.Drawing.Point(105, 33)
        Me.TextBox5.MaxLength = 15
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(80, 20)
        Me.TextBox5.TabIndex = 126
        Me.TextBox5.Text = "999999999999999"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(5, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 13)
        Me.Label24.TabIndex = 71
        Me.Label24.Text = "Base de Cálculo"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(105, 19)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 13)
        Me.Label25.TabIndex = 128
        Me.Label25.Text = "Valor PIS"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(7, 163)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(311, 13)
        Me.Label26.TabIndex = 158
        Me.Label26.Text = "Contribuição (PIS/COFINS) Default para Saídas/Débitos (4.3.5):"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.TextBox6)
        Me.GroupBox5.Controls.Add(Me.TextBox7)
        Me.GroupBox5.Location = New System.Drawing.Point(698, 236)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(172, 60)
        Me.GroupBox5.TabIndex = 151
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Valor Total do ISS"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(105, 19)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 13)
        Me.Label29.TabIndex = 164
        Me.Label29.Text = "Descontos:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(14, 19)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(33, 13)
        Me.Label30.TabIndex = 163
        Me.Label30.Text = "I.S.S."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Blue
        Me.TextBox6.Location = New System.Drawing.Point(95, 33)
        Me.TextBox6.MaxLength = 15
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(71, 20)
        Me.TextBox6.TabIndex = 116
        Me.TextBox6.Text = "999999999999999"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.White
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.Blue
        Me.TextBox7.Location = New System.Drawing.Point(9, 33)
        Me.TextBox7.MaxLength = 15
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(78, 20)
        Me.TextBox7.TabIndex = 130
        Me.TextBox7.Text = "999999999999999"
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.TextBox8)
        Me.GroupBox6.Controls.Add(Me.TextBox9)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.TextBox10)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Location = New System.Drawing.Point(353, 236)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(339, 60)
        Me.GroupBox6.TabIndex = 143
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "COFINS"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(277, 19)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 13)
        Me.Label31.TabIndex = 162
        Me.Label31.Text = "C. Nat. (*)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.Color.Blue
        Me.TextBox8.Location = New System.Drawing.Point(277, 33)
        Me.TextBox8.MaxLength = 3
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(53, 20)
        Me.TextBox8.TabIndex = 159
        Me.TextBox8.Text = "999"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.ForeColor = System.Drawing.Color.Blue
        Me.TextBox9.Location = New System.Drawing.Point(10, 33)
        Me.TextBox9.MaxLength = 15
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(80, 20)
        Me.TextBox9.TabIndex = 131
        Me.TextBox9.Text = "999999999999999"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(10, 19)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(84, 13)
        Me.Label32.TabIndex = 113
        Me.Label32.Text = "Base de Cálculo"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.ForeColor = System.Drawing.Color.Blue
        Me.TextBox10.Location = New System.Drawing.Point(105, 33)
        Me.TextBox10.MaxLength = 15
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(80, 20)
        Me.TextBox10.TabIndex = 127
        Me.TextBox10.Text = "999999999999999"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(105, 19)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(73, 13)
        Me.Label35.TabIndex = 129
        Me.Label35.Text = "Valor COFINS"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(120, 35)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox4.TabIndex = 149
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(14, 35)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(101, 13)
        Me.Label36.TabIndex = 150
        Me.Label36.Text = "Indicador Emitente :"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(674, 303)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(49, 20)
        Me.Label38.TabIndex = 148
        Me.Label38.Text = "Total"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.ForeColor = System.Drawing.Color.Blue
        Me.TextBox11.Location = New System.Drawing.Point(729, 300)
        Me.TextBox11.MaxLength = 15
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(135, 26)
        Me.TextBox11.TabIndex = 147
        Me.TextBox11.Text = "99999999.99"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(585, 111)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox5.TabIndex = 121
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(510, 111)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(67, 13)
        Me.Label39.TabIndex = 122
        Me.Label39.Text = "Pagamento :"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(790, 60)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(87, 13)
        Me.Label40.TabIndex = 120
        Me.Label40.Text = "Data Execução :"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(790, 75)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(80, 20)
        Me.DateTimePicker1.TabIndex = 119
        Me.DateTimePicker1.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(790, 10)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(75, 13)
        Me.Label41.TabIndex = 55
        Me.Label41.Text = "Data Emissão:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(15, 135)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(100, 13)
        Me.Label42.TabIndex = 118
        Me.Label42.Text = "Chave Verific NFS: "
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(790, 25)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(80, 20)
        Me.DateTimePicker2.TabIndex = 54
        Me.DateTimePicker2.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'TextBox12
        '
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(120, 136)
        Me.TextBox12.MaxLength = 60
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(625, 20)
        Me.TextBox12.TabIndex = 117
        Me.TextBox12.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEEFFFFFFFFFF"
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(585, 35)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox6.TabIndex = 115
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(522, 35)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(55, 13)
        Me.Label43.TabIndex = 116
        Me.Label43.Text = "Situação :"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(20, 110)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(95, 13)
        Me.Label44.TabIndex = 53
        Me.Label44.Text = "Documento Fiscal:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(521, 86)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(56, 13)
        Me.Label45.TabIndex = 110
        Me.Label45.Text = "SubSérie :"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox13
        '
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(120, 110)
        Me.TextBox13.MaxLength = 60
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(276, 20)
        Me.TextBox13.TabIndex = 51
        Me.TextBox13.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEEFFFFFFFFFF"
        '
        'TextBox14
        '
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(585, 85)
        Me.TextBox14.MaxLength = 20
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(160, 20)
        Me.TextBox14.TabIndex = 109
        Me.TextBox14.Text = "AAAAAAAAAAAAAAAAAAAA"
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label46.Location = New System.Drawing.Point(325, 63)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(260, 13)
        Me.Label46.TabIndex = 107
        Me.Label46.Text = "lblCOD_PART"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(78, 85)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(37, 13)
        Me.Label47.TabIndex = 52
        Me.Label47.Text = "Série :"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(120, 10)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(625, 21)
        Me.ComboBox7.TabIndex = 101
        '
        'TextBox15
        '
        Me.TextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(120, 60)
        Me.TextBox15.MaxLength = 14
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(160, 20)
        Me.TextBox15.TabIndex = 102
        '
        'TextBox16
        '
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(120, 85)
        Me.TextBox16.MaxLength = 20
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(160, 20)
        Me.TextBox16.TabIndex = 50
        Me.TextBox16.Text = "AAAAAAAAAAAAAAAAAAAA"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(31, 10)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(84, 13)
        Me.Label48.TabIndex = 104
        Me.Label48.Text = "Tipo Operação :"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(10, 60)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(105, 13)
        Me.Label49.TabIndex = 105
        Me.Label49.Text = "Código Participante :"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BarraStatus
        '
        Me.BarraStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusUsuario, Me.lblQtdeTotalDoc, Me.lblIPInterno, Me.lblValorTotalDoc})
        Me.BarraStatus.Location = New System.Drawing.Point(0, 612)
        Me.BarraStatus.Name = "BarraStatus"
        Me.BarraStatus.Size = New System.Drawing.Size(1044, 24)
        Me.BarraStatus.TabIndex = 60
        Me.BarraStatus.Text = "StatusStrip1"
        '
        'lblStatusUsuario
        '
        Me.lblStatusUsuario.AutoSize = False
        Me.lblStatusUsuario.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblStatusUsuario.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblStatusUsuario.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblStatusUsuario.Name = "lblStatusUsuario"
        Me.lblStatusUsuario.Size = New System.Drawing.Size(177, 19)
        Me.lblStatusUsuario.Text = "Quantidade Total Documentos:"
        '
        'lblQtdeTotalDoc
        '
        Me.lblQtdeTotalDoc.AutoSize = False
        Me.lblQtdeTotalDoc.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblQtdeTotalDoc.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblQtdeTotalDoc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblQtdeTotalDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblQtdeTotalDoc.Name = "lblQtdeTotalDoc"
        Me.lblQtdeTotalDoc.Size = New System.Drawing.Size(100, 19)
        Me.lblQtdeTotalDoc.Text = "lblQtdeTotalDoc"
        Me.lblQtdeTotalDoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIPInterno
        '
        Me.lblIPInterno.AutoSize = False
        Me.lblIPInterno.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblIPInterno.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblIPInterno.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblIPInterno.Name = "lblIPInterno"
        Me.lblIPInterno.Size = New System.Drawing.Size(170, 19)
        Me.lblIPInterno.Text = "Valor Total Documentos:"
        Me.lblIPInterno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValorTotalDoc
        '
        Me.lblValorTotalDoc.AutoSize = False
        Me.lblValorTotalDoc.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblValorTotalDoc.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblValorTotalDoc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblValorTotalDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblValorTotalDoc.Name = "lblValorTotalDoc"
        Me.lblValorTotalDoc.Size = New System.Drawing.Size(120, 19)
        Me.lblValorTotalDoc.Text = "lblValorTotalDoc"
        Me.lblValorTotalDoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAte
        '
        Me.lblAte.AutoSize = True
        Me.lblAte.Location = New System.Drawing.Point(671, 6)
        Me.lblAte.Name = "lblAte"
        Me.lblAte.Size = New System.Drawing.Size(28, 13)
        Me.lblAte.TabIndex = 63
        Me.lblAte.Text = "ATÉ"
        Me.lblAte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAte
        '
        Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAte.Location = New System.Drawing.Point(705, 3)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(89, 20)
        Me.txtAte.TabIndex = 62
        Me.txtAte.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtDe
        '
        Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDe.Location = New System.Drawing.Point(576, 3)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(89, 20)
        Me.txtDe.TabIndex = 61
        Me.txtDe.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'tabDadosNF
        '
        Me.tabDadosNF.Controls.Add(Me.TabPage1)
        Me.tabDadosNF.Location = New System.Drawing.Point(1, 245)
        Me.tabDadosNF.Name = "tabDadosNF"
        Me.tabDadosNF.SelectedIndex = 0
        Me.tabDadosNF.Size = New System.Drawing.Size(1043, 364)
        Me.tabDadosNF.TabIndex = 65
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grpCodigoVerificacao)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.txtSER)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.btnCodigoServico)
        Me.TabPage1.Controls.Add(Me.lblCodigoServicoDesc)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.txtCodigoServico)
        Me.TabPage1.Controls.Add(Me.lblDataCancelamento)
        Me.TabPage1.Controls.Add(Me.txtDataCancelamento)
        Me.TabPage1.Controls.Add(Me.gp)
        Me.TabPage1.Controls.Add(Me.GroupBox13)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label54)
        Me.TabPage1.Controls.Add(Me.txtDT_DOC)
        Me.TabPage1.Controls.Add(Me.cmbCOD_SIT)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.TabPage1.Controls.Add(Me.txtNUM_DOC)
        Me.TabPage1.Controls.Add(Me.cmbIND_OPER)
        Me.TabPage1.Controls.Add(Me.Label60)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1035, 338)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dados da NF"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'grpCodigoVerificacao
        '
        Me.grpCodigoVerificacao.Controls.Add(Me.txtCodigoVerificacao)
        Me.grpCodigoVerificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCodigoVerificacao.Location = New System.Drawing.Point(730, 291)
        Me.grpCodigoVerificacao.Name = "grpCodigoVerificacao"
        Me.grpCodigoVerificacao.Size = New System.Drawing.Size(302, 41)
        Me.grpCodigoVerificacao.TabIndex = 165
        Me.grpCodigoVerificacao.TabStop = False
        Me.grpCodigoVerificacao.Text = "Código de Verificação"
        '
        'txtCodigoVerificacao
        '
        Me.txtCodigoVerificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoVerificacao.Location = New System.Drawing.Point(7, 15)
        Me.txtCodigoVerificacao.MaxLength = 60
        Me.txtCodigoVerificacao.Name = "txtCodigoVerificacao"
        Me.txtCodigoVerificacao.ReadOnly = True
        Me.txtCodigoVerificacao.Size = New System.Drawing.Size(287, 20)
        Me.txtCodigoVerificacao.TabIndex = 163
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(88, 50)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(34, 13)
        Me.Label55.TabIndex = 162
        Me.Label55.Text = "Série:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSER
        '
        Me.txtSER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSER.Location = New System.Drawing.Point(126, 47)
        Me.txtSER.MaxLength = 60
        Me.txtSER.Name = "txtSER"
        Me.txtSER.Size = New System.Drawing.Size(67, 20)
        Me.txtSER.TabIndex = 161
        Me.txtSER.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEEFFFFFFFFFF"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.optISSRetidoN)
        Me.GroupBox8.Controls.Add(Me.optISSRetidoS)
        Me.GroupBox8.Controls.Add(Me.Label59)
        Me.GroupBox8.Controls.Add(Me.txtAliqServico)
        Me.GroupBox8.Controls.Add(Me.txtVL_ISS)
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(423, 209)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(302, 60)
        Me.GroupBox8.TabIndex = 160
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "ISS"
        '
        'optISSRetidoN
        '
        Me.optISSRetidoN.AutoSize = True
        Me.optISSRetidoN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optISSRetidoN.Location = New System.Drawing.Point(201, 35)
        Me.optISSRetidoN.Name = "optISSRetidoN"
        Me.optISSRetidoN.Size = New System.Drawing.Size(99, 17)
        Me.optISSRetidoN.TabIndex = 136
        Me.optISSRetidoN.TabStop = True
        Me.optISSRetidoN.Text = "ISS Não Retido"
        Me.optISSRetidoN.UseVisualStyleBackColor = True
        '
        'optISSRetidoS
        '
        Me.optISSRetidoS.AutoSize = True
        Me.optISSRetidoS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optISSRetidoS.Location = New System.Drawing.Point(201, 12)
        Me.optISSRetidoS.Name = "optISSRetidoS"
        Me.optISSRetidoS.Size = New System.Drawing.Size(76, 17)
        Me.optISSRetidoS.TabIndex = 135
        Me.optISSRetidoS.TabStop = True
        Me.optISSRetidoS.Text = "ISS Retido"
        Me.optISSRetidoS.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(6, 16)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(50, 13)
        Me.Label59.TabIndex = 134
        Me.Label59.Text = "Alíquota:"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAliqServico
        '
        Me.txtAliqServico.BackColor = System.Drawing.SystemColors.Window
        Me.txtAliqServico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliqServico.ForeColor = System.Drawing.Color.Blue
        Me.txtAliqServico.Location = New System.Drawing.Point(9, 31)
        Me.txtAliqServico.MaxLength = 15
        Me.txtAliqServico.Name = "txtAliqServico"
        Me.txtAliqServico.Size = New System.Drawing.Size(80, 20)
        Me.txtAliqServico.TabIndex = 133
        Me.txtAliqServico.Text = "0,00"
        Me.txtAliqServico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVL_ISS
        '
        Me.txtVL_ISS.BackColor = System.Drawing.Color.White
        Me.txtVL_ISS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_ISS.ForeColor = System.Drawing.Color.Blue
        Me.txtVL_ISS.Location = New System.Drawing.Point(104, 32)
        Me.txtVL_ISS.MaxLength = 15
        Me.txtVL_ISS.Name = "txtVL_ISS"
        Me.txtVL_ISS.Size = New System.Drawing.Size(78, 20)
        Me.txtVL_ISS.TabIndex = 130
        Me.txtVL_ISS.Text = "0,00"
        Me.txtVL_ISS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(101, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(54, 13)
        Me.Label34.TabIndex = 132
        Me.Label34.Text = "Total ISS:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnCalcular)
        Me.GroupBox7.Controls.Add(Me.Label53)
        Me.GroupBox7.Controls.Add(Me.txtTotalPCC)
        Me.GroupBox7.Controls.Add(Me.txtVL_PIS_RET)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.Controls.Add(Me.txtVL_COFINS_RET)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.txtCSLL_RET)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(10, 275)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(407, 57)
        Me.GroupBox7.TabIndex = 159
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "PCC"
        '
        'btnCalcular
        '
        Me.btnCalcular.Image = My.Resources.Resources.SUM
        Me.btnCalcular.Location = New System.Drawing.Point(270, 29)
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(35, 23)
        Me.btnCalcular.TabIndex = 161
        Me.btnCalcular.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(317, 15)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(58, 13)
        Me.Label53.TabIndex = 140
        Me.Label53.Text = "Total PCC:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalPCC
        '
        Me.txtTotalPCC.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalPCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPCC.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalPCC.Location = New System.Drawing.Point(320, 31)
        Me.txtTotalPCC.MaxLength = 15
        Me.txtTotalPCC.Name = "txtTotalPCC"
        Me.txtTotalPCC.Size = New System.Drawing.Size(80, 20)
        Me.txtTotalPCC.TabIndex = 139
        Me.txtTotalPCC.Text = "0,00"
        Me.txtTotalPCC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVL_PIS_RET
        '
        Me.txtVL_PIS_RET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_PIS_RET.ForeColor = System.Drawing.Color.Blue
        Me.txtVL_PIS_RET.Location = New System.Drawing.Point(6, 31)
        Me.txtVL_PIS_RET.MaxLength = 15
        Me.txtVL_PIS_RET.Name = "txtVL_PIS_RET"
        Me.txtVL_PIS_RET.Size = New System.Drawing.Size(80, 20)
        Me.txtVL_PIS_RET.TabIndex = 112
        Me.txtVL_PIS_RET.Text = "0,00"
        Me.txtVL_PIS_RET.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(3, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 13)
        Me.Label27.TabIndex = 131
        Me.Label27.Text = "PIS:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(173, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(36, 13)
        Me.Label37.TabIndex = 138
        Me.Label37.Text = "CSLL:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVL_COFINS_RET
        '
        Me.txtVL_COFINS_RET.BackColor = System.Drawing.SystemColors.Window
        Me.txtVL_COFINS_RET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_COFINS_RET.ForeColor = System.Drawing.Color.Blue
        Me.txtVL_COFINS_RET.Location = New System.Drawing.Point(91, 31)
        Me.txtVL_COFINS_RET.MaxLength = 15
        Me.txtVL_COFINS_RET.Name = "txtVL_COFINS_RET"
        Me.txtVL_COFINS_RET.Size = New System.Drawing.Size(80, 20)
        Me.txtVL_COFINS_RET.TabIndex = 114
        Me.txtVL_COFINS_RET.Text = "0,00"
        Me.txtVL_COFINS_RET.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(88, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 132
        Me.Label11.Text = "COFINS:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCSLL_RET
        '
        Me.txtCSLL_RET.BackColor = System.Drawing.SystemColors.Window
        Me.txtCSLL_RET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCSLL_RET.ForeColor = System.Drawing.Color.Blue
        Me.txtCSLL_RET.Location = New System.Drawing.Point(176, 31)
        Me.txtCSLL_RET.MaxLength = 15
        Me.txtCSLL_RET.Name = "txtCSLL_RET"
        Me.txtCSLL_RET.Size = New System.Drawing.Size(80, 20)
        Me.txtCSLL_RET.TabIndex = 137
        Me.txtCSLL_RET.Text = "0,00"
        Me.txtCSLL_RET.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDiscriminacao)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(731, 209)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(302, 76)
        Me.GroupBox2.TabIndex = 158
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Discriminação do Serviço"
        '
        'txtDiscriminacao
        '
        Me.txtDiscriminacao.Location = New System.Drawing.Point(6, 15)
        Me.txtDiscriminacao.Multiline = True
        Me.txtDiscriminacao.Name = "txtDiscriminacao"
        Me.txtDiscriminacao.Size = New System.Drawing.Size(287, 51)
        Me.txtDiscriminacao.TabIndex = 0
        '
        'btnCodigoServico
        '
        Me.btnCodigoServico.Image = CType(resources.GetObject("btnCodigoServico.Image"), System.Drawing.Image)
        Me.btnCodigoServico.Location = New System.Drawing.Point(199, 128)
        Me.btnCodigoServico.Name = "btnCodigoServico"
        Me.btnCodigoServico.Size = New System.Drawing.Size(24, 20)
        Me.btnCodigoServico.TabIndex = 157
        Me.btnCodigoServico.TabStop = False
        Me.btnCodigoServico.UseVisualStyleBackColor = True
        '
        'lblCodigoServicoDesc
        '
        Me.lblCodigoServicoDesc.Location = New System.Drawing.Point(126, 155)
        Me.lblCodigoServicoDesc.Name = "lblCodigoServicoDesc"
        Me.lblCodigoServicoDesc.Size = New System.Drawing.Size(381, 48)
        Me.lblCodigoServicoDesc.TabIndex = 156
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(23, 132)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(97, 13)
        Me.Label52.TabIndex = 155
        Me.Label52.Text = "Código de Serviço:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigoServico
        '
        Me.txtCodigoServico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoServico.Location = New System.Drawing.Point(126, 129)
        Me.txtCodigoServico.MaxLength = 60
        Me.txtCodigoServico.Name = "txtCodigoServico"
        Me.txtCodigoServico.Size = New System.Drawing.Size(67, 20)
        Me.txtCodigoServico.TabIndex = 154
        Me.txtCodigoServico.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEEFFFFFFFFFF"
        '
        'lblDataCancelamento
        '
        Me.lblDataCancelamento.AutoSize = True
        Me.lblDataCancelamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataCancelamento.Location = New System.Drawing.Point(322, 49)
        Me.lblDataCancelamento.Name = "lblDataCancelamento"
        Me.lblDataCancelamento.Size = New System.Drawing.Size(104, 13)
        Me.lblDataCancelamento.TabIndex = 153
        Me.lblDataCancelamento.Text = "Data Cancelamento:"
        Me.lblDataCancelamento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDataCancelamento
        '
        Me.txtDataCancelamento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataCancelamento.Location = New System.Drawing.Point(432, 46)
        Me.txtDataCancelamento.Name = "txtDataCancelamento"
        Me.txtDataCancelamento.Size = New System.Drawing.Size(80, 20)
        Me.txtDataCancelamento.TabIndex = 152
        Me.txtDataCancelamento.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'gp
        '
        Me.gp.Controls.Add(Me.txtCEP)
        Me.gp.Controls.Add(Me.Label1)
        Me.gp.Controls.Add(Me.cmdParticipante)
        Me.gp.Controls.Add(Me.Label13)
        Me.gp.Controls.Add(Me.cmdMunicipio)
        Me.gp.Controls.Add(Me.Label2)
        Me.gp.Controls.Add(Me.txtSuframa)
        Me.gp.Controls.Add(Me.txtComplemento)
        Me.gp.Controls.Add(Me.Label14)
        Me.gp.Controls.Add(Me.txtCodigoCidade)
        Me.gp.Controls.Add(Me.Label16)
        Me.gp.Controls.Add(Me.txtIE)
        Me.gp.Controls.Add(Me.Label17)
        Me.gp.Controls.Add(Me.Label3)
        Me.gp.Controls.Add(Me.txtCOD_PART)
        Me.gp.Controls.Add(Me.Label4)
        Me.gp.Controls.Add(Me.txtCidade)
        Me.gp.Controls.Add(Me.cmbUF)
        Me.gp.Controls.Add(Me.Label5)
        Me.gp.Controls.Add(Me.Label6)
        Me.gp.Controls.Add(Me.txtBairro)
        Me.gp.Controls.Add(Me.Label7)
        Me.gp.Controls.Add(Me.txtNro)
        Me.gp.Controls.Add(Me.txtEndereco)
        Me.gp.Controls.Add(Me.Label8)
        Me.gp.Controls.Add(Me.Label9)
        Me.gp.Controls.Add(Me.Label10)
        Me.gp.Controls.Add(Me.txtRazaoSocial)
        Me.gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp.Location = New System.Drawing.Point(518, 6)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(514, 197)
        Me.gp.TabIndex = 108
        Me.gp.TabStop = False
        Me.gp.Text = "Dados do Participante"
        '
        'txtCEP
        '
        Me.txtCEP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCEP.Location = New System.Drawing.Point(430, 120)
        Me.txtCEP.MaxLength = 8
        Me.txtCEP.Name = "txtCEP"
        Me.txtCEP.Size = New System.Drawing.Size(76, 20)
        Me.txtCEP.TabIndex = 102
        Me.txtCEP.Text = "999999999"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(394, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "CEP:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdParticipante
        '
        Me.cmdParticipante.Image = CType(resources.GetObject("cmdParticipante.Image"), System.Drawing.Image)
        Me.cmdParticipante.Location = New System.Drawing.Point(210, 18)
        Me.cmdParticipante.Name = "cmdParticipante"
        Me.cmdParticipante.Size = New System.Drawing.Size(24, 20)
        Me.cmdParticipante.TabIndex = 100
        Me.cmdParticipante.TabStop = False
        Me.cmdParticipante.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(335, 175)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 13)
        Me.Label13.TabIndex = 99
        Me.Label13.Text = "SUFRAMA:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdMunicipio
        '
        Me.cmdMunicipio.Image = CType(resources.GetObject("cmdMunicipio.Image"), System.Drawing.Image)
        Me.cmdMunicipio.Location = New System.Drawing.Point(160, 146)
        Me.cmdMunicipio.Name = "cmdMunicipio"
        Me.cmdMunicipio.Size = New System.Drawing.Size(24, 20)
        Me.cmdMunicipio.TabIndex = 97
        Me.cmdMunicipio.TabStop = False
        Me.cmdMunicipio.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 242)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "Insc. Suframa:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSuframa
        '
        Me.txtSuframa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuframa.Location = New System.Drawing.Point(403, 172)
        Me.txtSuframa.MaxLength = 9
        Me.txtSuframa.Name = "txtSuframa"
        Me.txtSuframa.Size = New System.Drawing.Size(64, 20)
        Me.txtSuframa.TabIndex = 90
        Me.txtSuframa.Text = "999999999"
        '
        'txtComplemento
        '
        Me.txtComplemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplemento.Location = New System.Drawing.Point(255, 94)
        Me.txtComplemento.MaxLength = 30
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.Size = New System.Drawing.Size(251, 20)
        Me.txtComplemento.TabIndex = 85
        Me.txtComplemento.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(175, 97)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(74, 13)
        Me.Label14.TabIndex = 84
        Me.Label14.Text = "Complemento:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigoCidade
        '
        Me.txtCodigoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidade.Location = New System.Drawing.Point(97, 146)
        Me.txtCodigoCidade.MaxLength = 7
        Me.txtCodigoCidade.Name = "txtCodigoCidade"
        Me.txtCodigoCidade.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigoCidade.TabIndex = 82
        Me.txtCodigoCidade.Text = "9999999"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(152, 242)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(191, 13)
        Me.Label16.TabIndex = 80
        Me.Label16.Text = "Inscr. Estad. Subst. Tribut. UF Destino:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIE
        '
        Me.txtIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIE.Location = New System.Drawing.Point(97, 172)
        Me.txtIE.MaxLength = 8
        Me.txtIE.Name = "txtIE"
        Me.txtIE.Size = New System.Drawing.Size(107, 20)
        Me.txtIE.TabIndex = 79
        Me.txtIE.Text = "99999999999999"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(11, 175)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 13)
        Me.Label17.TabIndex = 78
        Me.Label17.Text = "Insc. Munic.:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 77
        Me.Label3.Text = "CNPJ/CPF:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCOD_PART
        '
        Me.txtCOD_PART.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOD_PART.Location = New System.Drawing.Point(97, 19)
        Me.txtCOD_PART.MaxLength = 14
        Me.txtCOD_PART.Name = "txtCOD_PART"
        Me.txtCOD_PART.Size = New System.Drawing.Size(107, 20)
        Me.txtCOD_PART.TabIndex = 76
        Me.txtCOD_PART.Text = "99999999999999"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(42, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "Número:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCidade
        '
        Me.txtCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidade.Location = New System.Drawing.Point(192, 146)
        Me.txtCidade.MaxLength = 30
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.Size = New System.Drawing.Size(211, 20)
        Me.txtCidade.TabIndex = 74
        Me.txtCidade.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'cmbUF
        '
        Me.cmbUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUF.FormattingEnabled = True
        Me.cmbUF.Location = New System.Drawing.Point(460, 145)
        Me.cmbUF.Name = "cmbUF"
        Me.cmbUF.Size = New System.Drawing.Size(46, 21)
        Me.cmbUF.TabIndex = 73
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(427, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "UF:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(42, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "Cidade:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBairro
        '
        Me.txtBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairro.Location = New System.Drawing.Point(97, 120)
        Me.txtBairro.MaxLength = 30
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.Size = New System.Drawing.Size(212, 20)
        Me.txtBairro.TabIndex = 66
        Me.txtBairro.Text = "AAAAAAAAABBBBBBBBBBCCCCCCCCCX"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(52, 123)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "Bairro:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNro
        '
        Me.txtNro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNro.Location = New System.Drawing.Point(97, 94)
        Me.txtNro.MaxLength = 10
        Me.txtNro.Name = "txtNro"
        Me.txtNro.Size = New System.Drawing.Size(59, 20)
        Me.txtNro.TabIndex = 64
        Me.txtNro.Text = "AAAAAAAAAX"
        '
        'txtEndereco
        '
        Me.txtEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(97, 71)
        Me.txtEndereco.MaxLength = 50
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(409, 20)
        Me.txtEndereco.TabIndex = 63
        Me.txtEndereco.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(-505, -380)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 62
        Me.Label8.Text = "Número:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(31, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "Endereço:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Razão Social:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRazaoSocial
        '
        Me.txtRazaoSocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocial.Location = New System.Drawing.Point(97, 45)
        Me.txtRazaoSocial.MaxLength = 60
        Me.txtRazaoSocial.Name = "txtRazaoSocial"
        Me.txtRazaoSocial.Size = New System.Drawing.Size(409, 20)
        Me.txtRazaoSocial.TabIndex = 59
        Me.txtRazaoSocial.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEX"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label51)
        Me.GroupBox13.Controls.Add(Me.txtValorISSRetido)
        Me.GroupBox13.Controls.Add(Me.Label28)
        Me.GroupBox13.Controls.Add(Me.txtIRRF_RET)
        Me.GroupBox13.Controls.Add(Me.Label15)
        Me.GroupBox13.Controls.Add(Me.txtINSS_RET)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(423, 275)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(302, 57)
        Me.GroupBox13.TabIndex = 142
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Retenções"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(6, 15)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(27, 13)
        Me.Label51.TabIndex = 139
        Me.Label51.Text = "ISS:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValorISSRetido
        '
        Me.txtValorISSRetido.BackColor = System.Drawing.Color.White
        Me.txtValorISSRetido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorISSRetido.ForeColor = System.Drawing.Color.Blue
        Me.txtValorISSRetido.Location = New System.Drawing.Point(6, 31)
        Me.txtValorISSRetido.MaxLength = 15
        Me.txtValorISSRetido.Name = "txtValorISSRetido"
        Me.txtValorISSRetido.ReadOnly = True
        Me.txtValorISSRetido.Size = New System.Drawing.Size(78, 20)
        Me.txtValorISSRetido.TabIndex = 138
        Me.txtValorISSRetido.Text = "0,00"
        Me.txtValorISSRetido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(202, 16)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(35, 13)
        Me.Label28.TabIndex = 136
        Me.Label28.Text = "IRRF:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIRRF_RET
        '
        Me.txtIRRF_RET.BackColor = System.Drawing.SystemColors.Window
        Me.txtIRRF_RET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIRRF_RET.ForeColor = System.Drawing.Color.Blue
        Me.txtIRRF_RET.Location = New System.Drawing.Point(205, 31)
        Me.txtIRRF_RET.MaxLength = 15
        Me.txtIRRF_RET.Name = "txtIRRF_RET"
        Me.txtIRRF_RET.Size = New System.Drawing.Size(80, 20)
        Me.txtIRRF_RET.TabIndex = 135
        Me.txtIRRF_RET.Text = "0,00"
        Me.txtIRRF_RET.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(101, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 13)
        Me.Label15.TabIndex = 134
        Me.Label15.Text = "INSS:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtINSS_RET
        '
        Me.txtINSS_RET.BackColor = System.Drawing.SystemColors.Window
        Me.txtINSS_RET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtINSS_RET.ForeColor = System.Drawing.Color.Blue
        Me.txtINSS_RET.Location = New System.Drawing.Point(104, 31)
        Me.txtINSS_RET.MaxLength = 15
        Me.txtINSS_RET.Name = "txtINSS_RET"
        Me.txtINSS_RET.Size = New System.Drawing.Size(80, 20)
        Me.txtINSS_RET.TabIndex = 133
        Me.txtINSS_RET.Text = "0,00"
        Me.txtINSS_RET.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblValorTotalRecebido)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.txtTotalCredito)
        Me.GroupBox1.Controls.Add(Me.txtValorTotalRecebido)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtTotalDeducoes)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.txtVL_DOC)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 209)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(407, 60)
        Me.GroupBox1.TabIndex = 151
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Valores Totais:"
        '
        'lblValorTotalRecebido
        '
        Me.lblValorTotalRecebido.AutoSize = True
        Me.lblValorTotalRecebido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorTotalRecebido.Location = New System.Drawing.Point(113, 18)
        Me.lblValorTotalRecebido.Name = "lblValorTotalRecebido"
        Me.lblValorTotalRecebido.Size = New System.Drawing.Size(83, 13)
        Me.lblValorTotalRecebido.TabIndex = 139
        Me.lblValorTotalRecebido.Text = "Total Recebido:"
        Me.lblValorTotalRecebido.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValorTotalRecebido
        '
        Me.txtValorTotalRecebido.BackColor = System.Drawing.Color.White
        Me.txtValorTotalRecebido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotalRecebido.ForeColor = System.Drawing.Color.Blue
        Me.txtValorTotalRecebido.Location = New System.Drawing.Point(116, 34)
        Me.txtValorTotalRecebido.MaxLength = 15
        Me.txtValorTotalRecebido.Name = "txtValorTotalRecebido"
        Me.txtValorTotalRecebido.Size = New System.Drawing.Size(80, 20)
        Me.txtValorTotalRecebido.TabIndex = 138
        Me.txtValorTotalRecebido.Text = "0,00"
        Me.txtValorTotalRecebido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(326, 18)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(70, 13)
        Me.Label50.TabIndex = 137
        Me.Label50.Text = "Total Crédito:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalCredito
        '
        Me.txtTotalCredito.BackColor = System.Drawing.Color.White
        Me.txtTotalCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCredito.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalCredito.Location = New System.Drawing.Point(318, 34)
        Me.txtTotalCredito.MaxLength = 15
        Me.txtTotalCredito.Name = "txtTotalCredito"
        Me.txtTotalCredito.Size = New System.Drawing.Size(78, 20)
        Me.txtTotalCredito.TabIndex = 136
        Me.txtTotalCredito.Text = "0,00"
        Me.txtTotalCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(210, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 13)
        Me.Label12.TabIndex = 135
        Me.Label12.Text = "Total Deduções:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalDeducoes
        '
        Me.txtTotalDeducoes.BackColor = System.Drawing.Color.White
        Me.txtTotalDeducoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDeducoes.ForeColor = System.Drawing.Color.Blue
        Me.txtTotalDeducoes.Location = New System.Drawing.Point(218, 34)
        Me.txtTotalDeducoes.MaxLength = 15
        Me.txtTotalDeducoes.Name = "txtTotalDeducoes"
        Me.txtTotalDeducoes.Size = New System.Drawing.Size(78, 20)
        Me.txtTotalDeducoes.TabIndex = 134
        Me.txtTotalDeducoes.Text = "0,00"
        Me.txtTotalDeducoes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(3, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(93, 13)
        Me.Label33.TabIndex = 133
        Me.Label33.Text = "Total Serviços:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_DOC
        '
        Me.txtVL_DOC.BackColor = System.Drawing.Color.White
        Me.txtVL_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_DOC.ForeColor = System.Drawing.Color.Blue
        Me.txtVL_DOC.Location = New System.Drawing.Point(16, 34)
        Me.txtVL_DOC.MaxLength = 15
        Me.txtVL_DOC.Name = "txtVL_DOC"
        Me.txtVL_DOC.Size = New System.Drawing.Size(80, 20)
        Me.txtVL_DOC.TabIndex = 131
        Me.txtVL_DOC.Text = "0,00"
        Me.txtVL_DOC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(351, 23)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(75, 13)
        Me.Label54.TabIndex = 55
        Me.Label54.Text = "Data Emissão:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDT_DOC
        '
        Me.txtDT_DOC.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDT_DOC.Location = New System.Drawing.Point(432, 20)
        Me.txtDT_DOC.Name = "txtDT_DOC"
        Me.txtDT_DOC.Size = New System.Drawing.Size(80, 20)
        Me.txtDT_DOC.TabIndex = 54
        Me.txtDT_DOC.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'cmbCOD_SIT
        '
        Me.cmbCOD_SIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_SIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOD_SIT.FormattingEnabled = True
        Me.cmbCOD_SIT.Location = New System.Drawing.Point(126, 100)
        Me.cmbCOD_SIT.Name = "cmbCOD_SIT"
        Me.cmbCOD_SIT.Size = New System.Drawing.Size(160, 21)
        Me.cmbCOD_SIT.TabIndex = 115
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(68, 103)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(52, 13)
        Me.Label56.TabIndex = 116
        Me.Label56.Text = "Situação:"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(7, 23)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(115, 13)
        Me.Label57.TabIndex = 53
        Me.Label57.Text = "Nr.: Documento Fiscal:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNUM_DOC
        '
        Me.txtNUM_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNUM_DOC.Location = New System.Drawing.Point(126, 20)
        Me.txtNUM_DOC.MaxLength = 60
        Me.txtNUM_DOC.Name = "txtNUM_DOC"
        Me.txtNUM_DOC.Size = New System.Drawing.Size(91, 20)
        Me.txtNUM_DOC.TabIndex = 51
        Me.txtNUM_DOC.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCCDDDDDDDDDDEEEEEEEEEEFFFFFFFFFF"
        '
        'cmbIND_OPER
        '
        Me.cmbIND_OPER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_OPER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIND_OPER.FormattingEnabled = True
        Me.cmbIND_OPER.Location = New System.Drawing.Point(126, 72)
        Me.cmbIND_OPER.Name = "cmbIND_OPER"
        Me.cmbIND_OPER.Size = New System.Drawing.Size(174, 21)
        Me.cmbIND_OPER.TabIndex = 101
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(39, 75)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(81, 13)
        Me.Label60.TabIndex = 104
        Me.Label60.Text = "Tipo Operação:"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmNFSE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1044, 636)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabDadosNF)
        Me.Controls.Add(Me.lblAte)
        Me.Controls.Add(Me.txtAte)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.BarraStatus)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNFSE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "NFSe  ( Serviços - Série A )"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.BarraStatus.ResumeLayout(False)
        Me.BarraStatus.PerformLayout()
        Me.tabDadosNF.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.grpCodigoVerificacao.ResumeLayout(False)
        Me.grpCodigoVerificacao.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gp.ResumeLayout(False)
        Me.gp.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
