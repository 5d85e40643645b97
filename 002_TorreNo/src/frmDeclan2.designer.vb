Partial Class frmDeclan2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuVisualizarMensagem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCNPJ = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRazaoSocial = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtIE = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTelefone = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtEstoqueInicial = New System.Windows.Forms.TextBox()
        Me.txtEstoqueFinal = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.lblEntradasICMSRetido = New System.Windows.Forms.Label()
        Me.lblEntradasVA = New System.Windows.Forms.Label()
        Me.lalb444 = New System.Windows.Forms.Label()
        Me.lbl9000 = New System.Windows.Forms.Label()
        Me.lblEntradasIPIMateriaPrima = New System.Windows.Forms.Label()
        Me.lblEntradasRelUsoEConsumo = New System.Windows.Forms.Label()
        Me.lblEntradasRelAtivoImobilizado = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lbl7777 = New System.Windows.Forms.Label()
        Me.lbl9999 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblSaidasICMSRetido = New System.Windows.Forms.Label()
        Me.lblSaidasVA = New System.Windows.Forms.Label()
        Me.lblSaidasIPIIntegrBaseCalcICMS = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblImpIndustriaComercio = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblSaidasIPINIntegrBaseCalcICMS = New System.Windows.Forms.Label()
        Me.lblSaidasRelUsoEConsumo = New System.Windows.Forms.Label()
        Me.lblSaidasRelAtivoImobilizado = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.labe5555 = New System.Windows.Forms.Label()
        Me.lalbel6655 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblTotSaidas = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblSaidasExterior = New System.Windows.Forms.Label()
        Me.lblSaidasOutrosEstados = New System.Windows.Forms.Label()
        Me.lblSaidasEstado = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblTotEntradas = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblEntradasExterior = New System.Windows.Forms.Label()
        Me.lblEntradasOutrosEstados = New System.Windows.Forms.Label()
        Me.lblEntradasEstado = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblAno = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblTotalReceitaBrutaEmp = New System.Windows.Forms.Label()
        Me.lblTotalReceitaBrutaEstab = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEmpNov = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEmpDez = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEmpSet = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEmpOut = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEmpAgo = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEmpJul = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEmpJun = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEmpAbri = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEmpMai = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEmpMar = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEmpFev = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEmpJan = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEstabNov = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEstabDez = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEstabSet = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEstabOut = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEstabAgo = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEstabJul = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEstabJun = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEstabAbri = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEstabMai = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEstabMar = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEstabFev = New System.Windows.Forms.Label()
        Me.lblReceitaBrutaEstabJan = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.txtTelefone2 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtIE2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtRazaoSocial2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCNPJ2 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblAno2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnAlterar = New System.Windows.Forms.Button()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.ToolBar1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.ToolStripTextBox1, Me.btnRefresh, Me.ToolStripSeparator1, Me.btnImprimir})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(790, 25)
        Me.ToolBar1.TabIndex = 128
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "Sair"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(49, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Calcular"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnImprimir
        '
        Me.btnImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnImprimir.Image = My.Resources.Resources.PrintHS
        Me.btnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(23, 22)
        Me.btnImprimir.Text = "Imprimir"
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(62, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CNPJ:"
        '
        'txtCNPJ
        '
        Me.txtCNPJ.Location = New System.Drawing.Point(108, 110)
        Me.txtCNPJ.Name = "txtCNPJ"
        Me.txtCNPJ.ReadOnly = True
        Me.txtCNPJ.Size = New System.Drawing.Size(144, 20)
        Me.txtCNPJ.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(45, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Empresa:"
        '
        'txtRazaoSocial
        '
        Me.txtRazaoSocial.Location = New System.Drawing.Point(108, 87)
        Me.txtRazaoSocial.Name = "txtRazaoSocial"
        Me.txtRazaoSocial.ReadOnly = True
        Me.txtRazaoSocial.Size = New System.Drawing.Size(493, 20)
        Me.txtRazaoSocial.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(342, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Inscrição Estadual:"
        '
        'txtIE
        '
        Me.txtIE.Location = New System.Drawing.Point(457, 110)
        Me.txtIE.Name = "txtIE"
        Me.txtIE.ReadOnly = True
        Me.txtIE.Size = New System.Drawing.Size(144, 20)
        Me.txtIE.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(43, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Telefone:"
        '
        'txtTelefone
        '
        Me.txtTelefone.Location = New System.Drawing.Point(108, 133)
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.ReadOnly = True
        Me.txtTelefone.Size = New System.Drawing.Size(97, 20)
        Me.txtTelefone.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(413, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "E-mail:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(457, 133)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(144, 20)
        Me.txtEmail.TabIndex = 15
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.Controls.Add(Me.btnSalvar)
        Me.Panel1.Controls.Add(Me.btnAlterar)
        Me.Panel1.Controls.Add(Me.txtEstoqueInicial)
        Me.Panel1.Controls.Add(Me.txtEstoqueFinal)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.lblEntradasICMSRetido)
        Me.Panel1.Controls.Add(Me.lblEntradasVA)
        Me.Panel1.Controls.Add(Me.lalb444)
        Me.Panel1.Controls.Add(Me.lbl9000)
        Me.Panel1.Controls.Add(Me.lblEntradasIPIMateriaPrima)
        Me.Panel1.Controls.Add(Me.lblEntradasRelUsoEConsumo)
        Me.Panel1.Controls.Add(Me.lblEntradasRelAtivoImobilizado)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.lbl7777)
        Me.Panel1.Controls.Add(Me.lbl9999)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.lblSaidasICMSRetido)
        Me.Panel1.Controls.Add(Me.lblSaidasVA)
        Me.Panel1.Controls.Add(Me.lblSaidasIPIIntegrBaseCalcICMS)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.lblImpIndustriaComercio)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.lblSaidasIPINIntegrBaseCalcICMS)
        Me.Panel1.Controls.Add(Me.lblSaidasRelUsoEConsumo)
        Me.Panel1.Controls.Add(Me.lblSaidasRelAtivoImobilizado)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.labe5555)
        Me.Panel1.Controls.Add(Me.lalbel6655)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.lblTotSaidas)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.lblSaidasExterior)
        Me.Panel1.Controls.Add(Me.lblSaidasOutrosEstados)
        Me.Panel1.Controls.Add(Me.lblSaidasEstado)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.lblTotEntradas)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.lblEntradasExterior)
        Me.Panel1.Controls.Add(Me.lblEntradasOutrosEstados)
        Me.Panel1.Controls.Add(Me.lblEntradasEstado)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lblAno)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtEmail)
        Me.Panel1.Controls.Add(Me.txtTelefone)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtIE)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtRazaoSocial)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtCNPJ)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(784, 627)
        Me.Panel1.TabIndex = 188
        '
        'txtEstoqueInicial
        '
        Me.txtEstoqueInicial.Location = New System.Drawing.Point(267, 563)
        Me.txtEstoqueInicial.Name = "txtEstoqueInicial"
        Me.txtEstoqueInicial.Size = New System.Drawing.Size(100, 20)
        Me.txtEstoqueInicial.TabIndex = 75
        Me.txtEstoqueInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEstoqueFinal
        '
        Me.txtEstoqueFinal.Location = New System.Drawing.Point(267, 589)
        Me.txtEstoqueFinal.Name = "txtEstoqueFinal"
        Me.txtEstoqueFinal.Size = New System.Drawing.Size(100, 20)
        Me.txtEstoqueFinal.TabIndex = 74
        Me.txtEstoqueFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(43, 544)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(59, 13)
        Me.Label58.TabIndex = 73
        Me.Label58.Text = "Estoques"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(43, 592)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(74, 13)
        Me.Label55.TabIndex = 71
        Me.Label55.Text = "Estoque Final:"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(43, 566)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(79, 13)
        Me.Label57.TabIndex = 69
        Me.Label57.Text = "Estoque Inicial:"
        '
        'lblEntradasICMSRetido
        '
        Me.lblEntradasICMSRetido.ForeColor = System.Drawing.Color.Black
        Me.lblEntradasICMSRetido.Location = New System.Drawing.Point(241, 493)
        Me.lblEntradasICMSRetido.Name = "lblEntradasICMSRetido"
        Me.lblEntradasICMSRetido.Size = New System.Drawing.Size(126, 26)
        Me.lblEntradasICMSRetido.TabIndex = 68
        Me.lblEntradasICMSRetido.Text = "0,00"
        Me.lblEntradasICMSRetido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEntradasVA
        '
        Me.lblEntradasVA.Location = New System.Drawing.Point(267, 467)
        Me.lblEntradasVA.Name = "lblEntradasVA"
        Me.lblEntradasVA.Size = New System.Drawing.Size(100, 26)
        Me.lblEntradasVA.TabIndex = 67
        Me.lblEntradasVA.Text = "0,00"
        Me.lblEntradasVA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lalb444
        '
        Me.lalb444.AutoSize = True
        Me.lalb444.Location = New System.Drawing.Point(43, 500)
        Me.lalb444.Name = "lalb444"
        Me.lalb444.Size = New System.Drawing.Size(188, 13)
        Me.lalb444.TabIndex = 65
        Me.lalb444.Text = "ICMS retido por Substituição Tributária"
        '
        'lbl9000
        '
        Me.lbl9000.AutoSize = True
        Me.lbl9000.Location = New System.Drawing.Point(43, 461)
        Me.lbl9000.Name = "lbl9000"
        Me.lbl9000.Size = New System.Drawing.Size(221, 26)
        Me.lbl9000.TabIndex = 64
        Me.lbl9000.Text = "Operações/Prestações que não são FG de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ICMS ou não utilizadas na Va de mercadori" & _
            "as"
        '
        'lblEntradasIPIMateriaPrima
        '
        Me.lblEntradasIPIMateriaPrima.ForeColor = System.Drawing.Color.Black
        Me.lblEntradasIPIMateriaPrima.Location = New System.Drawing.Point(241, 402)
        Me.lblEntradasIPIMateriaPrima.Name = "lblEntradasIPIMateriaPrima"
        Me.lblEntradasIPIMateriaPrima.Size = New System.Drawing.Size(126, 26)
        Me.lblEntradasIPIMateriaPrima.TabIndex = 62
        Me.lblEntradasIPIMateriaPrima.Text = "0,00"
        Me.lblEntradasIPIMateriaPrima.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEntradasRelUsoEConsumo
        '
        Me.lblEntradasRelUsoEConsumo.Location = New System.Drawing.Point(241, 376)
        Me.lblEntradasRelUsoEConsumo.Name = "lblEntradasRelUsoEConsumo"
        Me.lblEntradasRelUsoEConsumo.Size = New System.Drawing.Size(126, 26)
        Me.lblEntradasRelUsoEConsumo.TabIndex = 61
        Me.lblEntradasRelUsoEConsumo.Text = "0,00"
        Me.lblEntradasRelUsoEConsumo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEntradasRelAtivoImobilizado
        '
        Me.lblEntradasRelAtivoImobilizado.Location = New System.Drawing.Point(247, 350)
        Me.lblEntradasRelAtivoImobilizado.Name = "lblEntradasRelAtivoImobilizado"
        Me.lblEntradasRelAtivoImobilizado.Size = New System.Drawing.Size(120, 26)
        Me.lblEntradasRelAtivoImobilizado.TabIndex = 60
        Me.lblEntradasRelAtivoImobilizado.Text = "0,00"
        Me.lblEntradasRelAtivoImobilizado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(43, 409)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(167, 13)
        Me.Label50.TabIndex = 59
        Me.Label50.Text = "IPI nas entradas de matéria prima "
        '
        'lbl7777
        '
        Me.lbl7777.AutoSize = True
        Me.lbl7777.Location = New System.Drawing.Point(43, 383)
        Me.lbl7777.Name = "lbl7777"
        Me.lbl7777.Size = New System.Drawing.Size(191, 13)
        Me.lbl7777.TabIndex = 58
        Me.lbl7777.Text = "Operações relativas ao uso e consumo"
        '
        'lbl9999
        '
        Me.lbl9999.AutoSize = True
        Me.lbl9999.Location = New System.Drawing.Point(43, 357)
        Me.lbl9999.Name = "lbl9999"
        Me.lbl9999.Size = New System.Drawing.Size(203, 13)
        Me.lbl9999.TabIndex = 57
        Me.lbl9999.Text = "Operações Relativas ao Ativo Imobilizado"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(43, 331)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(102, 13)
        Me.Label53.TabIndex = 56
        Me.Label53.Text = "Ajustes Entradas"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(413, 566)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(221, 26)
        Me.Label40.TabIndex = 55
        Me.Label40.Text = "Importações destinadas a industrialização ou " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "comercialização"
        '
        'lblSaidasICMSRetido
        '
        Me.lblSaidasICMSRetido.ForeColor = System.Drawing.Color.Black
        Me.lblSaidasICMSRetido.Location = New System.Drawing.Point(655, 493)
        Me.lblSaidasICMSRetido.Name = "lblSaidasICMSRetido"
        Me.lblSaidasICMSRetido.Size = New System.Drawing.Size(82, 26)
        Me.lblSaidasICMSRetido.TabIndex = 54
        Me.lblSaidasICMSRetido.Text = "0,00"
        Me.lblSaidasICMSRetido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaidasVA
        '
        Me.lblSaidasVA.Location = New System.Drawing.Point(652, 467)
        Me.lblSaidasVA.Name = "lblSaidasVA"
        Me.lblSaidasVA.Size = New System.Drawing.Size(85, 26)
        Me.lblSaidasVA.TabIndex = 53
        Me.lblSaidasVA.Text = "0,00"
        Me.lblSaidasVA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaidasIPIIntegrBaseCalcICMS
        '
        Me.lblSaidasIPIIntegrBaseCalcICMS.Location = New System.Drawing.Point(646, 428)
        Me.lblSaidasIPIIntegrBaseCalcICMS.Name = "lblSaidasIPIIntegrBaseCalcICMS"
        Me.lblSaidasIPIIntegrBaseCalcICMS.Size = New System.Drawing.Size(91, 26)
        Me.lblSaidasIPIIntegrBaseCalcICMS.TabIndex = 52
        Me.lblSaidasIPIIntegrBaseCalcICMS.Text = "0,00"
        Me.lblSaidasIPIIntegrBaseCalcICMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(413, 500)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(188, 13)
        Me.Label37.TabIndex = 51
        Me.Label37.Text = "ICMS retido por Substituição Tributária"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(413, 461)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(221, 26)
        Me.Label38.TabIndex = 50
        Me.Label38.Text = "Operações/Prestações que não são FG de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ICMS ou não utilizadas na Va de mercadori" & _
            "as"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(413, 435)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(207, 13)
        Me.Label39.TabIndex = 49
        Me.Label39.Text = "IPI que integra a base de cálculo de ICMS"
        '
        'Panel5
        '
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(17, 532)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(748, 1)
        Me.Panel5.TabIndex = 48
        '
        'lblImpIndustriaComercio
        '
        Me.lblImpIndustriaComercio.ForeColor = System.Drawing.Color.Black
        Me.lblImpIndustriaComercio.Location = New System.Drawing.Point(640, 559)
        Me.lblImpIndustriaComercio.Name = "lblImpIndustriaComercio"
        Me.lblImpIndustriaComercio.Size = New System.Drawing.Size(97, 26)
        Me.lblImpIndustriaComercio.TabIndex = 47
        Me.lblImpIndustriaComercio.Text = "0,00"
        Me.lblImpIndustriaComercio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(413, 544)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(171, 13)
        Me.Label26.TabIndex = 46
        Me.Label26.Text = "Outras informações e ajustes"
        '
        'lblSaidasIPINIntegrBaseCalcICMS
        '
        Me.lblSaidasIPINIntegrBaseCalcICMS.ForeColor = System.Drawing.Color.Black
        Me.lblSaidasIPINIntegrBaseCalcICMS.Location = New System.Drawing.Point(650, 402)
        Me.lblSaidasIPINIntegrBaseCalcICMS.Name = "lblSaidasIPINIntegrBaseCalcICMS"
        Me.lblSaidasIPINIntegrBaseCalcICMS.Size = New System.Drawing.Size(87, 26)
        Me.lblSaidasIPINIntegrBaseCalcICMS.TabIndex = 45
        Me.lblSaidasIPINIntegrBaseCalcICMS.Text = "0,00"
        Me.lblSaidasIPINIntegrBaseCalcICMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaidasRelUsoEConsumo
        '
        Me.lblSaidasRelUsoEConsumo.Location = New System.Drawing.Point(650, 376)
        Me.lblSaidasRelUsoEConsumo.Name = "lblSaidasRelUsoEConsumo"
        Me.lblSaidasRelUsoEConsumo.Size = New System.Drawing.Size(87, 26)
        Me.lblSaidasRelUsoEConsumo.TabIndex = 44
        Me.lblSaidasRelUsoEConsumo.Text = "0,00"
        Me.lblSaidasRelUsoEConsumo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaidasRelAtivoImobilizado
        '
        Me.lblSaidasRelAtivoImobilizado.Location = New System.Drawing.Point(622, 350)
        Me.lblSaidasRelAtivoImobilizado.Name = "lblSaidasRelAtivoImobilizado"
        Me.lblSaidasRelAtivoImobilizado.Size = New System.Drawing.Size(115, 26)
        Me.lblSaidasRelAtivoImobilizado.TabIndex = 43
        Me.lblSaidasRelAtivoImobilizado.Text = "0,00"
        Me.lblSaidasRelAtivoImobilizado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(413, 409)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(228, 13)
        Me.Label30.TabIndex = 42
        Me.Label30.Text = "IPI que não integra a base de cálculo de ICMS"
        '
        'labe5555
        '
        Me.labe5555.AutoSize = True
        Me.labe5555.Location = New System.Drawing.Point(413, 383)
        Me.labe5555.Name = "labe5555"
        Me.labe5555.Size = New System.Drawing.Size(191, 13)
        Me.labe5555.TabIndex = 41
        Me.labe5555.Text = "Operações relativas ao uso e consumo"
        '
        'lalbel6655
        '
        Me.lalbel6655.AutoSize = True
        Me.lalbel6655.Location = New System.Drawing.Point(413, 357)
        Me.lalbel6655.Name = "lalbel6655"
        Me.lalbel6655.Size = New System.Drawing.Size(203, 13)
        Me.lalbel6655.TabIndex = 40
        Me.lalbel6655.Text = "Operações Relativas ao Ativo Imobilizado"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(413, 331)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(92, 13)
        Me.Label33.TabIndex = 39
        Me.Label33.Text = "Ajustes Saídas"
        '
        'Panel4
        '
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(17, 318)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(748, 1)
        Me.Panel4.TabIndex = 38
        '
        'Panel3
        '
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(17, 181)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(748, 1)
        Me.Panel3.TabIndex = 37
        '
        'Panel2
        '
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(17, 286)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(748, 1)
        Me.Panel2.TabIndex = 36
        '
        'lblTotSaidas
        '
        Me.lblTotSaidas.ForeColor = System.Drawing.Color.Black
        Me.lblTotSaidas.Location = New System.Drawing.Point(611, 289)
        Me.lblTotSaidas.Name = "lblTotSaidas"
        Me.lblTotSaidas.Size = New System.Drawing.Size(126, 26)
        Me.lblTotSaidas.TabIndex = 35
        Me.lblTotSaidas.Text = "0,00"
        Me.lblTotSaidas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(413, 296)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 13)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Total Saídas"
        '
        'lblSaidasExterior
        '
        Me.lblSaidasExterior.ForeColor = System.Drawing.Color.Black
        Me.lblSaidasExterior.Location = New System.Drawing.Point(611, 259)
        Me.lblSaidasExterior.Name = "lblSaidasExterior"
        Me.lblSaidasExterior.Size = New System.Drawing.Size(126, 26)
        Me.lblSaidasExterior.TabIndex = 33
        Me.lblSaidasExterior.Text = "0,00"
        Me.lblSaidasExterior.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaidasOutrosEstados
        '
        Me.lblSaidasOutrosEstados.Location = New System.Drawing.Point(611, 233)
        Me.lblSaidasOutrosEstados.Name = "lblSaidasOutrosEstados"
        Me.lblSaidasOutrosEstados.Size = New System.Drawing.Size(126, 26)
        Me.lblSaidasOutrosEstados.TabIndex = 32
        Me.lblSaidasOutrosEstados.Text = "0,00"
        Me.lblSaidasOutrosEstados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaidasEstado
        '
        Me.lblSaidasEstado.Location = New System.Drawing.Point(611, 207)
        Me.lblSaidasEstado.Name = "lblSaidasEstado"
        Me.lblSaidasEstado.Size = New System.Drawing.Size(126, 26)
        Me.lblSaidasEstado.TabIndex = 31
        Me.lblSaidasEstado.Text = "0,00"
        Me.lblSaidasEstado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(413, 266)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(42, 13)
        Me.Label21.TabIndex = 30
        Me.Label21.Text = "Exterior"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(413, 240)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 13)
        Me.Label22.TabIndex = 29
        Me.Label22.Text = "Outros Estados"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(413, 214)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 13)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Estado"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(413, 190)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(123, 13)
        Me.Label24.TabIndex = 27
        Me.Label24.Text = "Saídas no Ano-Base"
        '
        'lblTotEntradas
        '
        Me.lblTotEntradas.ForeColor = System.Drawing.Color.Black
        Me.lblTotEntradas.Location = New System.Drawing.Point(241, 289)
        Me.lblTotEntradas.Name = "lblTotEntradas"
        Me.lblTotEntradas.Size = New System.Drawing.Size(126, 26)
        Me.lblTotEntradas.TabIndex = 26
        Me.lblTotEntradas.Text = "0,00"
        Me.lblTotEntradas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(43, 296)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "Total Entradas"
        '
        'lblEntradasExterior
        '
        Me.lblEntradasExterior.ForeColor = System.Drawing.Color.Black
        Me.lblEntradasExterior.Location = New System.Drawing.Point(241, 259)
        Me.lblEntradasExterior.Name = "lblEntradasExterior"
        Me.lblEntradasExterior.Size = New System.Drawing.Size(126, 26)
        Me.lblEntradasExterior.TabIndex = 24
        Me.lblEntradasExterior.Text = "0,00"
        Me.lblEntradasExterior.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEntradasOutrosEstados
        '
        Me.lblEntradasOutrosEstados.Location = New System.Drawing.Point(241, 233)
        Me.lblEntradasOutrosEstados.Name = "lblEntradasOutrosEstados"
        Me.lblEntradasOutrosEstados.Size = New System.Drawing.Size(126, 26)
        Me.lblEntradasOutrosEstados.TabIndex = 23
        Me.lblEntradasOutrosEstados.Text = "0,00"
        Me.lblEntradasOutrosEstados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEntradasEstado
        '
        Me.lblEntradasEstado.Location = New System.Drawing.Point(241, 207)
        Me.lblEntradasEstado.Name = "lblEntradasEstado"
        Me.lblEntradasEstado.Size = New System.Drawing.Size(126, 26)
        Me.lblEntradasEstado.TabIndex = 22
        Me.lblEntradasEstado.Text = "0,00"
        Me.lblEntradasEstado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(43, 266)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Exterior"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(43, 240)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Outros Estados"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(43, 214)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Estado"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(43, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Entradas no Ano-Base"
        '
        'lblAno
        '
        Me.lblAno.AutoSize = True
        Me.lblAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.Location = New System.Drawing.Point(345, 40)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(94, 20)
        Me.lblAno.TabIndex = 17
        Me.lblAno.Text = "Ano XXXX"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(221, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(342, 24)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Relatório de Conferência da Declan"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(39, 2)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(49, 20)
        Me.dtpCompetencia.TabIndex = 189
        Me.dtpCompetencia.Value = New Date(2018, 4, 25, 11, 18, 1, 0)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(792, 653)
        Me.TabControl1.TabIndex = 190
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(784, 627)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Geral"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblTotalReceitaBrutaEmp)
        Me.TabPage2.Controls.Add(Me.lblTotalReceitaBrutaEstab)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEmpNov)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEmpDez)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEmpSet)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEmpOut)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEmpAgo)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEmpJul)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEmpJun)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEmpAbri)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEmpMai)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEmpMar)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEmpFev)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEmpJan)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEstabNov)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEstabDez)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEstabSet)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEstabOut)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEstabAgo)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEstabJul)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEstabJun)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEstabAbri)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEstabMai)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEstabMar)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEstabFev)
        Me.TabPage2.Controls.Add(Me.lblReceitaBrutaEstabJan)
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.Controls.Add(Me.txtEmail2)
        Me.TabPage2.Controls.Add(Me.txtTelefone2)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.txtIE2)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.txtRazaoSocial2)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.txtCNPJ2)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.lblAno2)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(784, 627)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Receita"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblTotalReceitaBrutaEmp
        '
        Me.lblTotalReceitaBrutaEmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalReceitaBrutaEmp.Location = New System.Drawing.Point(537, 517)
        Me.lblTotalReceitaBrutaEmp.Name = "lblTotalReceitaBrutaEmp"
        Me.lblTotalReceitaBrutaEmp.Size = New System.Drawing.Size(155, 13)
        Me.lblTotalReceitaBrutaEmp.TabIndex = 80
        Me.lblTotalReceitaBrutaEmp.Text = "0,00"
        Me.lblTotalReceitaBrutaEmp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalReceitaBrutaEstab
        '
        Me.lblTotalReceitaBrutaEstab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalReceitaBrutaEstab.Location = New System.Drawing.Point(249, 517)
        Me.lblTotalReceitaBrutaEstab.Name = "lblTotalReceitaBrutaEstab"
        Me.lblTotalReceitaBrutaEstab.Size = New System.Drawing.Size(200, 13)
        Me.lblTotalReceitaBrutaEstab.TabIndex = 79
        Me.lblTotalReceitaBrutaEstab.Text = "0,00"
        Me.lblTotalReceitaBrutaEstab.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(43, 517)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 13)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "TOTAL:"
        '
        'lblReceitaBrutaEmpNov
        '
        Me.lblReceitaBrutaEmpNov.Location = New System.Drawing.Point(537, 457)
        Me.lblReceitaBrutaEmpNov.Name = "lblReceitaBrutaEmpNov"
        Me.lblReceitaBrutaEmpNov.Size = New System.Drawing.Size(155, 13)
        Me.lblReceitaBrutaEmpNov.TabIndex = 77
        Me.lblReceitaBrutaEmpNov.Text = "0,00"
        Me.lblReceitaBrutaEmpNov.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEmpDez
        '
        Me.lblReceitaBrutaEmpDez.Location = New System.Drawing.Point(537, 480)
        Me.lblReceitaBrutaEmpDez.Name = "lblReceitaBrutaEmpDez"
        Me.lblReceitaBrutaEmpDez.Size = New System.Drawing.Size(155, 13)
        Me.lblReceitaBrutaEmpDez.TabIndex = 76
        Me.lblReceitaBrutaEmpDez.Text = "0,00"
        Me.lblReceitaBrutaEmpDez.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEmpSet
        '
        Me.lblReceitaBrutaEmpSet.Location = New System.Drawing.Point(537, 411)
        Me.lblReceitaBrutaEmpSet.Name = "lblReceitaBrutaEmpSet"
        Me.lblReceitaBrutaEmpSet.Size = New System.Drawing.Size(155, 13)
        Me.lblReceitaBrutaEmpSet.TabIndex = 75
        Me.lblReceitaBrutaEmpSet.Text = "0,00"
        Me.lblReceitaBrutaEmpSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEmpOut
        '
        Me.lblReceitaBrutaEmpOut.Location = New System.Drawing.Point(537, 434)
        Me.lblReceitaBrutaEmpOut.Name = "lblReceitaBrutaEmpOut"
        Me.lblReceitaBrutaEmpOut.Size = New System.Drawing.Size(155, 13)
        Me.lblReceitaBrutaEmpOut.TabIndex = 74
        Me.lblReceitaBrutaEmpOut.Text = "0,00"
        Me.lblReceitaBrutaEmpOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEmpAgo
        '
        Me.lblReceitaBrutaEmpAgo.Location = New System.Drawing.Point(537, 388)
        Me.lblReceitaBrutaEmpAgo.Name = "lblReceitaBrutaEmpAgo"
        Me.lblReceitaBrutaEmpAgo.Size = New System.Drawing.Size(155, 13)
        Me.lblReceitaBrutaEmpAgo.TabIndex = 73
        Me.lblReceitaBrutaEmpAgo.Text = "0,00"
        Me.lblReceitaBrutaEmpAgo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEmpJul
        '
        Me.lblReceitaBrutaEmpJul.Location = New System.Drawing.Point(537, 365)
        Me.lblReceitaBrutaEmpJul.Name = "lblReceitaBrutaEmpJul"
        Me.lblReceitaBrutaEmpJul.Size = New System.Drawing.Size(155, 13)
        Me.lblReceitaBrutaEmpJul.TabIndex = 72
        Me.lblReceitaBrutaEmpJul.Text = "0,00"
        Me.lblReceitaBrutaEmpJul.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEmpJun
        '
        Me.lblReceitaBrutaEmpJun.Location = New System.Drawing.Point(537, 342)
        Me.lblReceitaBrutaEmpJun.Name = "lblReceitaBrutaEmpJun"
        Me.lblReceitaBrutaEmpJun.Size = New System.Drawing.Size(155, 13)
        Me.lblReceitaBrutaEmpJun.TabIndex = 71
        Me.lblReceitaBrutaEmpJun.Text = "0,00"
        Me.lblReceitaBrutaEmpJun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEmpAbri
        '
        Me.lblReceitaBrutaEmpAbri.Location = New System.Drawing.Point(537, 296)
        Me.lblReceitaBrutaEmpAbri.Name = "lblReceitaBrutaEmpAbri"
        Me.lblReceitaBrutaEmpAbri.Size = New System.Drawing.Size(155, 13)
        Me.lblReceitaBrutaEmpAbri.TabIndex = 70
        Me.lblReceitaBrutaEmpAbri.Text = "0,00"
        Me.lblReceitaBrutaEmpAbri.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEmpMai
        '
        Me.lblReceitaBrutaEmpMai.Location = New System.Drawing.Point(537, 319)
        Me.lblReceitaBrutaEmpMai.Name = "lblReceitaBrutaEmpMai"
        Me.lblReceitaBrutaEmpMai.Size = New System.Drawing.Size(155, 13)
        Me.lblReceitaBrutaEmpMai.TabIndex = 69
        Me.lblReceitaBrutaEmpMai.Text = "0,00"
        Me.lblReceitaBrutaEmpMai.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEmpMar
        '
        Me.lblReceitaBrutaEmpMar.Location = New System.Drawing.Point(537, 273)
        Me.lblReceitaBrutaEmpMar.Name = "lblReceitaBrutaEmpMar"
        Me.lblReceitaBrutaEmpMar.Size = New System.Drawing.Size(155, 13)
        Me.lblReceitaBrutaEmpMar.TabIndex = 68
        Me.lblReceitaBrutaEmpMar.Text = "0,00"
        Me.lblReceitaBrutaEmpMar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEmpFev
        '
        Me.lblReceitaBrutaEmpFev.Location = New System.Drawing.Point(537, 250)
        Me.lblReceitaBrutaEmpFev.Name = "lblReceitaBrutaEmpFev"
        Me.lblReceitaBrutaEmpFev.Size = New System.Drawing.Size(155, 13)
        Me.lblReceitaBrutaEmpFev.TabIndex = 67
        Me.lblReceitaBrutaEmpFev.Text = "0,00"
        Me.lblReceitaBrutaEmpFev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEmpJan
        '
        Me.lblReceitaBrutaEmpJan.Location = New System.Drawing.Point(537, 227)
        Me.lblReceitaBrutaEmpJan.Name = "lblReceitaBrutaEmpJan"
        Me.lblReceitaBrutaEmpJan.Size = New System.Drawing.Size(155, 13)
        Me.lblReceitaBrutaEmpJan.TabIndex = 66
        Me.lblReceitaBrutaEmpJan.Text = "0,00"
        Me.lblReceitaBrutaEmpJan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEstabNov
        '
        Me.lblReceitaBrutaEstabNov.Location = New System.Drawing.Point(249, 457)
        Me.lblReceitaBrutaEstabNov.Name = "lblReceitaBrutaEstabNov"
        Me.lblReceitaBrutaEstabNov.Size = New System.Drawing.Size(200, 13)
        Me.lblReceitaBrutaEstabNov.TabIndex = 65
        Me.lblReceitaBrutaEstabNov.Text = "0,00"
        Me.lblReceitaBrutaEstabNov.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEstabDez
        '
        Me.lblReceitaBrutaEstabDez.Location = New System.Drawing.Point(249, 480)
        Me.lblReceitaBrutaEstabDez.Name = "lblReceitaBrutaEstabDez"
        Me.lblReceitaBrutaEstabDez.Size = New System.Drawing.Size(200, 13)
        Me.lblReceitaBrutaEstabDez.TabIndex = 64
        Me.lblReceitaBrutaEstabDez.Text = "0,00"
        Me.lblReceitaBrutaEstabDez.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEstabSet
        '
        Me.lblReceitaBrutaEstabSet.Location = New System.Drawing.Point(249, 411)
        Me.lblReceitaBrutaEstabSet.Name = "lblReceitaBrutaEstabSet"
        Me.lblReceitaBrutaEstabSet.Size = New System.Drawing.Size(200, 13)
        Me.lblReceitaBrutaEstabSet.TabIndex = 63
        Me.lblReceitaBrutaEstabSet.Text = "0,00"
        Me.lblReceitaBrutaEstabSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEstabOut
        '
        Me.lblReceitaBrutaEstabOut.Location = New System.Drawing.Point(249, 434)
        Me.lblReceitaBrutaEstabOut.Name = "lblReceitaBrutaEstabOut"
        Me.lblReceitaBrutaEstabOut.Size = New System.Drawing.Size(200, 13)
        Me.lblReceitaBrutaEstabOut.TabIndex = 62
        Me.lblReceitaBrutaEstabOut.Text = "0,00"
        Me.lblReceitaBrutaEstabOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEstabAgo
        '
        Me.lblReceitaBrutaEstabAgo.Location = New System.Drawing.Point(249, 388)
        Me.lblReceitaBrutaEstabAgo.Name = "lblReceitaBrutaEstabAgo"
        Me.lblReceitaBrutaEstabAgo.Size = New System.Drawing.Size(200, 13)
        Me.lblReceitaBrutaEstabAgo.TabIndex = 61
        Me.lblReceitaBrutaEstabAgo.Text = "0,00"
        Me.lblReceitaBrutaEstabAgo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEstabJul
        '
        Me.lblReceitaBrutaEstabJul.Location = New System.Drawing.Point(249, 365)
        Me.lblReceitaBrutaEstabJul.Name = "lblReceitaBrutaEstabJul"
        Me.lblReceitaBrutaEstabJul.Size = New System.Drawing.Size(200, 13)
        Me.lblReceitaBrutaEstabJul.TabIndex = 60
        Me.lblReceitaBrutaEstabJul.Text = "0,00"
        Me.lblReceitaBrutaEstabJul.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEstabJun
        '
        Me.lblReceitaBrutaEstabJun.Location = New System.Drawing.Point(249, 342)
        Me.lblReceitaBrutaEstabJun.Name = "lblReceitaBrutaEstabJun"
        Me.lblReceitaBrutaEstabJun.Size = New System.Drawing.Size(200, 13)
        Me.lblReceitaBrutaEstabJun.TabIndex = 59
        Me.lblReceitaBrutaEstabJun.Text = "0,00"
        Me.lblReceitaBrutaEstabJun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEstabAbri
        '
        Me.lblReceitaBrutaEstabAbri.Location = New System.Drawing.Point(249, 296)
        Me.lblReceitaBrutaEstabAbri.Name = "lblReceitaBrutaEstabAbri"
        Me.lblReceitaBrutaEstabAbri.Size = New System.Drawing.Size(200, 13)
        Me.lblReceitaBrutaEstabAbri.TabIndex = 58
        Me.lblReceitaBrutaEstabAbri.Text = "0,00"
        Me.lblReceitaBrutaEstabAbri.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEstabMai
        '
        Me.lblReceitaBrutaEstabMai.Location = New System.Drawing.Point(249, 319)
        Me.lblReceitaBrutaEstabMai.Name = "lblReceitaBrutaEstabMai"
        Me.lblReceitaBrutaEstabMai.Size = New System.Drawing.Size(200, 13)
        Me.lblReceitaBrutaEstabMai.TabIndex = 57
        Me.lblReceitaBrutaEstabMai.Text = "0,00"
        Me.lblReceitaBrutaEstabMai.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEstabMar
        '
        Me.lblReceitaBrutaEstabMar.Location = New System.Drawing.Point(249, 273)
        Me.lblReceitaBrutaEstabMar.Name = "lblReceitaBrutaEstabMar"
        Me.lblReceitaBrutaEstabMar.Size = New System.Drawing.Size(200, 13)
        Me.lblReceitaBrutaEstabMar.TabIndex = 56
        Me.lblReceitaBrutaEstabMar.Text = "0,00"
        Me.lblReceitaBrutaEstabMar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEstabFev
        '
        Me.lblReceitaBrutaEstabFev.Location = New System.Drawing.Point(249, 250)
        Me.lblReceitaBrutaEstabFev.Name = "lblReceitaBrutaEstabFev"
        Me.lblReceitaBrutaEstabFev.Size = New System.Drawing.Size(200, 13)
        Me.lblReceitaBrutaEstabFev.TabIndex = 55
        Me.lblReceitaBrutaEstabFev.Text = "0,00"
        Me.lblReceitaBrutaEstabFev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceitaBrutaEstabJan
        '
        Me.lblReceitaBrutaEstabJan.Location = New System.Drawing.Point(249, 227)
        Me.lblReceitaBrutaEstabJan.Name = "lblReceitaBrutaEstabJan"
        Me.lblReceitaBrutaEstabJan.Size = New System.Drawing.Size(200, 13)
        Me.lblReceitaBrutaEstabJan.TabIndex = 54
        Me.lblReceitaBrutaEstabJan.Text = "0,00"
        Me.lblReceitaBrutaEstabJan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(43, 457)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(56, 13)
        Me.Label44.TabIndex = 53
        Me.Label44.Text = "Novembro"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(43, 480)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(55, 13)
        Me.Label45.TabIndex = 52
        Me.Label45.Text = "Dezembro"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(43, 411)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(52, 13)
        Me.Label35.TabIndex = 51
        Me.Label35.Text = "Setembro"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(43, 434)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(45, 13)
        Me.Label36.TabIndex = 50
        Me.Label36.Text = "Outubro"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(43, 388)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(40, 13)
        Me.Label41.TabIndex = 49
        Me.Label41.Text = "Agosto"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(43, 365)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(32, 13)
        Me.Label42.TabIndex = 48
        Me.Label42.Text = "Julho"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(43, 342)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(36, 13)
        Me.Label43.TabIndex = 47
        Me.Label43.Text = "Junho"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(43, 296)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(27, 13)
        Me.Label34.TabIndex = 46
        Me.Label34.Text = "Abril"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(43, 319)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(30, 13)
        Me.Label32.TabIndex = 45
        Me.Label32.Text = "Maio"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(43, 273)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(37, 13)
        Me.Label31.TabIndex = 44
        Me.Label31.Text = "Março"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(43, 250)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(51, 13)
        Me.Label29.TabIndex = 43
        Me.Label29.Text = "Fevereiro"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(43, 227)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(41, 13)
        Me.Label28.TabIndex = 42
        Me.Label28.Text = "Janeiro"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(537, 190)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(155, 13)
        Me.Label27.TabIndex = 41
        Me.Label27.Text = "Receita Bruta da Empresa"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(249, 190)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(200, 13)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "Receita Bruta do Estabelecimento"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(43, 190)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(30, 13)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "Mês"
        '
        'Panel6
        '
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(17, 181)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(748, 1)
        Me.Panel6.TabIndex = 38
        '
        'txtEmail2
        '
        Me.txtEmail2.Location = New System.Drawing.Point(457, 133)
        Me.txtEmail2.Name = "txtEmail2"
        Me.txtEmail2.ReadOnly = True
        Me.txtEmail2.Size = New System.Drawing.Size(144, 20)
        Me.txtEmail2.TabIndex = 29
        '
        'txtTelefone2
        '
        Me.txtTelefone2.AcceptsReturn = True
        Me.txtTelefone2.Location = New System.Drawing.Point(108, 133)
        Me.txtTelefone2.Name = "txtTelefone2"
        Me.txtTelefone2.ReadOnly = True
        Me.txtTelefone2.Size = New System.Drawing.Size(97, 20)
        Me.txtTelefone2.TabIndex = 27
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(62, 113)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "CNPJ:"
        '
        'txtIE2
        '
        Me.txtIE2.Location = New System.Drawing.Point(457, 110)
        Me.txtIE2.Name = "txtIE2"
        Me.txtIE2.ReadOnly = True
        Me.txtIE2.Size = New System.Drawing.Size(144, 20)
        Me.txtIE2.TabIndex = 25
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(45, 90)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Empresa:"
        '
        'txtRazaoSocial2
        '
        Me.txtRazaoSocial2.Location = New System.Drawing.Point(108, 87)
        Me.txtRazaoSocial2.Name = "txtRazaoSocial2"
        Me.txtRazaoSocial2.ReadOnly = True
        Me.txtRazaoSocial2.Size = New System.Drawing.Size(493, 20)
        Me.txtRazaoSocial2.TabIndex = 23
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(342, 113)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(116, 13)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "Inscrição Estadual:"
        '
        'txtCNPJ2
        '
        Me.txtCNPJ2.Location = New System.Drawing.Point(108, 110)
        Me.txtCNPJ2.Name = "txtCNPJ2"
        Me.txtCNPJ2.ReadOnly = True
        Me.txtCNPJ2.Size = New System.Drawing.Size(144, 20)
        Me.txtCNPJ2.TabIndex = 21
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(43, 136)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 13)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Telefone:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(413, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 13)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "E-mail:"
        '
        'lblAno2
        '
        Me.lblAno2.AutoSize = True
        Me.lblAno2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno2.Location = New System.Drawing.Point(345, 40)
        Me.lblAno2.Name = "lblAno2"
        Me.lblAno2.Size = New System.Drawing.Size(94, 20)
        Me.lblAno2.TabIndex = 19
        Me.lblAno2.Text = "Ano XXXX"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(221, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(342, 24)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Relatório de Conferência da Declan"
        '
        'btnAlterar
        '
        Me.btnAlterar.Image = My.Resources.Resources.EditInformationHS
        Me.btnAlterar.Location = New System.Drawing.Point(373, 562)
        Me.btnAlterar.Name = "btnAlterar"
        Me.btnAlterar.Size = New System.Drawing.Size(21, 23)
        Me.btnAlterar.TabIndex = 76
        Me.btnAlterar.UseVisualStyleBackColor = True
        '
        'btnSalvar
        '
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.Location = New System.Drawing.Point(373, 587)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(21, 23)
        Me.btnSalvar.TabIndex = 77
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'frmDeclan2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(790, 680)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.ToolBar1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDeclan2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(T904) - Relatório de Conferência da Declan"
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
