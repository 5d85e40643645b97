Partial Class frmDarfPisCofins
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDarfPisCofins))
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnImprimir = New System.Windows.Forms.ToolStripMenuItem
        Me.BtnVizualizarDarfs = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuVisualizarMensagem = New System.Windows.Forms.ToolStripMenuItem
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.TabControlPisCofins = New System.Windows.Forms.TabControl
        Me.tabPis = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtCodigoBarraPIS = New System.Windows.Forms.RichTextBox
        Me.txtBloco4PIS = New System.Windows.Forms.TextBox
        Me.txtBloco3PIS = New System.Windows.Forms.TextBox
        Me.txtBloco2PIS = New System.Windows.Forms.TextBox
        Me.txtBloco1PIS = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtValorJurosPIS = New System.Windows.Forms.TextBox
        Me.txtValorMultaPIS = New System.Windows.Forms.TextBox
        Me.lblValorTotalPis = New System.Windows.Forms.Label
        Me.lblValorPis = New System.Windows.Forms.Label
        Me.lblCPFCNPJPIS = New System.Windows.Forms.Label
        Me.lblCompetenciaPIS = New System.Windows.Forms.Label
        Me.lblNomeTelefonePIS = New System.Windows.Forms.Label
        Me.lblCodReceitaPIS = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.lblDataVencimentoPIS = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.txtOberservacoesPis = New System.Windows.Forms.TextBox
        Me.PictureBox29 = New System.Windows.Forms.PictureBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.tabCofins = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtCodigoBarraCOFINS = New System.Windows.Forms.RichTextBox
        Me.txtBloco4COFINS = New System.Windows.Forms.TextBox
        Me.txtBloco3COFINS = New System.Windows.Forms.TextBox
        Me.txtBloco2COFINS = New System.Windows.Forms.TextBox
        Me.txtBloco1COFINS = New System.Windows.Forms.TextBox
        Me.GbDadosEmpresa = New System.Windows.Forms.GroupBox
        Me.lblNomeTelefoneCOFINS = New System.Windows.Forms.Label
        Me.txtValorJurosCOFINS = New System.Windows.Forms.TextBox
        Me.txtValorMultaCOFINS = New System.Windows.Forms.TextBox
        Me.lblValorTotalCOFINS = New System.Windows.Forms.Label
        Me.lblValorCofins = New System.Windows.Forms.Label
        Me.lblCPFCNPJCOFINS = New System.Windows.Forms.Label
        Me.lblCompetenciaCOFINS = New System.Windows.Forms.Label
        Me.lblCodReceitaCOFINS = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl01 = New System.Windows.Forms.Label
        Me.lbl12 = New System.Windows.Forms.Label
        Me.lbl13 = New System.Windows.Forms.Label
        Me.lbl11Desc = New System.Windows.Forms.Label
        Me.lbl11 = New System.Windows.Forms.Label
        Me.lbl10Desc = New System.Windows.Forms.Label
        Me.lbl10 = New System.Windows.Forms.Label
        Me.lbl09Desc = New System.Windows.Forms.Label
        Me.lbl09 = New System.Windows.Forms.Label
        Me.lbl08Desc = New System.Windows.Forms.Label
        Me.lbl08 = New System.Windows.Forms.Label
        Me.lbl07Desc = New System.Windows.Forms.Label
        Me.lbl07 = New System.Windows.Forms.Label
        Me.lbl06Desc = New System.Windows.Forms.Label
        Me.lbl06 = New System.Windows.Forms.Label
        Me.lbl05Desc = New System.Windows.Forms.Label
        Me.lbl05 = New System.Windows.Forms.Label
        Me.lbl04Desc = New System.Windows.Forms.Label
        Me.lbl04 = New System.Windows.Forms.Label
        Me.lbl03Desc = New System.Windows.Forms.Label
        Me.lbl03 = New System.Windows.Forms.Label
        Me.lbl02Desc = New System.Windows.Forms.Label
        Me.lbl02 = New System.Windows.Forms.Label
        Me.txt24 = New System.Windows.Forms.TextBox
        Me.txt23 = New System.Windows.Forms.TextBox
        Me.txt22 = New System.Windows.Forms.TextBox
        Me.txt21 = New System.Windows.Forms.TextBox
        Me.txt20 = New System.Windows.Forms.TextBox
        Me.txt19 = New System.Windows.Forms.TextBox
        Me.txt18 = New System.Windows.Forms.TextBox
        Me.txt17 = New System.Windows.Forms.TextBox
        Me.txt15 = New System.Windows.Forms.TextBox
        Me.lblDataVencimentoCOFINS = New System.Windows.Forms.TextBox
        Me.txt13 = New System.Windows.Forms.TextBox
        Me.txt12 = New System.Windows.Forms.TextBox
        Me.txt11 = New System.Windows.Forms.TextBox
        Me.txt10 = New System.Windows.Forms.TextBox
        Me.txt9 = New System.Windows.Forms.TextBox
        Me.txt8 = New System.Windows.Forms.TextBox
        Me.txt7 = New System.Windows.Forms.TextBox
        Me.txt6 = New System.Windows.Forms.TextBox
        Me.txt5 = New System.Windows.Forms.TextBox
        Me.txt4 = New System.Windows.Forms.TextBox
        Me.txtOberservacoesCofins = New System.Windows.Forms.TextBox
        Me.Pctb1 = New System.Windows.Forms.PictureBox
        Me.lbl4 = New System.Windows.Forms.Label
        Me.lbl3 = New System.Windows.Forms.Label
        Me.lbl2 = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.txt1 = New System.Windows.Forms.TextBox
        Me.txt2 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.PictureBox18 = New System.Windows.Forms.PictureBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.PictureBox19 = New System.Windows.Forms.PictureBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label59 = New System.Windows.Forms.Label
        Me.ToolBar1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabControlPisCofins.SuspendLayout()
        Me.tabPis.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCofins.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GbDadosEmpresa.SuspendLayout()
        CType(Me.Pctb1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnRefresh, Me.btnOpcoes, Me.ToolStripSeparator4, Me.ToolStripLabel1})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(885, 25)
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
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Atualizar"
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImprimir, Me.BtnVizualizarDarfs})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        '
        'btnImprimir
        '
        Me.btnImprimir.Image = My.Resources.Resources.PrintHS
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(208, 22)
        Me.btnImprimir.Text = "Imprimir DARF"
        '
        'BtnVizualizarDarfs
        '
        Me.BtnVizualizarDarfs.Name = "BtnVizualizarDarfs"
        Me.BtnVizualizarDarfs.Size = New System.Drawing.Size(208, 22)
        Me.BtnVizualizarDarfs.Text = "Vizualizar Detalhes DARFs"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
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
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(188, 1)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 186
        Me.dtpCompetencia.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'TabControlPisCofins
        '
        Me.TabControlPisCofins.Controls.Add(Me.tabPis)
        Me.TabControlPisCofins.Controls.Add(Me.tabCofins)
        Me.TabControlPisCofins.Location = New System.Drawing.Point(14, 27)
        Me.TabControlPisCofins.Name = "TabControlPisCofins"
        Me.TabControlPisCofins.SelectedIndex = 0
        Me.TabControlPisCofins.Size = New System.Drawing.Size(859, 552)
        Me.TabControlPisCofins.TabIndex = 188
        '
        'tabPis
        '
        Me.tabPis.Controls.Add(Me.LinkLabel1)
        Me.tabPis.Controls.Add(Me.Label58)
        Me.tabPis.Controls.Add(Me.GroupBox3)
        Me.tabPis.Controls.Add(Me.GroupBox2)
        Me.tabPis.Location = New System.Drawing.Point(4, 22)
        Me.tabPis.Name = "tabPis"
        Me.tabPis.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPis.Size = New System.Drawing.Size(851, 526)
        Me.tabPis.TabIndex = 0
        Me.tabPis.Text = "PIS"
        Me.tabPis.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtCodigoBarraPIS)
        Me.GroupBox3.Controls.Add(Me.txtBloco4PIS)
        Me.GroupBox3.Controls.Add(Me.txtBloco3PIS)
        Me.GroupBox3.Controls.Add(Me.txtBloco2PIS)
        Me.GroupBox3.Controls.Add(Me.txtBloco1PIS)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 455)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(823, 53)
        Me.GroupBox3.TabIndex = 195
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Campos Ocultos - 29/01/2021 - Chamado 45973  Segundo a Base Legal: Instrução Nor" & _
            "matica SRF nº 96 de 27/11/2001. "
        Me.GroupBox3.Visible = False
        '
        'txtCodigoBarraPIS
        '
        Me.txtCodigoBarraPIS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodigoBarraPIS.Font = New System.Drawing.Font("Ebrima", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoBarraPIS.Location = New System.Drawing.Point(9, 48)
        Me.txtCodigoBarraPIS.Name = "txtCodigoBarraPIS"
        Me.txtCodigoBarraPIS.Size = New System.Drawing.Size(598, 67)
        Me.txtCodigoBarraPIS.TabIndex = 199
        Me.txtCodigoBarraPIS.Text = ""
        '
        'txtBloco4PIS
        '
        Me.txtBloco4PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloco4PIS.Location = New System.Drawing.Point(366, 19)
        Me.txtBloco4PIS.MaxLength = 4
        Me.txtBloco4PIS.Name = "txtBloco4PIS"
        Me.txtBloco4PIS.Size = New System.Drawing.Size(113, 23)
        Me.txtBloco4PIS.TabIndex = 198
        Me.txtBloco4PIS.Text = "99999999999-X"
        '
        'txtBloco3PIS
        '
        Me.txtBloco3PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloco3PIS.Location = New System.Drawing.Point(247, 19)
        Me.txtBloco3PIS.MaxLength = 4
        Me.txtBloco3PIS.Name = "txtBloco3PIS"
        Me.txtBloco3PIS.Size = New System.Drawing.Size(113, 23)
        Me.txtBloco3PIS.TabIndex = 197
        Me.txtBloco3PIS.Text = "99999999999-X"
        '
        'txtBloco2PIS
        '
        Me.txtBloco2PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloco2PIS.Location = New System.Drawing.Point(128, 19)
        Me.txtBloco2PIS.MaxLength = 4
        Me.txtBloco2PIS.Name = "txtBloco2PIS"
        Me.txtBloco2PIS.Size = New System.Drawing.Size(113, 23)
        Me.txtBloco2PIS.TabIndex = 196
        Me.txtBloco2PIS.Text = "99999999999-X"
        '
        'txtBloco1PIS
        '
        Me.txtBloco1PIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloco1PIS.Location = New System.Drawing.Point(9, 19)
        Me.txtBloco1PIS.MaxLength = 4
        Me.txtBloco1PIS.Name = "txtBloco1PIS"
        Me.txtBloco1PIS.Size = New System.Drawing.Size(113, 23)
        Me.txtBloco1PIS.TabIndex = 195
        Me.txtBloco1PIS.Text = "99999999999-X"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox2.Controls.Add(Me.txtValorJurosPIS)
        Me.GroupBox2.Controls.Add(Me.txtValorMultaPIS)
        Me.GroupBox2.Controls.Add(Me.lblValorTotalPis)
        Me.GroupBox2.Controls.Add(Me.lblValorPis)
        Me.GroupBox2.Controls.Add(Me.lblCPFCNPJPIS)
        Me.GroupBox2.Controls.Add(Me.lblCompetenciaPIS)
        Me.GroupBox2.Controls.Add(Me.lblNomeTelefonePIS)
        Me.GroupBox2.Controls.Add(Me.lblCodReceitaPIS)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.Label49)
        Me.GroupBox2.Controls.Add(Me.Label50)
        Me.GroupBox2.Controls.Add(Me.Label51)
        Me.GroupBox2.Controls.Add(Me.Label52)
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Controls.Add(Me.TextBox24)
        Me.GroupBox2.Controls.Add(Me.TextBox25)
        Me.GroupBox2.Controls.Add(Me.TextBox26)
        Me.GroupBox2.Controls.Add(Me.TextBox27)
        Me.GroupBox2.Controls.Add(Me.TextBox28)
        Me.GroupBox2.Controls.Add(Me.TextBox29)
        Me.GroupBox2.Controls.Add(Me.TextBox30)
        Me.GroupBox2.Controls.Add(Me.TextBox31)
        Me.GroupBox2.Controls.Add(Me.TextBox32)
        Me.GroupBox2.Controls.Add(Me.lblDataVencimentoPIS)
        Me.GroupBox2.Controls.Add(Me.TextBox34)
        Me.GroupBox2.Controls.Add(Me.TextBox35)
        Me.GroupBox2.Controls.Add(Me.TextBox36)
        Me.GroupBox2.Controls.Add(Me.TextBox37)
        Me.GroupBox2.Controls.Add(Me.TextBox38)
        Me.GroupBox2.Controls.Add(Me.TextBox39)
        Me.GroupBox2.Controls.Add(Me.TextBox40)
        Me.GroupBox2.Controls.Add(Me.TextBox41)
        Me.GroupBox2.Controls.Add(Me.TextBox42)
        Me.GroupBox2.Controls.Add(Me.TextBox43)
        Me.GroupBox2.Controls.Add(Me.txtOberservacoesPis)
        Me.GroupBox2.Controls.Add(Me.PictureBox29)
        Me.GroupBox2.Controls.Add(Me.Label54)
        Me.GroupBox2.Controls.Add(Me.Label55)
        Me.GroupBox2.Controls.Add(Me.Label56)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.TextBox45)
        Me.GroupBox2.Controls.Add(Me.TextBox46)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(844, 404)
        Me.GroupBox2.TabIndex = 189
        Me.GroupBox2.TabStop = False
        '
        'txtValorJurosPIS
        '
        Me.txtValorJurosPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorJurosPIS.Location = New System.Drawing.Point(610, 244)
        Me.txtValorJurosPIS.Name = "txtValorJurosPIS"
        Me.txtValorJurosPIS.Size = New System.Drawing.Size(232, 26)
        Me.txtValorJurosPIS.TabIndex = 304
        Me.txtValorJurosPIS.Text = "0.00"
        Me.txtValorJurosPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtValorMultaPIS
        '
        Me.txtValorMultaPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorMultaPIS.Location = New System.Drawing.Point(610, 212)
        Me.txtValorMultaPIS.Name = "txtValorMultaPIS"
        Me.txtValorMultaPIS.Size = New System.Drawing.Size(232, 26)
        Me.txtValorMultaPIS.TabIndex = 303
        Me.txtValorMultaPIS.Text = "0.00"
        Me.txtValorMultaPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblValorTotalPis
        '
        Me.lblValorTotalPis.AutoSize = True
        Me.lblValorTotalPis.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblValorTotalPis.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorTotalPis.Location = New System.Drawing.Point(704, 280)
        Me.lblValorTotalPis.Name = "lblValorTotalPis"
        Me.lblValorTotalPis.Size = New System.Drawing.Size(133, 20)
        Me.lblValorTotalPis.TabIndex = 302
        Me.lblValorTotalPis.Text = "lblValorTotalPis"
        Me.lblValorTotalPis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValorPis
        '
        Me.lblValorPis.AutoSize = True
        Me.lblValorPis.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblValorPis.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorPis.Location = New System.Drawing.Point(704, 179)
        Me.lblValorPis.Name = "lblValorPis"
        Me.lblValorPis.Size = New System.Drawing.Size(98, 20)
        Me.lblValorPis.TabIndex = 302
        Me.lblValorPis.Text = "lblValorPIS"
        Me.lblValorPis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCPFCNPJPIS
        '
        Me.lblCPFCNPJPIS.AutoSize = True
        Me.lblCPFCNPJPIS.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblCPFCNPJPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPFCNPJPIS.Location = New System.Drawing.Point(650, 47)
        Me.lblCPFCNPJPIS.Name = "lblCPFCNPJPIS"
        Me.lblCPFCNPJPIS.Size = New System.Drawing.Size(134, 20)
        Me.lblCPFCNPJPIS.TabIndex = 301
        Me.lblCPFCNPJPIS.Text = "lblCPFCNPJPIS"
        Me.lblCPFCNPJPIS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCompetenciaPIS
        '
        Me.lblCompetenciaPIS.AutoSize = True
        Me.lblCompetenciaPIS.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblCompetenciaPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompetenciaPIS.Location = New System.Drawing.Point(670, 15)
        Me.lblCompetenciaPIS.Name = "lblCompetenciaPIS"
        Me.lblCompetenciaPIS.Size = New System.Drawing.Size(161, 20)
        Me.lblCompetenciaPIS.TabIndex = 300
        Me.lblCompetenciaPIS.Text = "lblCompetenciaPIS"
        Me.lblCompetenciaPIS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNomeTelefonePIS
        '
        Me.lblNomeTelefonePIS.AutoSize = True
        Me.lblNomeTelefonePIS.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblNomeTelefonePIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeTelefonePIS.Location = New System.Drawing.Point(29, 167)
        Me.lblNomeTelefonePIS.Name = "lblNomeTelefonePIS"
        Me.lblNomeTelefonePIS.Size = New System.Drawing.Size(152, 16)
        Me.lblNomeTelefonePIS.TabIndex = 299
        Me.lblNomeTelefonePIS.Text = "lblNomeTelefonePIS"
        '
        'lblCodReceitaPIS
        '
        Me.lblCodReceitaPIS.AutoSize = True
        Me.lblCodReceitaPIS.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblCodReceitaPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodReceitaPIS.Location = New System.Drawing.Point(692, 80)
        Me.lblCodReceitaPIS.Name = "lblCodReceitaPIS"
        Me.lblCodReceitaPIS.Size = New System.Drawing.Size(145, 20)
        Me.lblCodReceitaPIS.TabIndex = 298
        Me.lblCodReceitaPIS.Text = "lblCodReceitaPis"
        Me.lblCodReceitaPIS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(31, 147)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(90, 11)
        Me.Label30.TabIndex = 59
        Me.Label30.Text = "NOME / TELEFONE"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(3, 145)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(32, 22)
        Me.Label31.TabIndex = 58
        Me.Label31.Text = "01"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(133, 286)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(103, 22)
        Me.Label32.TabIndex = 57
        Me.Label32.Text = "ATENÇÃO"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(13, 311)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(361, 75)
        Me.Label33.TabIndex = 56
        Me.Label33.Text = resources.GetString("Label33.Text")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(428, 311)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(241, 11)
        Me.Label34.TabIndex = 55
        Me.Label34.Text = "AUTENTICAÇÃO BANCARÍA (Somente nas 1ª e 2ª vias)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(399, 309)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(31, 22)
        Me.Label35.TabIndex = 54
        Me.Label35.Text = "11"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(428, 282)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 11)
        Me.Label36.TabIndex = 53
        Me.Label36.Text = "VALOR TOTAL"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(399, 280)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 22)
        Me.Label37.TabIndex = 51
        Me.Label37.Text = "10"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(428, 245)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(146, 22)
        Me.Label38.TabIndex = 50
        Me.Label38.Text = "VALOR DO JUROS E / OU " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MULTA ENCARGOS DL -1.025/69"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(399, 245)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(32, 22)
        Me.Label39.TabIndex = 48
        Me.Label39.Text = "09"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(428, 213)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(81, 11)
        Me.Label40.TabIndex = 47
        Me.Label40.Text = "VALOR DA MULTA"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(399, 211)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(32, 22)
        Me.Label41.TabIndex = 45
        Me.Label41.Text = "08"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(428, 181)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(104, 11)
        Me.Label42.TabIndex = 44
        Me.Label42.Text = "VALOR DO PRINCIPAL"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(399, 179)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(32, 22)
        Me.Label43.TabIndex = 42
        Me.Label43.Text = "07"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(428, 147)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(105, 11)
        Me.Label44.TabIndex = 41
        Me.Label44.Text = "DATA DE VENCIMENTO"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(399, 145)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(32, 22)
        Me.Label45.TabIndex = 39
        Me.Label45.Text = "06"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(428, 114)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(124, 11)
        Me.Label46.TabIndex = 38
        Me.Label46.Text = "NÚMERO DE REFERÊNCIA"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(399, 112)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(32, 22)
        Me.Label47.TabIndex = 36
        Me.Label47.Text = "05"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(428, 81)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(99, 11)
        Me.Label48.TabIndex = 35
        Me.Label48.Text = "CÓDIGO DA RECEITA"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(399, 79)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(32, 22)
        Me.Label49.TabIndex = 33
        Me.Label49.Text = "04"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(428, 49)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(129, 11)
        Me.Label50.TabIndex = 32
        Me.Label50.Text = "NÚMERO DO CPF OU CNPJ"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(399, 47)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(32, 22)
        Me.Label51.TabIndex = 30
        Me.Label51.Text = "03"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(428, 17)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(116, 11)
        Me.Label52.TabIndex = 29
        Me.Label52.Text = "PERÍODO DE APURAÇÃO"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(399, 15)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(32, 22)
        Me.Label53.TabIndex = 27
        Me.Label53.Text = "02"
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.Color.White
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Enabled = False
        Me.TextBox24.Location = New System.Drawing.Point(393, 306)
        Me.TextBox24.Multiline = True
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.Size = New System.Drawing.Size(451, 98)
        Me.TextBox24.TabIndex = 26
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.Color.White
        Me.TextBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox25.Enabled = False
        Me.TextBox25.Location = New System.Drawing.Point(603, 272)
        Me.TextBox25.Multiline = True
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.Size = New System.Drawing.Size(241, 36)
        Me.TextBox25.TabIndex = 25
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.Color.White
        Me.TextBox26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox26.Enabled = False
        Me.TextBox26.Location = New System.Drawing.Point(393, 272)
        Me.TextBox26.Multiline = True
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.Size = New System.Drawing.Size(211, 36)
        Me.TextBox26.TabIndex = 24
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.Color.White
        Me.TextBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox27.Location = New System.Drawing.Point(603, 239)
        Me.TextBox27.Multiline = True
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.Size = New System.Drawing.Size(241, 36)
        Me.TextBox27.TabIndex = 23
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.Color.White
        Me.TextBox28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox28.Enabled = False
        Me.TextBox28.Location = New System.Drawing.Point(393, 239)
        Me.TextBox28.Multiline = True
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.ReadOnly = True
        Me.TextBox28.Size = New System.Drawing.Size(211, 36)
        Me.TextBox28.TabIndex = 22
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.Color.White
        Me.TextBox29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox29.Enabled = False
        Me.TextBox29.Location = New System.Drawing.Point(603, 206)
        Me.TextBox29.Multiline = True
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ReadOnly = True
        Me.TextBox29.Size = New System.Drawing.Size(241, 36)
        Me.TextBox29.TabIndex = 21
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.Color.White
        Me.TextBox30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox30.Enabled = False
        Me.TextBox30.Location = New System.Drawing.Point(393, 206)
        Me.TextBox30.Multiline = True
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.ReadOnly = True
        Me.TextBox30.Size = New System.Drawing.Size(211, 36)
        Me.TextBox30.TabIndex = 20
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.Color.White
        Me.TextBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox31.Enabled = False
        Me.TextBox31.Location = New System.Drawing.Point(603, 172)
        Me.TextBox31.Multiline = True
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.ReadOnly = True
        Me.TextBox31.Size = New System.Drawing.Size(241, 36)
        Me.TextBox31.TabIndex = 19
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.Color.White
        Me.TextBox32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox32.Enabled = False
        Me.TextBox32.Location = New System.Drawing.Point(393, 172)
        Me.TextBox32.Multiline = True
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.ReadOnly = True
        Me.TextBox32.Size = New System.Drawing.Size(211, 36)
        Me.TextBox32.TabIndex = 18
        '
        'lblDataVencimentoPIS
        '
        Me.lblDataVencimentoPIS.BackColor = System.Drawing.Color.White
        Me.lblDataVencimentoPIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDataVencimentoPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblDataVencimentoPIS.Location = New System.Drawing.Point(603, 140)
        Me.lblDataVencimentoPIS.Multiline = True
        Me.lblDataVencimentoPIS.Name = "lblDataVencimentoPIS"
        Me.lblDataVencimentoPIS.Size = New System.Drawing.Size(241, 36)
        Me.lblDataVencimentoPIS.TabIndex = 17
        Me.lblDataVencimentoPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.Color.White
        Me.TextBox34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox34.Enabled = False
        Me.TextBox34.Location = New System.Drawing.Point(393, 140)
        Me.TextBox34.Multiline = True
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.ReadOnly = True
        Me.TextBox34.Size = New System.Drawing.Size(211, 36)
        Me.TextBox34.TabIndex = 16
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.Color.White
        Me.TextBox35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox35.Enabled = False
        Me.TextBox35.Location = New System.Drawing.Point(603, 106)
        Me.TextBox35.Multiline = True
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.ReadOnly = True
        Me.TextBox35.Size = New System.Drawing.Size(241, 36)
        Me.TextBox35.TabIndex = 15
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.Color.White
        Me.TextBox36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox36.Enabled = False
        Me.TextBox36.Location = New System.Drawing.Point(393, 106)
        Me.TextBox36.Multiline = True
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(211, 36)
        Me.TextBox36.TabIndex = 14
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.Color.White
        Me.TextBox37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox37.Enabled = False
        Me.TextBox37.Location = New System.Drawing.Point(603, 73)
        Me.TextBox37.Multiline = True
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(241, 36)
        Me.TextBox37.TabIndex = 13
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.Color.White
        Me.TextBox38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox38.Enabled = False
        Me.TextBox38.Location = New System.Drawing.Point(393, 73)
        Me.TextBox38.Multiline = True
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(211, 36)
        Me.TextBox38.TabIndex = 12
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.Color.White
        Me.TextBox39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox39.Enabled = False
        Me.TextBox39.Location = New System.Drawing.Point(603, 40)
        Me.TextBox39.Multiline = True
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.ReadOnly = True
        Me.TextBox39.Size = New System.Drawing.Size(241, 36)
        Me.TextBox39.TabIndex = 11
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.Color.White
        Me.TextBox40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox40.Enabled = False
        Me.TextBox40.Location = New System.Drawing.Point(393, 40)
        Me.TextBox40.Multiline = True
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.ReadOnly = True
        Me.TextBox40.Size = New System.Drawing.Size(211, 36)
        Me.TextBox40.TabIndex = 10
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.Color.White
        Me.TextBox41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox41.Enabled = False
        Me.TextBox41.Location = New System.Drawing.Point(603, 6)
        Me.TextBox41.Multiline = True
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.ReadOnly = True
        Me.TextBox41.Size = New System.Drawing.Size(241, 36)
        Me.TextBox41.TabIndex = 9
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.Color.White
        Me.TextBox42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox42.Enabled = False
        Me.TextBox42.Location = New System.Drawing.Point(393, 6)
        Me.TextBox42.Multiline = True
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.ReadOnly = True
        Me.TextBox42.Size = New System.Drawing.Size(211, 36)
        Me.TextBox42.TabIndex = 8
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.Color.White
        Me.TextBox43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox43.Enabled = False
        Me.TextBox43.Location = New System.Drawing.Point(0, 282)
        Me.TextBox43.Multiline = True
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.ReadOnly = True
        Me.TextBox43.Size = New System.Drawing.Size(393, 122)
        Me.TextBox43.TabIndex = 7
        '
        'txtOberservacoesPis
        '
        Me.txtOberservacoesPis.BackColor = System.Drawing.Color.White
        Me.txtOberservacoesPis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOberservacoesPis.Location = New System.Drawing.Point(0, 196)
        Me.txtOberservacoesPis.Multiline = True
        Me.txtOberservacoesPis.Name = "txtOberservacoesPis"
        Me.txtOberservacoesPis.Size = New System.Drawing.Size(393, 88)
        Me.txtOberservacoesPis.TabIndex = 6
        '
        'PictureBox29
        '
        Me.PictureBox29.Image = My.Resources.Resources.ministerio_da_fazenda
        Me.PictureBox29.Location = New System.Drawing.Point(16, 28)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(65, 72)
        Me.PictureBox29.TabIndex = 2
        Me.PictureBox29.TabStop = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(102, 110)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(68, 24)
        Me.Label54.TabIndex = 1
        Me.Label54.Text = "DARF"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(103, 86)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(277, 14)
        Me.Label55.TabIndex = 1
        Me.Label55.Text = "Documento de Arrecadação de Receitas Federais"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(100, 61)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(266, 15)
        Me.Label56.TabIndex = 1
        Me.Label56.Text = "SECRETARIA DA RECEITA FEDERAL DO BRASIL"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(102, 28)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(266, 24)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "MINISTÉRIO DA FAZENDA"
        '
        'TextBox45
        '
        Me.TextBox45.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox45.Location = New System.Drawing.Point(0, 6)
        Me.TextBox45.Multiline = True
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.ReadOnly = True
        Me.TextBox45.Size = New System.Drawing.Size(393, 136)
        Me.TextBox45.TabIndex = 5
        '
        'TextBox46
        '
        Me.TextBox46.BackColor = System.Drawing.Color.White
        Me.TextBox46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox46.Enabled = False
        Me.TextBox46.Location = New System.Drawing.Point(0, 140)
        Me.TextBox46.Multiline = True
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.ReadOnly = True
        Me.TextBox46.Size = New System.Drawing.Size(393, 59)
        Me.TextBox46.TabIndex = 3
        '
        'tabCofins
        '
        Me.tabCofins.Controls.Add(Me.LinkLabel2)
        Me.tabCofins.Controls.Add(Me.Label59)
        Me.tabCofins.Controls.Add(Me.GroupBox4)
        Me.tabCofins.Controls.Add(Me.GbDadosEmpresa)
        Me.tabCofins.Location = New System.Drawing.Point(4, 22)
        Me.tabCofins.Name = "tabCofins"
        Me.tabCofins.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCofins.Size = New System.Drawing.Size(851, 526)
        Me.tabCofins.TabIndex = 1
        Me.tabCofins.Text = "COFINS"
        Me.tabCofins.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtCodigoBarraCOFINS)
        Me.GroupBox4.Controls.Add(Me.txtBloco4COFINS)
        Me.GroupBox4.Controls.Add(Me.txtBloco3COFINS)
        Me.GroupBox4.Controls.Add(Me.txtBloco2COFINS)
        Me.GroupBox4.Controls.Add(Me.txtBloco1COFINS)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 455)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(833, 90)
        Me.GroupBox4.TabIndex = 200
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Campos Ocultos - 29/01/2021 - Chamado 45973  Segundo a Base Legal: Instrução Nor" & _
            "matica SRF nº 96 de 27/11/2001. "
        Me.GroupBox4.Visible = False
        '
        'txtCodigoBarraCOFINS
        '
        Me.txtCodigoBarraCOFINS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodigoBarraCOFINS.Font = New System.Drawing.Font("Ebrima", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoBarraCOFINS.Location = New System.Drawing.Point(6, 48)
        Me.txtCodigoBarraCOFINS.Name = "txtCodigoBarraCOFINS"
        Me.txtCodigoBarraCOFINS.Size = New System.Drawing.Size(598, 67)
        Me.txtCodigoBarraCOFINS.TabIndex = 204
        Me.txtCodigoBarraCOFINS.Text = ""
        '
        'txtBloco4COFINS
        '
        Me.txtBloco4COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloco4COFINS.Location = New System.Drawing.Point(363, 19)
        Me.txtBloco4COFINS.MaxLength = 4
        Me.txtBloco4COFINS.Name = "txtBloco4COFINS"
        Me.txtBloco4COFINS.Size = New System.Drawing.Size(113, 23)
        Me.txtBloco4COFINS.TabIndex = 203
        Me.txtBloco4COFINS.Text = "99999999999-X"
        '
        'txtBloco3COFINS
        '
        Me.txtBloco3COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloco3COFINS.Location = New System.Drawing.Point(244, 19)
        Me.txtBloco3COFINS.MaxLength = 4
        Me.txtBloco3COFINS.Name = "txtBloco3COFINS"
        Me.txtBloco3COFINS.Size = New System.Drawing.Size(113, 23)
        Me.txtBloco3COFINS.TabIndex = 202
        Me.txtBloco3COFINS.Text = "99999999999-X"
        '
        'txtBloco2COFINS
        '
        Me.txtBloco2COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloco2COFINS.Location = New System.Drawing.Point(125, 19)
        Me.txtBloco2COFINS.MaxLength = 4
        Me.txtBloco2COFINS.Name = "txtBloco2COFINS"
        Me.txtBloco2COFINS.Size = New System.Drawing.Size(113, 23)
        Me.txtBloco2COFINS.TabIndex = 201
        Me.txtBloco2COFINS.Text = "99999999999-X"
        '
        'txtBloco1COFINS
        '
        Me.txtBloco1COFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBloco1COFINS.Location = New System.Drawing.Point(6, 19)
        Me.txtBloco1COFINS.MaxLength = 4
        Me.txtBloco1COFINS.Name = "txtBloco1COFINS"
        Me.txtBloco1COFINS.Size = New System.Drawing.Size(113, 23)
        Me.txtBloco1COFINS.TabIndex = 200
        Me.txtBloco1COFINS.Text = "99999999999-X"
        '
        'GbDadosEmpresa
        '
        Me.GbDadosEmpresa.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GbDadosEmpresa.Controls.Add(Me.lblNomeTelefoneCOFINS)
        Me.GbDadosEmpresa.Controls.Add(Me.txtValorJurosCOFINS)
        Me.GbDadosEmpresa.Controls.Add(Me.txtValorMultaCOFINS)
        Me.GbDadosEmpresa.Controls.Add(Me.lblValorTotalCOFINS)
        Me.GbDadosEmpresa.Controls.Add(Me.lblValorCofins)
        Me.GbDadosEmpresa.Controls.Add(Me.lblCPFCNPJCOFINS)
        Me.GbDadosEmpresa.Controls.Add(Me.lblCompetenciaCOFINS)
        Me.GbDadosEmpresa.Controls.Add(Me.lblCodReceitaCOFINS)
        Me.GbDadosEmpresa.Controls.Add(Me.Label1)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl01)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl12)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl13)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl11Desc)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl11)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl10Desc)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl10)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl09Desc)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl09)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl08Desc)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl08)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl07Desc)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl07)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl06Desc)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl06)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl05Desc)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl05)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl04Desc)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl04)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl03Desc)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl03)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl02Desc)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl02)
        Me.GbDadosEmpresa.Controls.Add(Me.txt24)
        Me.GbDadosEmpresa.Controls.Add(Me.txt23)
        Me.GbDadosEmpresa.Controls.Add(Me.txt22)
        Me.GbDadosEmpresa.Controls.Add(Me.txt21)
        Me.GbDadosEmpresa.Controls.Add(Me.txt20)
        Me.GbDadosEmpresa.Controls.Add(Me.txt19)
        Me.GbDadosEmpresa.Controls.Add(Me.txt18)
        Me.GbDadosEmpresa.Controls.Add(Me.txt17)
        Me.GbDadosEmpresa.Controls.Add(Me.txt15)
        Me.GbDadosEmpresa.Controls.Add(Me.lblDataVencimentoCOFINS)
        Me.GbDadosEmpresa.Controls.Add(Me.txt13)
        Me.GbDadosEmpresa.Controls.Add(Me.txt12)
        Me.GbDadosEmpresa.Controls.Add(Me.txt11)
        Me.GbDadosEmpresa.Controls.Add(Me.txt10)
        Me.GbDadosEmpresa.Controls.Add(Me.txt9)
        Me.GbDadosEmpresa.Controls.Add(Me.txt8)
        Me.GbDadosEmpresa.Controls.Add(Me.txt7)
        Me.GbDadosEmpresa.Controls.Add(Me.txt6)
        Me.GbDadosEmpresa.Controls.Add(Me.txt5)
        Me.GbDadosEmpresa.Controls.Add(Me.txt4)
        Me.GbDadosEmpresa.Controls.Add(Me.txtOberservacoesCofins)
        Me.GbDadosEmpresa.Controls.Add(Me.Pctb1)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl4)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl3)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl2)
        Me.GbDadosEmpresa.Controls.Add(Me.lbl1)
        Me.GbDadosEmpresa.Controls.Add(Me.txt1)
        Me.GbDadosEmpresa.Controls.Add(Me.txt2)
        Me.GbDadosEmpresa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbDadosEmpresa.Location = New System.Drawing.Point(3, 3)
        Me.GbDadosEmpresa.Name = "GbDadosEmpresa"
        Me.GbDadosEmpresa.Size = New System.Drawing.Size(844, 404)
        Me.GbDadosEmpresa.TabIndex = 188
        Me.GbDadosEmpresa.TabStop = False
        '
        'lblNomeTelefoneCOFINS
        '
        Me.lblNomeTelefoneCOFINS.AutoSize = True
        Me.lblNomeTelefoneCOFINS.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblNomeTelefoneCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeTelefoneCOFINS.Location = New System.Drawing.Point(29, 167)
        Me.lblNomeTelefoneCOFINS.Name = "lblNomeTelefoneCOFINS"
        Me.lblNomeTelefoneCOFINS.Size = New System.Drawing.Size(183, 16)
        Me.lblNomeTelefoneCOFINS.TabIndex = 313
        Me.lblNomeTelefoneCOFINS.Text = "lblNomeTelefoneCOFINS"
        '
        'txtValorJurosCOFINS
        '
        Me.txtValorJurosCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorJurosCOFINS.Location = New System.Drawing.Point(610, 244)
        Me.txtValorJurosCOFINS.Name = "txtValorJurosCOFINS"
        Me.txtValorJurosCOFINS.Size = New System.Drawing.Size(231, 26)
        Me.txtValorJurosCOFINS.TabIndex = 312
        Me.txtValorJurosCOFINS.Text = "0.00"
        Me.txtValorJurosCOFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtValorMultaCOFINS
        '
        Me.txtValorMultaCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorMultaCOFINS.Location = New System.Drawing.Point(610, 212)
        Me.txtValorMultaCOFINS.Name = "txtValorMultaCOFINS"
        Me.txtValorMultaCOFINS.Size = New System.Drawing.Size(231, 26)
        Me.txtValorMultaCOFINS.TabIndex = 311
        Me.txtValorMultaCOFINS.Text = "0.00"
        Me.txtValorMultaCOFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblValorTotalCOFINS
        '
        Me.lblValorTotalCOFINS.AutoSize = True
        Me.lblValorTotalCOFINS.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblValorTotalCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorTotalCOFINS.Location = New System.Drawing.Point(663, 280)
        Me.lblValorTotalCOFINS.Name = "lblValorTotalCOFINS"
        Me.lblValorTotalCOFINS.Size = New System.Drawing.Size(175, 20)
        Me.lblValorTotalCOFINS.TabIndex = 309
        Me.lblValorTotalCOFINS.Text = "lblValorTotalCOFINS"
        Me.lblValorTotalCOFINS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValorCofins
        '
        Me.lblValorCofins.AutoSize = True
        Me.lblValorCofins.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblValorCofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorCofins.Location = New System.Drawing.Point(704, 179)
        Me.lblValorCofins.Name = "lblValorCofins"
        Me.lblValorCofins.Size = New System.Drawing.Size(120, 20)
        Me.lblValorCofins.TabIndex = 310
        Me.lblValorCofins.Text = "lblValorCofins"
        Me.lblValorCofins.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCPFCNPJCOFINS
        '
        Me.lblCPFCNPJCOFINS.AutoSize = True
        Me.lblCPFCNPJCOFINS.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblCPFCNPJCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPFCNPJCOFINS.Location = New System.Drawing.Point(650, 47)
        Me.lblCPFCNPJCOFINS.Name = "lblCPFCNPJCOFINS"
        Me.lblCPFCNPJCOFINS.Size = New System.Drawing.Size(171, 20)
        Me.lblCPFCNPJCOFINS.TabIndex = 307
        Me.lblCPFCNPJCOFINS.Text = "lblCPFCNPJCOFINS"
        Me.lblCPFCNPJCOFINS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCompetenciaCOFINS
        '
        Me.lblCompetenciaCOFINS.AutoSize = True
        Me.lblCompetenciaCOFINS.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblCompetenciaCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompetenciaCOFINS.Location = New System.Drawing.Point(636, 15)
        Me.lblCompetenciaCOFINS.Name = "lblCompetenciaCOFINS"
        Me.lblCompetenciaCOFINS.Size = New System.Drawing.Size(198, 20)
        Me.lblCompetenciaCOFINS.TabIndex = 306
        Me.lblCompetenciaCOFINS.Text = "lblCompetenciaCOFINS"
        Me.lblCompetenciaCOFINS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCodReceitaCOFINS
        '
        Me.lblCodReceitaCOFINS.AutoSize = True
        Me.lblCodReceitaCOFINS.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblCodReceitaCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodReceitaCOFINS.Location = New System.Drawing.Point(649, 81)
        Me.lblCodReceitaCOFINS.Name = "lblCodReceitaCOFINS"
        Me.lblCodReceitaCOFINS.Size = New System.Drawing.Size(187, 20)
        Me.lblCodReceitaCOFINS.TabIndex = 305
        Me.lblCodReceitaCOFINS.Text = "lblCodReceitaCOFINS"
        Me.lblCodReceitaCOFINS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(31, 147)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 11)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "NOME / TELEFONE"
        '
        'lbl01
        '
        Me.lbl01.AutoSize = True
        Me.lbl01.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl01.Location = New System.Drawing.Point(3, 145)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(32, 22)
        Me.lbl01.TabIndex = 58
        Me.lbl01.Text = "01"
        '
        'lbl12
        '
        Me.lbl12.AutoSize = True
        Me.lbl12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl12.Location = New System.Drawing.Point(133, 286)
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Size = New System.Drawing.Size(103, 22)
        Me.lbl12.TabIndex = 57
        Me.lbl12.Text = "ATENÇÃO"
        '
        'lbl13
        '
        Me.lbl13.AutoSize = True
        Me.lbl13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl13.Location = New System.Drawing.Point(13, 311)
        Me.lbl13.Name = "lbl13"
        Me.lbl13.Size = New System.Drawing.Size(361, 75)
        Me.lbl13.TabIndex = 56
        Me.lbl13.Text = resources.GetString("lbl13.Text")
        '
        'lbl11Desc
        '
        Me.lbl11Desc.AutoSize = True
        Me.lbl11Desc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl11Desc.Location = New System.Drawing.Point(428, 311)
        Me.lbl11Desc.Name = "lbl11Desc"
        Me.lbl11Desc.Size = New System.Drawing.Size(241, 11)
        Me.lbl11Desc.TabIndex = 55
        Me.lbl11Desc.Text = "AUTENTICAÇÃO BANCARÍA (Somente nas 1ª e 2ª vias)"
        '
        'lbl11
        '
        Me.lbl11.AutoSize = True
        Me.lbl11.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl11.Location = New System.Drawing.Point(399, 309)
        Me.lbl11.Name = "lbl11"
        Me.lbl11.Size = New System.Drawing.Size(31, 22)
        Me.lbl11.TabIndex = 54
        Me.lbl11.Text = "11"
        '
        'lbl10Desc
        '
        Me.lbl10Desc.AutoSize = True
        Me.lbl10Desc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10Desc.Location = New System.Drawing.Point(428, 282)
        Me.lbl10Desc.Name = "lbl10Desc"
        Me.lbl10Desc.Size = New System.Drawing.Size(65, 11)
        Me.lbl10Desc.TabIndex = 53
        Me.lbl10Desc.Text = "VALOR TOTAL"
        '
        'lbl10
        '
        Me.lbl10.AutoSize = True
        Me.lbl10.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10.Location = New System.Drawing.Point(399, 280)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(32, 22)
        Me.lbl10.TabIndex = 51
        Me.lbl10.Text = "10"
        '
        'lbl09Desc
        '
        Me.lbl09Desc.AutoSize = True
        Me.lbl09Desc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl09Desc.Location = New System.Drawing.Point(428, 245)
        Me.lbl09Desc.Name = "lbl09Desc"
        Me.lbl09Desc.Size = New System.Drawing.Size(146, 22)
        Me.lbl09Desc.TabIndex = 50
        Me.lbl09Desc.Text = "VALOR DO JUROS E / OU " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MULTA ENCARGOS DL -1.025/69"
        Me.lbl09Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl09
        '
        Me.lbl09.AutoSize = True
        Me.lbl09.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl09.Location = New System.Drawing.Point(399, 245)
        Me.lbl09.Name = "lbl09"
        Me.lbl09.Size = New System.Drawing.Size(32, 22)
        Me.lbl09.TabIndex = 48
        Me.lbl09.Text = "09"
        '
        'lbl08Desc
        '
        Me.lbl08Desc.AutoSize = True
        Me.lbl08Desc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl08Desc.Location = New System.Drawing.Point(428, 213)
        Me.lbl08Desc.Name = "lbl08Desc"
        Me.lbl08Desc.Size = New System.Drawing.Size(81, 11)
        Me.lbl08Desc.TabIndex = 47
        Me.lbl08Desc.Text = "VALOR DA MULTA"
        '
        'lbl08
        '
        Me.lbl08.AutoSize = True
        Me.lbl08.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl08.Location = New System.Drawing.Point(399, 211)
        Me.lbl08.Name = "lbl08"
        Me.lbl08.Size = New System.Drawing.Size(32, 22)
        Me.lbl08.TabIndex = 45
        Me.lbl08.Text = "08"
        '
        'lbl07Desc
        '
        Me.lbl07Desc.AutoSize = True
        Me.lbl07Desc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl07Desc.Location = New System.Drawing.Point(428, 181)
        Me.lbl07Desc.Name = "lbl07Desc"
        Me.lbl07Desc.Size = New System.Drawing.Size(104, 11)
        Me.lbl07Desc.TabIndex = 44
        Me.lbl07Desc.Text = "VALOR DO PRINCIPAL"
        '
        'lbl07
        '
        Me.lbl07.AutoSize = True
        Me.lbl07.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl07.Location = New System.Drawing.Point(399, 179)
        Me.lbl07.Name = "lbl07"
        Me.lbl07.Size = New System.Drawing.Size(32, 22)
        Me.lbl07.TabIndex = 42
        Me.lbl07.Text = "07"
        '
        'lbl06Desc
        '
        Me.lbl06Desc.AutoSize = True
        Me.lbl06Desc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl06Desc.Location = New System.Drawing.Point(428, 147)
        Me.lbl06Desc.Name = "lbl06Desc"
        Me.lbl06Desc.Size = New System.Drawing.Size(105, 11)
        Me.lbl06Desc.TabIndex = 41
        Me.lbl06Desc.Text = "DATA DE VENCIMENTO"
        '
        'lbl06
        '
        Me.lbl06.AutoSize = True
        Me.lbl06.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl06.Location = New System.Drawing.Point(399, 145)
        Me.lbl06.Name = "lbl06"
        Me.lbl06.Size = New System.Drawing.Size(32, 22)
        Me.lbl06.TabIndex = 39
        Me.lbl06.Text = "06"
        '
        'lbl05Desc
        '
        Me.lbl05Desc.AutoSize = True
        Me.lbl05Desc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl05Desc.Location = New System.Drawing.Point(428, 114)
        Me.lbl05Desc.Name = "lbl05Desc"
        Me.lbl05Desc.Size = New System.Drawing.Size(124, 11)
        Me.lbl05Desc.TabIndex = 38
        Me.lbl05Desc.Text = "NÚMERO DE REFERÊNCIA"
        '
        'lbl05
        '
        Me.lbl05.AutoSize = True
        Me.lbl05.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl05.Location = New System.Drawing.Point(399, 112)
        Me.lbl05.Name = "lbl05"
        Me.lbl05.Size = New System.Drawing.Size(32, 22)
        Me.lbl05.TabIndex = 36
        Me.lbl05.Text = "05"
        '
        'lbl04Desc
        '
        Me.lbl04Desc.AutoSize = True
        Me.lbl04Desc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl04Desc.Location = New System.Drawing.Point(428, 81)
        Me.lbl04Desc.Name = "lbl04Desc"
        Me.lbl04Desc.Size = New System.Drawing.Size(99, 11)
        Me.lbl04Desc.TabIndex = 35
        Me.lbl04Desc.Text = "CÓDIGO DA RECEITA"
        '
        'lbl04
        '
        Me.lbl04.AutoSize = True
        Me.lbl04.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl04.Location = New System.Drawing.Point(399, 79)
        Me.lbl04.Name = "lbl04"
        Me.lbl04.Size = New System.Drawing.Size(32, 22)
        Me.lbl04.TabIndex = 33
        Me.lbl04.Text = "04"
        '
        'lbl03Desc
        '
        Me.lbl03Desc.AutoSize = True
        Me.lbl03Desc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl03Desc.Location = New System.Drawing.Point(428, 49)
        Me.lbl03Desc.Name = "lbl03Desc"
        Me.lbl03Desc.Size = New System.Drawing.Size(129, 11)
        Me.lbl03Desc.TabIndex = 32
        Me.lbl03Desc.Text = "NÚMERO DO CPF OU CNPJ"
        '
        'lbl03
        '
        Me.lbl03.AutoSize = True
        Me.lbl03.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl03.Location = New System.Drawing.Point(399, 47)
        Me.lbl03.Name = "lbl03"
        Me.lbl03.Size = New System.Drawing.Size(32, 22)
        Me.lbl03.TabIndex = 30
        Me.lbl03.Text = "03"
        '
        'lbl02Desc
        '
        Me.lbl02Desc.AutoSize = True
        Me.lbl02Desc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl02Desc.Location = New System.Drawing.Point(428, 17)
        Me.lbl02Desc.Name = "lbl02Desc"
        Me.lbl02Desc.Size = New System.Drawing.Size(116, 11)
        Me.lbl02Desc.TabIndex = 29
        Me.lbl02Desc.Text = "PERÍODO DE APURAÇÃO"
        '
        'lbl02
        '
        Me.lbl02.AutoSize = True
        Me.lbl02.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl02.Location = New System.Drawing.Point(399, 15)
        Me.lbl02.Name = "lbl02"
        Me.lbl02.Size = New System.Drawing.Size(32, 22)
        Me.lbl02.TabIndex = 27
        Me.lbl02.Text = "02"
        '
        'txt24
        '
        Me.txt24.BackColor = System.Drawing.Color.White
        Me.txt24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt24.Enabled = False
        Me.txt24.Location = New System.Drawing.Point(393, 306)
        Me.txt24.Multiline = True
        Me.txt24.Name = "txt24"
        Me.txt24.ReadOnly = True
        Me.txt24.Size = New System.Drawing.Size(451, 98)
        Me.txt24.TabIndex = 26
        '
        'txt23
        '
        Me.txt23.BackColor = System.Drawing.Color.White
        Me.txt23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt23.Enabled = False
        Me.txt23.Location = New System.Drawing.Point(603, 272)
        Me.txt23.Multiline = True
        Me.txt23.Name = "txt23"
        Me.txt23.ReadOnly = True
        Me.txt23.Size = New System.Drawing.Size(241, 36)
        Me.txt23.TabIndex = 25
        '
        'txt22
        '
        Me.txt22.BackColor = System.Drawing.Color.White
        Me.txt22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt22.Enabled = False
        Me.txt22.Location = New System.Drawing.Point(393, 272)
        Me.txt22.Multiline = True
        Me.txt22.Name = "txt22"
        Me.txt22.ReadOnly = True
        Me.txt22.Size = New System.Drawing.Size(211, 36)
        Me.txt22.TabIndex = 24
        '
        'txt21
        '
        Me.txt21.BackColor = System.Drawing.Color.White
        Me.txt21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt21.Enabled = False
        Me.txt21.Location = New System.Drawing.Point(603, 239)
        Me.txt21.Multiline = True
        Me.txt21.Name = "txt21"
        Me.txt21.ReadOnly = True
        Me.txt21.Size = New System.Drawing.Size(241, 36)
        Me.txt21.TabIndex = 23
        '
        'txt20
        '
        Me.txt20.BackColor = System.Drawing.Color.White
        Me.txt20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt20.Enabled = False
        Me.txt20.Location = New System.Drawing.Point(393, 239)
        Me.txt20.Multiline = True
        Me.txt20.Name = "txt20"
        Me.txt20.ReadOnly = True
        Me.txt20.Size = New System.Drawing.Size(211, 36)
        Me.txt20.TabIndex = 22
        '
        'txt19
        '
        Me.txt19.BackColor = System.Drawing.Color.White
        Me.txt19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt19.Enabled = False
        Me.txt19.Location = New System.Drawing.Point(603, 206)
        Me.txt19.Multiline = True
        Me.txt19.Name = "txt19"
        Me.txt19.ReadOnly = True
        Me.txt19.Size = New System.Drawing.Size(241, 36)
        Me.txt19.TabIndex = 21
        '
        'txt18
        '
        Me.txt18.BackColor = System.Drawing.Color.White
        Me.txt18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt18.Enabled = False
        Me.txt18.Location = New System.Drawing.Point(393, 206)
        Me.txt18.Multiline = True
        Me.txt18.Name = "txt18"
        Me.txt18.ReadOnly = True
        Me.txt18.Size = New System.Drawing.Size(211, 36)
        Me.txt18.TabIndex = 20
        '
        'txt17
        '
        Me.txt17.BackColor = System.Drawing.Color.White
        Me.txt17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt17.Enabled = False
        Me.txt17.Location = New System.Drawing.Point(603, 172)
        Me.txt17.Multiline = True
        Me.txt17.Name = "txt17"
        Me.txt17.ReadOnly = True
        Me.txt17.Size = New System.Drawing.Size(241, 36)
        Me.txt17.TabIndex = 19
        '
        'txt15
        '
        Me.txt15.BackColor = System.Drawing.Color.White
        Me.txt15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt15.Enabled = False
        Me.txt15.Location = New System.Drawing.Point(393, 172)
        Me.txt15.Multiline = True
        Me.txt15.Name = "txt15"
        Me.txt15.ReadOnly = True
        Me.txt15.Size = New System.Drawing.Size(211, 36)
        Me.txt15.TabIndex = 18
        '
        'lblDataVencimentoCOFINS
        '
        Me.lblDataVencimentoCOFINS.BackColor = System.Drawing.Color.White
        Me.lblDataVencimentoCOFINS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDataVencimentoCOFINS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblDataVencimentoCOFINS.Location = New System.Drawing.Point(603, 140)
        Me.lblDataVencimentoCOFINS.Multiline = True
        Me.lblDataVencimentoCOFINS.Name = "lblDataVencimentoCOFINS"
        Me.lblDataVencimentoCOFINS.Size = New System.Drawing.Size(241, 36)
        Me.lblDataVencimentoCOFINS.TabIndex = 17
        Me.lblDataVencimentoCOFINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt13
        '
        Me.txt13.BackColor = System.Drawing.Color.White
        Me.txt13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt13.Enabled = False
        Me.txt13.Location = New System.Drawing.Point(393, 140)
        Me.txt13.Multiline = True
        Me.txt13.Name = "txt13"
        Me.txt13.ReadOnly = True
        Me.txt13.Size = New System.Drawing.Size(211, 36)
        Me.txt13.TabIndex = 16
        '
        'txt12
        '
        Me.txt12.BackColor = System.Drawing.Color.White
        Me.txt12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt12.Enabled = False
        Me.txt12.Location = New System.Drawing.Point(603, 106)
        Me.txt12.Multiline = True
        Me.txt12.Name = "txt12"
        Me.txt12.ReadOnly = True
        Me.txt12.Size = New System.Drawing.Size(241, 36)
        Me.txt12.TabIndex = 15
        '
        'txt11
        '
        Me.txt11.BackColor = System.Drawing.Color.White
        Me.txt11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt11.Enabled = False
        Me.txt11.Location = New System.Drawing.Point(393, 106)
        Me.txt11.Multiline = True
        Me.txt11.Name = "txt11"
        Me.txt11.ReadOnly = True
        Me.txt11.Size = New System.Drawing.Size(211, 36)
        Me.txt11.TabIndex = 14
        '
        'txt10
        '
        Me.txt10.BackColor = System.Drawing.Color.White
        Me.txt10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt10.Enabled = False
        Me.txt10.Location = New System.Drawing.Point(603, 73)
        Me.txt10.Multiline = True
        Me.txt10.Name = "txt10"
        Me.txt10.ReadOnly = True
        Me.txt10.Size = New System.Drawing.Size(241, 36)
        Me.txt10.TabIndex = 13
        '
        'txt9
        '
        Me.txt9.BackColor = System.Drawing.Color.White
        Me.txt9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt9.Enabled = False
        Me.txt9.Location = New System.Drawing.Point(393, 73)
        Me.txt9.Multiline = True
        Me.txt9.Name = "txt9"
        Me.txt9.ReadOnly = True
        Me.txt9.Size = New System.Drawing.Size(211, 36)
        Me.txt9.TabIndex = 12
        '
        'txt8
        '
        Me.txt8.BackColor = System.Drawing.Color.White
        Me.txt8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt8.Enabled = False
        Me.txt8.Location = New System.Drawing.Point(603, 40)
        Me.txt8.Multiline = True
        Me.txt8.Name = "txt8"
        Me.txt8.ReadOnly = True
        Me.txt8.Size = New System.Drawing.Size(241, 36)
        Me.txt8.TabIndex = 11
        '
        'txt7
        '
        Me.txt7.BackColor = System.Drawing.Color.White
        Me.txt7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt7.Enabled = False
        Me.txt7.Location = New System.Drawing.Point(393, 40)
        Me.txt7.Multiline = True
        Me.txt7.Name = "txt7"
        Me.txt7.ReadOnly = True
        Me.txt7.Size = New System.Drawing.Size(211, 36)
        Me.txt7.TabIndex = 10
        '
        'txt6
        '
        Me.txt6.BackColor = System.Drawing.Color.White
        Me.txt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt6.Enabled = False
        Me.txt6.Location = New System.Drawing.Point(603, 6)
        Me.txt6.Multiline = True
        Me.txt6.Name = "txt6"
        Me.txt6.ReadOnly = True
        Me.txt6.Size = New System.Drawing.Size(241, 36)
        Me.txt6.TabIndex = 9
        '
        'txt5
        '
        Me.txt5.BackColor = System.Drawing.Color.White
        Me.txt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt5.Enabled = False
        Me.txt5.Location = New System.Drawing.Point(393, 6)
        Me.txt5.Multiline = True
        Me.txt5.Name = "txt5"
        Me.txt5.ReadOnly = True
        Me.txt5.Size = New System.Drawing.Size(211, 36)
        Me.txt5.TabIndex = 8
        '
        'txt4
        '
        Me.txt4.BackColor = System.Drawing.Color.White
        Me.txt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt4.Enabled = False
        Me.txt4.Location = New System.Drawing.Point(0, 282)
        Me.txt4.Multiline = True
        Me.txt4.Name = "txt4"
        Me.txt4.ReadOnly = True
        Me.txt4.Size = New System.Drawing.Size(393, 122)
        Me.txt4.TabIndex = 7
        '
        'txtOberservacoesCofins
        '
        Me.txtOberservacoesCofins.BackColor = System.Drawing.Color.White
        Me.txtOberservacoesCofins.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOberservacoesCofins.Location = New System.Drawing.Point(0, 196)
        Me.txtOberservacoesCofins.Multiline = True
        Me.txtOberservacoesCofins.Name = "txtOberservacoesCofins"
        Me.txtOberservacoesCofins.Size = New System.Drawing.Size(393, 88)
        Me.txtOberservacoesCofins.TabIndex = 6
        '
        'Pctb1
        '
        Me.Pctb1.Image = My.Resources.Resources.ministerio_da_fazenda
        Me.Pctb1.Location = New System.Drawing.Point(16, 28)
        Me.Pctb1.Name = "Pctb1"
        Me.Pctb1.Size = New System.Drawing.Size(65, 72)
        Me.Pctb1.TabIndex = 2
        Me.Pctb1.TabStop = False
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4.Location = New System.Drawing.Point(102, 110)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(68, 24)
        Me.lbl4.TabIndex = 1
        Me.lbl4.Text = "DARF"
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.Location = New System.Drawing.Point(103, 86)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(277, 14)
        Me.lbl3.TabIndex = 1
        Me.lbl3.Text = "Documento de Arrecadação de Receitas Federais"
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(100, 61)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(266, 15)
        Me.lbl2.TabIndex = 1
        Me.lbl2.Text = "SECRETARIA DA RECEITA FEDERAL DO BRASIL"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(102, 28)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(266, 24)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "MINISTÉRIO DA FAZENDA"
        '
        'txt1
        '
        Me.txt1.BackColor = System.Drawing.Color.White
        Me.txt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1.Enabled = False
        Me.txt1.Location = New System.Drawing.Point(0, 6)
        Me.txt1.Multiline = True
        Me.txt1.Name = "txt1"
        Me.txt1.ReadOnly = True
        Me.txt1.Size = New System.Drawing.Size(393, 136)
        Me.txt1.TabIndex = 5
        '
        'txt2
        '
        Me.txt2.BackColor = System.Drawing.Color.White
        Me.txt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2.Enabled = False
        Me.txt2.Location = New System.Drawing.Point(0, 140)
        Me.txt2.Multiline = True
        Me.txt2.Name = "txt2"
        Me.txt2.ReadOnly = True
        Me.txt2.Size = New System.Drawing.Size(393, 59)
        Me.txt2.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.PictureBox12)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.PictureBox13)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.PictureBox14)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.PictureBox15)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.PictureBox16)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.PictureBox17)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.PictureBox18)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.TextBox8)
        Me.GroupBox1.Controls.Add(Me.TextBox9)
        Me.GroupBox1.Controls.Add(Me.TextBox10)
        Me.GroupBox1.Controls.Add(Me.TextBox11)
        Me.GroupBox1.Controls.Add(Me.TextBox12)
        Me.GroupBox1.Controls.Add(Me.TextBox13)
        Me.GroupBox1.Controls.Add(Me.TextBox14)
        Me.GroupBox1.Controls.Add(Me.TextBox15)
        Me.GroupBox1.Controls.Add(Me.TextBox16)
        Me.GroupBox1.Controls.Add(Me.TextBox17)
        Me.GroupBox1.Controls.Add(Me.TextBox18)
        Me.GroupBox1.Controls.Add(Me.TextBox19)
        Me.GroupBox1.Controls.Add(Me.TextBox20)
        Me.GroupBox1.Controls.Add(Me.TextBox21)
        Me.GroupBox1.Controls.Add(Me.PictureBox19)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.TextBox22)
        Me.GroupBox1.Controls.Add(Me.TextBox23)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(844, 404)
        Me.GroupBox1.TabIndex = 188
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 147)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 11)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "NOME / TELEFONE"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 145)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 22)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "01"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(133, 286)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 22)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "ATENÇÃO"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 311)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(361, 75)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = resources.GetString("Label5.Text")
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(563, 246)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(33, 10)
        Me.PictureBox2.TabIndex = 49
        Me.PictureBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(428, 311)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(241, 11)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "AUTENTICAÇÃO BANCARÍA (Somente nas 1ª e 2ª vias)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(399, 309)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 22)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "11"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(428, 282)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 11)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "VALOR TOTAL"
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(563, 290)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(34, 10)
        Me.PictureBox3.TabIndex = 52
        Me.PictureBox3.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(399, 280)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 22)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "10"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(428, 245)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(146, 22)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "VALOR DO JUROS E / OU " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MULTA ENCARGOS DL -1.025/69"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(399, 245)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 22)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "09"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(428, 213)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 11)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "VALOR DA MULTA"
        '
        'PictureBox12
        '
        Me.PictureBox12.Location = New System.Drawing.Point(563, 221)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(34, 10)
        Me.PictureBox12.TabIndex = 46
        Me.PictureBox12.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(399, 211)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 22)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "08"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(428, 181)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 11)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "VALOR DO PRINCIPAL"
        '
        'PictureBox13
        '
        Me.PictureBox13.Location = New System.Drawing.Point(563, 189)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(34, 10)
        Me.PictureBox13.TabIndex = 43
        Me.PictureBox13.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(399, 179)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 22)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "07"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(428, 147)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 11)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "DATA DE VENCIMENTO"
        '
        'PictureBox14
        '
        Me.PictureBox14.Location = New System.Drawing.Point(563, 155)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(34, 10)
        Me.PictureBox14.TabIndex = 40
        Me.PictureBox14.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(399, 145)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(32, 22)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "06"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(428, 114)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(124, 11)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "NÚMERO DE REFERÊNCIA"
        '
        'PictureBox15
        '
        Me.PictureBox15.Location = New System.Drawing.Point(563, 122)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(34, 10)
        Me.PictureBox15.TabIndex = 37
        Me.PictureBox15.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(399, 112)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 22)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "05"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(428, 81)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(99, 11)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "CÓDIGO DA RECEITA"
        '
        'PictureBox16
        '
        Me.PictureBox16.Location = New System.Drawing.Point(563, 89)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(34, 10)
        Me.PictureBox16.TabIndex = 34
        Me.PictureBox16.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(399, 79)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 22)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "04"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(428, 49)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(129, 11)
        Me.Label22.TabIndex = 32
        Me.Label22.Text = "NÚMERO DO CPF OU CNPJ"
        '
        'PictureBox17
        '
        Me.PictureBox17.Location = New System.Drawing.Point(563, 57)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(34, 10)
        Me.PictureBox17.TabIndex = 31
        Me.PictureBox17.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(399, 47)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 22)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "03"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(428, 17)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(116, 11)
        Me.Label24.TabIndex = 29
        Me.Label24.Text = "PERÍODO DE APURAÇÃO"
        '
        'PictureBox18
        '
        Me.PictureBox18.Location = New System.Drawing.Point(563, 25)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(34, 10)
        Me.PictureBox18.TabIndex = 28
        Me.PictureBox18.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(399, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 22)
        Me.Label25.TabIndex = 27
        Me.Label25.Text = "02"
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(393, 306)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(451, 98)
        Me.TextBox1.TabIndex = 26
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(603, 272)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(241, 36)
        Me.TextBox2.TabIndex = 25
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(393, 272)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(211, 36)
        Me.TextBox3.TabIndex = 24
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(603, 239)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(241, 36)
        Me.TextBox4.TabIndex = 23
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Location = New System.Drawing.Point(393, 239)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(211, 36)
        Me.TextBox5.TabIndex = 22
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Location = New System.Drawing.Point(603, 206)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(241, 36)
        Me.TextBox6.TabIndex = 21
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(393, 206)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(211, 36)
        Me.TextBox7.TabIndex = 20
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(603, 172)
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(241, 36)
        Me.TextBox8.TabIndex = 19
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(393, 172)
        Me.TextBox9.Multiline = True
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(211, 36)
        Me.TextBox9.TabIndex = 18
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Location = New System.Drawing.Point(603, 140)
        Me.TextBox10.Multiline = True
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(241, 36)
        Me.TextBox10.TabIndex = 17
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(393, 140)
        Me.TextBox11.Multiline = True
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(211, 36)
        Me.TextBox11.TabIndex = 16
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Location = New System.Drawing.Point(603, 106)
        Me.TextBox12.Multiline = True
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(241, 36)
        Me.TextBox12.TabIndex = 15
        '
        'TextBox13
        '
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.Location = New System.Drawing.Point(393, 106)
        Me.TextBox13.Multiline = True
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(211, 36)
        Me.TextBox13.TabIndex = 14
        '
        'TextBox14
        '
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Location = New System.Drawing.Point(603, 73)
        Me.TextBox14.Multiline = True
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(241, 36)
        Me.TextBox14.TabIndex = 13
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Location = New System.Drawing.Point(393, 73)
        Me.TextBox15.Multiline = True
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(211, 36)
        Me.TextBox15.TabIndex = 12
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Location = New System.Drawing.Point(603, 40)
        Me.TextBox16.Multiline = True
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(241, 36)
        Me.TextBox16.TabIndex = 11
        '
        'TextBox17
        '
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox17.Location = New System.Drawing.Point(393, 40)
        Me.TextBox17.Multiline = True
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(211, 36)
        Me.TextBox17.TabIndex = 10
        '
        'TextBox18
        '
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox18.Location = New System.Drawing.Point(603, 6)
        Me.TextBox18.Multiline = True
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(241, 36)
        Me.TextBox18.TabIndex = 9
        '
        'TextBox19
        '
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Location = New System.Drawing.Point(393, 6)
        Me.TextBox19.Multiline = True
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(211, 36)
        Me.TextBox19.TabIndex = 8
        '
        'TextBox20
        '
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox20.Location = New System.Drawing.Point(0, 282)
        Me.TextBox20.Multiline = True
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(393, 122)
        Me.TextBox20.TabIndex = 7
        '
        'TextBox21
        '
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox21.Location = New System.Drawing.Point(0, 196)
        Me.TextBox21.Multiline = True
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(393, 88)
        Me.TextBox21.TabIndex = 6
        '
        'PictureBox19
        '
        Me.PictureBox19.Location = New System.Drawing.Point(16, 28)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(65, 72)
        Me.PictureBox19.TabIndex = 2
        Me.PictureBox19.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(102, 110)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 24)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "DARF"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(103, 86)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(277, 14)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Documento de Arrecadação de Receitas Federais"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(100, 61)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(266, 15)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "SECRETARIA DA RECEITA FEDERAL DO BRASIL"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(102, 28)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(266, 24)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "MINISTÉRIO DA FAZENDA"
        '
        'TextBox22
        '
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox22.Location = New System.Drawing.Point(0, 6)
        Me.TextBox22.Multiline = True
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(393, 136)
        Me.TextBox22.TabIndex = 5
        '
        'TextBox23
        '
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Location = New System.Drawing.Point(0, 140)
        Me.TextBox23.Multiline = True
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(393, 59)
        Me.TextBox23.TabIndex = 3
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(7, 424)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(96, 15)
        Me.Label58.TabIndex = 196
        Me.Label58.Text = "Link do Sicalc - "
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(104, 424)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(365, 15)
        Me.LinkLabel1.TabIndex = 197
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "https://sicalc.receita.economia.gov.br/sicalc/rapido/contribuinte"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(104, 424)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(365, 15)
        Me.LinkLabel2.TabIndex = 202
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "https://sicalc.receita.economia.gov.br/sicalc/rapido/contribuinte"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(7, 424)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(96, 15)
        Me.Label59.TabIndex = 201
        Me.Label59.Text = "Link do Sicalc - "
        '
        'frmDarfPisCofins
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(885, 584)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.TabControlPisCofins)
        Me.Controls.Add(Me.ToolBar1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDarfPisCofins"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GARE ICMS"
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabControlPisCofins.ResumeLayout(False)
        Me.tabPis.ResumeLayout(False)
        Me.tabPis.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCofins.ResumeLayout(False)
        Me.tabCofins.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GbDadosEmpresa.ResumeLayout(False)
        Me.GbDadosEmpresa.PerformLayout()
        CType(Me.Pctb1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
