<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R2060
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluirReg = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGerar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviar = New System.Windows.Forms.ToolStripButton()
        Me.dtpperApur = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtvlrCPRBSuspTotal = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtvlrCPApurTotal = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtvlrRecBrutaTotal = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbtpInscEstab = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtnrInscEstab = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnAjustes = New System.Windows.Forms.Button()
        Me.btnNovoCodAtividade = New System.Windows.Forms.Button()
        Me.btnExcluirCodAtividade = New System.Windows.Forms.Button()
        Me.btnSalvarAlteracoes = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.txtvlrCPRBapur = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtvlrBcCPRB = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtvlrRecBrutaAtiv = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtvlrAdicRecBruta = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtvlrExcRecBruta = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtcodAtivEcon = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbtpProc = New System.Windows.Forms.ComboBox()
        Me.btnNovoProcesso = New System.Windows.Forms.Button()
        Me.btnExcluirProcesso = New System.Windows.Forms.Button()
        Me.btnSalvarProcessos = New System.Windows.Forms.Button()
        Me.txtbox = New System.Windows.Forms.Label()
        Me.dtgProcessos = New System.Windows.Forms.DataGridView()
        Me.txtvlrCPRBSusp = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtnrProc = New System.Windows.Forms.TextBox()
        Me.txtcodSusp = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.dtpGeracao = New System.Windows.Forms.DateTimePicker()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpInfoContrib.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.dtgProcessos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnNovo, Me.ToolStripSeparator2, Me.btnExcluirReg, Me.ToolStripSeparator5, Me.btnGerar, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.ToolStripTextBox1, Me.btnRefresh, Me.ToolStripSeparator4, Me.btnEnviar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(911, 25)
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluirReg
        '
        Me.btnExcluirReg.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirReg.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirReg.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirReg.Name = "btnExcluirReg"
        Me.btnExcluirReg.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirReg.Text = "Excluir"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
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
        'btnEnviar
        '
        Me.btnEnviar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEnviar.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnEnviar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(23, 22)
        Me.btnEnviar.Text = "Enviar registros selecionados"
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
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(897, 79)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações do ambiente"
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
        'grpInfoContrib
        '
        Me.grpInfoContrib.Controls.Add(Me.Label6)
        Me.grpInfoContrib.Controls.Add(Me.Label5)
        Me.grpInfoContrib.Controls.Add(Me.txttpInsc)
        Me.grpInfoContrib.Controls.Add(Me.txtnrInsc)
        Me.grpInfoContrib.Location = New System.Drawing.Point(3, 91)
        Me.grpInfoContrib.Name = "grpInfoContrib"
        Me.grpInfoContrib.Size = New System.Drawing.Size(897, 64)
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
        Me.GroupBox2.Location = New System.Drawing.Point(3, 161)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(897, 122)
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(0, 210)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(911, 383)
        Me.TabControl1.TabIndex = 32
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.grpInfoContrib)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(903, 357)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Informações Gerais"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(903, 357)
        Me.TabPage2.TabIndex = 4
        Me.TabPage2.Text = "Informação da contribuição previdenciária sobre a receita bruta"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtvlrCPRBSuspTotal)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.txtvlrCPApurTotal)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtvlrRecBrutaTotal)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.cmbtpInscEstab)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtnrInscEstab)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(897, 254)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Estabelecimento"
        '
        'txtvlrCPRBSuspTotal
        '
        Me.txtvlrCPRBSuspTotal.Location = New System.Drawing.Point(17, 219)
        Me.txtvlrCPRBSuspTotal.Name = "txtvlrCPRBSuspTotal"
        Me.txtvlrCPRBSuspTotal.Size = New System.Drawing.Size(141, 20)
        Me.txtvlrCPRBSuspTotal.TabIndex = 26
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 203)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(398, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Valor da contribuição previdenciária sobre receita bruta com exigibilidade suspen" & _
    "sa"
        '
        'txtvlrCPApurTotal
        '
        Me.txtvlrCPApurTotal.Location = New System.Drawing.Point(17, 159)
        Me.txtvlrCPApurTotal.Name = "txtvlrCPApurTotal"
        Me.txtvlrCPApurTotal.Size = New System.Drawing.Size(141, 20)
        Me.txtvlrCPApurTotal.TabIndex = 24
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 143)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(290, 13)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "Valor total da contribuição previdenciária sobre receita bruta"
        '
        'txtvlrRecBrutaTotal
        '
        Me.txtvlrRecBrutaTotal.Location = New System.Drawing.Point(17, 98)
        Me.txtvlrRecBrutaTotal.Name = "txtvlrRecBrutaTotal"
        Me.txtvlrRecBrutaTotal.Size = New System.Drawing.Size(141, 20)
        Me.txtvlrRecBrutaTotal.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(281, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Valor da receita bruta total do estabelecimento no período"
        '
        'cmbtpInscEstab
        '
        Me.cmbtpInscEstab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInscEstab.DropDownWidth = 85
        Me.cmbtpInscEstab.FormattingEnabled = True
        Me.cmbtpInscEstab.Location = New System.Drawing.Point(17, 43)
        Me.cmbtpInscEstab.Name = "cmbtpInscEstab"
        Me.cmbtpInscEstab.Size = New System.Drawing.Size(85, 21)
        Me.cmbtpInscEstab.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(158, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(199, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Número de inscrição do estabelecimento"
        '
        'txtnrInscEstab
        '
        Me.txtnrInscEstab.Location = New System.Drawing.Point(161, 43)
        Me.txtnrInscEstab.MaxLength = 14
        Me.txtnrInscEstab.Name = "txtnrInscEstab"
        Me.txtnrInscEstab.Size = New System.Drawing.Size(152, 20)
        Me.txtnrInscEstab.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Tipo de inscrição"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(903, 357)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Valor total da receita por código de atividade econômica"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnAjustes)
        Me.GroupBox4.Controls.Add(Me.btnNovoCodAtividade)
        Me.GroupBox4.Controls.Add(Me.btnExcluirCodAtividade)
        Me.GroupBox4.Controls.Add(Me.btnSalvarAlteracoes)
        Me.GroupBox4.Controls.Add(Me.DataGridView2)
        Me.GroupBox4.Controls.Add(Me.txtvlrCPRBapur)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.txtvlrBcCPRB)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.txtvlrRecBrutaAtiv)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.txtvlrAdicRecBruta)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.txtvlrExcRecBruta)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.txtcodAtivEcon)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(887, 342)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Valor total da receita por código de atividade econômica"
        '
        'btnAjustes
        '
        Me.btnAjustes.Image = My.Resources.Resources.EditTableHS
        Me.btnAjustes.Location = New System.Drawing.Point(856, 311)
        Me.btnAjustes.Name = "btnAjustes"
        Me.btnAjustes.Size = New System.Drawing.Size(25, 25)
        Me.btnAjustes.TabIndex = 67
        Me.btnAjustes.UseVisualStyleBackColor = True
        Me.btnAjustes.Visible = False
        '
        'btnNovoCodAtividade
        '
        Me.btnNovoCodAtividade.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoCodAtividade.Location = New System.Drawing.Point(794, 123)
        Me.btnNovoCodAtividade.Name = "btnNovoCodAtividade"
        Me.btnNovoCodAtividade.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoCodAtividade.TabIndex = 66
        Me.btnNovoCodAtividade.UseVisualStyleBackColor = True
        '
        'btnExcluirCodAtividade
        '
        Me.btnExcluirCodAtividade.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirCodAtividade.Location = New System.Drawing.Point(856, 123)
        Me.btnExcluirCodAtividade.Name = "btnExcluirCodAtividade"
        Me.btnExcluirCodAtividade.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirCodAtividade.TabIndex = 65
        Me.btnExcluirCodAtividade.UseVisualStyleBackColor = True
        '
        'btnSalvarAlteracoes
        '
        Me.btnSalvarAlteracoes.Image = My.Resources.Resources.saveHS
        Me.btnSalvarAlteracoes.Location = New System.Drawing.Point(825, 123)
        Me.btnSalvarAlteracoes.Name = "btnSalvarAlteracoes"
        Me.btnSalvarAlteracoes.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarAlteracoes.TabIndex = 64
        Me.btnSalvarAlteracoes.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(4, 154)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(879, 151)
        Me.DataGridView2.TabIndex = 49
        '
        'txtvlrCPRBapur
        '
        Me.txtvlrCPRBapur.Location = New System.Drawing.Point(262, 105)
        Me.txtvlrCPRBapur.Name = "txtvlrCPRBapur"
        Me.txtvlrCPRBapur.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrCPRBapur.TabIndex = 48
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(259, 89)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(161, 13)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "Valor contribuição previdenciária"
        '
        'txtvlrBcCPRB
        '
        Me.txtvlrBcCPRB.Location = New System.Drawing.Point(17, 105)
        Me.txtvlrBcCPRB.Name = "txtvlrBcCPRB"
        Me.txtvlrBcCPRB.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrBcCPRB.TabIndex = 46
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(14, 89)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(200, 13)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "Valor da base de cálculo da contribuição"
        '
        'txtvlrRecBrutaAtiv
        '
        Me.txtvlrRecBrutaAtiv.Location = New System.Drawing.Point(262, 43)
        Me.txtvlrRecBrutaAtiv.Name = "txtvlrRecBrutaAtiv"
        Me.txtvlrRecBrutaAtiv.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrRecBrutaAtiv.TabIndex = 44
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(259, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 13)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "Valor total da receita"
        '
        'txtvlrAdicRecBruta
        '
        Me.txtvlrAdicRecBruta.Location = New System.Drawing.Point(654, 43)
        Me.txtvlrAdicRecBruta.Name = "txtvlrAdicRecBruta"
        Me.txtvlrAdicRecBruta.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrAdicRecBruta.TabIndex = 42
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(651, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 13)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Valor total das adições"
        '
        'txtvlrExcRecBruta
        '
        Me.txtvlrExcRecBruta.Location = New System.Drawing.Point(450, 43)
        Me.txtvlrExcRecBruta.Name = "txtvlrExcRecBruta"
        Me.txtvlrExcRecBruta.Size = New System.Drawing.Size(95, 20)
        Me.txtvlrExcRecBruta.TabIndex = 40
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(447, 27)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(124, 13)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "Valor total das exclusões"
        '
        'txtcodAtivEcon
        '
        Me.txtcodAtivEcon.Location = New System.Drawing.Point(17, 43)
        Me.txtcodAtivEcon.MaxLength = 8
        Me.txtcodAtivEcon.Name = "txtcodAtivEcon"
        Me.txtcodAtivEcon.Size = New System.Drawing.Size(101, 20)
        Me.txtcodAtivEcon.TabIndex = 38
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(147, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Código indicador da atividade"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(903, 357)
        Me.TabPage3.TabIndex = 6
        Me.TabPage3.Text = "Informações de processo judicial"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.cmbtpProc)
        Me.GroupBox6.Controls.Add(Me.btnNovoProcesso)
        Me.GroupBox6.Controls.Add(Me.btnExcluirProcesso)
        Me.GroupBox6.Controls.Add(Me.btnSalvarProcessos)
        Me.GroupBox6.Controls.Add(Me.txtbox)
        Me.GroupBox6.Controls.Add(Me.dtgProcessos)
        Me.GroupBox6.Controls.Add(Me.txtvlrCPRBSusp)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.txtnrProc)
        Me.GroupBox6.Controls.Add(Me.txtcodSusp)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(898, 344)
        Me.GroupBox6.TabIndex = 63
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Informações de processo judicial"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 13)
        Me.Label18.TabIndex = 68
        Me.Label18.Text = "Tipo do arquivo"
        '
        'cmbtpProc
        '
        Me.cmbtpProc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpProc.DropDownWidth = 130
        Me.cmbtpProc.FormattingEnabled = True
        Me.cmbtpProc.Location = New System.Drawing.Point(17, 43)
        Me.cmbtpProc.Name = "cmbtpProc"
        Me.cmbtpProc.Size = New System.Drawing.Size(155, 21)
        Me.cmbtpProc.TabIndex = 67
        '
        'btnNovoProcesso
        '
        Me.btnNovoProcesso.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoProcesso.Location = New System.Drawing.Point(399, 170)
        Me.btnNovoProcesso.Name = "btnNovoProcesso"
        Me.btnNovoProcesso.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoProcesso.TabIndex = 66
        Me.btnNovoProcesso.UseVisualStyleBackColor = True
        '
        'btnExcluirProcesso
        '
        Me.btnExcluirProcesso.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirProcesso.Location = New System.Drawing.Point(399, 231)
        Me.btnExcluirProcesso.Name = "btnExcluirProcesso"
        Me.btnExcluirProcesso.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirProcesso.TabIndex = 65
        Me.btnExcluirProcesso.UseVisualStyleBackColor = True
        '
        'btnSalvarProcessos
        '
        Me.btnSalvarProcessos.Image = My.Resources.Resources.saveHS
        Me.btnSalvarProcessos.Location = New System.Drawing.Point(399, 200)
        Me.btnSalvarProcessos.Name = "btnSalvarProcessos"
        Me.btnSalvarProcessos.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarProcessos.TabIndex = 64
        Me.btnSalvarProcessos.UseVisualStyleBackColor = True
        '
        'txtbox
        '
        Me.txtbox.AutoSize = True
        Me.txtbox.Location = New System.Drawing.Point(216, 27)
        Me.txtbox.Name = "txtbox"
        Me.txtbox.Size = New System.Drawing.Size(105, 13)
        Me.txtbox.TabIndex = 14
        Me.txtbox.Text = "Número do processo"
        '
        'dtgProcessos
        '
        Me.dtgProcessos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgProcessos.Location = New System.Drawing.Point(430, 19)
        Me.dtgProcessos.Name = "dtgProcessos"
        Me.dtgProcessos.Size = New System.Drawing.Size(452, 237)
        Me.dtgProcessos.TabIndex = 60
        '
        'txtvlrCPRBSusp
        '
        Me.txtvlrCPRBSusp.Location = New System.Drawing.Point(17, 161)
        Me.txtvlrCPRBSusp.Name = "txtvlrCPRBSusp"
        Me.txtvlrCPRBSusp.Size = New System.Drawing.Size(102, 20)
        Me.txtvlrCPRBSusp.TabIndex = 55
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 144)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(176, 13)
        Me.Label22.TabIndex = 54
        Me.Label22.Text = "Valor da contribuição previdenciária"
        '
        'txtnrProc
        '
        Me.txtnrProc.Location = New System.Drawing.Point(219, 44)
        Me.txtnrProc.MaxLength = 21
        Me.txtnrProc.Name = "txtnrProc"
        Me.txtnrProc.Size = New System.Drawing.Size(182, 20)
        Me.txtnrProc.TabIndex = 12
        '
        'txtcodSusp
        '
        Me.txtcodSusp.Location = New System.Drawing.Point(17, 105)
        Me.txtcodSusp.MaxLength = 14
        Me.txtcodSusp.Name = "txtcodSusp"
        Me.txtcodSusp.Size = New System.Drawing.Size(118, 20)
        Me.txtcodSusp.TabIndex = 13
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(14, 89)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(172, 13)
        Me.Label25.TabIndex = 15
        Me.Label25.Text = "Código do indicativo da suspensão"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(909, 176)
        Me.DataGridView1.TabIndex = 33
        '
        'dtpGeracao
        '
        Me.dtpGeracao.CustomFormat = "MM/yyyy"
        Me.dtpGeracao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeracao.Location = New System.Drawing.Point(207, 3)
        Me.dtpGeracao.Name = "dtpGeracao"
        Me.dtpGeracao.ShowUpDown = True
        Me.dtpGeracao.Size = New System.Drawing.Size(66, 20)
        Me.dtpGeracao.TabIndex = 34
        '
        'R2060
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(911, 594)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpGeracao)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "R2060"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "R-2060 - Contribuição Previdenciária sobre a Receita Bruta - CPRB"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpInfoContrib.ResumeLayout(False)
        Me.grpInfoContrib.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.dtgProcessos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnGerar As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpperApur As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpInfoContrib As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txttpInsc As System.Windows.Forms.TextBox
    Friend WithEvents txtnrInsc As System.Windows.Forms.TextBox
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbIndRetif As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtnrRecibo As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpGeracao As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnEnviar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbtpInscEstab As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtnrInscEstab As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtvlrCPApurTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtvlrRecBrutaTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtvlrCPRBSuspTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents txtvlrCPRBapur As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtvlrBcCPRB As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtvlrRecBrutaAtiv As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtvlrAdicRecBruta As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtvlrExcRecBruta As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtcodAtivEcon As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnNovoCodAtividade As System.Windows.Forms.Button
    Friend WithEvents btnExcluirCodAtividade As System.Windows.Forms.Button
    Friend WithEvents btnSalvarAlteracoes As System.Windows.Forms.Button
    Friend WithEvents btnAjustes As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtbox As System.Windows.Forms.Label
    Friend WithEvents dtgProcessos As System.Windows.Forms.DataGridView
    Friend WithEvents txtvlrCPRBSusp As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtnrProc As System.Windows.Forms.TextBox
    Friend WithEvents txtcodSusp As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnNovoProcesso As System.Windows.Forms.Button
    Friend WithEvents btnExcluirProcesso As System.Windows.Forms.Button
    Friend WithEvents btnSalvarProcessos As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbtpProc As System.Windows.Forms.ComboBox
    Friend WithEvents btnExcluirReg As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
End Class
