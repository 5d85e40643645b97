Partial Class RaldaTorSimuladorTributario
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RaldaTorSimuladorTributario))
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.BtnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.btnLimpar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.btnProcessar = New System.Windows.Forms.Button
        Me.btnProcurarReferencial = New System.Windows.Forms.Button
        Me.txtCEST = New System.Windows.Forms.TextBox
        Me.txtCFOP = New System.Windows.Forms.TextBox
        Me.txtDescricao = New System.Windows.Forms.TextBox
        Me.txtNCM = New System.Windows.Forms.TextBox
        Me.txtCB = New System.Windows.Forms.TextBox
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.txtLEIIPI = New System.Windows.Forms.TextBox
        Me.txtAliqIPI = New System.Windows.Forms.TextBox
        Me.txtCSTIPI = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtLEICOFINS = New System.Windows.Forms.TextBox
        Me.txtAliqCOFINS = New System.Windows.Forms.TextBox
        Me.txtCSTCOFINS = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtLEIPIS = New System.Windows.Forms.TextBox
        Me.txtAliqPIS = New System.Windows.Forms.TextBox
        Me.txtCSTPIS = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtLEIICMS = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtReducaoSTICMS = New System.Windows.Forms.TextBox
        Me.txtFCPSTICMS = New System.Windows.Forms.TextBox
        Me.txtAliqICMSST = New System.Windows.Forms.TextBox
        Me.txtIVAICMS = New System.Windows.Forms.TextBox
        Me.txtReducaoICMS = New System.Windows.Forms.TextBox
        Me.txtFCPICMS = New System.Windows.Forms.TextBox
        Me.txtAliqICMS = New System.Windows.Forms.TextBox
        Me.txtCSTICMS = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbRegimeFederal = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.GBTrib4 = New System.Windows.Forms.GroupBox
        Me.RBTrib4Nao = New System.Windows.Forms.RadioButton
        Me.RBTrib4Sim = New System.Windows.Forms.RadioButton
        Me.GBProdImportado = New System.Windows.Forms.GroupBox
        Me.RBProdImpNao = New System.Windows.Forms.RadioButton
        Me.RBProdImpSim = New System.Windows.Forms.RadioButton
        Me.GBEmitSN = New System.Windows.Forms.GroupBox
        Me.RBEmitSNNao = New System.Windows.Forms.RadioButton
        Me.RBEmitSNSim = New System.Windows.Forms.RadioButton
        Me.GBDestSN = New System.Windows.Forms.GroupBox
        Me.RBDestSNNao = New System.Windows.Forms.RadioButton
        Me.RBDestSNSim = New System.Windows.Forms.RadioButton
        Me.cmbDestinacao = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbAtivDest = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbUFDest = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbUFEmit = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbOperacao = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbRegEspEmit = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbAtivEmit = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnCalcular = New System.Windows.Forms.Button
        Me.txtTotalNF = New System.Windows.Forms.TextBox
        Me.txtOutrasDespNF = New System.Windows.Forms.TextBox
        Me.txtTotalIPINF = New System.Windows.Forms.TextBox
        Me.txtTotalDescontoNF = New System.Windows.Forms.TextBox
        Me.txtTotalSeguroNF = New System.Windows.Forms.TextBox
        Me.txtTotalICMSSTFCPNF = New System.Windows.Forms.TextBox
        Me.txtTotalFreteNF = New System.Windows.Forms.TextBox
        Me.txtTotalProdutosNF = New System.Windows.Forms.TextBox
        Me.txtTotalICMSSTNF = New System.Windows.Forms.TextBox
        Me.txtBaseICMSSTNF = New System.Windows.Forms.TextBox
        Me.txtTotalICMSFCPNF = New System.Windows.Forms.TextBox
        Me.txtTotalICMSNF = New System.Windows.Forms.TextBox
        Me.txtBaseCalculoNF = New System.Windows.Forms.TextBox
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
        Me.btnValorTotalOperacao = New System.Windows.Forms.Button
        Me.btnValorICMSST = New System.Windows.Forms.Button
        Me.btnSTFCP = New System.Windows.Forms.Button
        Me.btnSubtotalST = New System.Windows.Forms.Button
        Me.btnAliquotaFCPST = New System.Windows.Forms.Button
        Me.btnAliquotaICMSST = New System.Windows.Forms.Button
        Me.btnBaseICMSST = New System.Windows.Forms.Button
        Me.btnRBICMSST = New System.Windows.Forms.Button
        Me.btnMVAIVA = New System.Windows.Forms.Button
        Me.txtValorTotalOperacao = New System.Windows.Forms.TextBox
        Me.txtValorICMSST = New System.Windows.Forms.TextBox
        Me.txtSTFCP = New System.Windows.Forms.TextBox
        Me.txtSubtotalST = New System.Windows.Forms.TextBox
        Me.txtAliquotaFCPST = New System.Windows.Forms.TextBox
        Me.txtAliquotaICMSST = New System.Windows.Forms.TextBox
        Me.txtBaseICMSST = New System.Windows.Forms.TextBox
        Me.txtRBICMSST = New System.Windows.Forms.TextBox
        Me.txtMVAIVA = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.btnValorTotalOperacaoST = New System.Windows.Forms.Button
        Me.btnValorIPI = New System.Windows.Forms.Button
        Me.btnAliquotaIPI = New System.Windows.Forms.Button
        Me.btnBaseIPI = New System.Windows.Forms.Button
        Me.txtValorTotalOperacaoST = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtValorIPI = New System.Windows.Forms.TextBox
        Me.txtAliquotaIPI = New System.Windows.Forms.TextBox
        Me.txtBaseIPI = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.btnValorFCP = New System.Windows.Forms.Button
        Me.txtValorFCP = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.btnTotalICMS = New System.Windows.Forms.Button
        Me.btnValorICMS = New System.Windows.Forms.Button
        Me.btnAliquotaFCP = New System.Windows.Forms.Button
        Me.btnAliquotaICMS = New System.Windows.Forms.Button
        Me.btnBaseICMS = New System.Windows.Forms.Button
        Me.btnRBICMS = New System.Windows.Forms.Button
        Me.txtTotalICMS = New System.Windows.Forms.TextBox
        Me.txtValorICMS = New System.Windows.Forms.TextBox
        Me.txtAliquotaFCP = New System.Windows.Forms.TextBox
        Me.txtAliquotaICMS = New System.Windows.Forms.TextBox
        Me.txtBaseICMS = New System.Windows.Forms.TextBox
        Me.txtRBICMS = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.btnSubTotal = New System.Windows.Forms.Button
        Me.btnValorDesconto = New System.Windows.Forms.Button
        Me.btnDespesasAcessorias = New System.Windows.Forms.Button
        Me.btnValorSeguro = New System.Windows.Forms.Button
        Me.btnValorFrete = New System.Windows.Forms.Button
        Me.btnValorProdutos = New System.Windows.Forms.Button
        Me.txtSubTotal = New System.Windows.Forms.TextBox
        Me.txtValorDesconto = New System.Windows.Forms.TextBox
        Me.txtDespesasAcessorias = New System.Windows.Forms.TextBox
        Me.txtValorSeguro = New System.Windows.Forms.TextBox
        Me.txtValorFrete = New System.Windows.Forms.TextBox
        Me.txtValorProdutos = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.ToolStrip3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GBTrib4.SuspendLayout()
        Me.GBProdImportado.SuspendLayout()
        Me.GBEmitSN.SuspendLayout()
        Me.GBDestSN.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnSair, Me.ToolStripSeparator19, Me.btnLimpar, Me.ToolStripSeparator21})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(1169, 25)
        Me.ToolStrip3.TabIndex = 1
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'BtnSair
        '
        Me.BtnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnSair.Image = CType(resources.GetObject("BtnSair.Image"), System.Drawing.Image)
        Me.BtnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnSair.Name = "BtnSair"
        Me.BtnSair.Size = New System.Drawing.Size(23, 22)
        Me.BtnSair.Text = "Sair"
        Me.BtnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'btnLimpar
        '
        Me.btnLimpar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLimpar.Image = CType(resources.GetObject("btnLimpar.Image"), System.Drawing.Image)
        Me.btnLimpar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(23, 22)
        Me.btnLimpar.Text = "Nova Pesquisa"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 25)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(11, 38)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1149, 582)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1141, 556)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Simulador Tributário"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox10.Controls.Add(Me.btnProcessar)
        Me.GroupBox10.Controls.Add(Me.btnProcurarReferencial)
        Me.GroupBox10.Controls.Add(Me.txtCEST)
        Me.GroupBox10.Controls.Add(Me.txtCFOP)
        Me.GroupBox10.Controls.Add(Me.txtDescricao)
        Me.GroupBox10.Controls.Add(Me.txtNCM)
        Me.GroupBox10.Controls.Add(Me.txtCB)
        Me.GroupBox10.Controls.Add(Me.txtCodigo)
        Me.GroupBox10.Controls.Add(Me.Label13)
        Me.GroupBox10.Controls.Add(Me.Label12)
        Me.GroupBox10.Controls.Add(Me.Label11)
        Me.GroupBox10.Controls.Add(Me.Label10)
        Me.GroupBox10.Controls.Add(Me.Label9)
        Me.GroupBox10.Controls.Add(Me.Label8)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 156)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(1129, 85)
        Me.GroupBox10.TabIndex = 25
        Me.GroupBox10.TabStop = False
        '
        'btnProcessar
        '
        Me.btnProcessar.Image = Global.RaldaTor.My.Resources.Resources.PrintPreviewHS
        Me.btnProcessar.Location = New System.Drawing.Point(485, 31)
        Me.btnProcessar.Name = "btnProcessar"
        Me.btnProcessar.Size = New System.Drawing.Size(30, 23)
        Me.btnProcessar.TabIndex = 5
        Me.btnProcessar.UseVisualStyleBackColor = True
        '
        'btnProcurarReferencial
        '
        Me.btnProcurarReferencial.Image = Global.RaldaTor.My.Resources.Resources.FindHS
        Me.btnProcurarReferencial.Location = New System.Drawing.Point(449, 31)
        Me.btnProcurarReferencial.Name = "btnProcurarReferencial"
        Me.btnProcurarReferencial.Size = New System.Drawing.Size(30, 23)
        Me.btnProcurarReferencial.TabIndex = 4
        Me.btnProcurarReferencial.UseVisualStyleBackColor = True
        '
        'txtCEST
        '
        Me.txtCEST.Location = New System.Drawing.Point(1031, 34)
        Me.txtCEST.Name = "txtCEST"
        Me.txtCEST.ReadOnly = True
        Me.txtCEST.Size = New System.Drawing.Size(90, 20)
        Me.txtCEST.TabIndex = 8
        '
        'txtCFOP
        '
        Me.txtCFOP.Location = New System.Drawing.Point(933, 34)
        Me.txtCFOP.Name = "txtCFOP"
        Me.txtCFOP.ReadOnly = True
        Me.txtCFOP.Size = New System.Drawing.Size(90, 20)
        Me.txtCFOP.TabIndex = 7
        '
        'txtDescricao
        '
        Me.txtDescricao.Location = New System.Drawing.Point(533, 34)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.ReadOnly = True
        Me.txtDescricao.Size = New System.Drawing.Size(388, 20)
        Me.txtDescricao.TabIndex = 6
        '
        'txtNCM
        '
        Me.txtNCM.Location = New System.Drawing.Point(309, 34)
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(133, 20)
        Me.txtNCM.TabIndex = 3
        '
        'txtCB
        '
        Me.txtCB.Location = New System.Drawing.Point(160, 34)
        Me.txtCB.Name = "txtCB"
        Me.txtCB.Size = New System.Drawing.Size(133, 20)
        Me.txtCB.TabIndex = 2
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(10, 34)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(133, 20)
        Me.txtCodigo.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(1057, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "CEST"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(963, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "CFOP"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(550, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 13)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Descrição do Produto"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(328, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "NCM / Referencial"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(166, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(121, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Código de Barras / EAN"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(54, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Código"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.GroupBox11)
        Me.GroupBox8.Controls.Add(Me.txtLEIIPI)
        Me.GroupBox8.Controls.Add(Me.txtAliqIPI)
        Me.GroupBox8.Controls.Add(Me.txtCSTIPI)
        Me.GroupBox8.Controls.Add(Me.Label31)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Controls.Add(Me.Label33)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 461)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(1129, 85)
        Me.GroupBox8.TabIndex = 28
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "IPI "
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.DataGridView1)
        Me.GroupBox11.Location = New System.Drawing.Point(813, 14)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(310, 71)
        Me.GroupBox11.TabIndex = 44
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Invisivel"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 16)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(293, 53)
        Me.DataGridView1.TabIndex = 0
        '
        'txtLEIIPI
        '
        Me.txtLEIIPI.Location = New System.Drawing.Point(240, 30)
        Me.txtLEIIPI.Name = "txtLEIIPI"
        Me.txtLEIIPI.ReadOnly = True
        Me.txtLEIIPI.Size = New System.Drawing.Size(320, 20)
        Me.txtLEIIPI.TabIndex = 3
        '
        'txtAliqIPI
        '
        Me.txtAliqIPI.AcceptsReturn = True
        Me.txtAliqIPI.Location = New System.Drawing.Point(126, 32)
        Me.txtAliqIPI.Name = "txtAliqIPI"
        Me.txtAliqIPI.ReadOnly = True
        Me.txtAliqIPI.Size = New System.Drawing.Size(100, 20)
        Me.txtAliqIPI.TabIndex = 2
        '
        'txtCSTIPI
        '
        Me.txtCSTIPI.Location = New System.Drawing.Point(12, 32)
        Me.txtCSTIPI.Name = "txtCSTIPI"
        Me.txtCSTIPI.ReadOnly = True
        Me.txtCSTIPI.Size = New System.Drawing.Size(100, 20)
        Me.txtCSTIPI.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(260, 14)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(23, 13)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "LEI"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(153, 16)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(47, 13)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "Alíquota"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(49, 16)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(28, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "CST"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtLEICOFINS)
        Me.GroupBox7.Controls.Add(Me.txtAliqCOFINS)
        Me.GroupBox7.Controls.Add(Me.txtCSTCOFINS)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.txtLEIPIS)
        Me.GroupBox7.Controls.Add(Me.txtAliqPIS)
        Me.GroupBox7.Controls.Add(Me.txtCSTPIS)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 357)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(1129, 85)
        Me.GroupBox7.TabIndex = 27
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "PIS / COFINS"
        '
        'txtLEICOFINS
        '
        Me.txtLEICOFINS.Location = New System.Drawing.Point(796, 43)
        Me.txtLEICOFINS.Name = "txtLEICOFINS"
        Me.txtLEICOFINS.ReadOnly = True
        Me.txtLEICOFINS.Size = New System.Drawing.Size(320, 20)
        Me.txtLEICOFINS.TabIndex = 6
        '
        'txtAliqCOFINS
        '
        Me.txtAliqCOFINS.Location = New System.Drawing.Point(686, 43)
        Me.txtAliqCOFINS.Name = "txtAliqCOFINS"
        Me.txtAliqCOFINS.ReadOnly = True
        Me.txtAliqCOFINS.Size = New System.Drawing.Size(100, 20)
        Me.txtAliqCOFINS.TabIndex = 5
        '
        'txtCSTCOFINS
        '
        Me.txtCSTCOFINS.Location = New System.Drawing.Point(572, 43)
        Me.txtCSTCOFINS.Name = "txtCSTCOFINS"
        Me.txtCSTCOFINS.ReadOnly = True
        Me.txtCSTCOFINS.Size = New System.Drawing.Size(100, 20)
        Me.txtCSTCOFINS.TabIndex = 4
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(815, 27)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 13)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "LEI COFINS"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(691, 27)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(89, 13)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "Alíquota COFINS"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(587, 27)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "CST COFINS"
        '
        'txtLEIPIS
        '
        Me.txtLEIPIS.Location = New System.Drawing.Point(240, 43)
        Me.txtLEIPIS.Name = "txtLEIPIS"
        Me.txtLEIPIS.ReadOnly = True
        Me.txtLEIPIS.Size = New System.Drawing.Size(320, 20)
        Me.txtLEIPIS.TabIndex = 3
        '
        'txtAliqPIS
        '
        Me.txtAliqPIS.Location = New System.Drawing.Point(126, 43)
        Me.txtAliqPIS.Name = "txtAliqPIS"
        Me.txtAliqPIS.ReadOnly = True
        Me.txtAliqPIS.Size = New System.Drawing.Size(100, 20)
        Me.txtAliqPIS.TabIndex = 2
        '
        'txtCSTPIS
        '
        Me.txtCSTPIS.Location = New System.Drawing.Point(14, 43)
        Me.txtCSTPIS.Name = "txtCSTPIS"
        Me.txtCSTPIS.ReadOnly = True
        Me.txtCSTPIS.Size = New System.Drawing.Size(100, 20)
        Me.txtCSTPIS.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(260, 27)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 13)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "LEI PIS"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(140, 27)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 13)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Alíquota PIS"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(41, 27)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "CST PIS"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.txtLEIICMS)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.txtReducaoSTICMS)
        Me.GroupBox6.Controls.Add(Me.txtFCPSTICMS)
        Me.GroupBox6.Controls.Add(Me.txtAliqICMSST)
        Me.GroupBox6.Controls.Add(Me.txtIVAICMS)
        Me.GroupBox6.Controls.Add(Me.txtReducaoICMS)
        Me.GroupBox6.Controls.Add(Me.txtFCPICMS)
        Me.GroupBox6.Controls.Add(Me.txtAliqICMS)
        Me.GroupBox6.Controls.Add(Me.txtCSTICMS)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 256)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(1129, 85)
        Me.GroupBox6.TabIndex = 26
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ICMS "
        '
        'txtLEIICMS
        '
        Me.txtLEIICMS.AcceptsTab = True
        Me.txtLEIICMS.Location = New System.Drawing.Point(828, 41)
        Me.txtLEIICMS.Name = "txtLEIICMS"
        Me.txtLEIICMS.ReadOnly = True
        Me.txtLEIICMS.Size = New System.Drawing.Size(292, 20)
        Me.txtLEIICMS.TabIndex = 9
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(854, 25)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(23, 13)
        Me.Label28.TabIndex = 16
        Me.Label28.Text = "LEI"
        '
        'txtReducaoSTICMS
        '
        Me.txtReducaoSTICMS.Location = New System.Drawing.Point(726, 41)
        Me.txtReducaoSTICMS.Name = "txtReducaoSTICMS"
        Me.txtReducaoSTICMS.ReadOnly = True
        Me.txtReducaoSTICMS.Size = New System.Drawing.Size(90, 20)
        Me.txtReducaoSTICMS.TabIndex = 8
        '
        'txtFCPSTICMS
        '
        Me.txtFCPSTICMS.Location = New System.Drawing.Point(625, 41)
        Me.txtFCPSTICMS.Name = "txtFCPSTICMS"
        Me.txtFCPSTICMS.ReadOnly = True
        Me.txtFCPSTICMS.Size = New System.Drawing.Size(90, 20)
        Me.txtFCPSTICMS.TabIndex = 7
        '
        'txtAliqICMSST
        '
        Me.txtAliqICMSST.Location = New System.Drawing.Point(523, 41)
        Me.txtAliqICMSST.Name = "txtAliqICMSST"
        Me.txtAliqICMSST.ReadOnly = True
        Me.txtAliqICMSST.Size = New System.Drawing.Size(90, 20)
        Me.txtAliqICMSST.TabIndex = 6
        '
        'txtIVAICMS
        '
        Me.txtIVAICMS.Location = New System.Drawing.Point(422, 41)
        Me.txtIVAICMS.Name = "txtIVAICMS"
        Me.txtIVAICMS.ReadOnly = True
        Me.txtIVAICMS.Size = New System.Drawing.Size(90, 20)
        Me.txtIVAICMS.TabIndex = 5
        '
        'txtReducaoICMS
        '
        Me.txtReducaoICMS.Location = New System.Drawing.Point(319, 41)
        Me.txtReducaoICMS.Name = "txtReducaoICMS"
        Me.txtReducaoICMS.ReadOnly = True
        Me.txtReducaoICMS.Size = New System.Drawing.Size(90, 20)
        Me.txtReducaoICMS.TabIndex = 4
        '
        'txtFCPICMS
        '
        Me.txtFCPICMS.Location = New System.Drawing.Point(218, 41)
        Me.txtFCPICMS.Name = "txtFCPICMS"
        Me.txtFCPICMS.ReadOnly = True
        Me.txtFCPICMS.Size = New System.Drawing.Size(90, 20)
        Me.txtFCPICMS.TabIndex = 3
        '
        'txtAliqICMS
        '
        Me.txtAliqICMS.Location = New System.Drawing.Point(117, 41)
        Me.txtAliqICMS.Name = "txtAliqICMS"
        Me.txtAliqICMS.ReadOnly = True
        Me.txtAliqICMS.Size = New System.Drawing.Size(90, 20)
        Me.txtAliqICMS.TabIndex = 2
        '
        'txtCSTICMS
        '
        Me.txtCSTICMS.Location = New System.Drawing.Point(14, 41)
        Me.txtCSTICMS.Name = "txtCSTICMS"
        Me.txtCSTICMS.ReadOnly = True
        Me.txtCSTICMS.Size = New System.Drawing.Size(90, 20)
        Me.txtCSTICMS.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(737, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(68, 13)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Redução ST"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(646, 23)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "FCP ST"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(537, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 13)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Alíquota ST"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(456, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "IVA"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(339, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Redução"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(248, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "FCP"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(139, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Alíquota"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(46, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "CST"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbRegimeFederal)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.GBTrib4)
        Me.GroupBox1.Controls.Add(Me.GBProdImportado)
        Me.GroupBox1.Controls.Add(Me.GBEmitSN)
        Me.GroupBox1.Controls.Add(Me.GBDestSN)
        Me.GroupBox1.Controls.Add(Me.cmbDestinacao)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cmbAtivDest)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbUFDest)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmbUFEmit)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbOperacao)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbRegEspEmit)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbAtivEmit)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1129, 143)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        '
        'cmbRegimeFederal
        '
        Me.cmbRegimeFederal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegimeFederal.FormattingEnabled = True
        Me.cmbRegimeFederal.Location = New System.Drawing.Point(993, 33)
        Me.cmbRegimeFederal.Name = "cmbRegimeFederal"
        Me.cmbRegimeFederal.Size = New System.Drawing.Size(127, 21)
        Me.cmbRegimeFederal.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(987, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(138, 13)
        Me.Label29.TabIndex = 20
        Me.Label29.Text = " Regime Federal do Emissor"
        '
        'GBTrib4
        '
        Me.GBTrib4.Controls.Add(Me.RBTrib4Nao)
        Me.GBTrib4.Controls.Add(Me.RBTrib4Sim)
        Me.GBTrib4.Location = New System.Drawing.Point(855, 70)
        Me.GBTrib4.Name = "GBTrib4"
        Me.GBTrib4.Size = New System.Drawing.Size(240, 44)
        Me.GBTrib4.TabIndex = 18
        Me.GBTrib4.TabStop = False
        Me.GBTrib4.Text = "Tributação 4 %"
        '
        'RBTrib4Nao
        '
        Me.RBTrib4Nao.AutoSize = True
        Me.RBTrib4Nao.Location = New System.Drawing.Point(150, 19)
        Me.RBTrib4Nao.Name = "RBTrib4Nao"
        Me.RBTrib4Nao.Size = New System.Drawing.Size(45, 17)
        Me.RBTrib4Nao.TabIndex = 20
        Me.RBTrib4Nao.TabStop = True
        Me.RBTrib4Nao.Text = "Não"
        Me.RBTrib4Nao.UseVisualStyleBackColor = True
        '
        'RBTrib4Sim
        '
        Me.RBTrib4Sim.AutoSize = True
        Me.RBTrib4Sim.Location = New System.Drawing.Point(90, 19)
        Me.RBTrib4Sim.Name = "RBTrib4Sim"
        Me.RBTrib4Sim.Size = New System.Drawing.Size(42, 17)
        Me.RBTrib4Sim.TabIndex = 19
        Me.RBTrib4Sim.TabStop = True
        Me.RBTrib4Sim.Text = "Sim"
        Me.RBTrib4Sim.UseVisualStyleBackColor = True
        '
        'GBProdImportado
        '
        Me.GBProdImportado.Controls.Add(Me.RBProdImpNao)
        Me.GBProdImportado.Controls.Add(Me.RBProdImpSim)
        Me.GBProdImportado.Location = New System.Drawing.Point(584, 70)
        Me.GBProdImportado.Name = "GBProdImportado"
        Me.GBProdImportado.Size = New System.Drawing.Size(240, 44)
        Me.GBProdImportado.TabIndex = 15
        Me.GBProdImportado.TabStop = False
        Me.GBProdImportado.Text = "Produto Importado"
        '
        'RBProdImpNao
        '
        Me.RBProdImpNao.AutoSize = True
        Me.RBProdImpNao.Location = New System.Drawing.Point(145, 19)
        Me.RBProdImpNao.Name = "RBProdImpNao"
        Me.RBProdImpNao.Size = New System.Drawing.Size(45, 17)
        Me.RBProdImpNao.TabIndex = 17
        Me.RBProdImpNao.TabStop = True
        Me.RBProdImpNao.Text = "Não"
        Me.RBProdImpNao.UseVisualStyleBackColor = True
        '
        'RBProdImpSim
        '
        Me.RBProdImpSim.AutoSize = True
        Me.RBProdImpSim.Location = New System.Drawing.Point(85, 19)
        Me.RBProdImpSim.Name = "RBProdImpSim"
        Me.RBProdImpSim.Size = New System.Drawing.Size(42, 17)
        Me.RBProdImpSim.TabIndex = 16
        Me.RBProdImpSim.TabStop = True
        Me.RBProdImpSim.Text = "Sim"
        Me.RBProdImpSim.UseVisualStyleBackColor = True
        '
        'GBEmitSN
        '
        Me.GBEmitSN.Controls.Add(Me.RBEmitSNNao)
        Me.GBEmitSN.Controls.Add(Me.RBEmitSNSim)
        Me.GBEmitSN.Location = New System.Drawing.Point(309, 70)
        Me.GBEmitSN.Name = "GBEmitSN"
        Me.GBEmitSN.Size = New System.Drawing.Size(240, 44)
        Me.GBEmitSN.TabIndex = 12
        Me.GBEmitSN.TabStop = False
        Me.GBEmitSN.Text = "Emitente Simples Nacional"
        '
        'RBEmitSNNao
        '
        Me.RBEmitSNNao.AutoSize = True
        Me.RBEmitSNNao.Location = New System.Drawing.Point(147, 19)
        Me.RBEmitSNNao.Name = "RBEmitSNNao"
        Me.RBEmitSNNao.Size = New System.Drawing.Size(45, 17)
        Me.RBEmitSNNao.TabIndex = 14
        Me.RBEmitSNNao.TabStop = True
        Me.RBEmitSNNao.Text = "Não"
        Me.RBEmitSNNao.UseVisualStyleBackColor = True
        '
        'RBEmitSNSim
        '
        Me.RBEmitSNSim.AutoSize = True
        Me.RBEmitSNSim.Location = New System.Drawing.Point(87, 19)
        Me.RBEmitSNSim.Name = "RBEmitSNSim"
        Me.RBEmitSNSim.Size = New System.Drawing.Size(42, 17)
        Me.RBEmitSNSim.TabIndex = 13
        Me.RBEmitSNSim.TabStop = True
        Me.RBEmitSNSim.Text = "Sim"
        Me.RBEmitSNSim.UseVisualStyleBackColor = True
        '
        'GBDestSN
        '
        Me.GBDestSN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GBDestSN.Controls.Add(Me.RBDestSNNao)
        Me.GBDestSN.Controls.Add(Me.RBDestSNSim)
        Me.GBDestSN.Location = New System.Drawing.Point(35, 70)
        Me.GBDestSN.Name = "GBDestSN"
        Me.GBDestSN.Size = New System.Drawing.Size(240, 44)
        Me.GBDestSN.TabIndex = 9
        Me.GBDestSN.TabStop = False
        Me.GBDestSN.Text = "Destinatário Simples Nacional"
        '
        'RBDestSNNao
        '
        Me.RBDestSNNao.AutoSize = True
        Me.RBDestSNNao.Location = New System.Drawing.Point(146, 19)
        Me.RBDestSNNao.Name = "RBDestSNNao"
        Me.RBDestSNNao.Size = New System.Drawing.Size(45, 17)
        Me.RBDestSNNao.TabIndex = 11
        Me.RBDestSNNao.TabStop = True
        Me.RBDestSNNao.Text = "Não"
        Me.RBDestSNNao.UseVisualStyleBackColor = True
        '
        'RBDestSNSim
        '
        Me.RBDestSNSim.AutoSize = True
        Me.RBDestSNSim.Location = New System.Drawing.Point(86, 19)
        Me.RBDestSNSim.Name = "RBDestSNSim"
        Me.RBDestSNSim.Size = New System.Drawing.Size(42, 17)
        Me.RBDestSNSim.TabIndex = 10
        Me.RBDestSNSim.TabStop = True
        Me.RBDestSNSim.Text = "Sim"
        Me.RBDestSNSim.UseVisualStyleBackColor = True
        '
        'cmbDestinacao
        '
        Me.cmbDestinacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDestinacao.FormattingEnabled = True
        Me.cmbDestinacao.Location = New System.Drawing.Point(841, 33)
        Me.cmbDestinacao.Name = "cmbDestinacao"
        Me.cmbDestinacao.Size = New System.Drawing.Size(146, 21)
        Me.cmbDestinacao.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(881, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Destinação"
        '
        'cmbAtivDest
        '
        Me.cmbAtivDest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAtivDest.FormattingEnabled = True
        Me.cmbAtivDest.Location = New System.Drawing.Point(686, 33)
        Me.cmbAtivDest.Name = "cmbAtivDest"
        Me.cmbAtivDest.Size = New System.Drawing.Size(149, 21)
        Me.cmbAtivDest.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(702, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Atividade Destinatário"
        '
        'cmbUFDest
        '
        Me.cmbUFDest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUFDest.FormattingEnabled = True
        Me.cmbUFDest.Location = New System.Drawing.Point(605, 32)
        Me.cmbUFDest.Name = "cmbUFDest"
        Me.cmbUFDest.Size = New System.Drawing.Size(74, 21)
        Me.cmbUFDest.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(601, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "UF Destinatário"
        '
        'cmbUFEmit
        '
        Me.cmbUFEmit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUFEmit.FormattingEnabled = True
        Me.cmbUFEmit.Location = New System.Drawing.Point(364, 32)
        Me.cmbUFEmit.Name = "cmbUFEmit"
        Me.cmbUFEmit.Size = New System.Drawing.Size(74, 21)
        Me.cmbUFEmit.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(368, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "UF Emitente"
        '
        'cmbOperacao
        '
        Me.cmbOperacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperacao.FormattingEnabled = True
        Me.cmbOperacao.Location = New System.Drawing.Point(448, 33)
        Me.cmbOperacao.Name = "cmbOperacao"
        Me.cmbOperacao.Size = New System.Drawing.Size(151, 21)
        Me.cmbOperacao.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(445, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Operação"
        '
        'cmbRegEspEmit
        '
        Me.cmbRegEspEmit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegEspEmit.FormattingEnabled = True
        Me.cmbRegEspEmit.Location = New System.Drawing.Point(167, 32)
        Me.cmbRegEspEmit.Name = "cmbRegEspEmit"
        Me.cmbRegEspEmit.Size = New System.Drawing.Size(184, 21)
        Me.cmbRegEspEmit.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(166, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Regime Especial Emitente"
        '
        'cmbAtivEmit
        '
        Me.cmbAtivEmit.BackColor = System.Drawing.Color.White
        Me.cmbAtivEmit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAtivEmit.FormattingEnabled = True
        Me.cmbAtivEmit.Location = New System.Drawing.Point(6, 32)
        Me.cmbAtivEmit.Name = "cmbAtivEmit"
        Me.cmbAtivEmit.Size = New System.Drawing.Size(150, 21)
        Me.cmbAtivEmit.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Atividade Emitente"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.DarkGray
        Me.TabPage2.Controls.Add(Me.btnCalcular)
        Me.TabPage2.Controls.Add(Me.txtTotalNF)
        Me.TabPage2.Controls.Add(Me.txtOutrasDespNF)
        Me.TabPage2.Controls.Add(Me.txtTotalIPINF)
        Me.TabPage2.Controls.Add(Me.txtTotalDescontoNF)
        Me.TabPage2.Controls.Add(Me.txtTotalSeguroNF)
        Me.TabPage2.Controls.Add(Me.txtTotalICMSSTFCPNF)
        Me.TabPage2.Controls.Add(Me.txtTotalFreteNF)
        Me.TabPage2.Controls.Add(Me.txtTotalProdutosNF)
        Me.TabPage2.Controls.Add(Me.txtTotalICMSSTNF)
        Me.TabPage2.Controls.Add(Me.txtBaseICMSSTNF)
        Me.TabPage2.Controls.Add(Me.txtTotalICMSFCPNF)
        Me.TabPage2.Controls.Add(Me.txtTotalICMSNF)
        Me.TabPage2.Controls.Add(Me.txtBaseCalculoNF)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.Label70)
        Me.TabPage2.Controls.Add(Me.Label69)
        Me.TabPage2.Controls.Add(Me.Label68)
        Me.TabPage2.Controls.Add(Me.Label67)
        Me.TabPage2.Controls.Add(Me.Label66)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.Label62)
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.btnValorTotalOperacao)
        Me.TabPage2.Controls.Add(Me.btnValorICMSST)
        Me.TabPage2.Controls.Add(Me.btnSTFCP)
        Me.TabPage2.Controls.Add(Me.btnSubtotalST)
        Me.TabPage2.Controls.Add(Me.btnAliquotaFCPST)
        Me.TabPage2.Controls.Add(Me.btnAliquotaICMSST)
        Me.TabPage2.Controls.Add(Me.btnBaseICMSST)
        Me.TabPage2.Controls.Add(Me.btnRBICMSST)
        Me.TabPage2.Controls.Add(Me.btnMVAIVA)
        Me.TabPage2.Controls.Add(Me.txtValorTotalOperacao)
        Me.TabPage2.Controls.Add(Me.txtValorICMSST)
        Me.TabPage2.Controls.Add(Me.txtSTFCP)
        Me.TabPage2.Controls.Add(Me.txtSubtotalST)
        Me.TabPage2.Controls.Add(Me.txtAliquotaFCPST)
        Me.TabPage2.Controls.Add(Me.txtAliquotaICMSST)
        Me.TabPage2.Controls.Add(Me.txtBaseICMSST)
        Me.TabPage2.Controls.Add(Me.txtRBICMSST)
        Me.TabPage2.Controls.Add(Me.txtMVAIVA)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.Label57)
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.TabPage2.Controls.Add(Me.Label54)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.btnValorTotalOperacaoST)
        Me.TabPage2.Controls.Add(Me.btnValorIPI)
        Me.TabPage2.Controls.Add(Me.btnAliquotaIPI)
        Me.TabPage2.Controls.Add(Me.btnBaseIPI)
        Me.TabPage2.Controls.Add(Me.txtValorTotalOperacaoST)
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.TabPage2.Controls.Add(Me.txtValorIPI)
        Me.TabPage2.Controls.Add(Me.txtAliquotaIPI)
        Me.TabPage2.Controls.Add(Me.txtBaseIPI)
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.TabPage2.Controls.Add(Me.Label46)
        Me.TabPage2.Controls.Add(Me.btnValorFCP)
        Me.TabPage2.Controls.Add(Me.txtValorFCP)
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.TabPage2.Controls.Add(Me.btnTotalICMS)
        Me.TabPage2.Controls.Add(Me.btnValorICMS)
        Me.TabPage2.Controls.Add(Me.btnAliquotaFCP)
        Me.TabPage2.Controls.Add(Me.btnAliquotaICMS)
        Me.TabPage2.Controls.Add(Me.btnBaseICMS)
        Me.TabPage2.Controls.Add(Me.btnRBICMS)
        Me.TabPage2.Controls.Add(Me.txtTotalICMS)
        Me.TabPage2.Controls.Add(Me.txtValorICMS)
        Me.TabPage2.Controls.Add(Me.txtAliquotaFCP)
        Me.TabPage2.Controls.Add(Me.txtAliquotaICMS)
        Me.TabPage2.Controls.Add(Me.txtBaseICMS)
        Me.TabPage2.Controls.Add(Me.txtRBICMS)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.btnSubTotal)
        Me.TabPage2.Controls.Add(Me.btnValorDesconto)
        Me.TabPage2.Controls.Add(Me.btnDespesasAcessorias)
        Me.TabPage2.Controls.Add(Me.btnValorSeguro)
        Me.TabPage2.Controls.Add(Me.btnValorFrete)
        Me.TabPage2.Controls.Add(Me.btnValorProdutos)
        Me.TabPage2.Controls.Add(Me.txtSubTotal)
        Me.TabPage2.Controls.Add(Me.txtValorDesconto)
        Me.TabPage2.Controls.Add(Me.txtDespesasAcessorias)
        Me.TabPage2.Controls.Add(Me.txtValorSeguro)
        Me.TabPage2.Controls.Add(Me.txtValorFrete)
        Me.TabPage2.Controls.Add(Me.txtValorProdutos)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1141, 556)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Simulador de Cálculos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnCalcular
        '
        Me.btnCalcular.Image = Global.RaldaTor.My.Resources.Resources.compareversionsHS
        Me.btnCalcular.Location = New System.Drawing.Point(1059, 310)
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(56, 29)
        Me.btnCalcular.TabIndex = 110
        Me.btnCalcular.UseVisualStyleBackColor = True
        '
        'txtTotalNF
        '
        Me.txtTotalNF.Location = New System.Drawing.Point(695, 501)
        Me.txtTotalNF.Name = "txtTotalNF"
        Me.txtTotalNF.ReadOnly = True
        Me.txtTotalNF.Size = New System.Drawing.Size(190, 20)
        Me.txtTotalNF.TabIndex = 39
        Me.txtTotalNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOutrasDespNF
        '
        Me.txtOutrasDespNF.Location = New System.Drawing.Point(257, 501)
        Me.txtOutrasDespNF.Name = "txtOutrasDespNF"
        Me.txtOutrasDespNF.ReadOnly = True
        Me.txtOutrasDespNF.Size = New System.Drawing.Size(190, 20)
        Me.txtOutrasDespNF.TabIndex = 38
        Me.txtOutrasDespNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalIPINF
        '
        Me.txtTotalIPINF.Location = New System.Drawing.Point(39, 501)
        Me.txtTotalIPINF.Name = "txtTotalIPINF"
        Me.txtTotalIPINF.ReadOnly = True
        Me.txtTotalIPINF.Size = New System.Drawing.Size(190, 20)
        Me.txtTotalIPINF.TabIndex = 37
        Me.txtTotalIPINF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalDescontoNF
        '
        Me.txtTotalDescontoNF.Location = New System.Drawing.Point(917, 444)
        Me.txtTotalDescontoNF.Name = "txtTotalDescontoNF"
        Me.txtTotalDescontoNF.ReadOnly = True
        Me.txtTotalDescontoNF.Size = New System.Drawing.Size(190, 20)
        Me.txtTotalDescontoNF.TabIndex = 36
        Me.txtTotalDescontoNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalSeguroNF
        '
        Me.txtTotalSeguroNF.Location = New System.Drawing.Point(695, 444)
        Me.txtTotalSeguroNF.Name = "txtTotalSeguroNF"
        Me.txtTotalSeguroNF.ReadOnly = True
        Me.txtTotalSeguroNF.Size = New System.Drawing.Size(190, 20)
        Me.txtTotalSeguroNF.TabIndex = 35
        Me.txtTotalSeguroNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalICMSSTFCPNF
        '
        Me.txtTotalICMSSTFCPNF.Location = New System.Drawing.Point(476, 444)
        Me.txtTotalICMSSTFCPNF.Name = "txtTotalICMSSTFCPNF"
        Me.txtTotalICMSSTFCPNF.ReadOnly = True
        Me.txtTotalICMSSTFCPNF.Size = New System.Drawing.Size(190, 20)
        Me.txtTotalICMSSTFCPNF.TabIndex = 34
        Me.txtTotalICMSSTFCPNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalFreteNF
        '
        Me.txtTotalFreteNF.Location = New System.Drawing.Point(257, 444)
        Me.txtTotalFreteNF.Name = "txtTotalFreteNF"
        Me.txtTotalFreteNF.ReadOnly = True
        Me.txtTotalFreteNF.Size = New System.Drawing.Size(190, 20)
        Me.txtTotalFreteNF.TabIndex = 33
        Me.txtTotalFreteNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalProdutosNF
        '
        Me.txtTotalProdutosNF.Location = New System.Drawing.Point(39, 444)
        Me.txtTotalProdutosNF.Name = "txtTotalProdutosNF"
        Me.txtTotalProdutosNF.ReadOnly = True
        Me.txtTotalProdutosNF.Size = New System.Drawing.Size(190, 20)
        Me.txtTotalProdutosNF.TabIndex = 32
        Me.txtTotalProdutosNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalICMSSTNF
        '
        Me.txtTotalICMSSTNF.Location = New System.Drawing.Point(917, 386)
        Me.txtTotalICMSSTNF.Name = "txtTotalICMSSTNF"
        Me.txtTotalICMSSTNF.ReadOnly = True
        Me.txtTotalICMSSTNF.Size = New System.Drawing.Size(190, 20)
        Me.txtTotalICMSSTNF.TabIndex = 31
        Me.txtTotalICMSSTNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBaseICMSSTNF
        '
        Me.txtBaseICMSSTNF.Location = New System.Drawing.Point(695, 386)
        Me.txtBaseICMSSTNF.Name = "txtBaseICMSSTNF"
        Me.txtBaseICMSSTNF.ReadOnly = True
        Me.txtBaseICMSSTNF.Size = New System.Drawing.Size(190, 20)
        Me.txtBaseICMSSTNF.TabIndex = 30
        Me.txtBaseICMSSTNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalICMSFCPNF
        '
        Me.txtTotalICMSFCPNF.Location = New System.Drawing.Point(476, 386)
        Me.txtTotalICMSFCPNF.Name = "txtTotalICMSFCPNF"
        Me.txtTotalICMSFCPNF.ReadOnly = True
        Me.txtTotalICMSFCPNF.Size = New System.Drawing.Size(190, 20)
        Me.txtTotalICMSFCPNF.TabIndex = 29
        Me.txtTotalICMSFCPNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalICMSNF
        '
        Me.txtTotalICMSNF.Location = New System.Drawing.Point(257, 386)
        Me.txtTotalICMSNF.Name = "txtTotalICMSNF"
        Me.txtTotalICMSNF.ReadOnly = True
        Me.txtTotalICMSNF.Size = New System.Drawing.Size(190, 20)
        Me.txtTotalICMSNF.TabIndex = 28
        Me.txtTotalICMSNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBaseCalculoNF
        '
        Me.txtBaseCalculoNF.Location = New System.Drawing.Point(39, 386)
        Me.txtBaseCalculoNF.Name = "txtBaseCalculoNF"
        Me.txtBaseCalculoNF.ReadOnly = True
        Me.txtBaseCalculoNF.Size = New System.Drawing.Size(190, 20)
        Me.txtBaseCalculoNF.TabIndex = 27
        Me.txtBaseCalculoNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(732, 485)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(122, 13)
        Me.Label71.TabIndex = 109
        Me.Label71.Text = "Total da Nota Fiscal"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Location = New System.Drawing.Point(281, 485)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(142, 13)
        Me.Label70.TabIndex = 108
        Me.Label70.Text = "Outras Despesas Acessórias"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Location = New System.Drawing.Point(107, 485)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(62, 13)
        Me.Label69.TabIndex = 106
        Me.Label69.Text = "Total do IPI"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Location = New System.Drawing.Point(966, 427)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(95, 13)
        Me.Label68.TabIndex = 104
        Me.Label68.Text = "Total do Desconto"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Location = New System.Drawing.Point(752, 427)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(83, 13)
        Me.Label67.TabIndex = 103
        Me.Label67.Text = "Total do Seguro"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Location = New System.Drawing.Point(516, 427)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(115, 13)
        Me.Label66.TabIndex = 101
        Me.Label66.Text = "Total do ICMS ST FCP"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Location = New System.Drawing.Point(318, 427)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(73, 13)
        Me.Label65.TabIndex = 100
        Me.Label65.Text = "Total do Frete"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Location = New System.Drawing.Point(58, 427)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(149, 13)
        Me.Label64.TabIndex = 99
        Me.Label64.Text = "Total dos Produtos e Serviços"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Location = New System.Drawing.Point(967, 370)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(92, 13)
        Me.Label63.TabIndex = 97
        Me.Label63.Text = "Total do ICMS ST"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Location = New System.Drawing.Point(716, 370)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(145, 13)
        Me.Label62.TabIndex = 96
        Me.Label62.Text = "Base de Cálculo do ICMS ST"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Location = New System.Drawing.Point(521, 370)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(98, 13)
        Me.Label61.TabIndex = 94
        Me.Label61.Text = "Total do ICMS FCP"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Location = New System.Drawing.Point(317, 370)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(75, 13)
        Me.Label60.TabIndex = 93
        Me.Label60.Text = "Total do ICMS"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Location = New System.Drawing.Point(94, 370)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(84, 13)
        Me.Label59.TabIndex = 91
        Me.Label59.Text = "Base de Cálculo"
        '
        'btnValorTotalOperacao
        '
        Me.btnValorTotalOperacao.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnValorTotalOperacao.Location = New System.Drawing.Point(1091, 275)
        Me.btnValorTotalOperacao.Name = "btnValorTotalOperacao"
        Me.btnValorTotalOperacao.Size = New System.Drawing.Size(24, 23)
        Me.btnValorTotalOperacao.TabIndex = 65
        Me.btnValorTotalOperacao.UseVisualStyleBackColor = True
        '
        'btnValorICMSST
        '
        Me.btnValorICMSST.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnValorICMSST.Location = New System.Drawing.Point(1091, 245)
        Me.btnValorICMSST.Name = "btnValorICMSST"
        Me.btnValorICMSST.Size = New System.Drawing.Size(24, 23)
        Me.btnValorICMSST.TabIndex = 64
        Me.btnValorICMSST.UseVisualStyleBackColor = True
        '
        'btnSTFCP
        '
        Me.btnSTFCP.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnSTFCP.Location = New System.Drawing.Point(1091, 204)
        Me.btnSTFCP.Name = "btnSTFCP"
        Me.btnSTFCP.Size = New System.Drawing.Size(24, 23)
        Me.btnSTFCP.TabIndex = 63
        Me.btnSTFCP.UseVisualStyleBackColor = True
        '
        'btnSubtotalST
        '
        Me.btnSubtotalST.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnSubtotalST.Location = New System.Drawing.Point(1091, 176)
        Me.btnSubtotalST.Name = "btnSubtotalST"
        Me.btnSubtotalST.Size = New System.Drawing.Size(24, 23)
        Me.btnSubtotalST.TabIndex = 62
        Me.btnSubtotalST.UseVisualStyleBackColor = True
        '
        'btnAliquotaFCPST
        '
        Me.btnAliquotaFCPST.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnAliquotaFCPST.Location = New System.Drawing.Point(1091, 148)
        Me.btnAliquotaFCPST.Name = "btnAliquotaFCPST"
        Me.btnAliquotaFCPST.Size = New System.Drawing.Size(24, 23)
        Me.btnAliquotaFCPST.TabIndex = 61
        Me.btnAliquotaFCPST.UseVisualStyleBackColor = True
        '
        'btnAliquotaICMSST
        '
        Me.btnAliquotaICMSST.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnAliquotaICMSST.Location = New System.Drawing.Point(1091, 118)
        Me.btnAliquotaICMSST.Name = "btnAliquotaICMSST"
        Me.btnAliquotaICMSST.Size = New System.Drawing.Size(24, 23)
        Me.btnAliquotaICMSST.TabIndex = 60
        Me.btnAliquotaICMSST.UseVisualStyleBackColor = True
        '
        'btnBaseICMSST
        '
        Me.btnBaseICMSST.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnBaseICMSST.Location = New System.Drawing.Point(1091, 90)
        Me.btnBaseICMSST.Name = "btnBaseICMSST"
        Me.btnBaseICMSST.Size = New System.Drawing.Size(24, 23)
        Me.btnBaseICMSST.TabIndex = 59
        Me.btnBaseICMSST.UseVisualStyleBackColor = True
        '
        'btnRBICMSST
        '
        Me.btnRBICMSST.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnRBICMSST.Location = New System.Drawing.Point(1091, 62)
        Me.btnRBICMSST.Name = "btnRBICMSST"
        Me.btnRBICMSST.Size = New System.Drawing.Size(24, 23)
        Me.btnRBICMSST.TabIndex = 58
        Me.btnRBICMSST.UseVisualStyleBackColor = True
        '
        'btnMVAIVA
        '
        Me.btnMVAIVA.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnMVAIVA.Location = New System.Drawing.Point(1091, 34)
        Me.btnMVAIVA.Name = "btnMVAIVA"
        Me.btnMVAIVA.Size = New System.Drawing.Size(24, 23)
        Me.btnMVAIVA.TabIndex = 57
        Me.btnMVAIVA.UseVisualStyleBackColor = True
        '
        'txtValorTotalOperacao
        '
        Me.txtValorTotalOperacao.Location = New System.Drawing.Point(844, 278)
        Me.txtValorTotalOperacao.Name = "txtValorTotalOperacao"
        Me.txtValorTotalOperacao.ReadOnly = True
        Me.txtValorTotalOperacao.Size = New System.Drawing.Size(242, 20)
        Me.txtValorTotalOperacao.TabIndex = 26
        Me.txtValorTotalOperacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorICMSST
        '
        Me.txtValorICMSST.Location = New System.Drawing.Point(874, 247)
        Me.txtValorICMSST.Name = "txtValorICMSST"
        Me.txtValorICMSST.ReadOnly = True
        Me.txtValorICMSST.Size = New System.Drawing.Size(212, 20)
        Me.txtValorICMSST.TabIndex = 25
        Me.txtValorICMSST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSTFCP
        '
        Me.txtSTFCP.Location = New System.Drawing.Point(799, 206)
        Me.txtSTFCP.Name = "txtSTFCP"
        Me.txtSTFCP.ReadOnly = True
        Me.txtSTFCP.Size = New System.Drawing.Size(287, 20)
        Me.txtSTFCP.TabIndex = 24
        Me.txtSTFCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSubtotalST
        '
        Me.txtSubtotalST.Location = New System.Drawing.Point(996, 177)
        Me.txtSubtotalST.Name = "txtSubtotalST"
        Me.txtSubtotalST.ReadOnly = True
        Me.txtSubtotalST.Size = New System.Drawing.Size(90, 20)
        Me.txtSubtotalST.TabIndex = 23
        Me.txtSubtotalST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAliquotaFCPST
        '
        Me.txtAliquotaFCPST.Location = New System.Drawing.Point(858, 149)
        Me.txtAliquotaFCPST.Name = "txtAliquotaFCPST"
        Me.txtAliquotaFCPST.Size = New System.Drawing.Size(228, 20)
        Me.txtAliquotaFCPST.TabIndex = 22
        Me.txtAliquotaFCPST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAliquotaICMSST
        '
        Me.txtAliquotaICMSST.Location = New System.Drawing.Point(857, 120)
        Me.txtAliquotaICMSST.Name = "txtAliquotaICMSST"
        Me.txtAliquotaICMSST.Size = New System.Drawing.Size(229, 20)
        Me.txtAliquotaICMSST.TabIndex = 21
        Me.txtAliquotaICMSST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBaseICMSST
        '
        Me.txtBaseICMSST.Location = New System.Drawing.Point(899, 92)
        Me.txtBaseICMSST.Name = "txtBaseICMSST"
        Me.txtBaseICMSST.ReadOnly = True
        Me.txtBaseICMSST.Size = New System.Drawing.Size(187, 20)
        Me.txtBaseICMSST.TabIndex = 20
        Me.txtBaseICMSST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRBICMSST
        '
        Me.txtRBICMSST.Location = New System.Drawing.Point(956, 64)
        Me.txtRBICMSST.Name = "txtRBICMSST"
        Me.txtRBICMSST.Size = New System.Drawing.Size(130, 20)
        Me.txtRBICMSST.TabIndex = 19
        Me.txtRBICMSST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMVAIVA
        '
        Me.txtMVAIVA.Location = New System.Drawing.Point(710, 36)
        Me.txtMVAIVA.Name = "txtMVAIVA"
        Me.txtMVAIVA.Size = New System.Drawing.Size(376, 20)
        Me.txtMVAIVA.TabIndex = 18
        Me.txtMVAIVA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(638, 285)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(201, 13)
        Me.Label58.TabIndex = 79
        Me.Label58.Text = "Valor Total da Operação ( Final ) :"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(640, 253)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(228, 13)
        Me.Label57.TabIndex = 78
        Me.Label57.Text = "Valor do ICMS Substituição Tributária :"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Location = New System.Drawing.Point(640, 210)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(141, 13)
        Me.Label56.TabIndex = 75
        Me.Label56.Text = "Substituição Tributária FCP :"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Location = New System.Drawing.Point(640, 184)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(344, 13)
        Me.Label55.TabIndex = 74
        Me.Label55.Text = "Subtotal Substituição Tributária ( Antes da Dedução do ICMS Próprio ) :"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Location = New System.Drawing.Point(640, 156)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(199, 13)
        Me.Label54.TabIndex = 71
        Me.Label54.Text = "Alíquota do FCP Substituição Tributária :"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Location = New System.Drawing.Point(640, 127)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(205, 13)
        Me.Label53.TabIndex = 69
        Me.Label53.Text = "Alíquota do ICMS Substituição Tributária :"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(640, 99)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(242, 13)
        Me.Label52.TabIndex = 68
        Me.Label52.Text = "Base de Cálculo do ICMS Substituição Tributária :"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(640, 71)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(304, 13)
        Me.Label51.TabIndex = 66
        Me.Label51.Text = "Redução de Base de Cálculo do ICMS Substituição Tributária :"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label50.Location = New System.Drawing.Point(640, 43)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(64, 13)
        Me.Label50.TabIndex = 64
        Me.Label50.Text = "MVA / IVA :"
        '
        'btnValorTotalOperacaoST
        '
        Me.btnValorTotalOperacaoST.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnValorTotalOperacaoST.Location = New System.Drawing.Point(588, 275)
        Me.btnValorTotalOperacaoST.Name = "btnValorTotalOperacaoST"
        Me.btnValorTotalOperacaoST.Size = New System.Drawing.Size(24, 23)
        Me.btnValorTotalOperacaoST.TabIndex = 56
        Me.btnValorTotalOperacaoST.UseVisualStyleBackColor = True
        '
        'btnValorIPI
        '
        Me.btnValorIPI.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnValorIPI.Location = New System.Drawing.Point(588, 246)
        Me.btnValorIPI.Name = "btnValorIPI"
        Me.btnValorIPI.Size = New System.Drawing.Size(24, 23)
        Me.btnValorIPI.TabIndex = 55
        Me.btnValorIPI.UseVisualStyleBackColor = True
        '
        'btnAliquotaIPI
        '
        Me.btnAliquotaIPI.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnAliquotaIPI.Location = New System.Drawing.Point(410, 246)
        Me.btnAliquotaIPI.Name = "btnAliquotaIPI"
        Me.btnAliquotaIPI.Size = New System.Drawing.Size(24, 23)
        Me.btnAliquotaIPI.TabIndex = 54
        Me.btnAliquotaIPI.UseVisualStyleBackColor = True
        '
        'btnBaseIPI
        '
        Me.btnBaseIPI.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnBaseIPI.Location = New System.Drawing.Point(218, 245)
        Me.btnBaseIPI.Name = "btnBaseIPI"
        Me.btnBaseIPI.Size = New System.Drawing.Size(24, 23)
        Me.btnBaseIPI.TabIndex = 53
        Me.btnBaseIPI.UseVisualStyleBackColor = True
        '
        'txtValorTotalOperacaoST
        '
        Me.txtValorTotalOperacaoST.Location = New System.Drawing.Point(456, 278)
        Me.txtValorTotalOperacaoST.Name = "txtValorTotalOperacaoST"
        Me.txtValorTotalOperacaoST.ReadOnly = True
        Me.txtValorTotalOperacaoST.Size = New System.Drawing.Size(127, 20)
        Me.txtValorTotalOperacaoST.TabIndex = 17
        Me.txtValorTotalOperacaoST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(29, 285)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(424, 13)
        Me.Label49.TabIndex = 61
        Me.Label49.Text = "Valor Total da Operações ( antes do cálculo da Substituição Tributária ) :"
        '
        'txtValorIPI
        '
        Me.txtValorIPI.Location = New System.Drawing.Point(517, 246)
        Me.txtValorIPI.Name = "txtValorIPI"
        Me.txtValorIPI.ReadOnly = True
        Me.txtValorIPI.Size = New System.Drawing.Size(65, 20)
        Me.txtValorIPI.TabIndex = 16
        Me.txtValorIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAliquotaIPI
        '
        Me.txtAliquotaIPI.Location = New System.Drawing.Point(343, 247)
        Me.txtAliquotaIPI.Name = "txtAliquotaIPI"
        Me.txtAliquotaIPI.Size = New System.Drawing.Size(65, 20)
        Me.txtAliquotaIPI.TabIndex = 15
        Me.txtAliquotaIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBaseIPI
        '
        Me.txtBaseIPI.Location = New System.Drawing.Point(149, 247)
        Me.txtBaseIPI.Name = "txtBaseIPI"
        Me.txtBaseIPI.ReadOnly = True
        Me.txtBaseIPI.Size = New System.Drawing.Size(65, 20)
        Me.txtBaseIPI.TabIndex = 14
        Me.txtBaseIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(444, 253)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(68, 13)
        Me.Label48.TabIndex = 55
        Me.Label48.Text = "Valor do IPI :"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(255, 253)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(82, 13)
        Me.Label47.TabIndex = 54
        Me.Label47.Text = "Aliquota do IPI :"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(29, 254)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(121, 13)
        Me.Label46.TabIndex = 52
        Me.Label46.Text = "Base de Cálculo do IPI :"
        '
        'btnValorFCP
        '
        Me.btnValorFCP.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnValorFCP.Location = New System.Drawing.Point(588, 176)
        Me.btnValorFCP.Name = "btnValorFCP"
        Me.btnValorFCP.Size = New System.Drawing.Size(24, 23)
        Me.btnValorFCP.TabIndex = 51
        Me.btnValorFCP.Text = "'"
        Me.btnValorFCP.UseVisualStyleBackColor = True
        '
        'txtValorFCP
        '
        Me.txtValorFCP.Location = New System.Drawing.Point(419, 177)
        Me.txtValorFCP.Name = "txtValorFCP"
        Me.txtValorFCP.ReadOnly = True
        Me.txtValorFCP.Size = New System.Drawing.Size(164, 20)
        Me.txtValorFCP.TabIndex = 12
        Me.txtValorFCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(329, 184)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(75, 13)
        Me.Label44.TabIndex = 49
        Me.Label44.Text = "Valor do FCP :"
        '
        'btnTotalICMS
        '
        Me.btnTotalICMS.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnTotalICMS.Location = New System.Drawing.Point(588, 205)
        Me.btnTotalICMS.Name = "btnTotalICMS"
        Me.btnTotalICMS.Size = New System.Drawing.Size(24, 23)
        Me.btnTotalICMS.TabIndex = 52
        Me.btnTotalICMS.UseVisualStyleBackColor = True
        '
        'btnValorICMS
        '
        Me.btnValorICMS.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnValorICMS.Location = New System.Drawing.Point(588, 147)
        Me.btnValorICMS.Name = "btnValorICMS"
        Me.btnValorICMS.Size = New System.Drawing.Size(24, 23)
        Me.btnValorICMS.TabIndex = 50
        Me.btnValorICMS.UseVisualStyleBackColor = True
        '
        'btnAliquotaFCP
        '
        Me.btnAliquotaFCP.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnAliquotaFCP.Location = New System.Drawing.Point(588, 119)
        Me.btnAliquotaFCP.Name = "btnAliquotaFCP"
        Me.btnAliquotaFCP.Size = New System.Drawing.Size(24, 23)
        Me.btnAliquotaFCP.TabIndex = 49
        Me.btnAliquotaFCP.UseVisualStyleBackColor = True
        '
        'btnAliquotaICMS
        '
        Me.btnAliquotaICMS.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnAliquotaICMS.Location = New System.Drawing.Point(588, 91)
        Me.btnAliquotaICMS.Name = "btnAliquotaICMS"
        Me.btnAliquotaICMS.Size = New System.Drawing.Size(24, 23)
        Me.btnAliquotaICMS.TabIndex = 48
        Me.btnAliquotaICMS.UseVisualStyleBackColor = True
        '
        'btnBaseICMS
        '
        Me.btnBaseICMS.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnBaseICMS.Location = New System.Drawing.Point(588, 63)
        Me.btnBaseICMS.Name = "btnBaseICMS"
        Me.btnBaseICMS.Size = New System.Drawing.Size(24, 23)
        Me.btnBaseICMS.TabIndex = 47
        Me.btnBaseICMS.UseVisualStyleBackColor = True
        '
        'btnRBICMS
        '
        Me.btnRBICMS.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnRBICMS.Location = New System.Drawing.Point(588, 35)
        Me.btnRBICMS.Name = "btnRBICMS"
        Me.btnRBICMS.Size = New System.Drawing.Size(24, 23)
        Me.btnRBICMS.TabIndex = 46
        Me.btnRBICMS.UseVisualStyleBackColor = True
        '
        'txtTotalICMS
        '
        Me.txtTotalICMS.Location = New System.Drawing.Point(400, 206)
        Me.txtTotalICMS.Name = "txtTotalICMS"
        Me.txtTotalICMS.ReadOnly = True
        Me.txtTotalICMS.Size = New System.Drawing.Size(183, 20)
        Me.txtTotalICMS.TabIndex = 13
        Me.txtTotalICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorICMS
        '
        Me.txtValorICMS.Location = New System.Drawing.Point(419, 148)
        Me.txtValorICMS.Name = "txtValorICMS"
        Me.txtValorICMS.ReadOnly = True
        Me.txtValorICMS.Size = New System.Drawing.Size(164, 20)
        Me.txtValorICMS.TabIndex = 11
        Me.txtValorICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAliquotaFCP
        '
        Me.txtAliquotaFCP.Location = New System.Drawing.Point(440, 120)
        Me.txtAliquotaFCP.Name = "txtAliquotaFCP"
        Me.txtAliquotaFCP.Size = New System.Drawing.Size(143, 20)
        Me.txtAliquotaFCP.TabIndex = 10
        Me.txtAliquotaFCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAliquotaICMS
        '
        Me.txtAliquotaICMS.Location = New System.Drawing.Point(440, 92)
        Me.txtAliquotaICMS.Name = "txtAliquotaICMS"
        Me.txtAliquotaICMS.Size = New System.Drawing.Size(143, 20)
        Me.txtAliquotaICMS.TabIndex = 9
        Me.txtAliquotaICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBaseICMS
        '
        Me.txtBaseICMS.Location = New System.Drawing.Point(477, 64)
        Me.txtBaseICMS.Name = "txtBaseICMS"
        Me.txtBaseICMS.ReadOnly = True
        Me.txtBaseICMS.Size = New System.Drawing.Size(106, 20)
        Me.txtBaseICMS.TabIndex = 8
        Me.txtBaseICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRBICMS
        '
        Me.txtRBICMS.Location = New System.Drawing.Point(530, 36)
        Me.txtRBICMS.Name = "txtRBICMS"
        Me.txtRBICMS.Size = New System.Drawing.Size(53, 20)
        Me.txtRBICMS.TabIndex = 7
        Me.txtRBICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(328, 210)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(66, 13)
        Me.Label45.TabIndex = 41
        Me.Label45.Text = "Total ICMS :"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(329, 155)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(81, 13)
        Me.Label43.TabIndex = 38
        Me.Label43.Text = "Valor do ICMS :"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(329, 127)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(91, 13)
        Me.Label42.TabIndex = 37
        Me.Label42.Text = "Alíquota do FCP :"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(329, 99)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(97, 13)
        Me.Label41.TabIndex = 35
        Me.Label41.Text = "Alíquota do ICMS :"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Location = New System.Drawing.Point(329, 71)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(134, 13)
        Me.Label40.TabIndex = 33
        Me.Label40.Text = "Base de Cálculo de ICMS :"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(329, 43)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(196, 13)
        Me.Label39.TabIndex = 31
        Me.Label39.Text = "Redução de Base de Cálculo de ICMS :"
        '
        'btnSubTotal
        '
        Me.btnSubTotal.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnSubTotal.Location = New System.Drawing.Point(274, 192)
        Me.btnSubTotal.Name = "btnSubTotal"
        Me.btnSubTotal.Size = New System.Drawing.Size(24, 23)
        Me.btnSubTotal.TabIndex = 45
        Me.btnSubTotal.UseVisualStyleBackColor = True
        '
        'btnValorDesconto
        '
        Me.btnValorDesconto.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnValorDesconto.Location = New System.Drawing.Point(274, 147)
        Me.btnValorDesconto.Name = "btnValorDesconto"
        Me.btnValorDesconto.Size = New System.Drawing.Size(24, 23)
        Me.btnValorDesconto.TabIndex = 44
        Me.btnValorDesconto.UseVisualStyleBackColor = True
        '
        'btnDespesasAcessorias
        '
        Me.btnDespesasAcessorias.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnDespesasAcessorias.Location = New System.Drawing.Point(274, 119)
        Me.btnDespesasAcessorias.Name = "btnDespesasAcessorias"
        Me.btnDespesasAcessorias.Size = New System.Drawing.Size(24, 23)
        Me.btnDespesasAcessorias.TabIndex = 43
        Me.btnDespesasAcessorias.UseVisualStyleBackColor = True
        '
        'btnValorSeguro
        '
        Me.btnValorSeguro.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnValorSeguro.Location = New System.Drawing.Point(274, 92)
        Me.btnValorSeguro.Name = "btnValorSeguro"
        Me.btnValorSeguro.Size = New System.Drawing.Size(24, 23)
        Me.btnValorSeguro.TabIndex = 42
        Me.btnValorSeguro.UseVisualStyleBackColor = True
        '
        'btnValorFrete
        '
        Me.btnValorFrete.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnValorFrete.Location = New System.Drawing.Point(274, 63)
        Me.btnValorFrete.Name = "btnValorFrete"
        Me.btnValorFrete.Size = New System.Drawing.Size(24, 23)
        Me.btnValorFrete.TabIndex = 41
        Me.btnValorFrete.UseVisualStyleBackColor = True
        '
        'btnValorProdutos
        '
        Me.btnValorProdutos.Image = Global.RaldaTor.My.Resources.Resources.Help
        Me.btnValorProdutos.Location = New System.Drawing.Point(274, 34)
        Me.btnValorProdutos.Name = "btnValorProdutos"
        Me.btnValorProdutos.Size = New System.Drawing.Size(24, 23)
        Me.btnValorProdutos.TabIndex = 40
        Me.btnValorProdutos.Tag = ""
        Me.btnValorProdutos.UseVisualStyleBackColor = True
        '
        'txtSubTotal
        '
        Me.txtSubTotal.Location = New System.Drawing.Point(137, 193)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.ReadOnly = True
        Me.txtSubTotal.Size = New System.Drawing.Size(129, 20)
        Me.txtSubTotal.TabIndex = 6
        Me.txtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorDesconto
        '
        Me.txtValorDesconto.Location = New System.Drawing.Point(137, 149)
        Me.txtValorDesconto.Name = "txtValorDesconto"
        Me.txtValorDesconto.Size = New System.Drawing.Size(129, 20)
        Me.txtValorDesconto.TabIndex = 5
        Me.txtValorDesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDespesasAcessorias
        '
        Me.txtDespesasAcessorias.Location = New System.Drawing.Point(184, 120)
        Me.txtDespesasAcessorias.Name = "txtDespesasAcessorias"
        Me.txtDespesasAcessorias.Size = New System.Drawing.Size(82, 20)
        Me.txtDespesasAcessorias.TabIndex = 4
        Me.txtDespesasAcessorias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorSeguro
        '
        Me.txtValorSeguro.Location = New System.Drawing.Point(137, 92)
        Me.txtValorSeguro.Name = "txtValorSeguro"
        Me.txtValorSeguro.Size = New System.Drawing.Size(129, 20)
        Me.txtValorSeguro.TabIndex = 3
        Me.txtValorSeguro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorFrete
        '
        Me.txtValorFrete.Location = New System.Drawing.Point(137, 64)
        Me.txtValorFrete.Name = "txtValorFrete"
        Me.txtValorFrete.Size = New System.Drawing.Size(129, 20)
        Me.txtValorFrete.TabIndex = 2
        Me.txtValorFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorProdutos
        '
        Me.txtValorProdutos.Location = New System.Drawing.Point(137, 36)
        Me.txtValorProdutos.Name = "txtValorProdutos"
        Me.txtValorProdutos.Size = New System.Drawing.Size(129, 20)
        Me.txtValorProdutos.TabIndex = 1
        Me.txtValorProdutos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(29, 200)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(70, 13)
        Me.Label38.TabIndex = 23
        Me.Label38.Text = "Sub Total :"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(29, 156)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(99, 13)
        Me.Label37.TabIndex = 21
        Me.Label37.Text = "Valor do desconto :"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(29, 127)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(149, 13)
        Me.Label36.TabIndex = 19
        Me.Label36.Text = "Demais despesas acessórias :"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(29, 99)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(89, 13)
        Me.Label35.TabIndex = 17
        Me.Label35.Text = "Valor do Seguro :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(29, 71)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(79, 13)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "Valor do Frete :"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(29, 43)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(102, 13)
        Me.Label30.TabIndex = 13
        Me.Label30.Text = "Valor dos Produtos :"
        '
        'RaldaTorSimuladorTributario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1169, 632)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RaldaTorSimuladorTributario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RaldaTorSimuladorTributario"
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GBTrib4.ResumeLayout(False)
        Me.GBTrib4.PerformLayout()
        Me.GBProdImportado.ResumeLayout(False)
        Me.GBProdImportado.PerformLayout()
        Me.GBEmitSN.ResumeLayout(False)
        Me.GBEmitSN.PerformLayout()
        Me.GBDestSN.ResumeLayout(False)
        Me.GBDestSN.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
