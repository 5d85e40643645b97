Partial Class frmNFEEventos
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuVisualizarMensagem = New System.Windows.Forms.ToolStripMenuItem
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.cmbTipoDocumento = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.txtNroNF = New System.Windows.Forms.ToolStripTextBox
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnTodosOsEventosDeManifestacoes = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btnManifestacaoConfirmacao = New System.Windows.Forms.ToolStripMenuItem
        Me.btnManifestacaoCiencia = New System.Windows.Forms.ToolStripMenuItem
        Me.btnManifestacaoDesconhecimento = New System.Windows.Forms.ToolStripMenuItem
        Me.btnManifestacaoNaoRealizada = New System.Windows.Forms.ToolStripMenuItem
        Me.btnEventoDeCartasDeCorrecao = New System.Windows.Forms.ToolStripMenuItem
        Me.btnEventoDeCancelamento = New System.Windows.Forms.ToolStripMenuItem
        Me.btnNenhumEventoDeManifestacao = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.optXMLManifestacaoDefinitiva = New System.Windows.Forms.ToolStripMenuItem
        Me.btnXMLManifestacaoDefinitivaTodos = New System.Windows.Forms.ToolStripMenuItem
        Me.btnXMLManifestacaoDefinitivaConfirmacao = New System.Windows.Forms.ToolStripMenuItem
        Me.btnXMLManifestacaoDefinitivaOperacaoNaoRealizada = New System.Windows.Forms.ToolStripMenuItem
        Me.btnXMLManifestacaoDefinitivaDesconhecimento = New System.Windows.Forms.ToolStripMenuItem
        Me.optXMLCienciaManifestacao = New System.Windows.Forms.ToolStripMenuItem
        Me.btnXMLCienciaManifestacaoTodos = New System.Windows.Forms.ToolStripMenuItem
        Me.btnXMLCienciaManifestacaoValidadas = New System.Windows.Forms.ToolStripMenuItem
        Me.btnXMLCienciaManifestacaoNaoValidadas = New System.Windows.Forms.ToolStripMenuItem
        Me.optRetificacaoEventos = New System.Windows.Forms.ToolStripMenuItem
        Me.btnNfEventosRecusa = New System.Windows.Forms.ToolStripMenuItem
        Me.btnEventoManifestacaoVsCancelamento = New System.Windows.Forms.ToolStripMenuItem
        Me.chkManifestacaoVencidas = New System.Windows.Forms.CheckBox
        Me.txtAte = New System.Windows.Forms.DateTimePicker
        Me.txtDe = New System.Windows.Forms.DateTimePicker
        Me.btnEventoInsucessoEntregaNFe = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolBar1.SuspendLayout()
        Me.SuspendLayout()
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuVisualizarMensagem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(186, 26)
        'cmnuVisualizarMensagem
        Me.cmnuVisualizarMensagem.Image = My.Resources.Resources.WarningHS
        Me.cmnuVisualizarMensagem.Name = "cmnuVisualizarMensagem"
        Me.cmnuVisualizarMensagem.Size = New System.Drawing.Size(185, 22)
        Me.cmnuVisualizarMensagem.Text = "Visualizar Mensagem"
        Me.cmnuVisualizarMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'dtg
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.AllowUserToOrderColumns = True
        Me.dtg.AllowUserToResizeColumns = False
        Me.dtg.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtg.DefaultCellStyle = DataGridViewCellStyle5
        Me.dtg.Location = New System.Drawing.Point(1, 26)
        Me.dtg.Name = "dtg"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dtg.Size = New System.Drawing.Size(1229, 551)
        Me.dtg.TabIndex = 179
        'StatusStrip1
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 580)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1230, 22)
        Me.StatusStrip1.TabIndex = 182
        Me.StatusStrip1.Text = "StatusStrip1"
        'ProgressBar1
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(175, 16)
        'lblStatus
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(52, 17)
        Me.lblStatus.Text = "lblStatus"
        'ToolStripLabel1
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(54, 22)
        Me.ToolStripLabel1.Text = "Período: "
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        'btnRefresh
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.ToolTipText = "Visualizar Movimento Importado/Filtrado"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        'btnSair
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        'ToolStripLabel2
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripLabel2.Text = "Tipo Docto:"
        'ToolBar1
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.ToolStripSeparator4, Me.cmbTipoDocumento, Me.ToolStripSeparator9, Me.ToolStripLabel4, Me.txtNroNF, Me.ToolStripSeparator6, Me.btnRefresh, Me.ToolStripSeparator5, Me.btnImprimir, Me.ToolStripSeparator3, Me.ToolStripDropDownButton1, Me.ToolStripSeparator2, Me.ToolStripLabel1})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(1230, 25)
        Me.ToolBar1.TabIndex = 178
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        'cmbTipoDocumento
        Me.cmbTipoDocumento.AccessibleDescription = "v"
        Me.cmbTipoDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDocumento.Name = "cmbTipoDocumento"
        Me.cmbTipoDocumento.Size = New System.Drawing.Size(200, 25)
        'ToolStripSeparator9
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        'ToolStripLabel4
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(79, 22)
        Me.ToolStripLabel4.Text = "NF Nro (opc):"
        'txtNroNF
        Me.txtNroNF.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtNroNF.ForeColor = System.Drawing.Color.Blue
        Me.txtNroNF.Name = "txtNroNF"
        Me.txtNroNF.Size = New System.Drawing.Size(120, 25)
        'btnImprimir
        Me.btnImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnImprimir.Image = My.Resources.Resources.PrintHS
        Me.btnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(23, 22)
        Me.btnImprimir.Text = "ToolStripButton1"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        'ToolStripDropDownButton1
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTodosOsEventosDeManifestacoes, Me.ToolStripSeparator7, Me.btnManifestacaoConfirmacao, Me.btnManifestacaoCiencia, Me.btnManifestacaoDesconhecimento, Me.btnManifestacaoNaoRealizada, Me.btnEventoDeCartasDeCorrecao, Me.btnEventoDeCancelamento, Me.btnNenhumEventoDeManifestacao, Me.ToolStripMenuItem1, Me.optXMLManifestacaoDefinitiva, Me.optXMLCienciaManifestacao, Me.optRetificacaoEventos, Me.btnNfEventosRecusa, Me.btnEventoManifestacaoVsCancelamento, Me.btnEventoInsucessoEntregaNFe})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.Filter2HS
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 22)
        'btnTodosOsEventosDeManifestacoes
        Me.btnTodosOsEventosDeManifestacoes.CheckOnClick = True
        Me.btnTodosOsEventosDeManifestacoes.Name = "btnTodosOsEventosDeManifestacoes"
        Me.btnTodosOsEventosDeManifestacoes.Size = New System.Drawing.Size(315, 22)
        Me.btnTodosOsEventosDeManifestacoes.Text = "1 - Todos os Eventos de Manifestação"
        'ToolStripSeparator7
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(312, 6)
        'btnManifestacaoConfirmacao
        Me.btnManifestacaoConfirmacao.CheckOnClick = True
        Me.btnManifestacaoConfirmacao.Name = "btnManifestacaoConfirmacao"
        Me.btnManifestacaoConfirmacao.Size = New System.Drawing.Size(315, 22)
        Me.btnManifestacaoConfirmacao.Text = "2 - Manifestação Confirmação"
        'btnManifestacaoCiencia
        Me.btnManifestacaoCiencia.CheckOnClick = True
        Me.btnManifestacaoCiencia.Name = "btnManifestacaoCiencia"
        Me.btnManifestacaoCiencia.Size = New System.Drawing.Size(315, 22)
        Me.btnManifestacaoCiencia.Text = "3 - Manifestação Ciência"
        'btnManifestacaoDesconhecimento
        Me.btnManifestacaoDesconhecimento.CheckOnClick = True
        Me.btnManifestacaoDesconhecimento.Name = "btnManifestacaoDesconhecimento"
        Me.btnManifestacaoDesconhecimento.Size = New System.Drawing.Size(315, 22)
        Me.btnManifestacaoDesconhecimento.Text = "4 - Manifestação Desconhecimento"
        'btnManifestacaoNaoRealizada
        Me.btnManifestacaoNaoRealizada.CheckOnClick = True
        Me.btnManifestacaoNaoRealizada.Name = "btnManifestacaoNaoRealizada"
        Me.btnManifestacaoNaoRealizada.Size = New System.Drawing.Size(315, 22)
        Me.btnManifestacaoNaoRealizada.Text = "5 - Manifestação Não Realizada"
        'btnEventoDeCartasDeCorrecao
        Me.btnEventoDeCartasDeCorrecao.Name = "btnEventoDeCartasDeCorrecao"
        Me.btnEventoDeCartasDeCorrecao.Size = New System.Drawing.Size(315, 22)
        Me.btnEventoDeCartasDeCorrecao.Text = "6 - Evento de Cartas de Correção"
        'btnEventoDeCancelamento
        Me.btnEventoDeCancelamento.Name = "btnEventoDeCancelamento"
        Me.btnEventoDeCancelamento.Size = New System.Drawing.Size(315, 22)
        Me.btnEventoDeCancelamento.Text = "7 - Evento de Cancelamento"
        'btnNenhumEventoDeManifestacao
        Me.btnNenhumEventoDeManifestacao.CheckOnClick = True
        Me.btnNenhumEventoDeManifestacao.Name = "btnNenhumEventoDeManifestacao"
        Me.btnNenhumEventoDeManifestacao.Size = New System.Drawing.Size(315, 22)
        Me.btnNenhumEventoDeManifestacao.Text = "8 - XML sem Evento de Manifestação "
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(312, 6)
        'optXMLManifestacaoDefinitiva
        Me.optXMLManifestacaoDefinitiva.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnXMLManifestacaoDefinitivaTodos, Me.btnXMLManifestacaoDefinitivaConfirmacao, Me.btnXMLManifestacaoDefinitivaOperacaoNaoRealizada, Me.btnXMLManifestacaoDefinitivaDesconhecimento})
        Me.optXMLManifestacaoDefinitiva.Name = "optXMLManifestacaoDefinitiva"
        Me.optXMLManifestacaoDefinitiva.Size = New System.Drawing.Size(315, 22)
        Me.optXMLManifestacaoDefinitiva.Text = "9 - ZALSALIX - XML com Manifestação Definitiva"
        'btnXMLManifestacaoDefinitivaTodos
        Me.btnXMLManifestacaoDefinitivaTodos.CheckOnClick = True
        Me.btnXMLManifestacaoDefinitivaTodos.Name = "btnXMLManifestacaoDefinitivaTodos"
        Me.btnXMLManifestacaoDefinitivaTodos.Size = New System.Drawing.Size(213, 22)
        Me.btnXMLManifestacaoDefinitivaTodos.Text = "Todas as Manifestações"
        'btnXMLManifestacaoDefinitivaConfirmacao
        Me.btnXMLManifestacaoDefinitivaConfirmacao.CheckOnClick = True
        Me.btnXMLManifestacaoDefinitivaConfirmacao.Name = "btnXMLManifestacaoDefinitivaConfirmacao"
        Me.btnXMLManifestacaoDefinitivaConfirmacao.Size = New System.Drawing.Size(213, 22)
        Me.btnXMLManifestacaoDefinitivaConfirmacao.Text = "Confirmação da Operação"
        'btnXMLManifestacaoDefinitivaOperacaoNaoRealizada
        Me.btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.CheckOnClick = True
        Me.btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Name = "btnXMLManifestacaoDefinitivaOperacaoNaoRealizada"
        Me.btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Size = New System.Drawing.Size(213, 22)
        Me.btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Text = "Operação Não Realizada"
        'btnXMLManifestacaoDefinitivaDesconhecimento
        Me.btnXMLManifestacaoDefinitivaDesconhecimento.CheckOnClick = True
        Me.btnXMLManifestacaoDefinitivaDesconhecimento.Name = "btnXMLManifestacaoDefinitivaDesconhecimento"
        Me.btnXMLManifestacaoDefinitivaDesconhecimento.Size = New System.Drawing.Size(213, 22)
        Me.btnXMLManifestacaoDefinitivaDesconhecimento.Text = "Desconhecimento"
        'optXMLCienciaManifestacao
        Me.optXMLCienciaManifestacao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnXMLCienciaManifestacaoTodos, Me.btnXMLCienciaManifestacaoValidadas, Me.btnXMLCienciaManifestacaoNaoValidadas})
        Me.optXMLCienciaManifestacao.Name = "optXMLCienciaManifestacao"
        Me.optXMLCienciaManifestacao.Size = New System.Drawing.Size(315, 22)
        Me.optXMLCienciaManifestacao.Text = "10 - ZALSALIX - XML sem Manifestação Definitiva "
        'btnXMLCienciaManifestacaoTodos
        Me.btnXMLCienciaManifestacaoTodos.CheckOnClick = True
        Me.btnXMLCienciaManifestacaoTodos.Name = "btnXMLCienciaManifestacaoTodos"
        Me.btnXMLCienciaManifestacaoTodos.Size = New System.Drawing.Size(165, 22)
        Me.btnXMLCienciaManifestacaoTodos.Text = "<Todos>"
        'btnXMLCienciaManifestacaoValidadas
        Me.btnXMLCienciaManifestacaoValidadas.CheckOnClick = True
        Me.btnXMLCienciaManifestacaoValidadas.Name = "btnXMLCienciaManifestacaoValidadas"
        Me.btnXMLCienciaManifestacaoValidadas.Size = New System.Drawing.Size(165, 22)
        Me.btnXMLCienciaManifestacaoValidadas.Text = "<Validados>"
        'btnXMLCienciaManifestacaoNaoValidadas
        Me.btnXMLCienciaManifestacaoNaoValidadas.CheckOnClick = True
        Me.btnXMLCienciaManifestacaoNaoValidadas.Name = "btnXMLCienciaManifestacaoNaoValidadas"
        Me.btnXMLCienciaManifestacaoNaoValidadas.Size = New System.Drawing.Size(165, 22)
        Me.btnXMLCienciaManifestacaoNaoValidadas.Text = "<Não Validados>"
        'optRetificacaoEventos
        Me.optRetificacaoEventos.Name = "optRetificacaoEventos"
        Me.optRetificacaoEventos.Size = New System.Drawing.Size(315, 22)
        Me.optRetificacaoEventos.Text = "11 - ZALSALIX - Retificação de Eventos"
        'btnNfEventosRecusa
        Me.btnNfEventosRecusa.Name = "btnNfEventosRecusa"
        Me.btnNfEventosRecusa.Size = New System.Drawing.Size(315, 22)
        Me.btnNfEventosRecusa.Text = "12 - NFs Evento de Recusa"
        'btnEventoManifestacaoVsCancelamento
        Me.btnEventoManifestacaoVsCancelamento.CheckOnClick = True
        Me.btnEventoManifestacaoVsCancelamento.Name = "btnEventoManifestacaoVsCancelamento"
        Me.btnEventoManifestacaoVsCancelamento.Size = New System.Drawing.Size(315, 22)
        Me.btnEventoManifestacaoVsCancelamento.Text = "13 - Manifestação x Cancelamento"
        'chkManifestacaoVencidas
        Me.chkManifestacaoVencidas.AutoSize = True
        Me.chkManifestacaoVencidas.Location = New System.Drawing.Point(994, 6)
        Me.chkManifestacaoVencidas.Name = "chkManifestacaoVencidas"
        Me.chkManifestacaoVencidas.Size = New System.Drawing.Size(245, 17)
        Me.chkManifestacaoVencidas.TabIndex = 183
        Me.chkManifestacaoVencidas.Text = "13 - Manifestações Fora do Prazo (Legislação)"
        Me.chkManifestacaoVencidas.UseVisualStyleBackColor = True
        'txtAte
        Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAte.Location = New System.Drawing.Point(757, 3)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(80, 20)
        Me.txtAte.TabIndex = 185
        Me.txtAte.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        'txtDe
        Me.txtDe.CustomFormat = ""
        Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDe.Location = New System.Drawing.Point(674, 3)
        Me.txtDe.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(79, 20)
        Me.txtDe.TabIndex = 184
        Me.txtDe.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        'btnEventoInsucessoEntregaNFe
        Me.btnEventoInsucessoEntregaNFe.Name = "btnEventoInsucessoEntregaNFe"
        Me.btnEventoInsucessoEntregaNFe.Size = New System.Drawing.Size(315, 22)
        Me.btnEventoInsucessoEntregaNFe.Text = "14 - Evento de Insucesso na Entrega da NF-e"
        'frmNFEEventos
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1230, 602)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkManifestacaoVencidas)
        Me.Controls.Add(Me.txtAte)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.ToolBar1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNFEEventos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(SPED) - Eventos"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
