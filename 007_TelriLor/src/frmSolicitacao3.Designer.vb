Partial Class frmSolicitacao3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnConsultar2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Label111 = New System.Windows.Forms.ToolStripLabel
        Me.cmbStatus = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.cmbCentralizador = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.cmbCaixaEntrada = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.bntAtribuirReferencial = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnGerarPrilaVo = New System.Windows.Forms.ToolStripMenuItem
        Me.btnGerarPrilaVoEAN = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnMarcarParaSalvar = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcluirAnteriorData = New System.Windows.Forms.ToolStripMenuItem
        Me.btnExcluirGrid = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRetornarParaPendentes = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnInteli = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbData = New System.Windows.Forms.ComboBox
        Me.txtDe = New System.Windows.Forms.DateTimePicker
        Me.txtAte = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbFiltro = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbFiltroDetalhes = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtOpcoesFiltro = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblQtdeLinhasGrid = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.cmbTipoItem = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.chkExclusivoPrilaVo = New System.Windows.Forms.CheckBox
        Me.lblMsg = New System.Windows.Forms.Label
        Me.pnlInteli = New System.Windows.Forms.Panel
        Me.txtInteliNCM = New System.Windows.Forms.TextBox
        Me.grpRecadinho = New System.Windows.Forms.GroupBox
        Me.txtRecadinho = New System.Windows.Forms.TextBox
        Me.btnSomenteEsteNCM = New System.Windows.Forms.Button
        Me.btnNaoLocalizadoReclassificar = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtInteliDescricao = New System.Windows.Forms.TextBox
        Me.chkInteliRestringeNCM = New System.Windows.Forms.CheckBox
        Me.btnInteliAdicionar = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lstInteli = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.chkOcultarOBVOLIX = New System.Windows.Forms.CheckBox
        Me.chkClientesDesativados = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInteli.SuspendLayout()
        Me.grpRecadinho.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator4, Me.btnConsultar2, Me.ToolStripSeparator1, Me.Label111, Me.cmbStatus, Me.ToolStripSeparator6, Me.ToolStripLabel2, Me.cmbCentralizador, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.cmbCaixaEntrada, Me.ToolStripSeparator3, Me.btnSalvar, Me.ToolStripSeparator5, Me.bntAtribuirReferencial, Me.ToolStripSeparator7})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1355, 25)
        Me.ToolStrip.TabIndex = 7
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = Global.TelriLor.My.Resources.Resources.sair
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
        'btnConsultar2
        '
        Me.btnConsultar2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConsultar2.Image = Global.TelriLor.My.Resources.Resources.RefreshDocViewHS
        Me.btnConsultar2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConsultar2.Name = "btnConsultar2"
        Me.btnConsultar2.Size = New System.Drawing.Size(23, 22)
        Me.btnConsultar2.Text = "ToolStripButton1"
        Me.btnConsultar2.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Label111
        '
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(42, 22)
        Me.Label111.Text = "Status:"
        '
        'cmbStatus
        '
        Me.cmbStatus.AutoSize = False
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(117, 23)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripLabel2.Text = "Centralizador:"
        '
        'cmbCentralizador
        '
        Me.cmbCentralizador.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCentralizador.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCentralizador.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCentralizador.MaxDropDownItems = 12
        Me.cmbCentralizador.Name = "cmbCentralizador"
        Me.cmbCentralizador.Size = New System.Drawing.Size(420, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(82, 22)
        Me.ToolStripLabel1.Text = "Caixa Entrada:"
        '
        'cmbCaixaEntrada
        '
        Me.cmbCaixaEntrada.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCaixaEntrada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCaixaEntrada.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCaixaEntrada.MaxDropDownItems = 12
        Me.cmbCaixaEntrada.Name = "cmbCaixaEntrada"
        Me.cmbCaixaEntrada.Size = New System.Drawing.Size(420, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = Global.TelriLor.My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "Salvar Registros Selecionados"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'bntAtribuirReferencial
        '
        Me.bntAtribuirReferencial.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bntAtribuirReferencial.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGerarPrilaVo, Me.btnGerarPrilaVoEAN, Me.ToolStripMenuItem3, Me.btnMarcarParaSalvar, Me.ToolStripMenuItem1, Me.btnExcluirAnteriorData, Me.btnExcluirGrid, Me.ToolStripMenuItem4, Me.btnRetornarParaPendentes, Me.ToolStripMenuItem2, Me.btnInteli})
        Me.bntAtribuirReferencial.Image = Global.TelriLor.My.Resources.Resources.OptionsHS
        Me.bntAtribuirReferencial.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bntAtribuirReferencial.Name = "bntAtribuirReferencial"
        Me.bntAtribuirReferencial.Size = New System.Drawing.Size(29, 22)
        Me.bntAtribuirReferencial.Text = "ToolStripDropDownButton1"
        '
        'btnGerarPrilaVo
        '
        Me.btnGerarPrilaVo.Image = Global.TelriLor.My.Resources.Resources.NewDocumentHS
        Me.btnGerarPrilaVo.Name = "btnGerarPrilaVo"
        Me.btnGerarPrilaVo.Size = New System.Drawing.Size(402, 22)
        Me.btnGerarPrilaVo.Text = "Cadastrar EAN do Fabricante na Coleção para Emissor PrilaVo"
        '
        'btnGerarPrilaVoEAN
        '
        Me.btnGerarPrilaVoEAN.Image = Global.TelriLor.My.Resources.Resources.NewDocumentHS
        Me.btnGerarPrilaVoEAN.Name = "btnGerarPrilaVoEAN"
        Me.btnGerarPrilaVoEAN.Size = New System.Drawing.Size(402, 22)
        Me.btnGerarPrilaVoEAN.Text = "Gerar EAN IT Works na Coleção (Produtos Não EANs)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(399, 6)
        '
        'btnMarcarParaSalvar
        '
        Me.btnMarcarParaSalvar.Image = Global.TelriLor.My.Resources.Resources.CheckGrammarHS
        Me.btnMarcarParaSalvar.Name = "btnMarcarParaSalvar"
        Me.btnMarcarParaSalvar.Size = New System.Drawing.Size(402, 22)
        Me.btnMarcarParaSalvar.Text = "Marcar para Salvar Novamente"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(399, 6)
        '
        'btnExcluirAnteriorData
        '
        Me.btnExcluirAnteriorData.Image = Global.TelriLor.My.Resources.Resources.DeleteHS
        Me.btnExcluirAnteriorData.Name = "btnExcluirAnteriorData"
        Me.btnExcluirAnteriorData.Size = New System.Drawing.Size(402, 22)
        Me.btnExcluirAnteriorData.Text = "Excluir Registros Anteriores a Uma Data (invisivel)"
        Me.btnExcluirAnteriorData.Visible = False
        '
        'btnExcluirGrid
        '
        Me.btnExcluirGrid.Image = Global.TelriLor.My.Resources.Resources.DeleteHS
        Me.btnExcluirGrid.Name = "btnExcluirGrid"
        Me.btnExcluirGrid.Size = New System.Drawing.Size(402, 22)
        Me.btnExcluirGrid.Text = "Excluir Registros Selecionados na GRID"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(399, 6)
        '
        'btnRetornarParaPendentes
        '
        Me.btnRetornarParaPendentes.Image = Global.TelriLor.My.Resources.Resources.Edit_UndoHS
        Me.btnRetornarParaPendentes.Name = "btnRetornarParaPendentes"
        Me.btnRetornarParaPendentes.Size = New System.Drawing.Size(402, 22)
        Me.btnRetornarParaPendentes.Text = "Retonar Registros Selecionados para Stauts 'P-Pendentes'"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(399, 6)
        '
        'btnInteli
        '
        Me.btnInteli.CheckOnClick = True
        Me.btnInteli.Name = "btnInteli"
        Me.btnInteli.Size = New System.Drawing.Size(402, 22)
        Me.btnInteli.Text = "Janela Intelisense Ativa"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Filtro de Data:"
        '
        'cmbData
        '
        Me.cmbData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbData.FormattingEnabled = True
        Me.cmbData.Location = New System.Drawing.Point(77, 33)
        Me.cmbData.Name = "cmbData"
        Me.cmbData.Size = New System.Drawing.Size(135, 21)
        Me.cmbData.TabIndex = 9
        '
        'txtDe
        '
        Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDe.Location = New System.Drawing.Point(217, 34)
        Me.txtDe.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(79, 20)
        Me.txtDe.TabIndex = 61
        Me.txtDe.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtAte
        '
        Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAte.Location = New System.Drawing.Point(332, 34)
        Me.txtAte.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(79, 20)
        Me.txtAte.TabIndex = 63
        Me.txtAte.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(300, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "ATÉ"
        '
        'cmbFiltro
        '
        Me.cmbFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltro.FormattingEnabled = True
        Me.cmbFiltro.Location = New System.Drawing.Point(466, 33)
        Me.cmbFiltro.Name = "cmbFiltro"
        Me.cmbFiltro.Size = New System.Drawing.Size(203, 21)
        Me.cmbFiltro.TabIndex = 69
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(414, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Opções :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(455, 625)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(352, 13)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "Duplo click na Descrição e/ou NCM para Consultar Produtos"
        '
        'cmbFiltroDetalhes
        '
        Me.cmbFiltroDetalhes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroDetalhes.FormattingEnabled = True
        Me.cmbFiltroDetalhes.Location = New System.Drawing.Point(708, 33)
        Me.cmbFiltroDetalhes.Name = "cmbFiltroDetalhes"
        Me.cmbFiltroDetalhes.Size = New System.Drawing.Size(100, 21)
        Me.cmbFiltroDetalhes.TabIndex = 74
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(671, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "Filtros:"
        '
        'txtOpcoesFiltro
        '
        Me.txtOpcoesFiltro.Location = New System.Drawing.Point(815, 34)
        Me.txtOpcoesFiltro.Name = "txtOpcoesFiltro"
        Me.txtOpcoesFiltro.Size = New System.Drawing.Size(150, 20)
        Me.txtOpcoesFiltro.TabIndex = 75
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(1171, 625)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 13)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Qtde Linhas GRID:"
        '
        'lblQtdeLinhasGrid
        '
        Me.lblQtdeLinhasGrid.AutoSize = True
        Me.lblQtdeLinhasGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtdeLinhasGrid.ForeColor = System.Drawing.Color.Red
        Me.lblQtdeLinhasGrid.Location = New System.Drawing.Point(1291, 625)
        Me.lblQtdeLinhasGrid.Name = "lblQtdeLinhasGrid"
        Me.lblQtdeLinhasGrid.Size = New System.Drawing.Size(35, 13)
        Me.lblQtdeLinhasGrid.TabIndex = 77
        Me.lblQtdeLinhasGrid.Text = "9999"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(0, 69)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1346, 548)
        Me.DataGridView1.TabIndex = 96
        '
        'cmbTipoItem
        '
        Me.cmbTipoItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoItem.FormattingEnabled = True
        Me.cmbTipoItem.Location = New System.Drawing.Point(1027, 33)
        Me.cmbTipoItem.Name = "cmbTipoItem"
        Me.cmbTipoItem.Size = New System.Drawing.Size(169, 21)
        Me.cmbTipoItem.TabIndex = 98
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(967, 38)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(54, 13)
        Me.Label23.TabIndex = 99
        Me.Label23.Text = "Tipo Item:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkExclusivoPrilaVo
        '
        Me.chkExclusivoPrilaVo.AutoSize = True
        Me.chkExclusivoPrilaVo.Location = New System.Drawing.Point(1200, 30)
        Me.chkExclusivoPrilaVo.Name = "chkExclusivoPrilaVo"
        Me.chkExclusivoPrilaVo.Size = New System.Drawing.Size(73, 17)
        Me.chkExclusivoPrilaVo.TabIndex = 100
        Me.chkExclusivoPrilaVo.Text = "Exceções"
        Me.chkExclusivoPrilaVo.UseVisualStyleBackColor = True
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.Location = New System.Drawing.Point(12, 625)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(62, 13)
        Me.lblMsg.TabIndex = 101
        Me.lblMsg.Text = "Mensagem:"
        '
        'pnlInteli
        '
        Me.pnlInteli.Controls.Add(Me.txtInteliNCM)
        Me.pnlInteli.Controls.Add(Me.grpRecadinho)
        Me.pnlInteli.Controls.Add(Me.btnSomenteEsteNCM)
        Me.pnlInteli.Controls.Add(Me.btnNaoLocalizadoReclassificar)
        Me.pnlInteli.Controls.Add(Me.Label10)
        Me.pnlInteli.Controls.Add(Me.txtInteliDescricao)
        Me.pnlInteli.Controls.Add(Me.chkInteliRestringeNCM)
        Me.pnlInteli.Controls.Add(Me.btnInteliAdicionar)
        Me.pnlInteli.Controls.Add(Me.Label9)
        Me.pnlInteli.Controls.Add(Me.Label8)
        Me.pnlInteli.Controls.Add(Me.lstInteli)
        Me.pnlInteli.Controls.Add(Me.Label5)
        Me.pnlInteli.Controls.Add(Me.DataGridView2)
        Me.pnlInteli.Location = New System.Drawing.Point(810, 92)
        Me.pnlInteli.Name = "pnlInteli"
        Me.pnlInteli.Size = New System.Drawing.Size(516, 502)
        Me.pnlInteli.TabIndex = 102
        '
        'txtInteliNCM
        '
        Me.txtInteliNCM.Location = New System.Drawing.Point(316, 10)
        Me.txtInteliNCM.MaxLength = 8
        Me.txtInteliNCM.Name = "txtInteliNCM"
        Me.txtInteliNCM.Size = New System.Drawing.Size(57, 20)
        Me.txtInteliNCM.TabIndex = 156
        '
        'grpRecadinho
        '
        Me.grpRecadinho.Controls.Add(Me.txtRecadinho)
        Me.grpRecadinho.Location = New System.Drawing.Point(14, 399)
        Me.grpRecadinho.Name = "grpRecadinho"
        Me.grpRecadinho.Size = New System.Drawing.Size(490, 71)
        Me.grpRecadinho.TabIndex = 155
        Me.grpRecadinho.TabStop = False
        Me.grpRecadinho.Text = "Mensagem ao Cliente:"
        '
        'txtRecadinho
        '
        Me.txtRecadinho.Location = New System.Drawing.Point(5, 16)
        Me.txtRecadinho.MaxLength = 1024
        Me.txtRecadinho.Multiline = True
        Me.txtRecadinho.Name = "txtRecadinho"
        Me.txtRecadinho.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRecadinho.Size = New System.Drawing.Size(477, 48)
        Me.txtRecadinho.TabIndex = 152
        '
        'btnSomenteEsteNCM
        '
        Me.btnSomenteEsteNCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSomenteEsteNCM.Location = New System.Drawing.Point(382, 8)
        Me.btnSomenteEsteNCM.Name = "btnSomenteEsteNCM"
        Me.btnSomenteEsteNCM.Size = New System.Drawing.Size(93, 22)
        Me.btnSomenteEsteNCM.TabIndex = 154
        Me.btnSomenteEsteNCM.Text = "<- só este NCM"
        Me.btnSomenteEsteNCM.UseVisualStyleBackColor = True
        '
        'btnNaoLocalizadoReclassificar
        '
        Me.btnNaoLocalizadoReclassificar.Location = New System.Drawing.Point(286, 476)
        Me.btnNaoLocalizadoReclassificar.Name = "btnNaoLocalizadoReclassificar"
        Me.btnNaoLocalizadoReclassificar.Size = New System.Drawing.Size(189, 23)
        Me.btnNaoLocalizadoReclassificar.TabIndex = 153
        Me.btnNaoLocalizadoReclassificar.Text = "Enviar Status 'Não Localizados'"
        Me.btnNaoLocalizadoReclassificar.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(11, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(170, 13)
        Me.Label10.TabIndex = 152
        Me.Label10.Text = "Click Pesquisa Específico ->"
        '
        'txtInteliDescricao
        '
        Me.txtInteliDescricao.Location = New System.Drawing.Point(187, 33)
        Me.txtInteliDescricao.Name = "txtInteliDescricao"
        Me.txtInteliDescricao.Size = New System.Drawing.Size(288, 20)
        Me.txtInteliDescricao.TabIndex = 151
        '
        'chkInteliRestringeNCM
        '
        Me.chkInteliRestringeNCM.AutoSize = True
        Me.chkInteliRestringeNCM.Location = New System.Drawing.Point(187, 13)
        Me.chkInteliRestringeNCM.Name = "chkInteliRestringeNCM"
        Me.chkInteliRestringeNCM.Size = New System.Drawing.Size(130, 17)
        Me.chkInteliRestringeNCM.TabIndex = 148
        Me.chkInteliRestringeNCM.Text = "Restringindo ao NCM:"
        Me.chkInteliRestringeNCM.UseVisualStyleBackColor = True
        '
        'btnInteliAdicionar
        '
        Me.btnInteliAdicionar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInteliAdicionar.Location = New System.Drawing.Point(479, 31)
        Me.btnInteliAdicionar.Name = "btnInteliAdicionar"
        Me.btnInteliAdicionar.Size = New System.Drawing.Size(24, 22)
        Me.btnInteliAdicionar.TabIndex = 147
        Me.btnInteliAdicionar.Text = "+"
        Me.btnInteliAdicionar.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(44, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(137, 13)
        Me.Label9.TabIndex = 146
        Me.Label9.Text = "Duplo Click Remove ->"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(70, 481)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(166, 13)
        Me.Label8.TabIndex = 145
        Me.Label8.Text = "Duplo Click Para Selecionar"
        '
        'lstInteli
        '
        Me.lstInteli.FormattingEnabled = True
        Me.lstInteli.Location = New System.Drawing.Point(187, 57)
        Me.lstInteli.Name = "lstInteli"
        Me.lstInteli.Size = New System.Drawing.Size(316, 69)
        Me.lstInteli.TabIndex = 144
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(54, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 13)
        Me.Label5.TabIndex = 142
        Me.Label5.Text = "Pesquisar Palavra(s):"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView2.Location = New System.Drawing.Point(14, 132)
        Me.DataGridView2.Name = "DataGridView2"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView2.Size = New System.Drawing.Size(490, 260)
        Me.DataGridView2.TabIndex = 21
        '
        'chkOcultarOBVOLIX
        '
        Me.chkOcultarOBVOLIX.AutoSize = True
        Me.chkOcultarOBVOLIX.Location = New System.Drawing.Point(867, 625)
        Me.chkOcultarOBVOLIX.Name = "chkOcultarOBVOLIX"
        Me.chkOcultarOBVOLIX.Size = New System.Drawing.Size(124, 17)
        Me.chkOcultarOBVOLIX.TabIndex = 103
        Me.chkOcultarOBVOLIX.Text = "Ocultar OBVOLIX (prov)"
        Me.chkOcultarOBVOLIX.UseVisualStyleBackColor = True
        '
        'chkClientesDesativados
        '
        Me.chkClientesDesativados.AutoSize = True
        Me.chkClientesDesativados.Location = New System.Drawing.Point(1200, 46)
        Me.chkClientesDesativados.Name = "chkClientesDesativados"
        Me.chkClientesDesativados.Size = New System.Drawing.Size(155, 17)
        Me.chkClientesDesativados.TabIndex = 104
        Me.chkClientesDesativados.Text = "Clientes Canc/Desativados"
        Me.chkClientesDesativados.UseVisualStyleBackColor = True
        '
        'frmSolicitacao3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1355, 647)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkClientesDesativados)
        Me.Controls.Add(Me.chkOcultarOBVOLIX)
        Me.Controls.Add(Me.pnlInteli)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.chkExclusivoPrilaVo)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cmbTipoItem)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.lblQtdeLinhasGrid)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtOpcoesFiltro)
        Me.Controls.Add(Me.cmbFiltroDetalhes)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbFiltro)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAte)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.cmbData)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSolicitacao3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(TelriLor) - Atendimento de Solicitações de Referenciais (Nova)"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInteli.ResumeLayout(False)
        Me.pnlInteli.PerformLayout()
        Me.grpRecadinho.ResumeLayout(False)
        Me.grpRecadinho.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
