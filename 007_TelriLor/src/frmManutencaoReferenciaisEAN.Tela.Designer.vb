Partial Class frmManutencaoReferenciaisEAN
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbFiltroOrigem = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbFiltros = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Label111 = New System.Windows.Forms.ToolStripLabel()
        Me.txtTOP = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbFiltroDetalhes = New System.Windows.Forms.ToolStripComboBox()
        Me.txtFiltroValor = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConsultar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.bntAtribuirReferencial = New System.Windows.Forms.ToolStripDropDownButton()
        Me.optExistentesSolicitacoes = New System.Windows.Forms.ToolStripMenuItem()
        Me.optNaoExistentesSolicitacoes = New System.Windows.Forms.ToolStripMenuItem()
        Me.optExcluirImpostoCerto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAlterarDescricao = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMoverParaSolicitacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluirGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkIgnorarMultiplosReferenciais = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAtribuicaoReferencialLote = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImportarFiltroPlanilha = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepRetornar = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRetornar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.dgvDetalhes = New System.Windows.Forms.DataGridView()
        Me.dgvEAN = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMudanca = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblQtdeEANAtribSalvar = New System.Windows.Forms.Label()
        Me.lblQtdeEANGrid = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dgvDicas = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnConsultaFederal = New System.Windows.Forms.Button()
        Me.btnConsultaSefaz = New System.Windows.Forms.Button()
        Me.dgvUF = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblUF = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblOBS = New System.Windows.Forms.Label()
        Me.lblTIPI = New System.Windows.Forms.Label()
        Me.btnExplorarReferenciais = New System.Windows.Forms.Button()
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtContendo = New System.Windows.Forms.TextBox()
        Me.txtNaoContendo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbAndOr = New System.Windows.Forms.ComboBox()
        Me.btnAplicar = New System.Windows.Forms.Button()
        Me.MenuReplicarReferencialParaTodasLinhas = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnMenuReplicarReferencialParaTodasLinhas = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblQtdeNCMGrid = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.dgvDetalhes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDicas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvUF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuReplicarReferencialParaTodasLinhas.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.ToolStripLabel3, Me.cmbFiltroOrigem, Me.ToolStripSeparator2, Me.ToolStripLabel2, Me.cmbFiltros, Me.ToolStripSeparator3, Me.Label111, Me.txtTOP, Me.ToolStripSeparator9, Me.ToolStripLabel1, Me.cmbFiltroDetalhes, Me.txtFiltroValor, Me.ToolStripSeparator4, Me.btnConsultar, Me.ToolStripSeparator8, Me.bntAtribuirReferencial, Me.sepRetornar, Me.btnRetornar, Me.ToolStripSeparator7})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1274, 25)
        Me.ToolStrip.TabIndex = 7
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(53, 22)
        Me.ToolStripLabel3.Text = "Origem :"
        Me.ToolStripLabel3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'cmbFiltroOrigem
        '
        Me.cmbFiltroOrigem.AutoSize = False
        Me.cmbFiltroOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroOrigem.Name = "cmbFiltroOrigem"
        Me.cmbFiltroOrigem.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(50, 22)
        Me.ToolStripLabel2.Text = "Seleção:"
        '
        'cmbFiltros
        '
        Me.cmbFiltros.AutoSize = False
        Me.cmbFiltros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltros.Name = "cmbFiltros"
        Me.cmbFiltros.Size = New System.Drawing.Size(300, 23)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'Label111
        '
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(31, 22)
        Me.Label111.Text = "TOP:"
        '
        'txtTOP
        '
        Me.txtTOP.Name = "txtTOP"
        Me.txtTOP.Size = New System.Drawing.Size(50, 25)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(37, 22)
        Me.ToolStripLabel1.Text = "Filtro:"
        '
        'cmbFiltroDetalhes
        '
        Me.cmbFiltroDetalhes.AutoSize = False
        Me.cmbFiltroDetalhes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroDetalhes.Name = "cmbFiltroDetalhes"
        Me.cmbFiltroDetalhes.Size = New System.Drawing.Size(165, 23)
        '
        'txtFiltroValor
        '
        Me.txtFiltroValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltroValor.Name = "txtFiltroValor"
        Me.txtFiltroValor.Size = New System.Drawing.Size(180, 25)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnConsultar
        '
        Me.btnConsultar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConsultar.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnConsultar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(23, 22)
        Me.btnConsultar.Text = "ToolStripButton1"
        Me.btnConsultar.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'bntAtribuirReferencial
        '
        Me.bntAtribuirReferencial.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bntAtribuirReferencial.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.optExistentesSolicitacoes, Me.optNaoExistentesSolicitacoes, Me.optExcluirImpostoCerto, Me.ToolStripMenuItem6, Me.btnSalvar, Me.ToolStripMenuItem2, Me.btnAlterarDescricao, Me.ToolStripMenuItem3, Me.btnMoverParaSolicitacao, Me.ToolStripSeparator5, Me.btnExcluirGrid, Me.ToolStripMenuItem4, Me.chkIgnorarMultiplosReferenciais, Me.btnAtribuicaoReferencialLote, Me.ToolStripMenuItem5, Me.btnImportarFiltroPlanilha})
        Me.bntAtribuirReferencial.Image = My.Resources.Resources.OptionsHS
        Me.bntAtribuirReferencial.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bntAtribuirReferencial.Name = "bntAtribuirReferencial"
        Me.bntAtribuirReferencial.Size = New System.Drawing.Size(29, 22)
        Me.bntAtribuirReferencial.Text = "ToolStripDropDownButton1"
        '
        'optExistentesSolicitacoes
        '
        Me.optExistentesSolicitacoes.Checked = True
        Me.optExistentesSolicitacoes.CheckOnClick = True
        Me.optExistentesSolicitacoes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optExistentesSolicitacoes.Name = "optExistentesSolicitacoes"
        Me.optExistentesSolicitacoes.Size = New System.Drawing.Size(456, 22)
        Me.optExistentesSolicitacoes.Text = "Existentes na Solicitacoes Pendentes"
        '
        'optNaoExistentesSolicitacoes
        '
        Me.optNaoExistentesSolicitacoes.Checked = True
        Me.optNaoExistentesSolicitacoes.CheckOnClick = True
        Me.optNaoExistentesSolicitacoes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optNaoExistentesSolicitacoes.Name = "optNaoExistentesSolicitacoes"
        Me.optNaoExistentesSolicitacoes.Size = New System.Drawing.Size(456, 22)
        Me.optNaoExistentesSolicitacoes.Text = "Não Existentes nas Solitações Pendentes"
        '
        'optExcluirImpostoCerto
        '
        Me.optExcluirImpostoCerto.Checked = True
        Me.optExcluirImpostoCerto.CheckOnClick = True
        Me.optExcluirImpostoCerto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optExcluirImpostoCerto.Name = "optExcluirImpostoCerto"
        Me.optExcluirImpostoCerto.Size = New System.Drawing.Size(456, 22)
        Me.optExcluirImpostoCerto.Text = "Excluir Origem Imposto Certo"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(453, 6)
        '
        'btnSalvar
        '
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(456, 22)
        Me.btnSalvar.Text = "Salvar Referenciais Atribuidos"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(453, 6)
        '
        'btnAlterarDescricao
        '
        Me.btnAlterarDescricao.Image = My.Resources.Resources.EditInformationHS
        Me.btnAlterarDescricao.Name = "btnAlterarDescricao"
        Me.btnAlterarDescricao.Size = New System.Drawing.Size(456, 22)
        Me.btnAlterarDescricao.Text = "Alterar Descrição do EAN Selecionado na GRID"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(453, 6)
        '
        'btnMoverParaSolicitacao
        '
        Me.btnMoverParaSolicitacao.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnMoverParaSolicitacao.Name = "btnMoverParaSolicitacao"
        Me.btnMoverParaSolicitacao.Size = New System.Drawing.Size(456, 22)
        Me.btnMoverParaSolicitacao.Text = "Mover Produtos Falsos EANs para Solicitação Como Não EAN"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(453, 6)
        '
        'btnExcluirGrid
        '
        Me.btnExcluirGrid.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirGrid.Name = "btnExcluirGrid"
        Me.btnExcluirGrid.Size = New System.Drawing.Size(456, 22)
        Me.btnExcluirGrid.Text = "Excluir Registro Selecionado na GRID"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(453, 6)
        '
        'chkIgnorarMultiplosReferenciais
        '
        Me.chkIgnorarMultiplosReferenciais.Checked = True
        Me.chkIgnorarMultiplosReferenciais.CheckOnClick = True
        Me.chkIgnorarMultiplosReferenciais.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnorarMultiplosReferenciais.Name = "chkIgnorarMultiplosReferenciais"
        Me.chkIgnorarMultiplosReferenciais.Size = New System.Drawing.Size(456, 22)
        Me.chkIgnorarMultiplosReferenciais.Text = "Ignorar durante a atribuição acima, os NCMs com Múltiplos Referenciais"
        '
        'btnAtribuicaoReferencialLote
        '
        Me.btnAtribuicaoReferencialLote.Image = My.Resources.Resources.AddTableHS
        Me.btnAtribuicaoReferencialLote.Name = "btnAtribuicaoReferencialLote"
        Me.btnAtribuicaoReferencialLote.Size = New System.Drawing.Size(456, 22)
        Me.btnAtribuicaoReferencialLote.Text = "Atribuir Referencial Para Linha(s) Selecionada(s)"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(453, 6)
        '
        'btnImportarFiltroPlanilha
        '
        Me.btnImportarFiltroPlanilha.Image = My.Resources.Resources.Filter2HS
        Me.btnImportarFiltroPlanilha.Name = "btnImportarFiltroPlanilha"
        Me.btnImportarFiltroPlanilha.Size = New System.Drawing.Size(456, 22)
        Me.btnImportarFiltroPlanilha.Text = "Popular Filtro a partir de uma Planilha"
        '
        'sepRetornar
        '
        Me.sepRetornar.Name = "sepRetornar"
        Me.sepRetornar.Size = New System.Drawing.Size(6, 25)
        '
        'btnRetornar
        '
        Me.btnRetornar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRetornar.Image = My.Resources.Resources.Edit_UndoHS
        Me.btnRetornar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRetornar.Name = "btnRetornar"
        Me.btnRetornar.Size = New System.Drawing.Size(23, 22)
        Me.btnRetornar.Text = "ToolStripButton2"
        Me.btnRetornar.ToolTipText = "Retornar Com Dados da Linha Selecionada"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'dgvDetalhes
        '
        Me.dgvDetalhes.AllowUserToAddRows = False
        Me.dgvDetalhes.AllowUserToDeleteRows = False
        Me.dgvDetalhes.AllowUserToOrderColumns = True
        Me.dgvDetalhes.AllowUserToResizeColumns = False
        Me.dgvDetalhes.AllowUserToResizeRows = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetalhes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvDetalhes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetalhes.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvDetalhes.Location = New System.Drawing.Point(24, 558)
        Me.dgvDetalhes.Name = "dgvDetalhes"
        Me.dgvDetalhes.Size = New System.Drawing.Size(1245, 102)
        Me.dgvDetalhes.TabIndex = 10
        '
        'dgvEAN
        '
        Me.dgvEAN.AllowUserToAddRows = False
        Me.dgvEAN.AllowUserToDeleteRows = False
        Me.dgvEAN.AllowUserToOrderColumns = True
        Me.dgvEAN.AllowUserToResizeColumns = False
        Me.dgvEAN.AllowUserToResizeRows = False
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEAN.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvEAN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEAN.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvEAN.Location = New System.Drawing.Point(24, 51)
        Me.dgvEAN.Name = "dgvEAN"
        Me.dgvEAN.Size = New System.Drawing.Size(1059, 352)
        Me.dgvEAN.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(872, 663)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(262, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Mudança aberta que receberá as alterações:"
        '
        'lblMudanca
        '
        Me.lblMudanca.AutoSize = True
        Me.lblMudanca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMudanca.ForeColor = System.Drawing.Color.Blue
        Me.lblMudanca.Location = New System.Drawing.Point(1140, 663)
        Me.lblMudanca.Name = "lblMudanca"
        Me.lblMudanca.Size = New System.Drawing.Size(121, 13)
        Me.lblMudanca.TabIndex = 15
        Me.lblMudanca.Text = "dd/MM/yyyy HH:mm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 665)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(245, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Quantidade de EANs com Atribuições para Salvar:"
        '
        'lblQtdeEANAtribSalvar
        '
        Me.lblQtdeEANAtribSalvar.AutoSize = True
        Me.lblQtdeEANAtribSalvar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtdeEANAtribSalvar.Location = New System.Drawing.Point(288, 665)
        Me.lblQtdeEANAtribSalvar.Name = "lblQtdeEANAtribSalvar"
        Me.lblQtdeEANAtribSalvar.Size = New System.Drawing.Size(49, 13)
        Me.lblQtdeEANAtribSalvar.TabIndex = 17
        Me.lblQtdeEANAtribSalvar.Text = "999999"
        '
        'lblQtdeEANGrid
        '
        Me.lblQtdeEANGrid.AutoSize = True
        Me.lblQtdeEANGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtdeEANGrid.Location = New System.Drawing.Point(534, 665)
        Me.lblQtdeEANGrid.Name = "lblQtdeEANGrid"
        Me.lblQtdeEANGrid.Size = New System.Drawing.Size(49, 13)
        Me.lblQtdeEANGrid.TabIndex = 19
        Me.lblQtdeEANGrid.Text = "999999"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(373, 665)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Quantidade de EANs na GRID:"
        '
        'dgvDicas
        '
        Me.dgvDicas.AllowUserToAddRows = False
        Me.dgvDicas.AllowUserToDeleteRows = False
        Me.dgvDicas.AllowUserToOrderColumns = True
        Me.dgvDicas.AllowUserToResizeColumns = False
        Me.dgvDicas.AllowUserToResizeRows = False
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDicas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvDicas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDicas.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgvDicas.Location = New System.Drawing.Point(1088, 51)
        Me.dgvDicas.Name = "dgvDicas"
        Me.dgvDicas.Size = New System.Drawing.Size(180, 352)
        Me.dgvDicas.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(1088, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 20)
        Me.Label3.TabIndex = 132
        Me.Label3.Text = "Referenciais Existentes"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(899, 411)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 133
        Me.Label6.Text = "DICA:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnConsultaFederal
        '
        Me.btnConsultaFederal.Location = New System.Drawing.Point(1088, 404)
        Me.btnConsultaFederal.Name = "btnConsultaFederal"
        Me.btnConsultaFederal.Size = New System.Drawing.Size(88, 20)
        Me.btnConsultaFederal.TabIndex = 134
        Me.btnConsultaFederal.Text = "Federal"
        Me.btnConsultaFederal.UseVisualStyleBackColor = True
        '
        'btnConsultaSefaz
        '
        Me.btnConsultaSefaz.Location = New System.Drawing.Point(1178, 404)
        Me.btnConsultaSefaz.Name = "btnConsultaSefaz"
        Me.btnConsultaSefaz.Size = New System.Drawing.Size(88, 20)
        Me.btnConsultaSefaz.TabIndex = 135
        Me.btnConsultaSefaz.Text = "SEFAZ"
        Me.btnConsultaSefaz.UseVisualStyleBackColor = True
        '
        'dgvUF
        '
        Me.dgvUF.AllowUserToAddRows = False
        Me.dgvUF.AllowUserToDeleteRows = False
        Me.dgvUF.AllowUserToOrderColumns = True
        Me.dgvUF.AllowUserToResizeColumns = False
        Me.dgvUF.AllowUserToResizeRows = False
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvUF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvUF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvUF.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgvUF.Location = New System.Drawing.Point(24, 408)
        Me.dgvUF.Name = "dgvUF"
        Me.dgvUF.Size = New System.Drawing.Size(870, 123)
        Me.dgvUF.TabIndex = 136
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1, 558)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 102)
        Me.Label5.TabIndex = 137
        Me.Label5.Text = "ORIGEM"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gray
        Me.Label7.Font = New System.Drawing.Font("Courier New", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(1, 408)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 123)
        Me.Label7.TabIndex = 138
        Me.Label7.Text = "DICA / UF"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(1, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 375)
        Me.Label8.TabIndex = 139
        Me.Label8.Text = "PRODUTOS  EAN"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUF
        '
        Me.lblUF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblUF.ForeColor = System.Drawing.Color.Blue
        Me.lblUF.Location = New System.Drawing.Point(939, 513)
        Me.lblUF.Name = "lblUF"
        Me.lblUF.Size = New System.Drawing.Size(330, 18)
        Me.lblUF.TabIndex = 144
        Me.lblUF.Text = "lblUF"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(901, 516)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 143
        Me.Label9.Text = "UFs:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblOBS
        '
        Me.lblOBS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblOBS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOBS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblOBS.ForeColor = System.Drawing.Color.Blue
        Me.lblOBS.Location = New System.Drawing.Point(900, 427)
        Me.lblOBS.Name = "lblOBS"
        Me.lblOBS.Size = New System.Drawing.Size(369, 84)
        Me.lblOBS.TabIndex = 142
        Me.lblOBS.Text = "lblOBS"
        '
        'lblTIPI
        '
        Me.lblTIPI.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTIPI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTIPI.ForeColor = System.Drawing.Color.Blue
        Me.lblTIPI.Location = New System.Drawing.Point(24, 534)
        Me.lblTIPI.Name = "lblTIPI"
        Me.lblTIPI.Size = New System.Drawing.Size(1245, 18)
        Me.lblTIPI.TabIndex = 145
        Me.lblTIPI.Text = "lblTIPI"
        '
        'btnExplorarReferenciais
        '
        Me.btnExplorarReferenciais.Location = New System.Drawing.Point(945, 404)
        Me.btnExplorarReferenciais.Name = "btnExplorarReferenciais"
        Me.btnExplorarReferenciais.Size = New System.Drawing.Size(137, 20)
        Me.btnExplorarReferenciais.TabIndex = 146
        Me.btnExplorarReferenciais.Text = "Explorar Referenciais"
        Me.btnExplorarReferenciais.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(30, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(227, 13)
        Me.Label10.TabIndex = 147
        Me.Label10.Text = "Filtrar Descrição por 'Like%' Contendo:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtContendo
        '
        Me.txtContendo.Location = New System.Drawing.Point(258, 29)
        Me.txtContendo.Name = "txtContendo"
        Me.txtContendo.Size = New System.Drawing.Size(200, 20)
        Me.txtContendo.TabIndex = 148
        '
        'txtNaoContendo
        '
        Me.txtNaoContendo.Location = New System.Drawing.Point(794, 28)
        Me.txtNaoContendo.Name = "txtNaoContendo"
        Me.txtNaoContendo.Size = New System.Drawing.Size(200, 20)
        Me.txtNaoContendo.TabIndex = 150
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(534, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(254, 13)
        Me.Label11.TabIndex = 149
        Me.Label11.Text = "Filtrar Descrição por 'Like%' Não Contendo:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAndOr
        '
        Me.cmbAndOr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAndOr.FormattingEnabled = True
        Me.cmbAndOr.Location = New System.Drawing.Point(464, 27)
        Me.cmbAndOr.Name = "cmbAndOr"
        Me.cmbAndOr.Size = New System.Drawing.Size(64, 21)
        Me.cmbAndOr.TabIndex = 151
        '
        'btnAplicar
        '
        Me.btnAplicar.Location = New System.Drawing.Point(1000, 28)
        Me.btnAplicar.Name = "btnAplicar"
        Me.btnAplicar.Size = New System.Drawing.Size(75, 21)
        Me.btnAplicar.TabIndex = 152
        Me.btnAplicar.Text = "Aplicar"
        Me.btnAplicar.UseVisualStyleBackColor = True
        '
        'MenuReplicarReferencialParaTodasLinhas
        '
        Me.MenuReplicarReferencialParaTodasLinhas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnMenuReplicarReferencialParaTodasLinhas})
        Me.MenuReplicarReferencialParaTodasLinhas.Name = "MenuReplicarReferencialParaTodasLinhas"
        Me.MenuReplicarReferencialParaTodasLinhas.Size = New System.Drawing.Size(308, 26)
        '
        'btnMenuReplicarReferencialParaTodasLinhas
        '
        Me.btnMenuReplicarReferencialParaTodasLinhas.Image = My.Resources.Resources.CopyHS
        Me.btnMenuReplicarReferencialParaTodasLinhas.Name = "btnMenuReplicarReferencialParaTodasLinhas"
        Me.btnMenuReplicarReferencialParaTodasLinhas.Size = New System.Drawing.Size(307, 22)
        Me.btnMenuReplicarReferencialParaTodasLinhas.Text = "Replicar este Referencial para todas as linhas"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(619, 665)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(157, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Quantidade de NCMs na GRID:"
        '
        'lblQtdeNCMGrid
        '
        Me.lblQtdeNCMGrid.AutoSize = True
        Me.lblQtdeNCMGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtdeNCMGrid.Location = New System.Drawing.Point(780, 665)
        Me.lblQtdeNCMGrid.Name = "lblQtdeNCMGrid"
        Me.lblQtdeNCMGrid.Size = New System.Drawing.Size(49, 13)
        Me.lblQtdeNCMGrid.TabIndex = 19
        Me.lblQtdeNCMGrid.Text = "999999"
        '
        'frmManutencaoReferenciaisEAN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1274, 682)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAplicar)
        Me.Controls.Add(Me.cmbAndOr)
        Me.Controls.Add(Me.txtNaoContendo)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtContendo)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnExplorarReferenciais)
        Me.Controls.Add(Me.lblTIPI)
        Me.Controls.Add(Me.lblUF)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblOBS)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dgvUF)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnConsultaSefaz)
        Me.Controls.Add(Me.btnConsultaFederal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgvDicas)
        Me.Controls.Add(Me.lblQtdeEANAtribSalvar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblQtdeEANGrid)
        Me.Controls.Add(Me.lblQtdeNCMGrid)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblMudanca)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgvDetalhes)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.dgvEAN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManutencaoReferenciaisEAN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TelriLor - Atribuições de Referenciais"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.dgvDetalhes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDicas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvUF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuReplicarReferencialParaTodasLinhas.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
