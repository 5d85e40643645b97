Partial Class frmTORROREXGestaoCIAP
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.tsG = New System.Windows.Forms.ToolStrip
        Me.btnG110Sair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.lblCompetencia = New System.Windows.Forms.ToolStripLabel
        Me.tpG125 = New System.Windows.Forms.TabPage
        Me.tcG125 = New System.Windows.Forms.TabControl
        Me.tpG125a = New System.Windows.Forms.TabPage
        Me.dtgG125 = New System.Windows.Forms.DataGridView
        Me.gpG125 = New System.Windows.Forms.GroupBox
        Me.lblDescricaoBem = New System.Windows.Forms.Label
        Me.btnCodigoBem = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.txtG125VL_PARC_PERC = New System.Windows.Forms.TextBox
        Me.lblNroParcApropriar = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtG125VL_IMOB_ICMS_OP = New System.Windows.Forms.TextBox
        Me.txtG125VL_PARC_PASS = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtG125NUM_PARC = New System.Windows.Forms.TextBox
        Me.txtG125VL_IMOB_ICMS_ST = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtG125VL_IMOB_ICMS_DIF = New System.Windows.Forms.TextBox
        Me.txtG125VL_IMOB_ICMS_FRT = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.cmbG125TIPO_MOV = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.dtpG125DT_MOV = New System.Windows.Forms.DateTimePicker
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtG125COD_IND_BEM = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.tpG126_G130 = New System.Windows.Forms.TabPage
        Me.tcG126 = New System.Windows.Forms.TabControl
        Me.tpG126 = New System.Windows.Forms.TabPage
        Me.gpG126 = New System.Windows.Forms.GroupBox
        Me.txtDTFIM = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.txtDTINI = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.lblNroParcApropriarG126 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.txtG126VL_PARC_APROP = New System.Windows.Forms.TextBox
        Me.txtG126IND_PER_SAI = New System.Windows.Forms.TextBox
        Me.txtG126VL_PARC_PASS = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtG126VL_TRIB_OC = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtG126VL_TOTAL = New System.Windows.Forms.TextBox
        Me.txtG126NUM_PARC = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.dtgG126 = New System.Windows.Forms.DataGridView
        Me.tsG126 = New System.Windows.Forms.ToolStrip
        Me.btnG126Novo = New System.Windows.Forms.ToolStripButton
        Me.btnG126Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnG126Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnG126Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tpG130 = New System.Windows.Forms.TabPage
        Me.lblG130_G140 = New System.Windows.Forms.Label
        Me.gpG130 = New System.Windows.Forms.GroupBox
        Me.txtNUM_DA = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtFolhaLRE = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtNroLRE = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.lblCOD_ITEM = New System.Windows.Forms.Label
        Me.lnkCadParticipante = New System.Windows.Forms.LinkLabel
        Me.lblCOD_PART = New System.Windows.Forms.Label
        Me.txtG130CHV_NFE_CTE = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbG130IND_EMIT = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.cmbG130COD_MOD = New System.Windows.Forms.ComboBox
        Me.txtG130SERIE = New System.Windows.Forms.TextBox
        Me.txtG130COD_PART = New System.Windows.Forms.TextBox
        Me.txtG130COD_ITEM = New System.Windows.Forms.TextBox
        Me.txtG130NUM_ITEM = New System.Windows.Forms.TextBox
        Me.dtpG130DT_DOC = New System.Windows.Forms.DateTimePicker
        Me.txtG130NUM_DOC = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.dtgG130 = New System.Windows.Forms.DataGridView
        Me.tsG130 = New System.Windows.Forms.ToolStrip
        Me.btnG130Novo = New System.Windows.Forms.ToolStripButton
        Me.btnG130Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnG130Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnG130Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tpG140 = New System.Windows.Forms.TabPage
        Me.Label55 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtVL_ICMS_ST = New System.Windows.Forms.TextBox
        Me.txtG140COD_ITEM = New System.Windows.Forms.TextBox
        Me.txtG430NUM_ITEM = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.txtUNID = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.txtVL_ICMS_DIF = New System.Windows.Forms.TextBox
        Me.txtQTDE = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.txtVL_ICMS_FRT = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.txtVL_ICMS_OP = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.dtgG140 = New System.Windows.Forms.DataGridView
        Me.tsG125 = New System.Windows.Forms.ToolStrip
        Me.btnG125Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovoBem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuModeloD = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirRelatorioCIAP = New System.Windows.Forms.ToolStripMenuItem
        Me.btnImprimirRelatorioSimplificadoCreditosApropriar = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportarConteúdoDaGridParaExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.btnLogExclusao = New System.Windows.Forms.ToolStripMenuItem
        Me.tpG110 = New System.Windows.Forms.TabPage
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.tsG110 = New System.Windows.Forms.ToolStrip
        Me.btnG110Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnPrintG110 = New System.Windows.Forms.ToolStripButton
        Me.Label41 = New System.Windows.Forms.Label
        Me.lblIPI = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblopcaoCalculo = New System.Windows.Forms.Label
        Me.lblSOM_PARC = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblSALDO_IN_ICMS = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSALDO_IN_ICMS = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSOM_PARC = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblVL_TRIB_EXP = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtVL_TRIB_EXP = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblVL_TOTAL = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtVL_TOTAL = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblIND_PER_SAI = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtIND_PER_SAI = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblICMS_APROP = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtICMS_APROP = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblSOM_ICMS_OC = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtSOM_ICMS_OC = New System.Windows.Forms.TextBox
        Me.tcG110 = New System.Windows.Forms.TabControl
        Me.tsG.SuspendLayout()
        Me.tpG125.SuspendLayout()
        Me.tcG125.SuspendLayout()
        Me.tpG125a.SuspendLayout()
        CType(Me.dtgG125, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpG125.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tpG126_G130.SuspendLayout()
        Me.tcG126.SuspendLayout()
        Me.tpG126.SuspendLayout()
        Me.gpG126.SuspendLayout()
        CType(Me.dtgG126, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsG126.SuspendLayout()
        Me.tpG130.SuspendLayout()
        Me.gpG130.SuspendLayout()
        CType(Me.dtgG130, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsG130.SuspendLayout()
        Me.tpG140.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dtgG140, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsG125.SuspendLayout()
        Me.tpG110.SuspendLayout()
        Me.tsG110.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tcG110.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(123, 3)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 1
        Me.dtpCompetencia.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripLabel1.Text = "Competência :"
        '
        'tsG
        '
        Me.tsG.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnG110Sair, Me.ToolStripSeparator13, Me.ToolStripLabel1, Me.ToolStripTextBox1, Me.lblCompetencia})
        Me.tsG.Location = New System.Drawing.Point(0, 0)
        Me.tsG.Name = "tsG"
        Me.tsG.Size = New System.Drawing.Size(1014, 25)
        Me.tsG.TabIndex = 2
        '
        'btnG110Sair
        '
        Me.btnG110Sair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnG110Sair.Image = My.Resources.Resources.sair
        Me.btnG110Sair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnG110Sair.Name = "btnG110Sair"
        Me.btnG110Sair.Size = New System.Drawing.Size(23, 22)
        Me.btnG110Sair.Text = "ToolStripButton4"
        Me.btnG110Sair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(66, 25)
        '
        'lblCompetencia
        '
        Me.lblCompetencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompetencia.ForeColor = System.Drawing.Color.Red
        Me.lblCompetencia.Name = "lblCompetencia"
        Me.lblCompetencia.Size = New System.Drawing.Size(128, 22)
        Me.lblCompetencia.Text = "Competência Fechada"
        '
        'tpG125
        '
        Me.tpG125.Controls.Add(Me.tcG125)
        Me.tpG125.Controls.Add(Me.tsG125)
        Me.tpG125.Location = New System.Drawing.Point(4, 22)
        Me.tpG125.Name = "tpG125"
        Me.tpG125.Padding = New System.Windows.Forms.Padding(3)
        Me.tpG125.Size = New System.Drawing.Size(1000, 600)
        Me.tpG125.TabIndex = 1
        Me.tpG125.Text = "Movimentação de bem ou componente do ativo imobilizado"
        Me.tpG125.UseVisualStyleBackColor = True
        '
        'tcG125
        '
        Me.tcG125.Controls.Add(Me.tpG125a)
        Me.tcG125.Controls.Add(Me.tpG126_G130)
        Me.tcG125.Location = New System.Drawing.Point(6, 31)
        Me.tcG125.Name = "tcG125"
        Me.tcG125.SelectedIndex = 0
        Me.tcG125.Size = New System.Drawing.Size(991, 563)
        Me.tcG125.TabIndex = 105
        '
        'tpG125a
        '
        Me.tpG125a.Controls.Add(Me.dtgG125)
        Me.tpG125a.Controls.Add(Me.gpG125)
        Me.tpG125a.Location = New System.Drawing.Point(4, 22)
        Me.tpG125a.Name = "tpG125a"
        Me.tpG125a.Padding = New System.Windows.Forms.Padding(3)
        Me.tpG125a.Size = New System.Drawing.Size(983, 537)
        Me.tpG125a.TabIndex = 0
        Me.tpG125a.Text = "G125"
        Me.tpG125a.UseVisualStyleBackColor = True
        '
        'dtgG125
        '
        Me.dtgG125.AllowUserToAddRows = False
        Me.dtgG125.AllowUserToDeleteRows = False
        Me.dtgG125.AllowUserToOrderColumns = True
        Me.dtgG125.AllowUserToResizeColumns = False
        Me.dtgG125.AllowUserToResizeRows = False
        Me.dtgG125.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgG125.Location = New System.Drawing.Point(6, 6)
        Me.dtgG125.Name = "dtgG125"
        Me.dtgG125.Size = New System.Drawing.Size(971, 329)
        Me.dtgG125.TabIndex = 96
        '
        'gpG125
        '
        Me.gpG125.Controls.Add(Me.lblDescricaoBem)
        Me.gpG125.Controls.Add(Me.btnCodigoBem)
        Me.gpG125.Controls.Add(Me.GroupBox2)
        Me.gpG125.Controls.Add(Me.cmbG125TIPO_MOV)
        Me.gpG125.Controls.Add(Me.Label27)
        Me.gpG125.Controls.Add(Me.dtpG125DT_MOV)
        Me.gpG125.Controls.Add(Me.Label21)
        Me.gpG125.Controls.Add(Me.txtG125COD_IND_BEM)
        Me.gpG125.Controls.Add(Me.Label24)
        Me.gpG125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpG125.Location = New System.Drawing.Point(6, 341)
        Me.gpG125.Name = "gpG125"
        Me.gpG125.Size = New System.Drawing.Size(971, 190)
        Me.gpG125.TabIndex = 100
        Me.gpG125.TabStop = False
        '
        'lblDescricaoBem
        '
        Me.lblDescricaoBem.AutoSize = True
        Me.lblDescricaoBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricaoBem.Location = New System.Drawing.Point(291, 18)
        Me.lblDescricaoBem.Name = "lblDescricaoBem"
        Me.lblDescricaoBem.Size = New System.Drawing.Size(86, 13)
        Me.lblDescricaoBem.TabIndex = 116
        Me.lblDescricaoBem.Text = "lblDescricaoBem"
        Me.lblDescricaoBem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCodigoBem
        '
        Me.btnCodigoBem.Image = My.Resources.Resources.FindHS
        Me.btnCodigoBem.Location = New System.Drawing.Point(261, 16)
        Me.btnCodigoBem.Name = "btnCodigoBem"
        Me.btnCodigoBem.Size = New System.Drawing.Size(24, 20)
        Me.btnCodigoBem.TabIndex = 115
        Me.btnCodigoBem.TabStop = False
        Me.btnCodigoBem.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.txtG125VL_PARC_PERC)
        Me.GroupBox2.Controls.Add(Me.lblNroParcApropriar)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.txtG125VL_IMOB_ICMS_OP)
        Me.GroupBox2.Controls.Add(Me.txtG125VL_PARC_PASS)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.txtG125NUM_PARC)
        Me.GroupBox2.Controls.Add(Me.txtG125VL_IMOB_ICMS_ST)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.txtG125VL_IMOB_ICMS_DIF)
        Me.GroupBox2.Controls.Add(Me.txtG125VL_IMOB_ICMS_FRT)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 76)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(960, 98)
        Me.GroupBox2.TabIndex = 114
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Valores do ICMS"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(756, 70)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 13)
        Me.Label59.TabIndex = 119
        Me.Label59.Text = "Vl. Parcela Trib. [G110]:"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG125VL_PARC_PERC
        '
        Me.txtG125VL_PARC_PERC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125VL_PARC_PERC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG125VL_PARC_PERC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125VL_PARC_PERC.Location = New System.Drawing.Point(879, 67)
        Me.txtG125VL_PARC_PERC.MaxLength = 15
        Me.txtG125VL_PARC_PERC.Name = "txtG125VL_PARC_PERC"
        Me.txtG125VL_PARC_PERC.ReadOnly = True
        Me.txtG125VL_PARC_PERC.Size = New System.Drawing.Size(70, 20)
        Me.txtG125VL_PARC_PERC.TabIndex = 118
        Me.txtG125VL_PARC_PERC.Text = "0,00"
        Me.txtG125VL_PARC_PERC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNroParcApropriar
        '
        Me.lblNroParcApropriar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNroParcApropriar.Location = New System.Drawing.Point(452, 70)
        Me.lblNroParcApropriar.Name = "lblNroParcApropriar"
        Me.lblNroParcApropriar.Size = New System.Drawing.Size(35, 13)
        Me.lblNroParcApropriar.TabIndex = 117
        Me.lblNroParcApropriar.Text = "lblNroParcApropriar"
        Me.lblNroParcApropriar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(368, 70)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(86, 13)
        Me.Label39.TabIndex = 114
        Me.Label39.Text = "Nr. Parc. Aprop.:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG125VL_IMOB_ICMS_OP
        '
        Me.txtG125VL_IMOB_ICMS_OP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125VL_IMOB_ICMS_OP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG125VL_IMOB_ICMS_OP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125VL_IMOB_ICMS_OP.Location = New System.Drawing.Point(111, 41)
        Me.txtG125VL_IMOB_ICMS_OP.MaxLength = 15
        Me.txtG125VL_IMOB_ICMS_OP.Name = "txtG125VL_IMOB_ICMS_OP"
        Me.txtG125VL_IMOB_ICMS_OP.Size = New System.Drawing.Size(70, 20)
        Me.txtG125VL_IMOB_ICMS_OP.TabIndex = 3
        Me.txtG125VL_IMOB_ICMS_OP.Text = "0,00"
        Me.txtG125VL_IMOB_ICMS_OP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG125VL_PARC_PASS
        '
        Me.txtG125VL_PARC_PASS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125VL_PARC_PASS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG125VL_PARC_PASS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125VL_PARC_PASS.Location = New System.Drawing.Point(879, 41)
        Me.txtG125VL_PARC_PASS.MaxLength = 15
        Me.txtG125VL_PARC_PASS.Name = "txtG125VL_PARC_PASS"
        Me.txtG125VL_PARC_PASS.ReadOnly = True
        Me.txtG125VL_PARC_PASS.Size = New System.Drawing.Size(70, 20)
        Me.txtG125VL_PARC_PASS.TabIndex = 8
        Me.txtG125VL_PARC_PASS.Text = "0,00"
        Me.txtG125VL_PARC_PASS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(15, 44)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(93, 13)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Oper. Própria [05]:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(794, 44)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(82, 13)
        Me.Label29.TabIndex = 113
        Me.Label29.Text = "Vl. Parcela [10]:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(249, 44)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(74, 13)
        Me.Label26.TabIndex = 105
        Me.Label26.Text = "Oper. ST [06]:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG125NUM_PARC
        '
        Me.txtG125NUM_PARC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125NUM_PARC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG125NUM_PARC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125NUM_PARC.Location = New System.Drawing.Point(325, 67)
        Me.txtG125NUM_PARC.MaxLength = 0
        Me.txtG125NUM_PARC.Name = "txtG125NUM_PARC"
        Me.txtG125NUM_PARC.Size = New System.Drawing.Size(28, 20)
        Me.txtG125NUM_PARC.TabIndex = 7
        Me.txtG125NUM_PARC.Text = "9"
        Me.txtG125NUM_PARC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG125VL_IMOB_ICMS_ST
        '
        Me.txtG125VL_IMOB_ICMS_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125VL_IMOB_ICMS_ST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG125VL_IMOB_ICMS_ST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125VL_IMOB_ICMS_ST.Location = New System.Drawing.Point(325, 41)
        Me.txtG125VL_IMOB_ICMS_ST.MaxLength = 15
        Me.txtG125VL_IMOB_ICMS_ST.Name = "txtG125VL_IMOB_ICMS_ST"
        Me.txtG125VL_IMOB_ICMS_ST.Size = New System.Drawing.Size(70, 20)
        Me.txtG125VL_IMOB_ICMS_ST.TabIndex = 4
        Me.txtG125VL_IMOB_ICMS_ST.Text = "0,00"
        Me.txtG125VL_IMOB_ICMS_ST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(262, 70)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(61, 13)
        Me.Label30.TabIndex = 111
        Me.Label30.Text = "Nº Parcela:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(804, 18)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 13)
        Me.Label28.TabIndex = 107
        Me.Label28.Text = "Frete CT [07]:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG125VL_IMOB_ICMS_DIF
        '
        Me.txtG125VL_IMOB_ICMS_DIF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125VL_IMOB_ICMS_DIF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG125VL_IMOB_ICMS_DIF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125VL_IMOB_ICMS_DIF.Location = New System.Drawing.Point(111, 67)
        Me.txtG125VL_IMOB_ICMS_DIF.MaxLength = 15
        Me.txtG125VL_IMOB_ICMS_DIF.Name = "txtG125VL_IMOB_ICMS_DIF"
        Me.txtG125VL_IMOB_ICMS_DIF.Size = New System.Drawing.Size(70, 20)
        Me.txtG125VL_IMOB_ICMS_DIF.TabIndex = 6
        Me.txtG125VL_IMOB_ICMS_DIF.Text = "0,00"
        Me.txtG125VL_IMOB_ICMS_DIF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG125VL_IMOB_ICMS_FRT
        '
        Me.txtG125VL_IMOB_ICMS_FRT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125VL_IMOB_ICMS_FRT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG125VL_IMOB_ICMS_FRT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125VL_IMOB_ICMS_FRT.Location = New System.Drawing.Point(879, 15)
        Me.txtG125VL_IMOB_ICMS_FRT.MaxLength = 15
        Me.txtG125VL_IMOB_ICMS_FRT.Name = "txtG125VL_IMOB_ICMS_FRT"
        Me.txtG125VL_IMOB_ICMS_FRT.Size = New System.Drawing.Size(70, 20)
        Me.txtG125VL_IMOB_ICMS_FRT.TabIndex = 5
        Me.txtG125VL_IMOB_ICMS_FRT.Text = "0,00"
        Me.txtG125VL_IMOB_ICMS_FRT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(9, 71)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(99, 13)
        Me.Label31.TabIndex = 109
        Me.Label31.Text = "Difer. Alíquota [08]:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbG125TIPO_MOV
        '
        Me.cmbG125TIPO_MOV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbG125TIPO_MOV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbG125TIPO_MOV.FormattingEnabled = True
        Me.cmbG125TIPO_MOV.Location = New System.Drawing.Point(116, 43)
        Me.cmbG125TIPO_MOV.Name = "cmbG125TIPO_MOV"
        Me.cmbG125TIPO_MOV.Size = New System.Drawing.Size(405, 21)
        Me.cmbG125TIPO_MOV.TabIndex = 102
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(56, 47)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(58, 13)
        Me.Label27.TabIndex = 103
        Me.Label27.Text = "Tipo Mov.:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpG125DT_MOV
        '
        Me.dtpG125DT_MOV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpG125DT_MOV.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpG125DT_MOV.Location = New System.Drawing.Point(865, 32)
        Me.dtpG125DT_MOV.Name = "dtpG125DT_MOV"
        Me.dtpG125DT_MOV.ShowUpDown = True
        Me.dtpG125DT_MOV.Size = New System.Drawing.Size(89, 20)
        Me.dtpG125DT_MOV.TabIndex = 101
        Me.dtpG125DT_MOV.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(834, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 13)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Data da movimentação:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG125COD_IND_BEM
        '
        Me.txtG125COD_IND_BEM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG125COD_IND_BEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG125COD_IND_BEM.Location = New System.Drawing.Point(116, 15)
        Me.txtG125COD_IND_BEM.MaxLength = 60
        Me.txtG125COD_IND_BEM.Name = "txtG125COD_IND_BEM"
        Me.txtG125COD_IND_BEM.Size = New System.Drawing.Size(130, 20)
        Me.txtG125COD_IND_BEM.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(32, 18)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 13)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "Código do Bem:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpG126_G130
        '
        Me.tpG126_G130.Controls.Add(Me.tcG126)
        Me.tpG126_G130.Location = New System.Drawing.Point(4, 22)
        Me.tpG126_G130.Name = "tpG126_G130"
        Me.tpG126_G130.Padding = New System.Windows.Forms.Padding(3)
        Me.tpG126_G130.Size = New System.Drawing.Size(983, 537)
        Me.tpG126_G130.TabIndex = 1
        Me.tpG126_G130.Text = "G126, G130 e G140"
        Me.tpG126_G130.UseVisualStyleBackColor = True
        '
        'tcG126
        '
        Me.tcG126.Controls.Add(Me.tpG126)
        Me.tcG126.Controls.Add(Me.tpG130)
        Me.tcG126.Controls.Add(Me.tpG140)
        Me.tcG126.Location = New System.Drawing.Point(6, 6)
        Me.tcG126.Name = "tcG126"
        Me.tcG126.SelectedIndex = 0
        Me.tcG126.Size = New System.Drawing.Size(974, 525)
        Me.tcG126.TabIndex = 104
        '
        'tpG126
        '
        Me.tpG126.Controls.Add(Me.gpG126)
        Me.tpG126.Controls.Add(Me.dtgG126)
        Me.tpG126.Controls.Add(Me.tsG126)
        Me.tpG126.Location = New System.Drawing.Point(4, 22)
        Me.tpG126.Name = "tpG126"
        Me.tpG126.Padding = New System.Windows.Forms.Padding(3)
        Me.tpG126.Size = New System.Drawing.Size(966, 499)
        Me.tpG126.TabIndex = 0
        Me.tpG126.Text = "G126 - Outros créditos"
        Me.tpG126.UseVisualStyleBackColor = True
        '
        'gpG126
        '
        Me.gpG126.Controls.Add(Me.txtDTFIM)
        Me.gpG126.Controls.Add(Me.Label73)
        Me.gpG126.Controls.Add(Me.txtDTINI)
        Me.gpG126.Controls.Add(Me.Label72)
        Me.gpG126.Controls.Add(Me.lblNroParcApropriarG126)
        Me.gpG126.Controls.Add(Me.Label74)
        Me.gpG126.Controls.Add(Me.txtG126VL_PARC_APROP)
        Me.gpG126.Controls.Add(Me.txtG126IND_PER_SAI)
        Me.gpG126.Controls.Add(Me.txtG126VL_PARC_PASS)
        Me.gpG126.Controls.Add(Me.Label32)
        Me.gpG126.Controls.Add(Me.Label37)
        Me.gpG126.Controls.Add(Me.Label33)
        Me.gpG126.Controls.Add(Me.txtG126VL_TRIB_OC)
        Me.gpG126.Controls.Add(Me.Label34)
        Me.gpG126.Controls.Add(Me.txtG126VL_TOTAL)
        Me.gpG126.Controls.Add(Me.txtG126NUM_PARC)
        Me.gpG126.Controls.Add(Me.Label36)
        Me.gpG126.Controls.Add(Me.Label35)
        Me.gpG126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpG126.Location = New System.Drawing.Point(6, 382)
        Me.gpG126.Name = "gpG126"
        Me.gpG126.Size = New System.Drawing.Size(954, 111)
        Me.gpG126.TabIndex = 107
        Me.gpG126.TabStop = False
        '
        'txtDTFIM
        '
        Me.txtDTFIM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDTFIM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDTFIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDTFIM.Location = New System.Drawing.Point(143, 73)
        Me.txtDTFIM.MaxLength = 15
        Me.txtDTFIM.Name = "txtDTFIM"
        Me.txtDTFIM.ReadOnly = True
        Me.txtDTFIM.Size = New System.Drawing.Size(64, 20)
        Me.txtDTFIM.TabIndex = 124
        Me.txtDTFIM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(83, 76)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(58, 13)
        Me.Label73.TabIndex = 123
        Me.Label73.Text = "Data Final:"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDTINI
        '
        Me.txtDTINI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDTINI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDTINI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDTINI.Location = New System.Drawing.Point(143, 47)
        Me.txtDTINI.MaxLength = 15
        Me.txtDTINI.Name = "txtDTINI"
        Me.txtDTINI.ReadOnly = True
        Me.txtDTINI.Size = New System.Drawing.Size(64, 20)
        Me.txtDTINI.TabIndex = 122
        Me.txtDTINI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(78, 50)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(63, 13)
        Me.Label72.TabIndex = 121
        Me.Label72.Text = "Data Inicial:"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNroParcApropriarG126
        '
        Me.lblNroParcApropriarG126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNroParcApropriarG126.Location = New System.Drawing.Point(258, 25)
        Me.lblNroParcApropriarG126.Name = "lblNroParcApropriarG126"
        Me.lblNroParcApropriarG126.Size = New System.Drawing.Size(35, 13)
        Me.lblNroParcApropriarG126.TabIndex = 119
        Me.lblNroParcApropriarG126.Text = "lblNroParcApropriarG126"
        Me.lblNroParcApropriarG126.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(174, 25)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(83, 13)
        Me.Label74.TabIndex = 118
        Me.Label74.Text = "Nr. Parc. Aprop."
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG126VL_PARC_APROP
        '
        Me.txtG126VL_PARC_APROP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG126VL_PARC_APROP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG126VL_PARC_APROP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG126VL_PARC_APROP.Location = New System.Drawing.Point(849, 47)
        Me.txtG126VL_PARC_APROP.MaxLength = 15
        Me.txtG126VL_PARC_APROP.Name = "txtG126VL_PARC_APROP"
        Me.txtG126VL_PARC_APROP.Size = New System.Drawing.Size(88, 20)
        Me.txtG126VL_PARC_APROP.TabIndex = 6
        Me.txtG126VL_PARC_APROP.Text = "0,00"
        Me.txtG126VL_PARC_APROP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG126IND_PER_SAI
        '
        Me.txtG126IND_PER_SAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG126IND_PER_SAI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG126IND_PER_SAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG126IND_PER_SAI.Location = New System.Drawing.Point(849, 21)
        Me.txtG126IND_PER_SAI.MaxLength = 15
        Me.txtG126IND_PER_SAI.Name = "txtG126IND_PER_SAI"
        Me.txtG126IND_PER_SAI.Size = New System.Drawing.Size(88, 20)
        Me.txtG126IND_PER_SAI.TabIndex = 5
        Me.txtG126IND_PER_SAI.Text = "0,00"
        Me.txtG126IND_PER_SAI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG126VL_PARC_PASS
        '
        Me.txtG126VL_PARC_PASS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG126VL_PARC_PASS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG126VL_PARC_PASS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG126VL_PARC_PASS.Location = New System.Drawing.Point(526, 21)
        Me.txtG126VL_PARC_PASS.MaxLength = 15
        Me.txtG126VL_PARC_PASS.Name = "txtG126VL_PARC_PASS"
        Me.txtG126VL_PARC_PASS.Size = New System.Drawing.Size(88, 20)
        Me.txtG126VL_PARC_PASS.TabIndex = 2
        Me.txtG126VL_PARC_PASS.Text = "0,00"
        Me.txtG126VL_PARC_PASS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(711, 24)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(136, 13)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "Índice de participação [08]:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(391, 76)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(133, 13)
        Me.Label37.TabIndex = 109
        Me.Label37.Text = "Valor total das saídas [07]:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(416, 24)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(108, 13)
        Me.Label33.TabIndex = 113
        Me.Label33.Text = "Valor da parcela [05]:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG126VL_TRIB_OC
        '
        Me.txtG126VL_TRIB_OC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG126VL_TRIB_OC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG126VL_TRIB_OC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG126VL_TRIB_OC.Location = New System.Drawing.Point(526, 47)
        Me.txtG126VL_TRIB_OC.MaxLength = 15
        Me.txtG126VL_TRIB_OC.Name = "txtG126VL_TRIB_OC"
        Me.txtG126VL_TRIB_OC.Size = New System.Drawing.Size(88, 20)
        Me.txtG126VL_TRIB_OC.TabIndex = 3
        Me.txtG126VL_TRIB_OC.Text = "0,00"
        Me.txtG126VL_TRIB_OC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(720, 50)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(127, 13)
        Me.Label34.TabIndex = 105
        Me.Label34.Text = "Valor outros créditos [09]:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtG126VL_TOTAL
        '
        Me.txtG126VL_TOTAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG126VL_TOTAL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG126VL_TOTAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG126VL_TOTAL.Location = New System.Drawing.Point(526, 73)
        Me.txtG126VL_TOTAL.MaxLength = 15
        Me.txtG126VL_TOTAL.Name = "txtG126VL_TOTAL"
        Me.txtG126VL_TOTAL.Size = New System.Drawing.Size(88, 20)
        Me.txtG126VL_TOTAL.TabIndex = 4
        Me.txtG126VL_TOTAL.Text = "0,00"
        Me.txtG126VL_TOTAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG126NUM_PARC
        '
        Me.txtG126NUM_PARC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG126NUM_PARC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtG126NUM_PARC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG126NUM_PARC.Location = New System.Drawing.Point(144, 21)
        Me.txtG126NUM_PARC.MaxLength = 15
        Me.txtG126NUM_PARC.Name = "txtG126NUM_PARC"
        Me.txtG126NUM_PARC.Size = New System.Drawing.Size(24, 20)
        Me.txtG126NUM_PARC.TabIndex = 1
        Me.txtG126NUM_PARC.Text = "9"
        Me.txtG126NUM_PARC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(345, 50)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(179, 13)
        Me.Label36.TabIndex = 107
        Me.Label36.Text = "Saídas tributadas e exportação [06]:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(80, 25)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(61, 13)
        Me.Label35.TabIndex = 111
        Me.Label35.Text = "Nº Parcela:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgG126
        '
        Me.dtgG126.AllowUserToAddRows = False
        Me.dtgG126.AllowUserToDeleteRows = False
        Me.dtgG126.AllowUserToOrderColumns = True
        Me.dtgG126.AllowUserToResizeColumns = False
        Me.dtgG126.AllowUserToResizeRows = False
        Me.dtgG126.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgG126.Location = New System.Drawing.Point(6, 6)
        Me.dtgG126.Name = "dtgG126"
        Me.dtgG126.Size = New System.Drawing.Size(954, 370)
        Me.dtgG126.TabIndex = 106
        '
        'tsG126
        '
        Me.tsG126.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnG126Novo, Me.btnG126Salvar, Me.btnG126Excluir, Me.ToolStripSeparator1, Me.btnG126Refresh, Me.ToolStripSeparator2})
        Me.tsG126.Location = New System.Drawing.Point(3, 3)
        Me.tsG126.Name = "tsG126"
        Me.tsG126.Size = New System.Drawing.Size(960, 25)
        Me.tsG126.TabIndex = 105
        Me.tsG126.Visible = False
        '
        'btnG126Novo
        '
        Me.btnG126Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnG126Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnG126Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnG126Novo.Name = "btnG126Novo"
        Me.btnG126Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnG126Novo.Text = "ToolStripButton1"
        Me.btnG126Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnG126Salvar
        '
        Me.btnG126Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnG126Salvar.Image = My.Resources.Resources.saveHS
        Me.btnG126Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnG126Salvar.Name = "btnG126Salvar"
        Me.btnG126Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnG126Salvar.Text = "ToolStripButton2"
        Me.btnG126Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnG126Excluir
        '
        Me.btnG126Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnG126Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btnG126Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnG126Excluir.Name = "btnG126Excluir"
        Me.btnG126Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnG126Excluir.Text = "ToolStripButton3"
        Me.btnG126Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnG126Refresh
        '
        Me.btnG126Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnG126Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnG126Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnG126Refresh.Name = "btnG126Refresh"
        Me.btnG126Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnG126Refresh.Text = "ToolStripButton1"
        Me.btnG126Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tpG130
        '
        Me.tpG130.Controls.Add(Me.lblG130_G140)
        Me.tpG130.Controls.Add(Me.gpG130)
        Me.tpG130.Controls.Add(Me.dtgG130)
        Me.tpG130.Controls.Add(Me.tsG130)
        Me.tpG130.Location = New System.Drawing.Point(4, 22)
        Me.tpG130.Name = "tpG130"
        Me.tpG130.Padding = New System.Windows.Forms.Padding(3)
        Me.tpG130.Size = New System.Drawing.Size(966, 499)
        Me.tpG130.TabIndex = 1
        Me.tpG130.Text = "G130 - Identificação do documento fiscal"
        Me.tpG130.UseVisualStyleBackColor = True
        '
        'lblG130_G140
        '
        Me.lblG130_G140.AutoSize = True
        Me.lblG130_G140.Location = New System.Drawing.Point(6, 311)
        Me.lblG130_G140.Name = "lblG130_G140"
        Me.lblG130_G140.Size = New System.Drawing.Size(955, 13)
        Me.lblG130_G140.TabIndex = 105
        Me.lblG130_G140.Text = "De acordo com o Guia Prático, o Registro G130 e G140 são obrigatórios para os Tip" & _
            "o de Movimento MC, IM, IA ou AT. Os demais Tipo de Movimento são apresentado na " & _
            "tela apenas para conferência."
        '
        'gpG130
        '
        Me.gpG130.Controls.Add(Me.txtNUM_DA)
        Me.gpG130.Controls.Add(Me.Label64)
        Me.gpG130.Controls.Add(Me.txtFolhaLRE)
        Me.gpG130.Controls.Add(Me.Label61)
        Me.gpG130.Controls.Add(Me.txtNroLRE)
        Me.gpG130.Controls.Add(Me.Label60)
        Me.gpG130.Controls.Add(Me.LinkLabel1)
        Me.gpG130.Controls.Add(Me.lblCOD_ITEM)
        Me.gpG130.Controls.Add(Me.lnkCadParticipante)
        Me.gpG130.Controls.Add(Me.lblCOD_PART)
        Me.gpG130.Controls.Add(Me.txtG130CHV_NFE_CTE)
        Me.gpG130.Controls.Add(Me.Label11)
        Me.gpG130.Controls.Add(Me.cmbG130IND_EMIT)
        Me.gpG130.Controls.Add(Me.Label38)
        Me.gpG130.Controls.Add(Me.cmbG130COD_MOD)
        Me.gpG130.Controls.Add(Me.txtG130SERIE)
        Me.gpG130.Controls.Add(Me.txtG130COD_PART)
        Me.gpG130.Controls.Add(Me.txtG130COD_ITEM)
        Me.gpG130.Controls.Add(Me.txtG130NUM_ITEM)
        Me.gpG130.Controls.Add(Me.dtpG130DT_DOC)
        Me.gpG130.Controls.Add(Me.txtG130NUM_DOC)
        Me.gpG130.Controls.Add(Me.Label18)
        Me.gpG130.Controls.Add(Me.Label17)
        Me.gpG130.Controls.Add(Me.Label16)
        Me.gpG130.Controls.Add(Me.Label15)
        Me.gpG130.Controls.Add(Me.Label12)
        Me.gpG130.Controls.Add(Me.Label13)
        Me.gpG130.Controls.Add(Me.Label14)
        Me.gpG130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpG130.Location = New System.Drawing.Point(6, 326)
        Me.gpG130.Name = "gpG130"
        Me.gpG130.Size = New System.Drawing.Size(954, 167)
        Me.gpG130.TabIndex = 104
        Me.gpG130.TabStop = False
        '
        'txtNUM_DA
        '
        Me.txtNUM_DA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNUM_DA.Enabled = False
        Me.txtNUM_DA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNUM_DA.Location = New System.Drawing.Point(880, 78)
        Me.txtNUM_DA.MaxLength = 10
        Me.txtNUM_DA.Name = "txtNUM_DA"
        Me.txtNUM_DA.Size = New System.Drawing.Size(40, 20)
        Me.txtNUM_DA.TabIndex = 179
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Enabled = False
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(822, 82)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(56, 13)
        Me.Label64.TabIndex = 180
        Me.Label64.Text = "Num. D.A:"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFolhaLRE
        '
        Me.txtFolhaLRE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolhaLRE.Enabled = False
        Me.txtFolhaLRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolhaLRE.Location = New System.Drawing.Point(880, 132)
        Me.txtFolhaLRE.MaxLength = 3
        Me.txtFolhaLRE.Name = "txtFolhaLRE"
        Me.txtFolhaLRE.Size = New System.Drawing.Size(40, 20)
        Me.txtFolhaLRE.TabIndex = 177
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Enabled = False
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(818, 136)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(60, 13)
        Me.Label61.TabIndex = 178
        Me.Label61.Text = "Folha LRE:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNroLRE
        '
        Me.txtNroLRE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNroLRE.Enabled = False
        Me.txtNroLRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroLRE.Location = New System.Drawing.Point(880, 105)
        Me.txtNroLRE.MaxLength = 10
        Me.txtNroLRE.Name = "txtNroLRE"
        Me.txtNroLRE.Size = New System.Drawing.Size(40, 20)
        Me.txtNroLRE.TabIndex = 175
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Enabled = False
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(824, 109)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(54, 13)
        Me.Label60.TabIndex = 176
        Me.Label60.Text = "Nro. LRE:"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(241, 136)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(51, 13)
        Me.LinkLabel1.TabIndex = 174
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "(Atalho)"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCOD_ITEM
        '
        Me.lblCOD_ITEM.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblCOD_ITEM.Location = New System.Drawing.Point(297, 136)
        Me.lblCOD_ITEM.Name = "lblCOD_ITEM"
        Me.lblCOD_ITEM.Size = New System.Drawing.Size(262, 13)
        Me.lblCOD_ITEM.TabIndex = 173
        Me.lblCOD_ITEM.Text = "lblCOD_ITEM"
        '
        'lnkCadParticipante
        '
        Me.lnkCadParticipante.AutoSize = True
        Me.lnkCadParticipante.BackColor = System.Drawing.Color.Transparent
        Me.lnkCadParticipante.Location = New System.Drawing.Point(240, 82)
        Me.lnkCadParticipante.Name = "lnkCadParticipante"
        Me.lnkCadParticipante.Size = New System.Drawing.Size(51, 13)
        Me.lnkCadParticipante.TabIndex = 172
        Me.lnkCadParticipante.TabStop = True
        Me.lnkCadParticipante.Text = "(Atalho)"
        Me.lnkCadParticipante.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCOD_PART
        '
        Me.lblCOD_PART.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblCOD_PART.Location = New System.Drawing.Point(297, 81)
        Me.lblCOD_PART.Name = "lblCOD_PART"
        Me.lblCOD_PART.Size = New System.Drawing.Size(264, 14)
        Me.lblCOD_PART.TabIndex = 171
        Me.lblCOD_PART.Text = "lblCOD_PART"
        '
        'txtG130CHV_NFE_CTE
        '
        Me.txtG130CHV_NFE_CTE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG130CHV_NFE_CTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG130CHV_NFE_CTE.Location = New System.Drawing.Point(363, 105)
        Me.txtG130CHV_NFE_CTE.MaxLength = 44
        Me.txtG130CHV_NFE_CTE.Name = "txtG130CHV_NFE_CTE"
        Me.txtG130CHV_NFE_CTE.Size = New System.Drawing.Size(310, 20)
        Me.txtG130CHV_NFE_CTE.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(297, 109)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 170
        Me.Label11.Text = "Chave NFe:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbG130IND_EMIT
        '
        Me.cmbG130IND_EMIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbG130IND_EMIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbG130IND_EMIT.FormattingEnabled = True
        Me.cmbG130IND_EMIT.Location = New System.Drawing.Point(134, 22)
        Me.cmbG130IND_EMIT.Name = "cmbG130IND_EMIT"
        Me.cmbG130IND_EMIT.Size = New System.Drawing.Size(100, 21)
        Me.cmbG130IND_EMIT.TabIndex = 101
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(81, 26)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(51, 13)
        Me.Label38.TabIndex = 102
        Me.Label38.Text = "Emitente:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbG130COD_MOD
        '
        Me.cmbG130COD_MOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbG130COD_MOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbG130COD_MOD.FormattingEnabled = True
        Me.cmbG130COD_MOD.Location = New System.Drawing.Point(134, 50)
        Me.cmbG130COD_MOD.Name = "cmbG130COD_MOD"
        Me.cmbG130COD_MOD.Size = New System.Drawing.Size(383, 21)
        Me.cmbG130COD_MOD.TabIndex = 2
        '
        'txtG130SERIE
        '
        Me.txtG130SERIE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG130SERIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG130SERIE.Location = New System.Drawing.Point(409, 22)
        Me.txtG130SERIE.MaxLength = 3
        Me.txtG130SERIE.Name = "txtG130SERIE"
        Me.txtG130SERIE.Size = New System.Drawing.Size(40, 20)
        Me.txtG130SERIE.TabIndex = 3
        '
        'txtG130COD_PART
        '
        Me.txtG130COD_PART.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG130COD_PART.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG130COD_PART.Location = New System.Drawing.Point(134, 78)
        Me.txtG130COD_PART.MaxLength = 14
        Me.txtG130COD_PART.Name = "txtG130COD_PART"
        Me.txtG130COD_PART.Size = New System.Drawing.Size(100, 20)
        Me.txtG130COD_PART.TabIndex = 5
        '
        'txtG130COD_ITEM
        '
        Me.txtG130COD_ITEM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG130COD_ITEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG130COD_ITEM.Location = New System.Drawing.Point(134, 132)
        Me.txtG130COD_ITEM.MaxLength = 60
        Me.txtG130COD_ITEM.Name = "txtG130COD_ITEM"
        Me.txtG130COD_ITEM.Size = New System.Drawing.Size(100, 20)
        Me.txtG130COD_ITEM.TabIndex = 8
        '
        'txtG130NUM_ITEM
        '
        Me.txtG130NUM_ITEM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG130NUM_ITEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG130NUM_ITEM.Location = New System.Drawing.Point(134, 105)
        Me.txtG130NUM_ITEM.MaxLength = 3
        Me.txtG130NUM_ITEM.Name = "txtG130NUM_ITEM"
        Me.txtG130NUM_ITEM.Size = New System.Drawing.Size(28, 20)
        Me.txtG130NUM_ITEM.TabIndex = 7
        '
        'dtpG130DT_DOC
        '
        Me.dtpG130DT_DOC.Enabled = False
        Me.dtpG130DT_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpG130DT_DOC.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpG130DT_DOC.Location = New System.Drawing.Point(831, 23)
        Me.dtpG130DT_DOC.Name = "dtpG130DT_DOC"
        Me.dtpG130DT_DOC.ShowUpDown = True
        Me.dtpG130DT_DOC.Size = New System.Drawing.Size(89, 20)
        Me.dtpG130DT_DOC.TabIndex = 6
        Me.dtpG130DT_DOC.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtG130NUM_DOC
        '
        Me.txtG130NUM_DOC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG130NUM_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG130NUM_DOC.Location = New System.Drawing.Point(572, 22)
        Me.txtG130NUM_DOC.MaxLength = 9
        Me.txtG130NUM_DOC.Name = "txtG130NUM_DOC"
        Me.txtG130NUM_DOC.Size = New System.Drawing.Size(75, 20)
        Me.txtG130NUM_DOC.TabIndex = 4
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(51, 136)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 13)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = "Código do Item:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(102, 109)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 99
        Me.Label17.Text = "Item:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Enabled = False
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(725, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 13)
        Me.Label16.TabIndex = 98
        Me.Label16.Text = "Data do documento:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(505, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 13)
        Me.Label15.TabIndex = 97
        Me.Label15.Text = "Documento:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(66, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Participante:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(87, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Modelo:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(373, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Série:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgG130
        '
        Me.dtgG130.AllowUserToAddRows = False
        Me.dtgG130.AllowUserToDeleteRows = False
        Me.dtgG130.AllowUserToOrderColumns = True
        Me.dtgG130.AllowUserToResizeColumns = False
        Me.dtgG130.AllowUserToResizeRows = False
        Me.dtgG130.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgG130.Location = New System.Drawing.Point(6, 6)
        Me.dtgG130.Name = "dtgG130"
        Me.dtgG130.Size = New System.Drawing.Size(954, 302)
        Me.dtgG130.TabIndex = 103
        '
        'tsG130
        '
        Me.tsG130.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnG130Novo, Me.btnG130Salvar, Me.btnG130Excluir, Me.ToolStripSeparator5, Me.btnG130Refresh, Me.ToolStripSeparator6})
        Me.tsG130.Location = New System.Drawing.Point(3, 3)
        Me.tsG130.Name = "tsG130"
        Me.tsG130.Size = New System.Drawing.Size(960, 25)
        Me.tsG130.TabIndex = 102
        Me.tsG130.Visible = False
        '
        'btnG130Novo
        '
        Me.btnG130Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnG130Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnG130Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnG130Novo.Name = "btnG130Novo"
        Me.btnG130Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnG130Novo.Text = "ToolStripButton1"
        Me.btnG130Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnG130Salvar
        '
        Me.btnG130Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnG130Salvar.Image = My.Resources.Resources.saveHS
        Me.btnG130Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnG130Salvar.Name = "btnG130Salvar"
        Me.btnG130Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnG130Salvar.Text = "ToolStripButton2"
        Me.btnG130Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnG130Excluir
        '
        Me.btnG130Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnG130Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btnG130Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnG130Excluir.Name = "btnG130Excluir"
        Me.btnG130Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnG130Excluir.Text = "ToolStripButton3"
        Me.btnG130Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnG130Refresh
        '
        Me.btnG130Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnG130Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnG130Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnG130Refresh.Name = "btnG130Refresh"
        Me.btnG130Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnG130Refresh.Text = "ToolStripButton1"
        Me.btnG130Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tpG140
        '
        Me.tpG140.Controls.Add(Me.Label55)
        Me.tpG140.Controls.Add(Me.GroupBox3)
        Me.tpG140.Controls.Add(Me.dtgG140)
        Me.tpG140.Location = New System.Drawing.Point(4, 22)
        Me.tpG140.Name = "tpG140"
        Me.tpG140.Padding = New System.Windows.Forms.Padding(3)
        Me.tpG140.Size = New System.Drawing.Size(966, 499)
        Me.tpG140.TabIndex = 2
        Me.tpG140.Text = "G140 - Identificação do item do documento fiscal"
        Me.tpG140.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 355)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(955, 13)
        Me.Label55.TabIndex = 198
        Me.Label55.Text = "De acordo com o Guia Prático, o Registro G130 e G140 são obrigatórios para os Tip" & _
            "o de Movimento MC, IM, IA ou AT. Os demais Tipo de Movimento são apresentado na " & _
            "tela apenas para conferência."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtVL_ICMS_ST)
        Me.GroupBox3.Controls.Add(Me.txtG140COD_ITEM)
        Me.GroupBox3.Controls.Add(Me.txtG430NUM_ITEM)
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.Label71)
        Me.GroupBox3.Controls.Add(Me.txtUNID)
        Me.GroupBox3.Controls.Add(Me.Label67)
        Me.GroupBox3.Controls.Add(Me.Label66)
        Me.GroupBox3.Controls.Add(Me.txtVL_ICMS_DIF)
        Me.GroupBox3.Controls.Add(Me.txtQTDE)
        Me.GroupBox3.Controls.Add(Me.Label65)
        Me.GroupBox3.Controls.Add(Me.Label68)
        Me.GroupBox3.Controls.Add(Me.txtVL_ICMS_FRT)
        Me.GroupBox3.Controls.Add(Me.Label69)
        Me.GroupBox3.Controls.Add(Me.txtVL_ICMS_OP)
        Me.GroupBox3.Controls.Add(Me.Label77)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 371)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(951, 122)
        Me.GroupBox3.TabIndex = 197
        Me.GroupBox3.TabStop = False
        '
        'txtVL_ICMS_ST
        '
        Me.txtVL_ICMS_ST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_ICMS_ST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_ICMS_ST.Location = New System.Drawing.Point(858, 27)
        Me.txtVL_ICMS_ST.MaxLength = 10
        Me.txtVL_ICMS_ST.Name = "txtVL_ICMS_ST"
        Me.txtVL_ICMS_ST.Size = New System.Drawing.Size(70, 20)
        Me.txtVL_ICMS_ST.TabIndex = 201
        '
        'txtG140COD_ITEM
        '
        Me.txtG140COD_ITEM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG140COD_ITEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG140COD_ITEM.Location = New System.Drawing.Point(131, 52)
        Me.txtG140COD_ITEM.MaxLength = 60
        Me.txtG140COD_ITEM.Name = "txtG140COD_ITEM"
        Me.txtG140COD_ITEM.Size = New System.Drawing.Size(100, 20)
        Me.txtG140COD_ITEM.TabIndex = 198
        '
        'txtG430NUM_ITEM
        '
        Me.txtG430NUM_ITEM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG430NUM_ITEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG430NUM_ITEM.Location = New System.Drawing.Point(131, 77)
        Me.txtG430NUM_ITEM.MaxLength = 3
        Me.txtG430NUM_ITEM.Name = "txtG430NUM_ITEM"
        Me.txtG430NUM_ITEM.Size = New System.Drawing.Size(28, 20)
        Me.txtG430NUM_ITEM.TabIndex = 197
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(49, 56)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(80, 13)
        Me.Label70.TabIndex = 200
        Me.Label70.Text = "Código do item:"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(45, 81)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(84, 13)
        Me.Label71.TabIndex = 199
        Me.Label71.Text = "Número do item:"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUNID
        '
        Me.txtUNID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUNID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUNID.Location = New System.Drawing.Point(485, 52)
        Me.txtUNID.MaxLength = 10
        Me.txtUNID.Name = "txtUNID"
        Me.txtUNID.Size = New System.Drawing.Size(61, 20)
        Me.txtUNID.TabIndex = 195
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(761, 31)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(95, 13)
        Me.Label67.TabIndex = 180
        Me.Label67.Text = "Valor do ICMS ST:"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(433, 56)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(50, 13)
        Me.Label66.TabIndex = 196
        Me.Label66.Text = "Unidade:"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_ICMS_DIF
        '
        Me.txtVL_ICMS_DIF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_ICMS_DIF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_ICMS_DIF.Location = New System.Drawing.Point(858, 77)
        Me.txtVL_ICMS_DIF.MaxLength = 3
        Me.txtVL_ICMS_DIF.Name = "txtVL_ICMS_DIF"
        Me.txtVL_ICMS_DIF.Size = New System.Drawing.Size(70, 20)
        Me.txtVL_ICMS_DIF.TabIndex = 177
        '
        'txtQTDE
        '
        Me.txtQTDE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQTDE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQTDE.Location = New System.Drawing.Point(485, 27)
        Me.txtQTDE.MaxLength = 10
        Me.txtQTDE.Name = "txtQTDE"
        Me.txtQTDE.Size = New System.Drawing.Size(61, 20)
        Me.txtQTDE.TabIndex = 193
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(418, 31)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(65, 13)
        Me.Label65.TabIndex = 194
        Me.Label65.Text = "Quantidade:"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(667, 81)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(189, 13)
        Me.Label68.TabIndex = 178
        Me.Label68.Text = "Valor do ICMS Diferencial de Alíquota:"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_ICMS_FRT
        '
        Me.txtVL_ICMS_FRT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_ICMS_FRT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_ICMS_FRT.Location = New System.Drawing.Point(858, 52)
        Me.txtVL_ICMS_FRT.MaxLength = 10
        Me.txtVL_ICMS_FRT.Name = "txtVL_ICMS_FRT"
        Me.txtVL_ICMS_FRT.Size = New System.Drawing.Size(70, 20)
        Me.txtVL_ICMS_FRT.TabIndex = 175
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(722, 56)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(134, 13)
        Me.Label69.TabIndex = 176
        Me.Label69.Text = "Valor do ICMS sobre Frete:"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVL_ICMS_OP
        '
        Me.txtVL_ICMS_OP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_ICMS_OP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVL_ICMS_OP.Location = New System.Drawing.Point(485, 77)
        Me.txtVL_ICMS_OP.MaxLength = 9
        Me.txtVL_ICMS_OP.Name = "txtVL_ICMS_OP"
        Me.txtVL_ICMS_OP.Size = New System.Drawing.Size(70, 20)
        Me.txtVL_ICMS_OP.TabIndex = 4
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(304, 81)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(179, 13)
        Me.Label77.TabIndex = 97
        Me.Label77.Text = "Valor do ICMS da Operação Própria:"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgG140
        '
        Me.dtgG140.AllowUserToAddRows = False
        Me.dtgG140.AllowUserToDeleteRows = False
        Me.dtgG140.AllowUserToOrderColumns = True
        Me.dtgG140.AllowUserToResizeColumns = False
        Me.dtgG140.AllowUserToResizeRows = False
        Me.dtgG140.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgG140.Location = New System.Drawing.Point(6, 6)
        Me.dtgG140.Name = "dtgG140"
        Me.dtgG140.Size = New System.Drawing.Size(954, 347)
        Me.dtgG140.TabIndex = 189
        '
        'tsG125
        '
        Me.tsG125.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnG125Refresh, Me.ToolStripSeparator3, Me.btnNovoBem, Me.ToolStripSeparator7, Me.btnOpcoes})
        Me.tsG125.Location = New System.Drawing.Point(3, 3)
        Me.tsG125.Name = "tsG125"
        Me.tsG125.Size = New System.Drawing.Size(994, 25)
        Me.tsG125.TabIndex = 101
        '
        'btnG125Refresh
        '
        Me.btnG125Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnG125Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnG125Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnG125Refresh.Name = "btnG125Refresh"
        Me.btnG125Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnG125Refresh.Text = "ToolStripButton1"
        Me.btnG125Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoBem
        '
        Me.btnNovoBem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoBem.Image = My.Resources.Resources.AddTableHS
        Me.btnNovoBem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoBem.Name = "btnNovoBem"
        Me.btnNovoBem.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoBem.Text = "ToolStripButton1"
        Me.btnNovoBem.ToolTipText = "Cadastro de Bens"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuModeloD, Me.btnImprimirRelatorioCIAP, Me.btnImprimirRelatorioSimplificadoCreditosApropriar, Me.ExportarConteúdoDaGridParaExcelToolStripMenuItem, Me.ToolStripSeparator8, Me.btnLogExclusao})
        Me.btnOpcoes.Image = My.Resources.Resources.OptionsHS
        Me.btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Size = New System.Drawing.Size(29, 22)
        '
        'mnuModeloD
        '
        Me.mnuModeloD.Image = My.Resources.Resources.PrintHS
        Me.mnuModeloD.Name = "mnuModeloD"
        Me.mnuModeloD.Size = New System.Drawing.Size(486, 22)
        Me.mnuModeloD.Text = "Imprimir Modelo D"
        Me.mnuModeloD.Visible = False
        '
        'btnImprimirRelatorioCIAP
        '
        Me.btnImprimirRelatorioCIAP.CheckOnClick = True
        Me.btnImprimirRelatorioCIAP.Image = My.Resources.Resources.PrintHS
        Me.btnImprimirRelatorioCIAP.Name = "btnImprimirRelatorioCIAP"
        Me.btnImprimirRelatorioCIAP.Size = New System.Drawing.Size(486, 22)
        Me.btnImprimirRelatorioCIAP.Text = "Registros Fiscais de Controle de Créditos de ICMS do Ativo Permanente (CIAP)"
        '
        'btnImprimirRelatorioSimplificadoCreditosApropriar
        '
        Me.btnImprimirRelatorioSimplificadoCreditosApropriar.CheckOnClick = True
        Me.btnImprimirRelatorioSimplificadoCreditosApropriar.Image = My.Resources.Resources.PrintHS
        Me.btnImprimirRelatorioSimplificadoCreditosApropriar.Name = "btnImprimirRelatorioSimplificadoCreditosApropriar"
        Me.btnImprimirRelatorioSimplificadoCreditosApropriar.Size = New System.Drawing.Size(486, 22)
        Me.btnImprimirRelatorioSimplificadoCreditosApropriar.Text = "Relatório Simplificado de Créditos a Apropriar no Período (CIAP)"
        '
        'ExportarConteúdoDaGridParaExcelToolStripMenuItem
        '
        Me.ExportarConteúdoDaGridParaExcelToolStripMenuItem.Image = My.Resources.Resources.excel
        Me.ExportarConteúdoDaGridParaExcelToolStripMenuItem.Name = "ExportarConteúdoDaGridParaExcelToolStripMenuItem"
        Me.ExportarConteúdoDaGridParaExcelToolStripMenuItem.Size = New System.Drawing.Size(486, 22)
        Me.ExportarConteúdoDaGridParaExcelToolStripMenuItem.Text = "Exportar Conteúdo da Grid para Excel"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(483, 6)
        '
        'btnLogExclusao
        '
        Me.btnLogExclusao.Image = My.Resources.Resources.EditCodeHS
        Me.btnLogExclusao.Name = "btnLogExclusao"
        Me.btnLogExclusao.Size = New System.Drawing.Size(486, 22)
        Me.btnLogExclusao.Text = "Consulta de log de exclusão"
        '
        'tpG110
        '
        Me.tpG110.Controls.Add(Me.Label63)
        Me.tpG110.Controls.Add(Me.Label75)
        Me.tpG110.Controls.Add(Me.Label58)
        Me.tpG110.Controls.Add(Me.Label62)
        Me.tpG110.Controls.Add(Me.Label53)
        Me.tpG110.Controls.Add(Me.Label54)
        Me.tpG110.Controls.Add(Me.Label56)
        Me.tpG110.Controls.Add(Me.Label57)
        Me.tpG110.Controls.Add(Me.Label51)
        Me.tpG110.Controls.Add(Me.Label50)
        Me.tpG110.Controls.Add(Me.Label49)
        Me.tpG110.Controls.Add(Me.Label48)
        Me.tpG110.Controls.Add(Me.Label47)
        Me.tpG110.Controls.Add(Me.Label45)
        Me.tpG110.Controls.Add(Me.Label44)
        Me.tpG110.Controls.Add(Me.Label43)
        Me.tpG110.Controls.Add(Me.Label42)
        Me.tpG110.Controls.Add(Me.Label52)
        Me.tpG110.Controls.Add(Me.Label46)
        Me.tpG110.Controls.Add(Me.Label40)
        Me.tpG110.Controls.Add(Me.tsG110)
        Me.tpG110.Controls.Add(Me.Label41)
        Me.tpG110.Controls.Add(Me.lblIPI)
        Me.tpG110.Controls.Add(Me.GroupBox1)
        Me.tpG110.Location = New System.Drawing.Point(4, 22)
        Me.tpG110.Name = "tpG110"
        Me.tpG110.Padding = New System.Windows.Forms.Padding(3)
        Me.tpG110.Size = New System.Drawing.Size(1000, 600)
        Me.tpG110.TabIndex = 0
        Me.tpG110.Text = "G110 - CIAP"
        Me.tpG110.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(44, 358)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(22, 15)
        Me.Label63.TabIndex = 170
        Me.Label63.Text = "(-)"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(51, 358)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(309, 15)
        Me.Label75.TabIndex = 169
        Me.Label75.Text = "(-)  Valor das Devoluções das CFOPs 1411, 2411, 3503."
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(43, 522)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(25, 15)
        Me.Label58.TabIndex = 168
        Me.Label58.Text = "(=)"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(51, 522)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(260, 15)
        Me.Label62.TabIndex = 167
        Me.Label62.Text = "(=) Valor de Receitas Tributadas e Exportação "
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(44, 501)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(22, 15)
        Me.Label53.TabIndex = 166
        Me.Label53.Text = "(-)"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(43, 480)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(25, 15)
        Me.Label54.TabIndex = 165
        Me.Label54.Text = "(+)"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(69, 501)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(452, 15)
        Me.Label56.TabIndex = 164
        Me.Label56.Text = "Valor das Devoluções Entradas das CFOPs 1202, 1411, 2202, 2411, 3202 e 3503 "
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(51, 480)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(487, 15)
        Me.Label57.TabIndex = 163
        Me.Label57.Text = "(+) Valor Total das Saídas das CFOPs 5102, 5120, 5405, 6102, 6120, 6403, 6404 e 7102"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(43, 379)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(25, 15)
        Me.Label51.TabIndex = 162
        Me.Label51.Text = "(=)"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(44, 339)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(22, 15)
        Me.Label50.TabIndex = 161
        Me.Label50.Text = "(-)"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(44, 318)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(22, 15)
        Me.Label49.TabIndex = 160
        Me.Label49.Text = "(-)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(44, 297)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(22, 15)
        Me.Label48.TabIndex = 159
        Me.Label48.Text = "(-)"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(43, 276)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(25, 15)
        Me.Label47.TabIndex = 158
        Me.Label47.Text = "(+)"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(51, 379)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(260, 15)
        Me.Label45.TabIndex = 157
        Me.Label45.Text = "(=) Valor de Receitas Tributadas e Exportação "
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(51, 339)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(835, 15)
        Me.Label44.TabIndex = 156
        Me.Label44.Text = "(-)  Valor das Devoluções das CFOPs 1202, 2202 e 3202 deduzindo as CSTs 40, 41 e o" & _
            " Valor de Redução da CST 20 e 90 ( Valor Isento da CST 20 e 90) "
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(69, 318)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(635, 15)
        Me.Label43.TabIndex = 155
        Me.Label43.Text = "Valor das Receitas das CFOPs 5102, 6102, 7102 com Valor de Redução da CST 20 e 90" & _
            " (Valor Isento CST 20 e 90) "
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(69, 297)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(513, 15)
        Me.Label42.TabIndex = 154
        Me.Label42.Text = "Valor das Receitas das CFOPs 5102, 6102, 7102 com CST 40 e 41 (Receitas não Tribut" & _
            "adas)"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(44, 563)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(630, 13)
        Me.Label52.TabIndex = 153
        Me.Label52.Text = "OBS: O cálculo é realizado de acordo com a Apuração do ICMS do mês anterior da com" & _
            "petência selecionada."
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(44, 413)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(630, 13)
        Me.Label46.TabIndex = 147
        Me.Label46.Text = "OBS: O cálculo é realizado de acordo com a Apuração do ICMS do mês anterior da com" & _
            "petência selecionada."
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(51, 276)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(487, 15)
        Me.Label40.TabIndex = 141
        Me.Label40.Text = "(+) Valor Total das Saídas das CFOPs 5102, 5120, 5405, 6102, 6120, 6403, 6404 e 7" & _
            "102"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tsG110
        '
        Me.tsG110.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnG110Refresh, Me.ToolStripSeparator4, Me.btnPrintG110})
        Me.tsG110.Location = New System.Drawing.Point(3, 3)
        Me.tsG110.Name = "tsG110"
        Me.tsG110.Size = New System.Drawing.Size(994, 25)
        Me.tsG110.TabIndex = 94
        '
        'btnG110Refresh
        '
        Me.btnG110Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnG110Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnG110Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnG110Refresh.Name = "btnG110Refresh"
        Me.btnG110Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnG110Refresh.Text = "ToolStripButton1"
        Me.btnG110Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnPrintG110
        '
        Me.btnPrintG110.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrintG110.Image = My.Resources.Resources.PrintHS
        Me.btnPrintG110.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrintG110.Name = "btnPrintG110"
        Me.btnPrintG110.Size = New System.Drawing.Size(23, 22)
        Me.btnPrintG110.Text = "ToolStripButton1"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label41.Location = New System.Drawing.Point(3, 448)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(988, 19)
        Me.Label41.TabIndex = 120
        Me.Label41.Text = "004 - Valor Total das Saídas"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIPI
        '
        Me.lblIPI.BackColor = System.Drawing.Color.Silver
        Me.lblIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPI.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblIPI.Location = New System.Drawing.Point(6, 243)
        Me.lblIPI.Name = "lblIPI"
        Me.lblIPI.Size = New System.Drawing.Size(988, 19)
        Me.lblIPI.TabIndex = 119
        Me.lblIPI.Text = "003 - Somatória Saídas Tributadas e Exportação"
        Me.lblIPI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblopcaoCalculo)
        Me.GroupBox1.Controls.Add(Me.lblSOM_PARC)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblSALDO_IN_ICMS)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtSALDO_IN_ICMS)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtSOM_PARC)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblVL_TRIB_EXP)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtVL_TRIB_EXP)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblVL_TOTAL)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtVL_TOTAL)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.lblIND_PER_SAI)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtIND_PER_SAI)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.lblICMS_APROP)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtICMS_APROP)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblSOM_ICMS_OC)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txtSOM_ICMS_OC)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 31)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(988, 186)
        Me.GroupBox1.TabIndex = 95
        Me.GroupBox1.TabStop = False
        '
        'lblopcaoCalculo
        '
        Me.lblopcaoCalculo.AutoSize = True
        Me.lblopcaoCalculo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblopcaoCalculo.Location = New System.Drawing.Point(13, 16)
        Me.lblopcaoCalculo.Name = "lblopcaoCalculo"
        Me.lblopcaoCalculo.Size = New System.Drawing.Size(121, 16)
        Me.lblopcaoCalculo.TabIndex = 28
        Me.lblopcaoCalculo.Text = "lblopcaoCalculo"
        '
        'lblSOM_PARC
        '
        Me.lblSOM_PARC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSOM_PARC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSOM_PARC.CausesValidation = False
        Me.lblSOM_PARC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblSOM_PARC.Location = New System.Drawing.Point(48, 61)
        Me.lblSOM_PARC.Name = "lblSOM_PARC"
        Me.lblSOM_PARC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblSOM_PARC.Size = New System.Drawing.Size(727, 20)
        Me.lblSOM_PARC.TabIndex = 5
        Me.lblSOM_PARC.Text = "Parcelas ICMS por apropriação (Somatório campo 10 do G125)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.CausesValidation = False
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label5.Location = New System.Drawing.Point(16, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label5.Size = New System.Drawing.Size(33, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "001"
        '
        'lblSALDO_IN_ICMS
        '
        Me.lblSALDO_IN_ICMS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSALDO_IN_ICMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSALDO_IN_ICMS.CausesValidation = False
        Me.lblSALDO_IN_ICMS.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblSALDO_IN_ICMS.Location = New System.Drawing.Point(48, 42)
        Me.lblSALDO_IN_ICMS.Name = "lblSALDO_IN_ICMS"
        Me.lblSALDO_IN_ICMS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblSALDO_IN_ICMS.Size = New System.Drawing.Size(727, 20)
        Me.lblSALDO_IN_ICMS.TabIndex = 1
        Me.lblSALDO_IN_ICMS.Text = "Saldo inicial de ICMS (Somatório campos 05 a 08 do G125)"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.CausesValidation = False
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label7.Location = New System.Drawing.Point(774, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label7.Size = New System.Drawing.Size(33, 20)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "04"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtSALDO_IN_ICMS
        '
        Me.txtSALDO_IN_ICMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSALDO_IN_ICMS.Location = New System.Drawing.Point(806, 42)
        Me.txtSALDO_IN_ICMS.Name = "txtSALDO_IN_ICMS"
        Me.txtSALDO_IN_ICMS.ReadOnly = True
        Me.txtSALDO_IN_ICMS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSALDO_IN_ICMS.Size = New System.Drawing.Size(162, 20)
        Me.txtSALDO_IN_ICMS.TabIndex = 3
        Me.txtSALDO_IN_ICMS.Text = "0,00"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.CausesValidation = False
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label10.Location = New System.Drawing.Point(16, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label10.Size = New System.Drawing.Size(33, 20)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "002"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.CausesValidation = False
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label8.Location = New System.Drawing.Point(774, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label8.Size = New System.Drawing.Size(33, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "05"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtSOM_PARC
        '
        Me.txtSOM_PARC.BackColor = System.Drawing.SystemColors.Control
        Me.txtSOM_PARC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSOM_PARC.Location = New System.Drawing.Point(806, 61)
        Me.txtSOM_PARC.Name = "txtSOM_PARC"
        Me.txtSOM_PARC.ReadOnly = True
        Me.txtSOM_PARC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSOM_PARC.Size = New System.Drawing.Size(162, 20)
        Me.txtSOM_PARC.TabIndex = 7
        Me.txtSOM_PARC.Text = "0,00"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.CausesValidation = False
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label1.Location = New System.Drawing.Point(16, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label1.Size = New System.Drawing.Size(33, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "003"
        '
        'lblVL_TRIB_EXP
        '
        Me.lblVL_TRIB_EXP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TRIB_EXP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TRIB_EXP.CausesValidation = False
        Me.lblVL_TRIB_EXP.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TRIB_EXP.Location = New System.Drawing.Point(48, 80)
        Me.lblVL_TRIB_EXP.Name = "lblVL_TRIB_EXP"
        Me.lblVL_TRIB_EXP.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TRIB_EXP.Size = New System.Drawing.Size(727, 20)
        Me.lblVL_TRIB_EXP.TabIndex = 9
        Me.lblVL_TRIB_EXP.Text = "Somatório saídas tributadas e exportação"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.CausesValidation = False
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label2.Location = New System.Drawing.Point(774, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label2.Size = New System.Drawing.Size(33, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "06"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtVL_TRIB_EXP
        '
        Me.txtVL_TRIB_EXP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TRIB_EXP.Location = New System.Drawing.Point(806, 80)
        Me.txtVL_TRIB_EXP.Name = "txtVL_TRIB_EXP"
        Me.txtVL_TRIB_EXP.Size = New System.Drawing.Size(162, 20)
        Me.txtVL_TRIB_EXP.TabIndex = 11
        Me.txtVL_TRIB_EXP.Text = "0,00"
        Me.txtVL_TRIB_EXP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.CausesValidation = False
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label3.Location = New System.Drawing.Point(16, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label3.Size = New System.Drawing.Size(33, 20)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "004"
        '
        'lblVL_TOTAL
        '
        Me.lblVL_TOTAL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOTAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOTAL.CausesValidation = False
        Me.lblVL_TOTAL.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblVL_TOTAL.Location = New System.Drawing.Point(48, 99)
        Me.lblVL_TOTAL.Name = "lblVL_TOTAL"
        Me.lblVL_TOTAL.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOTAL.Size = New System.Drawing.Size(727, 20)
        Me.lblVL_TOTAL.TabIndex = 13
        Me.lblVL_TOTAL.Text = "Valor total das saídas"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.CausesValidation = False
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label4.Location = New System.Drawing.Point(774, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label4.Size = New System.Drawing.Size(33, 20)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "07"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtVL_TOTAL
        '
        Me.txtVL_TOTAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_TOTAL.Location = New System.Drawing.Point(806, 99)
        Me.txtVL_TOTAL.Name = "txtVL_TOTAL"
        Me.txtVL_TOTAL.Size = New System.Drawing.Size(162, 20)
        Me.txtVL_TOTAL.TabIndex = 15
        Me.txtVL_TOTAL.Text = "0,00"
        Me.txtVL_TOTAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.CausesValidation = False
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label19.Location = New System.Drawing.Point(16, 118)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label19.Size = New System.Drawing.Size(33, 20)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "005"
        '
        'lblIND_PER_SAI
        '
        Me.lblIND_PER_SAI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblIND_PER_SAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIND_PER_SAI.CausesValidation = False
        Me.lblIND_PER_SAI.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblIND_PER_SAI.Location = New System.Drawing.Point(48, 118)
        Me.lblIND_PER_SAI.Name = "lblIND_PER_SAI"
        Me.lblIND_PER_SAI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblIND_PER_SAI.Size = New System.Drawing.Size(727, 20)
        Me.lblIND_PER_SAI.TabIndex = 17
        Me.lblIND_PER_SAI.Text = "Índice participação somatório saídas (Divisão do campo 06 pelo campo 07)"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.CausesValidation = False
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label6.Location = New System.Drawing.Point(774, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label6.Size = New System.Drawing.Size(33, 20)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "08"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtIND_PER_SAI
        '
        Me.txtIND_PER_SAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIND_PER_SAI.Location = New System.Drawing.Point(806, 118)
        Me.txtIND_PER_SAI.Name = "txtIND_PER_SAI"
        Me.txtIND_PER_SAI.ReadOnly = True
        Me.txtIND_PER_SAI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtIND_PER_SAI.Size = New System.Drawing.Size(162, 20)
        Me.txtIND_PER_SAI.TabIndex = 19
        Me.txtIND_PER_SAI.Text = "0,00"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.CausesValidation = False
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label22.Location = New System.Drawing.Point(16, 137)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label22.Size = New System.Drawing.Size(33, 20)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "006"
        '
        'lblICMS_APROP
        '
        Me.lblICMS_APROP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblICMS_APROP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblICMS_APROP.CausesValidation = False
        Me.lblICMS_APROP.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblICMS_APROP.Location = New System.Drawing.Point(48, 137)
        Me.lblICMS_APROP.Name = "lblICMS_APROP"
        Me.lblICMS_APROP.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblICMS_APROP.Size = New System.Drawing.Size(727, 20)
        Me.lblICMS_APROP.TabIndex = 21
        Me.lblICMS_APROP.Text = "Valor ICMS a ser apropriado na apuração (Multiplicação do campo 05 pelo campo 08)"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.CausesValidation = False
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label20.Location = New System.Drawing.Point(774, 137)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label20.Size = New System.Drawing.Size(33, 20)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "09"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtICMS_APROP
        '
        Me.txtICMS_APROP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtICMS_APROP.Location = New System.Drawing.Point(806, 137)
        Me.txtICMS_APROP.Name = "txtICMS_APROP"
        Me.txtICMS_APROP.ReadOnly = True
        Me.txtICMS_APROP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtICMS_APROP.Size = New System.Drawing.Size(162, 20)
        Me.txtICMS_APROP.TabIndex = 23
        Me.txtICMS_APROP.Text = "0,00"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.CausesValidation = False
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label9.Location = New System.Drawing.Point(16, 156)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label9.Size = New System.Drawing.Size(33, 20)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "007"
        '
        'lblSOM_ICMS_OC
        '
        Me.lblSOM_ICMS_OC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSOM_ICMS_OC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSOM_ICMS_OC.CausesValidation = False
        Me.lblSOM_ICMS_OC.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblSOM_ICMS_OC.Location = New System.Drawing.Point(48, 156)
        Me.lblSOM_ICMS_OC.Name = "lblSOM_ICMS_OC"
        Me.lblSOM_ICMS_OC.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblSOM_ICMS_OC.Size = New System.Drawing.Size(727, 20)
        Me.lblSOM_ICMS_OC.TabIndex = 25
        Me.lblSOM_ICMS_OC.Text = "Outros créditos a serem apropriados na apuração do ICMS (Somatório campo 09 do G126" & _
            ")"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.CausesValidation = False
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label23.Location = New System.Drawing.Point(774, 156)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label23.Size = New System.Drawing.Size(33, 20)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "10"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtSOM_ICMS_OC
        '
        Me.txtSOM_ICMS_OC.BackColor = System.Drawing.SystemColors.Control
        Me.txtSOM_ICMS_OC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSOM_ICMS_OC.Location = New System.Drawing.Point(806, 156)
        Me.txtSOM_ICMS_OC.Name = "txtSOM_ICMS_OC"
        Me.txtSOM_ICMS_OC.ReadOnly = True
        Me.txtSOM_ICMS_OC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSOM_ICMS_OC.Size = New System.Drawing.Size(162, 20)
        Me.txtSOM_ICMS_OC.TabIndex = 27
        Me.txtSOM_ICMS_OC.Text = "0,00"
        '
        'tcG110
        '
        Me.tcG110.Controls.Add(Me.tpG110)
        Me.tcG110.Controls.Add(Me.tpG125)
        Me.tcG110.Location = New System.Drawing.Point(5, 30)
        Me.tcG110.Name = "tcG110"
        Me.tcG110.SelectedIndex = 0
        Me.tcG110.Size = New System.Drawing.Size(1008, 626)
        Me.tcG110.TabIndex = 46
        '
        'frmTORROREXGestaoCIAP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1014, 667)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.tcG110)
        Me.Controls.Add(Me.tsG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTORROREXGestaoCIAP"
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " "
        Me.tsG.ResumeLayout(False)
        Me.tsG.PerformLayout()
        Me.tpG125.ResumeLayout(False)
        Me.tpG125.PerformLayout()
        Me.tcG125.ResumeLayout(False)
        Me.tpG125a.ResumeLayout(False)
        CType(Me.dtgG125, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpG125.ResumeLayout(False)
        Me.gpG125.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tpG126_G130.ResumeLayout(False)
        Me.tcG126.ResumeLayout(False)
        Me.tpG126.ResumeLayout(False)
        Me.tpG126.PerformLayout()
        Me.gpG126.ResumeLayout(False)
        Me.gpG126.PerformLayout()
        CType(Me.dtgG126, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsG126.ResumeLayout(False)
        Me.tsG126.PerformLayout()
        Me.tpG130.ResumeLayout(False)
        Me.tpG130.PerformLayout()
        Me.gpG130.ResumeLayout(False)
        Me.gpG130.PerformLayout()
        CType(Me.dtgG130, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsG130.ResumeLayout(False)
        Me.tsG130.PerformLayout()
        Me.tpG140.ResumeLayout(False)
        Me.tpG140.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dtgG140, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsG125.ResumeLayout(False)
        Me.tsG125.PerformLayout()
        Me.tpG110.ResumeLayout(False)
        Me.tpG110.PerformLayout()
        Me.tsG110.ResumeLayout(False)
        Me.tsG110.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tcG110.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
