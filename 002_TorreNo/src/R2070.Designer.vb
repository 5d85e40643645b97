Partial Class R2070
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGerar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnExportarExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.dtpperApur = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtgRelatorios = New System.Windows.Forms.DataGridView()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txttpAmb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtprocEmi = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtverProc = New System.Windows.Forms.TextBox()
        Me.grpInfoContrib = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txttpInsc = New System.Windows.Forms.TextBox()
        Me.txtnrInsc = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtnrRecibo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbIndRetif = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbtpInscBenef = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtcodPgto = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtnmRazaoBenef = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtnrInscBenef = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.pnlinfoResidExt = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtcodPostal = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtcidade = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtbairro = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtcomplem = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtnrLograd = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtdscLograd = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbPaisResid = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ccccc = New System.Windows.Forms.GroupBox()
        Me.btnFontePagad = New System.Windows.Forms.Button()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtrelFontePagad = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbindNIF = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtnifBenef = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dtpdtLaudo = New System.Windows.Forms.MaskedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtNumDocNFS = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.btnCodPagto = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.pnlPF = New System.Windows.Forms.Panel()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtvlrCompAnoAntPF = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtvlrCompAnoCalendPF = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.dtpperRefPagtoPF = New System.Windows.Forms.DateTimePicker()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cmbindPerReferenciaPF = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtvlrRendTributavelCompPF = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmbindTpDeducaoPF = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtvlrDeducaoPF = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtdescRendimentoPF = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmbtpIsencaoPF = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtvlrIsentoPF = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.dtpdtPgtoPF = New System.Windows.Forms.MaskedTextBox()
        Me.txtvlrIRFPF = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtvlrRendTributavelPF = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbindDecTerceiroPF = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbindSuspExigPF = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.pnlpgtoResidExt = New System.Windows.Forms.Panel()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.dtpdtPagtoExt = New System.Windows.Forms.MaskedTextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtvlrRetExt = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.cmbformaTributacaoExt = New System.Windows.Forms.ComboBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.cmbtpRendimentoExt = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtvlrPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtnrInscEstab = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbtpInscEstab = New System.Windows.Forms.ComboBox()
        Me.pnlPJ = New System.Windows.Forms.Panel()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.dtpdtPagtoPJ = New System.Windows.Forms.MaskedTextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtvlrRetPJ = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtvlrRendTributavelPJ = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.tbpinfoRRA = New System.Windows.Forms.TabPage()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtvlrAdvogadoJudDJ = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtnrInscAdvogadoJudDJ = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.cmbtpInscAdvogadoProcJudDJ = New System.Windows.Forms.ComboBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtvlrDespAdvogadosJudDJ = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtvlrDespCustasJudDJ = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtvlrDepJudicialJudDJ = New System.Windows.Forms.TextBox()
        Me.txtcnpjOrigemRecursosJudDJ = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtcodSuspJudDJ = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtnrProcJudDJ = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.cmbindOrigemRecursosDJ = New System.Windows.Forms.ComboBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtqtdMesesRRA = New System.Windows.Forms.NumericUpDown()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtvlrAdvogadoCJ = New System.Windows.Forms.TextBox()
        Me.sssss = New System.Windows.Forms.Label()
        Me.txtnrInscAdvogadoCJ = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.cmbtpInscAdvogadoCJ = New System.Windows.Forms.ComboBox()
        Me.txtnatRRA = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtvlrDespAdvogadosCJ = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtvlrDespCustasCJ = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtcodSuspRRA = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtnrProcRRA = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cmbtpProcRRA = New System.Windows.Forms.ComboBox()
        Me.tbpinfoProcJud = New System.Windows.Forms.TabPage()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtvlrAdvogadoPJ = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtnrInscAdvogadoPJ = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.cmbtpInscAdvogadoPJ = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtvlrDespAdvogadosPJ = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtvlrDespCustasPJ = New System.Windows.Forms.TextBox()
        Me.txtcnpjOrigemRecursosPJ = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtcodSuspPJ = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtnrProcJudPJ = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cmbindOrigemRecursosPJ = New System.Windows.Forms.ComboBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.dtpGeracao = New System.Windows.Forms.DateTimePicker()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtgRelatorios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInfoContrib.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnlinfoResidExt.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ccccc.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.pnlPF.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.pnlpgtoResidExt.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.pnlPJ.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.tbpinfoRRA.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.txtqtdMesesRRA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.tbpinfoProcJud.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnNovo, Me.ToolStripSeparator3, Me.btnGerar, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripTextBox1, Me.btnRefresh, Me.ToolStripSeparator4, Me.btnOpcoes})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(778, 25)
        Me.ToolStrip1.TabIndex = 18
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "Sair"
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnGerar
        '
        Me.btnGerar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnGerar.Image = My.Resources.Resources.saveHS
        Me.btnGerar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGerar.Name = "btnGerar"
        Me.btnGerar.Size = New System.Drawing.Size(23, 22)
        Me.btnGerar.Text = "Gerar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(66, 25)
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnExportarExcel})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.btnOpcoes.Text = "Opções"
        '
        'btnExportarExcel
        '
        Me.btnExportarExcel.Image = My.Resources.Resources.excel
        Me.btnExportarExcel.Name = "btnExportarExcel"
        Me.btnExportarExcel.Size = New System.Drawing.Size(404, 22)
        Me.btnExportarExcel.Text = "Exportar as notas selecionadas para Excel (conferência simples)"
        Me.btnExportarExcel.ToolTipText = "Exportar as notas selecionadas para Excel"
        '
        'dtpperApur
        '
        Me.dtpperApur.CustomFormat = "MM/yyyy"
        Me.dtpperApur.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpperApur.Location = New System.Drawing.Point(9, 90)
        Me.dtpperApur.Name = "dtpperApur"
        Me.dtpperApur.ShowUpDown = True
        Me.dtpperApur.Size = New System.Drawing.Size(65, 20)
        Me.dtpperApur.TabIndex = 26
        Me.dtpperApur.Value = New Date(2018, 4, 5, 0, 0, 0, 0)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtgRelatorios)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txttpAmb)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtprocEmi)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtverProc)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(754, 114)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações do ambiente"
        '
        'dtgRelatorios
        '
        Me.dtgRelatorios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgRelatorios.Location = New System.Drawing.Point(623, 37)
        Me.dtgRelatorios.Name = "dtgRelatorios"
        Me.dtgRelatorios.Size = New System.Drawing.Size(89, 42)
        Me.dtgRelatorios.TabIndex = 36
        Me.dtgRelatorios.Visible = False
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(9, 37)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(379, 20)
        Me.txtID.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ID"
        '
        'txttpAmb
        '
        Me.txttpAmb.Location = New System.Drawing.Point(234, 85)
        Me.txttpAmb.Name = "txttpAmb"
        Me.txttpAmb.ReadOnly = True
        Me.txttpAmb.Size = New System.Drawing.Size(197, 20)
        Me.txttpAmb.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(231, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Ambiente"
        '
        'txtprocEmi
        '
        Me.txtprocEmi.Location = New System.Drawing.Point(9, 85)
        Me.txtprocEmi.Name = "txtprocEmi"
        Me.txtprocEmi.ReadOnly = True
        Me.txtprocEmi.Size = New System.Drawing.Size(201, 20)
        Me.txtprocEmi.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(391, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Versão"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(158, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Processo de emissão do evento"
        '
        'txtverProc
        '
        Me.txtverProc.Location = New System.Drawing.Point(394, 37)
        Me.txtverProc.Name = "txtverProc"
        Me.txtverProc.ReadOnly = True
        Me.txtverProc.Size = New System.Drawing.Size(37, 20)
        Me.txtverProc.TabIndex = 7
        '
        'grpInfoContrib
        '
        Me.grpInfoContrib.Controls.Add(Me.Label6)
        Me.grpInfoContrib.Controls.Add(Me.Label5)
        Me.grpInfoContrib.Controls.Add(Me.txttpInsc)
        Me.grpInfoContrib.Controls.Add(Me.txtnrInsc)
        Me.grpInfoContrib.Location = New System.Drawing.Point(6, 126)
        Me.grpInfoContrib.Name = "grpInfoContrib"
        Me.grpInfoContrib.Size = New System.Drawing.Size(754, 64)
        Me.grpInfoContrib.TabIndex = 29
        Me.grpInfoContrib.TabStop = False
        Me.grpInfoContrib.Text = "Informações do Contribuinte"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(155, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "CNPJ/CPF"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Tipo de inscrição"
        '
        'txttpInsc
        '
        Me.txttpInsc.Location = New System.Drawing.Point(9, 34)
        Me.txttpInsc.Name = "txttpInsc"
        Me.txttpInsc.ReadOnly = True
        Me.txttpInsc.Size = New System.Drawing.Size(124, 20)
        Me.txttpInsc.TabIndex = 9
        '
        'txtnrInsc
        '
        Me.txtnrInsc.Location = New System.Drawing.Point(158, 34)
        Me.txtnrInsc.Name = "txtnrInsc"
        Me.txtnrInsc.ReadOnly = True
        Me.txtnrInsc.Size = New System.Drawing.Size(230, 20)
        Me.txtnrInsc.TabIndex = 11
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtnrRecibo)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cmbIndRetif)
        Me.GroupBox2.Controls.Add(Me.dtpperApur)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 196)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(754, 122)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informações do Evento"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Mês/ano das informações"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(174, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Número do recibo do arquivo"
        '
        'txtnrRecibo
        '
        Me.txtnrRecibo.Location = New System.Drawing.Point(177, 38)
        Me.txtnrRecibo.MaxLength = 52
        Me.txtnrRecibo.Name = "txtnrRecibo"
        Me.txtnrRecibo.Size = New System.Drawing.Size(254, 20)
        Me.txtnrRecibo.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Tipo do arquivo"
        '
        'cmbIndRetif
        '
        Me.cmbIndRetif.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndRetif.DropDownWidth = 130
        Me.cmbIndRetif.FormattingEnabled = True
        Me.cmbIndRetif.Location = New System.Drawing.Point(9, 38)
        Me.cmbIndRetif.Name = "cmbIndRetif"
        Me.cmbIndRetif.Size = New System.Drawing.Size(155, 21)
        Me.cmbIndRetif.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Tipo do Beneficiário"
        '
        'cmbtpInscBenef
        '
        Me.cmbtpInscBenef.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInscBenef.DropDownWidth = 98
        Me.cmbtpInscBenef.FormattingEnabled = True
        Me.cmbtpInscBenef.Location = New System.Drawing.Point(15, 96)
        Me.cmbtpInscBenef.Name = "cmbtpInscBenef"
        Me.cmbtpInscBenef.Size = New System.Drawing.Size(124, 21)
        Me.cmbtpInscBenef.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Código do Pagamento"
        '
        'txtcodPgto
        '
        Me.txtcodPgto.Location = New System.Drawing.Point(15, 30)
        Me.txtcodPgto.MaxLength = 14
        Me.txtcodPgto.Name = "txtcodPgto"
        Me.txtcodPgto.ReadOnly = True
        Me.txtcodPgto.Size = New System.Drawing.Size(55, 20)
        Me.txtcodPgto.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(353, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(140, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Razão social do beneficiário"
        '
        'txtnmRazaoBenef
        '
        Me.txtnmRazaoBenef.Location = New System.Drawing.Point(356, 96)
        Me.txtnmRazaoBenef.MaxLength = 150
        Me.txtnmRazaoBenef.Name = "txtnmRazaoBenef"
        Me.txtnmRazaoBenef.Size = New System.Drawing.Size(309, 20)
        Me.txtnmRazaoBenef.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(166, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(107, 26)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "Número de inscrição " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "do beneficiário"
        '
        'txtnrInscBenef
        '
        Me.txtnrInscBenef.Location = New System.Drawing.Point(169, 96)
        Me.txtnrInscBenef.MaxLength = 14
        Me.txtnrInscBenef.Name = "txtnrInscBenef"
        Me.txtnrInscBenef.Size = New System.Drawing.Size(134, 20)
        Me.txtnrInscBenef.TabIndex = 14
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.tbpinfoRRA)
        Me.TabControl1.Controls.Add(Me.tbpinfoProcJud)
        Me.TabControl1.Location = New System.Drawing.Point(0, 165)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(780, 518)
        Me.TabControl1.TabIndex = 33
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.grpInfoContrib)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(772, 492)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Informações Gerais"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlinfoResidExt)
        Me.TabPage1.Controls.Add(Me.txtNumDocNFS)
        Me.TabPage1.Controls.Add(Me.Label79)
        Me.TabPage1.Controls.Add(Me.btnCodPagto)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txtcodPgto)
        Me.TabPage1.Controls.Add(Me.txtnrInscBenef)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.cmbtpInscBenef)
        Me.TabPage1.Controls.Add(Me.txtnmRazaoBenef)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(772, 492)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Identificação do Beneficiário e do Rendimento"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'pnlinfoResidExt
        '
        Me.pnlinfoResidExt.Controls.Add(Me.GroupBox3)
        Me.pnlinfoResidExt.Controls.Add(Me.ccccc)
        Me.pnlinfoResidExt.Controls.Add(Me.GroupBox4)
        Me.pnlinfoResidExt.Location = New System.Drawing.Point(3, 123)
        Me.pnlinfoResidExt.Name = "pnlinfoResidExt"
        Me.pnlinfoResidExt.Size = New System.Drawing.Size(765, 353)
        Me.pnlinfoResidExt.TabIndex = 24
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtcodPostal)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.txtcidade)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtbairro)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtcomplem)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtnrLograd)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtdscLograd)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.cmbPaisResid)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(754, 150)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Informações complementares de beneficiário residente ou domiciliado no exterior"
        '
        'txtcodPostal
        '
        Me.txtcodPostal.Location = New System.Drawing.Point(266, 36)
        Me.txtcodPostal.MaxLength = 12
        Me.txtcodPostal.Name = "txtcodPostal"
        Me.txtcodPostal.Size = New System.Drawing.Size(109, 20)
        Me.txtcodPostal.TabIndex = 13
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(263, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "CEP"
        '
        'txtcidade
        '
        Me.txtcidade.Location = New System.Drawing.Point(285, 117)
        Me.txtcidade.MaxLength = 30
        Me.txtcidade.Name = "txtcidade"
        Me.txtcidade.Size = New System.Drawing.Size(165, 20)
        Me.txtcidade.TabIndex = 11
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(282, 101)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Cidade"
        '
        'txtbairro
        '
        Me.txtbairro.Location = New System.Drawing.Point(9, 117)
        Me.txtbairro.MaxLength = 60
        Me.txtbairro.Name = "txtbairro"
        Me.txtbairro.Size = New System.Drawing.Size(244, 20)
        Me.txtbairro.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 101)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Bairro"
        '
        'txtcomplem
        '
        Me.txtcomplem.Location = New System.Drawing.Point(479, 78)
        Me.txtcomplem.MaxLength = 30
        Me.txtcomplem.Name = "txtcomplem"
        Me.txtcomplem.Size = New System.Drawing.Size(180, 20)
        Me.txtcomplem.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(476, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Complemento"
        '
        'txtnrLograd
        '
        Me.txtnrLograd.Location = New System.Drawing.Point(394, 78)
        Me.txtnrLograd.MaxLength = 10
        Me.txtnrLograd.Name = "txtnrLograd"
        Me.txtnrLograd.Size = New System.Drawing.Size(66, 20)
        Me.txtnrLograd.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(391, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Número"
        '
        'txtdscLograd
        '
        Me.txtdscLograd.Location = New System.Drawing.Point(9, 78)
        Me.txtdscLograd.MaxLength = 80
        Me.txtdscLograd.Name = "txtdscLograd"
        Me.txtdscLograd.Size = New System.Drawing.Size(356, 20)
        Me.txtdscLograd.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Logradouro"
        '
        'cmbPaisResid
        '
        Me.cmbPaisResid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaisResid.FormattingEnabled = True
        Me.cmbPaisResid.Location = New System.Drawing.Point(9, 36)
        Me.cmbPaisResid.Name = "cmbPaisResid"
        Me.cmbPaisResid.Size = New System.Drawing.Size(230, 21)
        Me.cmbPaisResid.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "País"
        '
        'ccccc
        '
        Me.ccccc.Controls.Add(Me.btnFontePagad)
        Me.ccccc.Controls.Add(Me.Label78)
        Me.ccccc.Controls.Add(Me.txtrelFontePagad)
        Me.ccccc.Controls.Add(Me.Label23)
        Me.ccccc.Controls.Add(Me.cmbindNIF)
        Me.ccccc.Controls.Add(Me.Label21)
        Me.ccccc.Controls.Add(Me.txtnifBenef)
        Me.ccccc.Controls.Add(Me.Label22)
        Me.ccccc.Location = New System.Drawing.Point(3, 159)
        Me.ccccc.Name = "ccccc"
        Me.ccccc.Size = New System.Drawing.Size(754, 83)
        Me.ccccc.TabIndex = 17
        Me.ccccc.TabStop = False
        Me.ccccc.Text = "Informações fiscais de beneficiário residente ou domiciliado no exterior"
        '
        'btnFontePagad
        '
        Me.btnFontePagad.Image = My.Resources.Resources.FindHS
        Me.btnFontePagad.Location = New System.Drawing.Point(610, 44)
        Me.btnFontePagad.Name = "btnFontePagad"
        Me.btnFontePagad.Size = New System.Drawing.Size(24, 24)
        Me.btnFontePagad.TabIndex = 23
        Me.btnFontePagad.UseVisualStyleBackColor = True
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(503, 50)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(46, 13)
        Me.Label78.TabIndex = 22
        Me.Label78.Text = "Código: "
        '
        'txtrelFontePagad
        '
        Me.txtrelFontePagad.Location = New System.Drawing.Point(549, 47)
        Me.txtrelFontePagad.MaxLength = 10
        Me.txtrelFontePagad.Name = "txtrelFontePagad"
        Me.txtrelFontePagad.ReadOnly = True
        Me.txtrelFontePagad.Size = New System.Drawing.Size(55, 20)
        Me.txtrelFontePagad.TabIndex = 21
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(503, 18)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(209, 26)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "Relação fonte pagadora pessoa jurídica e " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "beneficiário pessoa j" & _
            "urídica"
        '
        'cmbindNIF
        '
        Me.cmbindNIF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindNIF.DropDownWidth = 98
        Me.cmbindNIF.FormattingEnabled = True
        Me.cmbindNIF.Location = New System.Drawing.Point(9, 47)
        Me.cmbindNIF.Name = "cmbindNIF"
        Me.cmbindNIF.Size = New System.Drawing.Size(193, 21)
        Me.cmbindNIF.TabIndex = 14
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(217, 13)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Indicativo do Número de Identificação Fiscal"
        '
        'txtnifBenef
        '
        Me.txtnifBenef.Location = New System.Drawing.Point(266, 47)
        Me.txtnifBenef.MaxLength = 20
        Me.txtnifBenef.Name = "txtnifBenef"
        Me.txtnifBenef.Size = New System.Drawing.Size(176, 20)
        Me.txtnifBenef.TabIndex = 17
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(263, 31)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(179, 13)
        Me.Label22.TabIndex = 16
        Me.Label22.Text = "Número de Identificação Fiscal - NIF"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dtpdtLaudo)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 248)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(754, 65)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Informações de Beneficiário portador de moléstia grave"
        '
        'dtpdtLaudo
        '
        Me.dtpdtLaudo.Location = New System.Drawing.Point(9, 32)
        Me.dtpdtLaudo.Mask = "00/00/0000"
        Me.dtpdtLaudo.Name = "dtpdtLaudo"
        Me.dtpdtLaudo.Size = New System.Drawing.Size(80, 20)
        Me.dtpdtLaudo.TabIndex = 54
        Me.dtpdtLaudo.ValidatingType = GetType(Date)
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(213, 13)
        Me.Label24.TabIndex = 29
        Me.Label24.Text = "Data atribuída pelo laudo da moléstia grave"
        '
        'txtNumDocNFS
        '
        Me.txtNumDocNFS.Location = New System.Drawing.Point(169, 30)
        Me.txtNumDocNFS.MaxLength = 14
        Me.txtNumDocNFS.Name = "txtNumDocNFS"
        Me.txtNumDocNFS.Size = New System.Drawing.Size(128, 20)
        Me.txtNumDocNFS.TabIndex = 22
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(166, 14)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(140, 13)
        Me.Label79.TabIndex = 23
        Me.Label79.Text = "Número de Documento Ref."
        '
        'btnCodPagto
        '
        Me.btnCodPagto.Image = My.Resources.Resources.FindHS
        Me.btnCodPagto.Location = New System.Drawing.Point(72, 27)
        Me.btnCodPagto.Name = "btnCodPagto"
        Me.btnCodPagto.Size = New System.Drawing.Size(24, 24)
        Me.btnCodPagto.TabIndex = 21
        Me.btnCodPagto.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlPF)
        Me.TabPage2.Controls.Add(Me.pnlpgtoResidExt)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.pnlPJ)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(772, 492)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Informações do Pagamento"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'pnlPF
        '
        Me.pnlPF.Controls.Add(Me.GroupBox10)
        Me.pnlPF.Controls.Add(Me.GroupBox9)
        Me.pnlPF.Controls.Add(Me.GroupBox7)
        Me.pnlPF.Controls.Add(Me.GroupBox8)
        Me.pnlPF.Controls.Add(Me.GroupBox6)
        Me.pnlPF.Location = New System.Drawing.Point(1, 76)
        Me.pnlPF.Name = "pnlPF"
        Me.pnlPF.Size = New System.Drawing.Size(759, 408)
        Me.pnlPF.TabIndex = 1
        Me.pnlPF.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label41)
        Me.GroupBox10.Controls.Add(Me.txtvlrCompAnoAntPF)
        Me.GroupBox10.Controls.Add(Me.Label40)
        Me.GroupBox10.Controls.Add(Me.txtvlrCompAnoCalendPF)
        Me.GroupBox10.Location = New System.Drawing.Point(9, 337)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(754, 63)
        Me.GroupBox10.TabIndex = 36
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Compensação Judicial"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(293, 18)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(322, 13)
        Me.Label41.TabIndex = 44
        Me.Label41.Text = "Compensação Judicial relativa a anos anteriores ao ano calendário"
        '
        'txtvlrCompAnoAntPF
        '
        Me.txtvlrCompAnoAntPF.Location = New System.Drawing.Point(296, 33)
        Me.txtvlrCompAnoAntPF.Name = "txtvlrCompAnoAntPF"
        Me.txtvlrCompAnoAntPF.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrCompAnoAntPF.TabIndex = 45
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(7, 18)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(238, 13)
        Me.Label40.TabIndex = 42
        Me.Label40.Text = "Compensação Judicial relativa ao ano calendário"
        '
        'txtvlrCompAnoCalendPF
        '
        Me.txtvlrCompAnoCalendPF.Location = New System.Drawing.Point(10, 33)
        Me.txtvlrCompAnoCalendPF.Name = "txtvlrCompAnoCalendPF"
        Me.txtvlrCompAnoCalendPF.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrCompAnoCalendPF.TabIndex = 43
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label39)
        Me.GroupBox9.Controls.Add(Me.dtpperRefPagtoPF)
        Me.GroupBox9.Controls.Add(Me.Label37)
        Me.GroupBox9.Controls.Add(Me.cmbindPerReferenciaPF)
        Me.GroupBox9.Controls.Add(Me.Label38)
        Me.GroupBox9.Controls.Add(Me.txtvlrRendTributavelCompPF)
        Me.GroupBox9.Location = New System.Drawing.Point(9, 265)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(754, 66)
        Me.GroupBox9.TabIndex = 35
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Detalhamento das Competências"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(250, 18)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(45, 13)
        Me.Label39.TabIndex = 45
        Me.Label39.Text = "Período"
        '
        'dtpperRefPagtoPF
        '
        Me.dtpperRefPagtoPF.CustomFormat = "MM/yyyy"
        Me.dtpperRefPagtoPF.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpperRefPagtoPF.Location = New System.Drawing.Point(253, 33)
        Me.dtpperRefPagtoPF.Name = "dtpperRefPagtoPF"
        Me.dtpperRefPagtoPF.ShowUpDown = True
        Me.dtpperRefPagtoPF.Size = New System.Drawing.Size(66, 20)
        Me.dtpperRefPagtoPF.TabIndex = 44
        Me.dtpperRefPagtoPF.Value = New Date(2018, 2, 1, 0, 0, 0, 0)
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 18)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(173, 13)
        Me.Label37.TabIndex = 43
        Me.Label37.Text = "Indicativo de período de referência"
        '
        'cmbindPerReferenciaPF
        '
        Me.cmbindPerReferenciaPF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindPerReferenciaPF.DropDownWidth = 180
        Me.cmbindPerReferenciaPF.FormattingEnabled = True
        Me.cmbindPerReferenciaPF.Location = New System.Drawing.Point(9, 33)
        Me.cmbindPerReferenciaPF.Name = "cmbindPerReferenciaPF"
        Me.cmbindPerReferenciaPF.Size = New System.Drawing.Size(201, 21)
        Me.cmbindPerReferenciaPF.TabIndex = 42
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(360, 18)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(147, 13)
        Me.Label38.TabIndex = 40
        Me.Label38.Text = "Valor do rendimento tributável"
        '
        'txtvlrRendTributavelCompPF
        '
        Me.txtvlrRendTributavelCompPF.Location = New System.Drawing.Point(363, 33)
        Me.txtvlrRendTributavelCompPF.Name = "txtvlrRendTributavelCompPF"
        Me.txtvlrRendTributavelCompPF.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrRendTributavelCompPF.TabIndex = 41
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.cmbindTpDeducaoPF)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.txtvlrDeducaoPF)
        Me.GroupBox7.Location = New System.Drawing.Point(9, 92)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(754, 64)
        Me.GroupBox7.TabIndex = 33
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Detalhamento das Deduções"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(90, 13)
        Me.Label33.TabIndex = 43
        Me.Label33.Text = "Tipo de Dedução"
        '
        'cmbindTpDeducaoPF
        '
        Me.cmbindTpDeducaoPF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindTpDeducaoPF.FormattingEnabled = True
        Me.cmbindTpDeducaoPF.Location = New System.Drawing.Point(9, 33)
        Me.cmbindTpDeducaoPF.Name = "cmbindTpDeducaoPF"
        Me.cmbindTpDeducaoPF.Size = New System.Drawing.Size(138, 21)
        Me.cmbindTpDeducaoPF.TabIndex = 42
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(199, 18)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(184, 13)
        Me.Label32.TabIndex = 40
        Me.Label32.Text = "Valor da dedução da base de cálculo"
        '
        'txtvlrDeducaoPF
        '
        Me.txtvlrDeducaoPF.Location = New System.Drawing.Point(202, 34)
        Me.txtvlrDeducaoPF.Name = "txtvlrDeducaoPF"
        Me.txtvlrDeducaoPF.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrDeducaoPF.TabIndex = 41
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label36)
        Me.GroupBox8.Controls.Add(Me.txtdescRendimentoPF)
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.GroupBox8.Controls.Add(Me.cmbtpIsencaoPF)
        Me.GroupBox8.Controls.Add(Me.Label35)
        Me.GroupBox8.Controls.Add(Me.txtvlrIsentoPF)
        Me.GroupBox8.Location = New System.Drawing.Point(9, 162)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(754, 97)
        Me.GroupBox8.TabIndex = 34
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Rendimentos Isentos/Não Tributáveis"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(456, 19)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(227, 13)
        Me.Label36.TabIndex = 44
        Me.Label36.Text = "Descrição do rendimento isento/Não tributável"
        '
        'txtdescRendimentoPF
        '
        Me.txtdescRendimentoPF.Location = New System.Drawing.Point(459, 33)
        Me.txtdescRendimentoPF.MaxLength = 100
        Me.txtdescRendimentoPF.Multiline = True
        Me.txtdescRendimentoPF.Name = "txtdescRendimentoPF"
        Me.txtdescRendimentoPF.Size = New System.Drawing.Size(276, 50)
        Me.txtdescRendimentoPF.TabIndex = 45
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(7, 18)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 13)
        Me.Label34.TabIndex = 43
        Me.Label34.Text = "Tipo de Isenção" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmbtpIsencaoPF
        '
        Me.cmbtpIsencaoPF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpIsencaoPF.DropDownWidth = 625
        Me.cmbtpIsencaoPF.FormattingEnabled = True
        Me.cmbtpIsencaoPF.Location = New System.Drawing.Point(10, 33)
        Me.cmbtpIsencaoPF.Name = "cmbtpIsencaoPF"
        Me.cmbtpIsencaoPF.Size = New System.Drawing.Size(290, 21)
        Me.cmbtpIsencaoPF.TabIndex = 42
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(325, 19)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(117, 13)
        Me.Label35.TabIndex = 40
        Me.Label35.Text = "Valor da Parcela Isenta"
        '
        'txtvlrIsentoPF
        '
        Me.txtvlrIsentoPF.Location = New System.Drawing.Point(328, 34)
        Me.txtvlrIsentoPF.Name = "txtvlrIsentoPF"
        Me.txtvlrIsentoPF.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrIsentoPF.TabIndex = 41
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.dtpdtPgtoPF)
        Me.GroupBox6.Controls.Add(Me.txtvlrIRFPF)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.txtvlrRendTributavelPF)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.cmbindDecTerceiroPF)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.cmbindSuspExigPF)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Location = New System.Drawing.Point(9, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(754, 83)
        Me.GroupBox6.TabIndex = 32
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Beneficiário Pessoa Física - Residente no Brasil"
        '
        'dtpdtPgtoPF
        '
        Me.dtpdtPgtoPF.Location = New System.Drawing.Point(9, 47)
        Me.dtpdtPgtoPF.Mask = "00/00/0000"
        Me.dtpdtPgtoPF.Name = "dtpdtPgtoPF"
        Me.dtpdtPgtoPF.Size = New System.Drawing.Size(80, 20)
        Me.dtpdtPgtoPF.TabIndex = 53
        Me.dtpdtPgtoPF.ValidatingType = GetType(Date)
        '
        'txtvlrIRFPF
        '
        Me.txtvlrIRFPF.Location = New System.Drawing.Point(603, 51)
        Me.txtvlrIRFPF.Name = "txtvlrIRFPF"
        Me.txtvlrIRFPF.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrIRFPF.TabIndex = 39
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(600, 22)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(89, 26)
        Me.Label31.TabIndex = 38
        Me.Label31.Text = "Valor do Imposto " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retido na Fonte"
        '
        'txtvlrRendTributavelPF
        '
        Me.txtvlrRendTributavelPF.Location = New System.Drawing.Point(459, 48)
        Me.txtvlrRendTributavelPF.Name = "txtvlrRendTributavelPF"
        Me.txtvlrRendTributavelPF.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrRendTributavelPF.TabIndex = 37
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(456, 19)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 26)
        Me.Label30.TabIndex = 36
        Me.Label30.Text = "Valor do rendimento " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tributável"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(325, 32)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(58, 13)
        Me.Label29.TabIndex = 35
        Me.Label29.Text = "13° Salário"
        '
        'cmbindDecTerceiroPF
        '
        Me.cmbindDecTerceiroPF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindDecTerceiroPF.FormattingEnabled = True
        Me.cmbindDecTerceiroPF.Location = New System.Drawing.Point(328, 47)
        Me.cmbindDecTerceiroPF.Name = "cmbindDecTerceiroPF"
        Me.cmbindDecTerceiroPF.Size = New System.Drawing.Size(86, 21)
        Me.cmbindDecTerceiroPF.TabIndex = 34
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(164, 32)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(115, 13)
        Me.Label28.TabIndex = 33
        Me.Label28.Text = "Exigibilidade Suspensa"
        '
        'cmbindSuspExigPF
        '
        Me.cmbindSuspExigPF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindSuspExigPF.FormattingEnabled = True
        Me.cmbindSuspExigPF.Location = New System.Drawing.Point(167, 47)
        Me.cmbindSuspExigPF.Name = "cmbindSuspExigPF"
        Me.cmbindSuspExigPF.Size = New System.Drawing.Size(86, 21)
        Me.cmbindSuspExigPF.TabIndex = 32
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(101, 13)
        Me.Label27.TabIndex = 31
        Me.Label27.Text = "Data de pagamento"
        '
        'pnlpgtoResidExt
        '
        Me.pnlpgtoResidExt.Controls.Add(Me.GroupBox21)
        Me.pnlpgtoResidExt.Location = New System.Drawing.Point(2, 183)
        Me.pnlpgtoResidExt.Name = "pnlpgtoResidExt"
        Me.pnlpgtoResidExt.Size = New System.Drawing.Size(759, 208)
        Me.pnlpgtoResidExt.TabIndex = 3
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.dtpdtPagtoExt)
        Me.GroupBox21.Controls.Add(Me.Label77)
        Me.GroupBox21.Controls.Add(Me.txtvlrRetExt)
        Me.GroupBox21.Controls.Add(Me.Label76)
        Me.GroupBox21.Controls.Add(Me.cmbformaTributacaoExt)
        Me.GroupBox21.Controls.Add(Me.Label73)
        Me.GroupBox21.Controls.Add(Me.cmbtpRendimentoExt)
        Me.GroupBox21.Controls.Add(Me.Label74)
        Me.GroupBox21.Controls.Add(Me.txtvlrPgtoExt)
        Me.GroupBox21.Controls.Add(Me.Label75)
        Me.GroupBox21.Location = New System.Drawing.Point(9, 3)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(754, 184)
        Me.GroupBox21.TabIndex = 0
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Pagamento a não residente ou domiciliado no exterior"
        '
        'dtpdtPagtoExt
        '
        Me.dtpdtPagtoExt.Location = New System.Drawing.Point(9, 39)
        Me.dtpdtPagtoExt.Mask = "00/00/0000"
        Me.dtpdtPagtoExt.Name = "dtpdtPagtoExt"
        Me.dtpdtPagtoExt.Size = New System.Drawing.Size(80, 20)
        Me.dtpdtPagtoExt.TabIndex = 53
        Me.dtpdtPagtoExt.ValidatingType = GetType(Date)
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(281, 24)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(136, 13)
        Me.Label77.TabIndex = 50
        Me.Label77.Text = "Valor da retenção na Fonte"
        '
        'txtvlrRetExt
        '
        Me.txtvlrRetExt.Location = New System.Drawing.Point(284, 39)
        Me.txtvlrRetExt.Name = "txtvlrRetExt"
        Me.txtvlrRetExt.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrRetExt.TabIndex = 51
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(6, 126)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(101, 13)
        Me.Label76.TabIndex = 49
        Me.Label76.Text = "Forma de tributação"
        '
        'cmbformaTributacaoExt
        '
        Me.cmbformaTributacaoExt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbformaTributacaoExt.FormattingEnabled = True
        Me.cmbformaTributacaoExt.Location = New System.Drawing.Point(9, 142)
        Me.cmbformaTributacaoExt.Name = "cmbformaTributacaoExt"
        Me.cmbformaTributacaoExt.Size = New System.Drawing.Size(430, 21)
        Me.cmbformaTributacaoExt.TabIndex = 48
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(6, 74)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(103, 13)
        Me.Label73.TabIndex = 47
        Me.Label73.Text = "Tipo de Rendimento"
        '
        'cmbtpRendimentoExt
        '
        Me.cmbtpRendimentoExt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpRendimentoExt.DropDownWidth = 430
        Me.cmbtpRendimentoExt.FormattingEnabled = True
        Me.cmbtpRendimentoExt.Location = New System.Drawing.Point(9, 90)
        Me.cmbtpRendimentoExt.Name = "cmbtpRendimentoExt"
        Me.cmbtpRendimentoExt.Size = New System.Drawing.Size(430, 21)
        Me.cmbtpRendimentoExt.TabIndex = 46
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(151, 24)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(58, 13)
        Me.Label74.TabIndex = 44
        Me.Label74.Text = "Valor pago"
        '
        'txtvlrPgtoExt
        '
        Me.txtvlrPgtoExt.Location = New System.Drawing.Point(154, 39)
        Me.txtvlrPgtoExt.Name = "txtvlrPgtoExt"
        Me.txtvlrPgtoExt.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrPgtoExt.TabIndex = 45
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(6, 24)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(101, 13)
        Me.Label75.TabIndex = 33
        Me.Label75.Text = "Data de pagamento"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtnrInscEstab)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.cmbtpInscEstab)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(754, 68)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Identificação do Estabelecimento"
        '
        'txtnrInscEstab
        '
        Me.txtnrInscEstab.Location = New System.Drawing.Point(126, 34)
        Me.txtnrInscEstab.MaxLength = 14
        Me.txtnrInscEstab.Name = "txtnrInscEstab"
        Me.txtnrInscEstab.Size = New System.Drawing.Size(127, 20)
        Me.txtnrInscEstab.TabIndex = 3
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(123, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(177, 13)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Número de inscrição do contribuinte"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 13)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Tipo de inscrição"
        '
        'cmbtpInscEstab
        '
        Me.cmbtpInscEstab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInscEstab.FormattingEnabled = True
        Me.cmbtpInscEstab.Location = New System.Drawing.Point(9, 34)
        Me.cmbtpInscEstab.Name = "cmbtpInscEstab"
        Me.cmbtpInscEstab.Size = New System.Drawing.Size(85, 21)
        Me.cmbtpInscEstab.TabIndex = 0
        '
        'pnlPJ
        '
        Me.pnlPJ.Controls.Add(Me.GroupBox18)
        Me.pnlPJ.Location = New System.Drawing.Point(2, 84)
        Me.pnlPJ.Name = "pnlPJ"
        Me.pnlPJ.Size = New System.Drawing.Size(759, 97)
        Me.pnlPJ.TabIndex = 2
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.dtpdtPagtoPJ)
        Me.GroupBox18.Controls.Add(Me.Label63)
        Me.GroupBox18.Controls.Add(Me.txtvlrRetPJ)
        Me.GroupBox18.Controls.Add(Me.Label62)
        Me.GroupBox18.Controls.Add(Me.txtvlrRendTributavelPJ)
        Me.GroupBox18.Controls.Add(Me.Label60)
        Me.GroupBox18.Location = New System.Drawing.Point(9, 3)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(754, 82)
        Me.GroupBox18.TabIndex = 0
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Pagamento a Beneficiário Pessoa Jurídica - Domiciliado no Brasil"
        '
        'dtpdtPagtoPJ
        '
        Me.dtpdtPagtoPJ.Location = New System.Drawing.Point(9, 48)
        Me.dtpdtPagtoPJ.Mask = "00/00/0000"
        Me.dtpdtPagtoPJ.Name = "dtpdtPagtoPJ"
        Me.dtpdtPagtoPJ.Size = New System.Drawing.Size(80, 20)
        Me.dtpdtPagtoPJ.TabIndex = 52
        Me.dtpdtPagtoPJ.ValidatingType = GetType(Date)
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(336, 32)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(355, 13)
        Me.Label63.TabIndex = 46
        Me.Label63.Text = "Valor da retenção na Fonte relativamente a IR, CSLL, Cofins, PIS/PASEP" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtvlrRetPJ
        '
        Me.txtvlrRetPJ.Location = New System.Drawing.Point(339, 48)
        Me.txtvlrRetPJ.Name = "txtvlrRetPJ"
        Me.txtvlrRetPJ.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrRetPJ.TabIndex = 47
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(162, 32)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(147, 13)
        Me.Label62.TabIndex = 44
        Me.Label62.Text = "Valor do rendimento tributável"
        '
        'txtvlrRendTributavelPJ
        '
        Me.txtvlrRendTributavelPJ.Location = New System.Drawing.Point(165, 48)
        Me.txtvlrRendTributavelPJ.Name = "txtvlrRendTributavelPJ"
        Me.txtvlrRendTributavelPJ.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrRendTributavelPJ.TabIndex = 45
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(6, 32)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(101, 13)
        Me.Label60.TabIndex = 33
        Me.Label60.Text = "Data de pagamento"
        '
        'tbpinfoRRA
        '
        Me.tbpinfoRRA.Controls.Add(Me.GroupBox14)
        Me.tbpinfoRRA.Controls.Add(Me.GroupBox11)
        Me.tbpinfoRRA.Location = New System.Drawing.Point(4, 22)
        Me.tbpinfoRRA.Name = "tbpinfoRRA"
        Me.tbpinfoRRA.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpinfoRRA.Size = New System.Drawing.Size(772, 492)
        Me.tbpinfoRRA.TabIndex = 2
        Me.tbpinfoRRA.Text = "Informações Complementares"
        Me.tbpinfoRRA.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.GroupBox16)
        Me.GroupBox14.Controls.Add(Me.Label61)
        Me.GroupBox14.Controls.Add(Me.GroupBox15)
        Me.GroupBox14.Controls.Add(Me.Label59)
        Me.GroupBox14.Controls.Add(Me.txtvlrDepJudicialJudDJ)
        Me.GroupBox14.Controls.Add(Me.txtcnpjOrigemRecursosJudDJ)
        Me.GroupBox14.Controls.Add(Me.Label53)
        Me.GroupBox14.Controls.Add(Me.txtcodSuspJudDJ)
        Me.GroupBox14.Controls.Add(Me.Label54)
        Me.GroupBox14.Controls.Add(Me.txtnrProcJudDJ)
        Me.GroupBox14.Controls.Add(Me.Label55)
        Me.GroupBox14.Controls.Add(Me.cmbindOrigemRecursosDJ)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 229)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(756, 217)
        Me.GroupBox14.TabIndex = 41
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Demais rendimentos decorrentes de Decisão Judicial"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label56)
        Me.GroupBox16.Controls.Add(Me.txtvlrAdvogadoJudDJ)
        Me.GroupBox16.Controls.Add(Me.Label57)
        Me.GroupBox16.Controls.Add(Me.txtnrInscAdvogadoJudDJ)
        Me.GroupBox16.Controls.Add(Me.Label58)
        Me.GroupBox16.Controls.Add(Me.cmbtpInscAdvogadoProcJudDJ)
        Me.GroupBox16.Location = New System.Drawing.Point(412, 88)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(338, 118)
        Me.GroupBox16.TabIndex = 43
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Identificação do Advogado"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(7, 71)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(172, 13)
        Me.Label56.TabIndex = 52
        Me.Label56.Text = "Valor da despesa com o advogado"
        '
        'txtvlrAdvogadoJudDJ
        '
        Me.txtvlrAdvogadoJudDJ.Location = New System.Drawing.Point(10, 87)
        Me.txtvlrAdvogadoJudDJ.Name = "txtvlrAdvogadoJudDJ"
        Me.txtvlrAdvogadoJudDJ.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrAdvogadoJudDJ.TabIndex = 53
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(174, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(104, 13)
        Me.Label57.TabIndex = 50
        Me.Label57.Text = "Número de inscrição"
        '
        'txtnrInscAdvogadoJudDJ
        '
        Me.txtnrInscAdvogadoJudDJ.Location = New System.Drawing.Point(177, 36)
        Me.txtnrInscAdvogadoJudDJ.Name = "txtnrInscAdvogadoJudDJ"
        Me.txtnrInscAdvogadoJudDJ.Size = New System.Drawing.Size(143, 20)
        Me.txtnrInscAdvogadoJudDJ.TabIndex = 51
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(6, 20)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(156, 13)
        Me.Label58.TabIndex = 47
        Me.Label58.Text = "Tipo de Inscrição do Advogado"
        '
        'cmbtpInscAdvogadoProcJudDJ
        '
        Me.cmbtpInscAdvogadoProcJudDJ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInscAdvogadoProcJudDJ.DropDownWidth = 126
        Me.cmbtpInscAdvogadoProcJudDJ.FormattingEnabled = True
        Me.cmbtpInscAdvogadoProcJudDJ.Location = New System.Drawing.Point(10, 36)
        Me.cmbtpInscAdvogadoProcJudDJ.Name = "cmbtpInscAdvogadoProcJudDJ"
        Me.cmbtpInscAdvogadoProcJudDJ.Size = New System.Drawing.Size(126, 21)
        Me.cmbtpInscAdvogadoProcJudDJ.TabIndex = 46
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(6, 160)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(129, 13)
        Me.Label61.TabIndex = 42
        Me.Label61.Text = "Valor do Depósito Judicial"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label51)
        Me.GroupBox15.Controls.Add(Me.txtvlrDespAdvogadosJudDJ)
        Me.GroupBox15.Controls.Add(Me.Label52)
        Me.GroupBox15.Controls.Add(Me.txtvlrDespCustasJudDJ)
        Me.GroupBox15.Location = New System.Drawing.Point(412, 19)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(338, 63)
        Me.GroupBox15.TabIndex = 42
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Compensação Judicial"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(186, 19)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(134, 13)
        Me.Label51.TabIndex = 44
        Me.Label51.Text = "Despesa com advogado(s)"
        '
        'txtvlrDespAdvogadosJudDJ
        '
        Me.txtvlrDespAdvogadosJudDJ.Location = New System.Drawing.Point(189, 34)
        Me.txtvlrDespAdvogadosJudDJ.Name = "txtvlrDespAdvogadosJudDJ"
        Me.txtvlrDespAdvogadosJudDJ.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrDespAdvogadosJudDJ.TabIndex = 45
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(7, 18)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(146, 13)
        Me.Label52.TabIndex = 42
        Me.Label52.Text = "Despesa com custas judiciais"
        '
        'txtvlrDespCustasJudDJ
        '
        Me.txtvlrDespCustasJudDJ.Location = New System.Drawing.Point(10, 34)
        Me.txtvlrDespCustasJudDJ.Name = "txtvlrDespCustasJudDJ"
        Me.txtvlrDespCustasJudDJ.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrDespCustasJudDJ.TabIndex = 43
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(7, 113)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(204, 13)
        Me.Label59.TabIndex = 50
        Me.Label59.Text = "CNPJ da empresa de origem dos recursos"
        '
        'txtvlrDepJudicialJudDJ
        '
        Me.txtvlrDepJudicialJudDJ.Location = New System.Drawing.Point(10, 176)
        Me.txtvlrDepJudicialJudDJ.Name = "txtvlrDepJudicialJudDJ"
        Me.txtvlrDepJudicialJudDJ.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrDepJudicialJudDJ.TabIndex = 43
        '
        'txtcnpjOrigemRecursosJudDJ
        '
        Me.txtcnpjOrigemRecursosJudDJ.Location = New System.Drawing.Point(10, 129)
        Me.txtcnpjOrigemRecursosJudDJ.Name = "txtcnpjOrigemRecursosJudDJ"
        Me.txtcnpjOrigemRecursosJudDJ.Size = New System.Drawing.Size(151, 20)
        Me.txtcnpjOrigemRecursosJudDJ.TabIndex = 51
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(177, 18)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(175, 13)
        Me.Label53.TabIndex = 48
        Me.Label53.Text = "Código do Indicativo da Suspensão"
        '
        'txtcodSuspJudDJ
        '
        Me.txtcodSuspJudDJ.Location = New System.Drawing.Point(180, 34)
        Me.txtcodSuspJudDJ.Name = "txtcodSuspJudDJ"
        Me.txtcodSuspJudDJ.Size = New System.Drawing.Size(53, 20)
        Me.txtcodSuspJudDJ.TabIndex = 49
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(7, 19)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(140, 13)
        Me.Label54.TabIndex = 46
        Me.Label54.Text = "Número do processo judicial"
        '
        'txtnrProcJudDJ
        '
        Me.txtnrProcJudDJ.Location = New System.Drawing.Point(10, 34)
        Me.txtnrProcJudDJ.Name = "txtnrProcJudDJ"
        Me.txtnrProcJudDJ.Size = New System.Drawing.Size(151, 20)
        Me.txtnrProcJudDJ.TabIndex = 47
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(7, 67)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(165, 13)
        Me.Label55.TabIndex = 45
        Me.Label55.Text = "Indicativo da origem dos recursos" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmbindOrigemRecursosDJ
        '
        Me.cmbindOrigemRecursosDJ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindOrigemRecursosDJ.DropDownWidth = 525
        Me.cmbindOrigemRecursosDJ.FormattingEnabled = True
        Me.cmbindOrigemRecursosDJ.Location = New System.Drawing.Point(10, 83)
        Me.cmbindOrigemRecursosDJ.Name = "cmbindOrigemRecursosDJ"
        Me.cmbindOrigemRecursosDJ.Size = New System.Drawing.Size(342, 21)
        Me.cmbindOrigemRecursosDJ.TabIndex = 44
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label46)
        Me.GroupBox11.Controls.Add(Me.txtqtdMesesRRA)
        Me.GroupBox11.Controls.Add(Me.Label45)
        Me.GroupBox11.Controls.Add(Me.GroupBox13)
        Me.GroupBox11.Controls.Add(Me.txtnatRRA)
        Me.GroupBox11.Controls.Add(Me.GroupBox12)
        Me.GroupBox11.Controls.Add(Me.Label44)
        Me.GroupBox11.Controls.Add(Me.txtcodSuspRRA)
        Me.GroupBox11.Controls.Add(Me.Label43)
        Me.GroupBox11.Controls.Add(Me.txtnrProcRRA)
        Me.GroupBox11.Controls.Add(Me.Label42)
        Me.GroupBox11.Controls.Add(Me.cmbtpProcRRA)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(756, 217)
        Me.GroupBox11.TabIndex = 38
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Rendimentos Recebidos Acumuladamente"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(276, 121)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(110, 13)
        Me.Label46.TabIndex = 53
        Me.Label46.Text = "Quantidade de meses" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtqtdMesesRRA
        '
        Me.txtqtdMesesRRA.Location = New System.Drawing.Point(279, 137)
        Me.txtqtdMesesRRA.Name = "txtqtdMesesRRA"
        Me.txtqtdMesesRRA.Size = New System.Drawing.Size(33, 20)
        Me.txtqtdMesesRRA.TabIndex = 52
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(7, 121)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(262, 13)
        Me.Label45.TabIndex = 50
        Me.Label45.Text = "Natureza do Rendimento Recebido Acumuladamente " & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label50)
        Me.GroupBox13.Controls.Add(Me.txtvlrAdvogadoCJ)
        Me.GroupBox13.Controls.Add(Me.sssss)
        Me.GroupBox13.Controls.Add(Me.txtnrInscAdvogadoCJ)
        Me.GroupBox13.Controls.Add(Me.Label49)
        Me.GroupBox13.Controls.Add(Me.cmbtpInscAdvogadoCJ)
        Me.GroupBox13.Location = New System.Drawing.Point(412, 88)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(338, 118)
        Me.GroupBox13.TabIndex = 40
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Identificação do Advogado"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(7, 71)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(172, 13)
        Me.Label50.TabIndex = 52
        Me.Label50.Text = "Valor da despesa com o advogado"
        '
        'txtvlrAdvogadoCJ
        '
        Me.txtvlrAdvogadoCJ.Location = New System.Drawing.Point(10, 87)
        Me.txtvlrAdvogadoCJ.Name = "txtvlrAdvogadoCJ"
        Me.txtvlrAdvogadoCJ.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrAdvogadoCJ.TabIndex = 53
        '
        'sssss
        '
        Me.sssss.AutoSize = True
        Me.sssss.Location = New System.Drawing.Point(174, 20)
        Me.sssss.Name = "sssss"
        Me.sssss.Size = New System.Drawing.Size(104, 13)
        Me.sssss.TabIndex = 50
        Me.sssss.Text = "Número de inscrição"
        '
        'txtnrInscAdvogadoCJ
        '
        Me.txtnrInscAdvogadoCJ.Location = New System.Drawing.Point(177, 36)
        Me.txtnrInscAdvogadoCJ.Name = "txtnrInscAdvogadoCJ"
        Me.txtnrInscAdvogadoCJ.Size = New System.Drawing.Size(143, 20)
        Me.txtnrInscAdvogadoCJ.TabIndex = 51
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(6, 20)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(156, 13)
        Me.Label49.TabIndex = 47
        Me.Label49.Text = "Tipo de Inscrição do Advogado"
        '
        'cmbtpInscAdvogadoCJ
        '
        Me.cmbtpInscAdvogadoCJ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInscAdvogadoCJ.DropDownWidth = 126
        Me.cmbtpInscAdvogadoCJ.FormattingEnabled = True
        Me.cmbtpInscAdvogadoCJ.Location = New System.Drawing.Point(10, 36)
        Me.cmbtpInscAdvogadoCJ.Name = "cmbtpInscAdvogadoCJ"
        Me.cmbtpInscAdvogadoCJ.Size = New System.Drawing.Size(126, 21)
        Me.cmbtpInscAdvogadoCJ.TabIndex = 46
        '
        'txtnatRRA
        '
        Me.txtnatRRA.Location = New System.Drawing.Point(10, 136)
        Me.txtnatRRA.MaxLength = 50
        Me.txtnatRRA.Name = "txtnatRRA"
        Me.txtnatRRA.Size = New System.Drawing.Size(251, 20)
        Me.txtnatRRA.TabIndex = 51
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label47)
        Me.GroupBox12.Controls.Add(Me.txtvlrDespAdvogadosCJ)
        Me.GroupBox12.Controls.Add(Me.Label48)
        Me.GroupBox12.Controls.Add(Me.txtvlrDespCustasCJ)
        Me.GroupBox12.Location = New System.Drawing.Point(412, 19)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(338, 63)
        Me.GroupBox12.TabIndex = 39
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Compensação Judicial"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(186, 19)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(134, 13)
        Me.Label47.TabIndex = 44
        Me.Label47.Text = "Despesa com advogado(s)"
        '
        'txtvlrDespAdvogadosCJ
        '
        Me.txtvlrDespAdvogadosCJ.Location = New System.Drawing.Point(189, 34)
        Me.txtvlrDespAdvogadosCJ.Name = "txtvlrDespAdvogadosCJ"
        Me.txtvlrDespAdvogadosCJ.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrDespAdvogadosCJ.TabIndex = 45
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(7, 18)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(146, 13)
        Me.Label48.TabIndex = 42
        Me.Label48.Text = "Despesa com custas judiciais"
        '
        'txtvlrDespCustasCJ
        '
        Me.txtvlrDespCustasCJ.Location = New System.Drawing.Point(9, 34)
        Me.txtvlrDespCustasCJ.Name = "txtvlrDespCustasCJ"
        Me.txtvlrDespCustasCJ.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrDespCustasCJ.TabIndex = 43
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(205, 55)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(107, 26)
        Me.Label44.TabIndex = 48
        Me.Label44.Text = "Código do Indicativo " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "da Suspensão"
        '
        'txtcodSuspRRA
        '
        Me.txtcodSuspRRA.Location = New System.Drawing.Point(208, 84)
        Me.txtcodSuspRRA.Name = "txtcodSuspRRA"
        Me.txtcodSuspRRA.Size = New System.Drawing.Size(53, 20)
        Me.txtcodSuspRRA.TabIndex = 49
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(7, 68)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(174, 13)
        Me.Label43.TabIndex = 46
        Me.Label43.Text = "Número do processo/requerimento " & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtnrProcRRA
        '
        Me.txtnrProcRRA.Location = New System.Drawing.Point(10, 84)
        Me.txtnrProcRRA.Name = "txtnrProcRRA"
        Me.txtnrProcRRA.Size = New System.Drawing.Size(151, 20)
        Me.txtnrProcRRA.TabIndex = 47
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(7, 18)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(89, 13)
        Me.Label42.TabIndex = 45
        Me.Label42.Text = "Tipo de processo" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmbtpProcRRA
        '
        Me.cmbtpProcRRA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpProcRRA.DropDownWidth = 126
        Me.cmbtpProcRRA.FormattingEnabled = True
        Me.cmbtpProcRRA.Location = New System.Drawing.Point(10, 34)
        Me.cmbtpProcRRA.Name = "cmbtpProcRRA"
        Me.cmbtpProcRRA.Size = New System.Drawing.Size(126, 21)
        Me.cmbtpProcRRA.TabIndex = 44
        '
        'tbpinfoProcJud
        '
        Me.tbpinfoProcJud.Controls.Add(Me.GroupBox17)
        Me.tbpinfoProcJud.Location = New System.Drawing.Point(4, 22)
        Me.tbpinfoProcJud.Name = "tbpinfoProcJud"
        Me.tbpinfoProcJud.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpinfoProcJud.Size = New System.Drawing.Size(772, 492)
        Me.tbpinfoProcJud.TabIndex = 3
        Me.tbpinfoProcJud.Text = "Informações Complementares"
        Me.tbpinfoProcJud.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.GroupBox20)
        Me.GroupBox17.Controls.Add(Me.Label65)
        Me.GroupBox17.Controls.Add(Me.GroupBox19)
        Me.GroupBox17.Controls.Add(Me.txtcnpjOrigemRecursosPJ)
        Me.GroupBox17.Controls.Add(Me.Label66)
        Me.GroupBox17.Controls.Add(Me.txtcodSuspPJ)
        Me.GroupBox17.Controls.Add(Me.Label67)
        Me.GroupBox17.Controls.Add(Me.txtnrProcJudPJ)
        Me.GroupBox17.Controls.Add(Me.Label68)
        Me.GroupBox17.Controls.Add(Me.cmbindOrigemRecursosPJ)
        Me.GroupBox17.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(756, 217)
        Me.GroupBox17.TabIndex = 42
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Demais rendimentos decorrentes de Decisão Judicial"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Label70)
        Me.GroupBox20.Controls.Add(Me.txtvlrAdvogadoPJ)
        Me.GroupBox20.Controls.Add(Me.Label71)
        Me.GroupBox20.Controls.Add(Me.txtnrInscAdvogadoPJ)
        Me.GroupBox20.Controls.Add(Me.Label72)
        Me.GroupBox20.Controls.Add(Me.cmbtpInscAdvogadoPJ)
        Me.GroupBox20.Location = New System.Drawing.Point(412, 88)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(338, 118)
        Me.GroupBox20.TabIndex = 44
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Identificação do Advogado"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(7, 71)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(172, 13)
        Me.Label70.TabIndex = 52
        Me.Label70.Text = "Valor da despesa com o advogado"
        '
        'txtvlrAdvogadoPJ
        '
        Me.txtvlrAdvogadoPJ.Location = New System.Drawing.Point(10, 87)
        Me.txtvlrAdvogadoPJ.Name = "txtvlrAdvogadoPJ"
        Me.txtvlrAdvogadoPJ.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrAdvogadoPJ.TabIndex = 53
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(174, 20)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(104, 13)
        Me.Label71.TabIndex = 50
        Me.Label71.Text = "Número de inscrição"
        '
        'txtnrInscAdvogadoPJ
        '
        Me.txtnrInscAdvogadoPJ.Location = New System.Drawing.Point(177, 36)
        Me.txtnrInscAdvogadoPJ.Name = "txtnrInscAdvogadoPJ"
        Me.txtnrInscAdvogadoPJ.Size = New System.Drawing.Size(143, 20)
        Me.txtnrInscAdvogadoPJ.TabIndex = 51
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(6, 20)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(156, 13)
        Me.Label72.TabIndex = 47
        Me.Label72.Text = "Tipo de Inscrição do Advogado"
        '
        'cmbtpInscAdvogadoPJ
        '
        Me.cmbtpInscAdvogadoPJ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInscAdvogadoPJ.DropDownWidth = 126
        Me.cmbtpInscAdvogadoPJ.FormattingEnabled = True
        Me.cmbtpInscAdvogadoPJ.Location = New System.Drawing.Point(10, 36)
        Me.cmbtpInscAdvogadoPJ.Name = "cmbtpInscAdvogadoPJ"
        Me.cmbtpInscAdvogadoPJ.Size = New System.Drawing.Size(126, 21)
        Me.cmbtpInscAdvogadoPJ.TabIndex = 46
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(7, 128)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(204, 13)
        Me.Label65.TabIndex = 50
        Me.Label65.Text = "CNPJ da empresa de origem dos recursos"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label64)
        Me.GroupBox19.Controls.Add(Me.txtvlrDespAdvogadosPJ)
        Me.GroupBox19.Controls.Add(Me.Label69)
        Me.GroupBox19.Controls.Add(Me.txtvlrDespCustasPJ)
        Me.GroupBox19.Location = New System.Drawing.Point(412, 19)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(338, 63)
        Me.GroupBox19.TabIndex = 43
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Compensação Judicial"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(186, 19)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(134, 13)
        Me.Label64.TabIndex = 44
        Me.Label64.Text = "Despesa com advogado(s)"
        '
        'txtvlrDespAdvogadosPJ
        '
        Me.txtvlrDespAdvogadosPJ.Location = New System.Drawing.Point(189, 34)
        Me.txtvlrDespAdvogadosPJ.Name = "txtvlrDespAdvogadosPJ"
        Me.txtvlrDespAdvogadosPJ.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrDespAdvogadosPJ.TabIndex = 45
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(7, 18)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(146, 13)
        Me.Label69.TabIndex = 42
        Me.Label69.Text = "Despesa com custas judiciais"
        '
        'txtvlrDespCustasPJ
        '
        Me.txtvlrDespCustasPJ.Location = New System.Drawing.Point(9, 34)
        Me.txtvlrDespCustasPJ.Name = "txtvlrDespCustasPJ"
        Me.txtvlrDespCustasPJ.Size = New System.Drawing.Size(80, 20)
        Me.txtvlrDespCustasPJ.TabIndex = 43
        '
        'txtcnpjOrigemRecursosPJ
        '
        Me.txtcnpjOrigemRecursosPJ.Location = New System.Drawing.Point(10, 144)
        Me.txtcnpjOrigemRecursosPJ.Name = "txtcnpjOrigemRecursosPJ"
        Me.txtcnpjOrigemRecursosPJ.Size = New System.Drawing.Size(151, 20)
        Me.txtcnpjOrigemRecursosPJ.TabIndex = 51
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(199, 22)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(175, 13)
        Me.Label66.TabIndex = 48
        Me.Label66.Text = "Código do Indicativo da Suspensão"
        '
        'txtcodSuspPJ
        '
        Me.txtcodSuspPJ.Location = New System.Drawing.Point(202, 38)
        Me.txtcodSuspPJ.Name = "txtcodSuspPJ"
        Me.txtcodSuspPJ.Size = New System.Drawing.Size(53, 20)
        Me.txtcodSuspPJ.TabIndex = 49
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(7, 22)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(140, 13)
        Me.Label67.TabIndex = 46
        Me.Label67.Text = "Número do processo judicial"
        '
        'txtnrProcJudPJ
        '
        Me.txtnrProcJudPJ.Location = New System.Drawing.Point(10, 38)
        Me.txtnrProcJudPJ.Name = "txtnrProcJudPJ"
        Me.txtnrProcJudPJ.Size = New System.Drawing.Size(151, 20)
        Me.txtnrProcJudPJ.TabIndex = 47
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(7, 71)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(165, 13)
        Me.Label68.TabIndex = 45
        Me.Label68.Text = "Indicativo da origem dos recursos" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmbindOrigemRecursosPJ
        '
        Me.cmbindOrigemRecursosPJ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindOrigemRecursosPJ.DropDownWidth = 525
        Me.cmbindOrigemRecursosPJ.FormattingEnabled = True
        Me.cmbindOrigemRecursosPJ.Location = New System.Drawing.Point(10, 87)
        Me.cmbindOrigemRecursosPJ.Name = "cmbindOrigemRecursosPJ"
        Me.cmbindOrigemRecursosPJ.Size = New System.Drawing.Size(342, 21)
        Me.cmbindOrigemRecursosPJ.TabIndex = 44
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(1, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(777, 131)
        Me.DataGridView1.TabIndex = 34
        '
        'dtpGeracao
        '
        Me.dtpGeracao.CustomFormat = "MM/yyyy"
        Me.dtpGeracao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeracao.Location = New System.Drawing.Point(178, 3)
        Me.dtpGeracao.Name = "dtpGeracao"
        Me.dtpGeracao.ShowUpDown = True
        Me.dtpGeracao.Size = New System.Drawing.Size(66, 20)
        Me.dtpGeracao.TabIndex = 35
        Me.dtpGeracao.Value = New Date(2018, 4, 5, 15, 57, 30, 0)
        '
        'R2070
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 683)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpGeracao)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "R2070"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "R-2070 - Retenções na Fonte - IR, CSLL, Cofins, PIS/PASEP"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dtgRelatorios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInfoContrib.ResumeLayout(False)
        Me.grpInfoContrib.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.pnlinfoResidExt.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ccccc.ResumeLayout(False)
        Me.ccccc.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.pnlPF.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.pnlpgtoResidExt.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.pnlPJ.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.tbpinfoRRA.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.txtqtdMesesRRA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.tbpinfoProcJud.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
