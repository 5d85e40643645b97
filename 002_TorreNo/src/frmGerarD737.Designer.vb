<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGerarD737
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.lblCompetencia = New System.Windows.Forms.Label
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.gpDocumento = New System.Windows.Forms.GroupBox
        Me.lblIND_OPER = New System.Windows.Forms.Label
        Me.cmbIND_OPER = New System.Windows.Forms.ComboBox
        Me.lblIND_EMIT = New System.Windows.Forms.Label
        Me.cmbIND_EMIT = New System.Windows.Forms.ComboBox
        Me.lblCOD_PART = New System.Windows.Forms.Label
        Me.txtCOD_PART = New System.Windows.Forms.TextBox
        Me.lblCOD_MOD = New System.Windows.Forms.Label
        Me.txtCOD_MOD = New System.Windows.Forms.TextBox
        Me.lblCOD_SIT = New System.Windows.Forms.Label
        Me.txtCOD_SIT = New System.Windows.Forms.TextBox
        Me.lblSER = New System.Windows.Forms.Label
        Me.txtSER = New System.Windows.Forms.TextBox
        Me.lblNUM_DOC = New System.Windows.Forms.Label
        Me.txtNUM_DOC = New System.Windows.Forms.TextBox
        Me.gpObservacao = New System.Windows.Forms.GroupBox
        Me.lblCOD_OBS = New System.Windows.Forms.Label
        Me.txtCOD_OBS = New System.Windows.Forms.TextBox
        Me.lblTXT_COMPL = New System.Windows.Forms.Label
        Me.txtTXT_COMPL = New System.Windows.Forms.TextBox
        Me.gpAjuste = New System.Windows.Forms.GroupBox
        Me.lblNUM_ITEM = New System.Windows.Forms.Label
        Me.txtNUM_ITEM = New System.Windows.Forms.TextBox
        Me.lblCOD_ITEM = New System.Windows.Forms.Label
        Me.txtCOD_ITEM = New System.Windows.Forms.TextBox
        Me.lblCOD_AJ_APUR = New System.Windows.Forms.Label
        Me.txtCOD_AJ_APUR = New System.Windows.Forms.TextBox
        Me.lblDESCR_COMPL_AJ = New System.Windows.Forms.Label
        Me.txtDESCR_COMPL_AJ = New System.Windows.Forms.TextBox
        Me.lblVL_BC_ICMS = New System.Windows.Forms.Label
        Me.txtVL_BC_ICMS = New System.Windows.Forms.TextBox
        Me.lblALIQ_ICMS = New System.Windows.Forms.Label
        Me.txtALIQ_ICMS = New System.Windows.Forms.TextBox
        Me.lblVL_ICMS = New System.Windows.Forms.Label
        Me.txtVL_ICMS = New System.Windows.Forms.TextBox
        Me.lblVL_OUTROS = New System.Windows.Forms.Label
        Me.txtVL_OUTROS = New System.Windows.Forms.TextBox
        Me.lblUF = New System.Windows.Forms.Label
        Me.txtUF = New System.Windows.Forms.TextBox
        Me.dtgD735 = New System.Windows.Forms.DataGridView
        Me.dtgD737 = New System.Windows.Forms.DataGridView
        Me.ts.SuspendLayout()
        Me.gpDocumento.SuspendLayout()
        Me.gpObservacao.SuspendLayout()
        Me.gpAjuste.SuspendLayout()
        CType(Me.dtgD735, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgD737, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.sep1, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.sep2, Me.btnRefresh})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(760, 25)
        Me.ts.TabIndex = 0
        '
        'btnSair
        '
        Me.btnSair.Name = "btnSair"
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSair.Text = "Sair"
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        '
        'btnNovo
        '
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnNovo.Text = "Novo"
        '
        'btnSalvar
        '
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSalvar.Text = "Salvar"
        '
        'btnExcluir
        '
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnExcluir.Text = "Excluir"
        '
        'sep2
        '
        Me.sep2.Name = "sep2"
        '
        'btnRefresh
        '
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnRefresh.Text = "Atualizar"
        '
        'lblCompetencia
        '
        Me.lblCompetencia.AutoSize = True
        Me.lblCompetencia.Location = New System.Drawing.Point(12, 36)
        Me.lblCompetencia.Name = "lblCompetencia"
        Me.lblCompetencia.Text = "Competência"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Location = New System.Drawing.Point(100, 32)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.Size = New System.Drawing.Size(90, 20)
        Me.dtpCompetencia.TabIndex = 2
        '
        'gpDocumento
        '
        Me.gpDocumento.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblIND_OPER, Me.cmbIND_OPER, Me.lblIND_EMIT, Me.cmbIND_EMIT, Me.lblCOD_PART, Me.txtCOD_PART, Me.lblCOD_MOD, Me.txtCOD_MOD, Me.lblCOD_SIT, Me.txtCOD_SIT, Me.lblSER, Me.txtSER, Me.lblNUM_DOC, Me.txtNUM_DOC})
        Me.gpDocumento.Location = New System.Drawing.Point(12, 60)
        Me.gpDocumento.Name = "gpDocumento"
        Me.gpDocumento.Size = New System.Drawing.Size(736, 66)
        Me.gpDocumento.TabIndex = 10
        Me.gpDocumento.TabStop = False
        Me.gpDocumento.Text = "Documento (D700)"
        '
        'lblIND_OPER
        '
        Me.lblIND_OPER.AutoSize = True
        Me.lblIND_OPER.Location = New System.Drawing.Point(12, 20)
        Me.lblIND_OPER.Name = "lblIND_OPER"
        Me.lblIND_OPER.Text = "Tipo de Operação"
        '
        'cmbIND_OPER
        '
        Me.cmbIND_OPER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_OPER.Location = New System.Drawing.Point(12, 36)
        Me.cmbIND_OPER.Name = "cmbIND_OPER"
        Me.cmbIND_OPER.Size = New System.Drawing.Size(130, 20)
        Me.cmbIND_OPER.TabIndex = 0
        '
        'lblIND_EMIT
        '
        Me.lblIND_EMIT.AutoSize = True
        Me.lblIND_EMIT.Location = New System.Drawing.Point(150, 20)
        Me.lblIND_EMIT.Name = "lblIND_EMIT"
        Me.lblIND_EMIT.Text = "Emitente"
        '
        'cmbIND_EMIT
        '
        Me.cmbIND_EMIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_EMIT.Location = New System.Drawing.Point(150, 36)
        Me.cmbIND_EMIT.Name = "cmbIND_EMIT"
        Me.cmbIND_EMIT.Size = New System.Drawing.Size(150, 20)
        Me.cmbIND_EMIT.TabIndex = 1
        '
        'lblCOD_PART
        '
        Me.lblCOD_PART.AutoSize = True
        Me.lblCOD_PART.Location = New System.Drawing.Point(308, 20)
        Me.lblCOD_PART.Name = "lblCOD_PART"
        Me.lblCOD_PART.Text = "Participante"
        '
        'txtCOD_PART
        '
        Me.txtCOD_PART.MaxLength = 60
        Me.txtCOD_PART.Location = New System.Drawing.Point(308, 36)
        Me.txtCOD_PART.Name = "txtCOD_PART"
        Me.txtCOD_PART.Size = New System.Drawing.Size(120, 20)
        Me.txtCOD_PART.TabIndex = 2
        '
        'lblCOD_MOD
        '
        Me.lblCOD_MOD.AutoSize = True
        Me.lblCOD_MOD.Location = New System.Drawing.Point(436, 20)
        Me.lblCOD_MOD.Name = "lblCOD_MOD"
        Me.lblCOD_MOD.Text = "Modelo"
        '
        'txtCOD_MOD
        '
        Me.txtCOD_MOD.MaxLength = 2
        Me.txtCOD_MOD.Location = New System.Drawing.Point(436, 36)
        Me.txtCOD_MOD.Name = "txtCOD_MOD"
        Me.txtCOD_MOD.Size = New System.Drawing.Size(50, 20)
        Me.txtCOD_MOD.TabIndex = 3
        '
        'lblCOD_SIT
        '
        Me.lblCOD_SIT.AutoSize = True
        Me.lblCOD_SIT.Location = New System.Drawing.Point(494, 20)
        Me.lblCOD_SIT.Name = "lblCOD_SIT"
        Me.lblCOD_SIT.Text = "Situação"
        '
        'txtCOD_SIT
        '
        Me.txtCOD_SIT.MaxLength = 2
        Me.txtCOD_SIT.Location = New System.Drawing.Point(494, 36)
        Me.txtCOD_SIT.Name = "txtCOD_SIT"
        Me.txtCOD_SIT.Size = New System.Drawing.Size(50, 20)
        Me.txtCOD_SIT.TabIndex = 4
        '
        'lblSER
        '
        Me.lblSER.AutoSize = True
        Me.lblSER.Location = New System.Drawing.Point(552, 20)
        Me.lblSER.Name = "lblSER"
        Me.lblSER.Text = "Série"
        '
        'txtSER
        '
        Me.txtSER.MaxLength = 3
        Me.txtSER.Location = New System.Drawing.Point(552, 36)
        Me.txtSER.Name = "txtSER"
        Me.txtSER.Size = New System.Drawing.Size(50, 20)
        Me.txtSER.TabIndex = 5
        '
        'lblNUM_DOC
        '
        Me.lblNUM_DOC.AutoSize = True
        Me.lblNUM_DOC.Location = New System.Drawing.Point(610, 20)
        Me.lblNUM_DOC.Name = "lblNUM_DOC"
        Me.lblNUM_DOC.Text = "Número"
        '
        'txtNUM_DOC
        '
        Me.txtNUM_DOC.MaxLength = 9
        Me.txtNUM_DOC.Location = New System.Drawing.Point(610, 36)
        Me.txtNUM_DOC.Name = "txtNUM_DOC"
        Me.txtNUM_DOC.Size = New System.Drawing.Size(110, 20)
        Me.txtNUM_DOC.TabIndex = 6
        '
        'gpObservacao
        '
        Me.gpObservacao.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCOD_OBS, Me.txtCOD_OBS, Me.lblTXT_COMPL, Me.txtTXT_COMPL})
        Me.gpObservacao.Location = New System.Drawing.Point(12, 130)
        Me.gpObservacao.Name = "gpObservacao"
        Me.gpObservacao.Size = New System.Drawing.Size(736, 66)
        Me.gpObservacao.TabIndex = 11
        Me.gpObservacao.TabStop = False
        Me.gpObservacao.Text = "Observação do Lançamento (D735)"
        '
        'lblCOD_OBS
        '
        Me.lblCOD_OBS.AutoSize = True
        Me.lblCOD_OBS.Location = New System.Drawing.Point(12, 20)
        Me.lblCOD_OBS.Name = "lblCOD_OBS"
        Me.lblCOD_OBS.Text = "Código Obs."
        '
        'txtCOD_OBS
        '
        Me.txtCOD_OBS.MaxLength = 6
        Me.txtCOD_OBS.Location = New System.Drawing.Point(12, 36)
        Me.txtCOD_OBS.Name = "txtCOD_OBS"
        Me.txtCOD_OBS.Size = New System.Drawing.Size(90, 20)
        Me.txtCOD_OBS.TabIndex = 0
        '
        'lblTXT_COMPL
        '
        Me.lblTXT_COMPL.AutoSize = True
        Me.lblTXT_COMPL.Location = New System.Drawing.Point(110, 20)
        Me.lblTXT_COMPL.Name = "lblTXT_COMPL"
        Me.lblTXT_COMPL.Text = "Descrição Complementar"
        '
        'txtTXT_COMPL
        '
        Me.txtTXT_COMPL.Location = New System.Drawing.Point(110, 36)
        Me.txtTXT_COMPL.Name = "txtTXT_COMPL"
        Me.txtTXT_COMPL.Size = New System.Drawing.Size(610, 20)
        Me.txtTXT_COMPL.TabIndex = 1
        '
        'gpAjuste
        '
        Me.gpAjuste.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNUM_ITEM, Me.txtNUM_ITEM, Me.lblCOD_ITEM, Me.txtCOD_ITEM, Me.lblCOD_AJ_APUR, Me.txtCOD_AJ_APUR, Me.lblDESCR_COMPL_AJ, Me.txtDESCR_COMPL_AJ, Me.lblVL_BC_ICMS, Me.txtVL_BC_ICMS, Me.lblALIQ_ICMS, Me.txtALIQ_ICMS, Me.lblVL_ICMS, Me.txtVL_ICMS, Me.lblVL_OUTROS, Me.txtVL_OUTROS, Me.lblUF, Me.txtUF})
        Me.gpAjuste.Location = New System.Drawing.Point(12, 200)
        Me.gpAjuste.Name = "gpAjuste"
        Me.gpAjuste.Size = New System.Drawing.Size(736, 110)
        Me.gpAjuste.TabIndex = 12
        Me.gpAjuste.TabStop = False
        Me.gpAjuste.Text = "Ajuste do Documento (D737)"
        '
        'lblNUM_ITEM
        '
        Me.lblNUM_ITEM.AutoSize = True
        Me.lblNUM_ITEM.Location = New System.Drawing.Point(12, 20)
        Me.lblNUM_ITEM.Name = "lblNUM_ITEM"
        Me.lblNUM_ITEM.Text = "Item"
        '
        'txtNUM_ITEM
        '
        Me.txtNUM_ITEM.MaxLength = 3
        Me.txtNUM_ITEM.Location = New System.Drawing.Point(12, 36)
        Me.txtNUM_ITEM.Name = "txtNUM_ITEM"
        Me.txtNUM_ITEM.Size = New System.Drawing.Size(60, 20)
        Me.txtNUM_ITEM.TabIndex = 0
        '
        'lblCOD_ITEM
        '
        Me.lblCOD_ITEM.AutoSize = True
        Me.lblCOD_ITEM.Location = New System.Drawing.Point(80, 20)
        Me.lblCOD_ITEM.Name = "lblCOD_ITEM"
        Me.lblCOD_ITEM.Text = "Código do Item"
        '
        'txtCOD_ITEM
        '
        Me.txtCOD_ITEM.MaxLength = 60
        Me.txtCOD_ITEM.Location = New System.Drawing.Point(80, 36)
        Me.txtCOD_ITEM.Name = "txtCOD_ITEM"
        Me.txtCOD_ITEM.Size = New System.Drawing.Size(140, 20)
        Me.txtCOD_ITEM.TabIndex = 1
        '
        'lblCOD_AJ_APUR
        '
        Me.lblCOD_AJ_APUR.AutoSize = True
        Me.lblCOD_AJ_APUR.Location = New System.Drawing.Point(228, 20)
        Me.lblCOD_AJ_APUR.Name = "lblCOD_AJ_APUR"
        Me.lblCOD_AJ_APUR.Text = "Código do Ajuste"
        '
        'txtCOD_AJ_APUR
        '
        Me.txtCOD_AJ_APUR.MaxLength = 10
        Me.txtCOD_AJ_APUR.Location = New System.Drawing.Point(228, 36)
        Me.txtCOD_AJ_APUR.Name = "txtCOD_AJ_APUR"
        Me.txtCOD_AJ_APUR.Size = New System.Drawing.Size(110, 20)
        Me.txtCOD_AJ_APUR.TabIndex = 2
        '
        'lblDESCR_COMPL_AJ
        '
        Me.lblDESCR_COMPL_AJ.AutoSize = True
        Me.lblDESCR_COMPL_AJ.Location = New System.Drawing.Point(346, 20)
        Me.lblDESCR_COMPL_AJ.Name = "lblDESCR_COMPL_AJ"
        Me.lblDESCR_COMPL_AJ.Text = "Descrição Complementar do Ajuste"
        '
        'txtDESCR_COMPL_AJ
        '
        Me.txtDESCR_COMPL_AJ.Location = New System.Drawing.Point(346, 36)
        Me.txtDESCR_COMPL_AJ.Name = "txtDESCR_COMPL_AJ"
        Me.txtDESCR_COMPL_AJ.Size = New System.Drawing.Size(374, 20)
        Me.txtDESCR_COMPL_AJ.TabIndex = 3
        '
        'lblVL_BC_ICMS
        '
        Me.lblVL_BC_ICMS.AutoSize = True
        Me.lblVL_BC_ICMS.Location = New System.Drawing.Point(12, 62)
        Me.lblVL_BC_ICMS.Name = "lblVL_BC_ICMS"
        Me.lblVL_BC_ICMS.Text = "Base de Cálculo"
        '
        'txtVL_BC_ICMS
        '
        Me.txtVL_BC_ICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_BC_ICMS.Location = New System.Drawing.Point(12, 78)
        Me.txtVL_BC_ICMS.Name = "txtVL_BC_ICMS"
        Me.txtVL_BC_ICMS.Size = New System.Drawing.Size(120, 20)
        Me.txtVL_BC_ICMS.TabIndex = 4
        '
        'lblALIQ_ICMS
        '
        Me.lblALIQ_ICMS.AutoSize = True
        Me.lblALIQ_ICMS.Location = New System.Drawing.Point(140, 62)
        Me.lblALIQ_ICMS.Name = "lblALIQ_ICMS"
        Me.lblALIQ_ICMS.Text = "Alíquota"
        '
        'txtALIQ_ICMS
        '
        Me.txtALIQ_ICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtALIQ_ICMS.Location = New System.Drawing.Point(140, 78)
        Me.txtALIQ_ICMS.Name = "txtALIQ_ICMS"
        Me.txtALIQ_ICMS.Size = New System.Drawing.Size(80, 20)
        Me.txtALIQ_ICMS.TabIndex = 5
        '
        'lblVL_ICMS
        '
        Me.lblVL_ICMS.AutoSize = True
        Me.lblVL_ICMS.Location = New System.Drawing.Point(228, 62)
        Me.lblVL_ICMS.Name = "lblVL_ICMS"
        Me.lblVL_ICMS.Text = "Valor do ICMS"
        '
        'txtVL_ICMS
        '
        Me.txtVL_ICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_ICMS.Location = New System.Drawing.Point(228, 78)
        Me.txtVL_ICMS.Name = "txtVL_ICMS"
        Me.txtVL_ICMS.Size = New System.Drawing.Size(120, 20)
        Me.txtVL_ICMS.TabIndex = 6
        '
        'lblVL_OUTROS
        '
        Me.lblVL_OUTROS.AutoSize = True
        Me.lblVL_OUTROS.Location = New System.Drawing.Point(356, 62)
        Me.lblVL_OUTROS.Name = "lblVL_OUTROS"
        Me.lblVL_OUTROS.Text = "Outros Valores"
        '
        'txtVL_OUTROS
        '
        Me.txtVL_OUTROS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVL_OUTROS.Location = New System.Drawing.Point(356, 78)
        Me.txtVL_OUTROS.Name = "txtVL_OUTROS"
        Me.txtVL_OUTROS.Size = New System.Drawing.Size(120, 20)
        Me.txtVL_OUTROS.TabIndex = 7
        '
        'lblUF
        '
        Me.lblUF.AutoSize = True
        Me.lblUF.Location = New System.Drawing.Point(484, 62)
        Me.lblUF.Name = "lblUF"
        Me.lblUF.Text = "UF"
        '
        'txtUF
        '
        Me.txtUF.MaxLength = 2
        Me.txtUF.Location = New System.Drawing.Point(484, 78)
        Me.txtUF.Name = "txtUF"
        Me.txtUF.Size = New System.Drawing.Size(40, 20)
        Me.txtUF.TabIndex = 8
        '
        'dtgD735
        '
        Me.dtgD735.AllowUserToAddRows = False
        Me.dtgD735.AllowUserToDeleteRows = False
        Me.dtgD735.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtgD735.Location = New System.Drawing.Point(12, 316)
        Me.dtgD735.MultiSelect = False
        Me.dtgD735.Name = "dtgD735"
        Me.dtgD735.ReadOnly = True
        Me.dtgD735.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgD735.Size = New System.Drawing.Size(736, 90)
        Me.dtgD735.TabIndex = 20
        '
        'dtgD737
        '
        Me.dtgD737.AllowUserToAddRows = False
        Me.dtgD737.AllowUserToDeleteRows = False
        Me.dtgD737.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtgD737.Location = New System.Drawing.Point(12, 412)
        Me.dtgD737.MultiSelect = False
        Me.dtgD737.Name = "dtgD737"
        Me.dtgD737.ReadOnly = True
        Me.dtgD737.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgD737.Size = New System.Drawing.Size(736, 180)
        Me.dtgD737.TabIndex = 21
        '
        'frmGerarD737
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 604)
        Me.Controls.Add(Me.dtgD737)
        Me.Controls.Add(Me.dtgD735)
        Me.Controls.Add(Me.gpAjuste)
        Me.Controls.Add(Me.gpObservacao)
        Me.Controls.Add(Me.gpDocumento)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.lblCompetencia)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmGerarD737"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lanctos. de Ajustes em NF/Documento Específicos (D737)"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.gpDocumento.ResumeLayout(False)
        Me.gpDocumento.PerformLayout()
        Me.gpObservacao.ResumeLayout(False)
        Me.gpObservacao.PerformLayout()
        Me.gpAjuste.ResumeLayout(False)
        Me.gpAjuste.PerformLayout()
        CType(Me.dtgD735, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgD737, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCompetencia As System.Windows.Forms.Label
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents gpDocumento As System.Windows.Forms.GroupBox
    Friend WithEvents lblIND_OPER As System.Windows.Forms.Label
    Friend WithEvents cmbIND_OPER As System.Windows.Forms.ComboBox
    Friend WithEvents lblIND_EMIT As System.Windows.Forms.Label
    Friend WithEvents cmbIND_EMIT As System.Windows.Forms.ComboBox
    Friend WithEvents lblCOD_PART As System.Windows.Forms.Label
    Friend WithEvents txtCOD_PART As System.Windows.Forms.TextBox
    Friend WithEvents lblCOD_MOD As System.Windows.Forms.Label
    Friend WithEvents txtCOD_MOD As System.Windows.Forms.TextBox
    Friend WithEvents lblCOD_SIT As System.Windows.Forms.Label
    Friend WithEvents txtCOD_SIT As System.Windows.Forms.TextBox
    Friend WithEvents lblSER As System.Windows.Forms.Label
    Friend WithEvents txtSER As System.Windows.Forms.TextBox
    Friend WithEvents lblNUM_DOC As System.Windows.Forms.Label
    Friend WithEvents txtNUM_DOC As System.Windows.Forms.TextBox
    Friend WithEvents gpObservacao As System.Windows.Forms.GroupBox
    Friend WithEvents lblCOD_OBS As System.Windows.Forms.Label
    Friend WithEvents txtCOD_OBS As System.Windows.Forms.TextBox
    Friend WithEvents lblTXT_COMPL As System.Windows.Forms.Label
    Friend WithEvents txtTXT_COMPL As System.Windows.Forms.TextBox
    Friend WithEvents gpAjuste As System.Windows.Forms.GroupBox
    Friend WithEvents lblNUM_ITEM As System.Windows.Forms.Label
    Friend WithEvents txtNUM_ITEM As System.Windows.Forms.TextBox
    Friend WithEvents lblCOD_ITEM As System.Windows.Forms.Label
    Friend WithEvents txtCOD_ITEM As System.Windows.Forms.TextBox
    Friend WithEvents lblCOD_AJ_APUR As System.Windows.Forms.Label
    Friend WithEvents txtCOD_AJ_APUR As System.Windows.Forms.TextBox
    Friend WithEvents lblDESCR_COMPL_AJ As System.Windows.Forms.Label
    Friend WithEvents txtDESCR_COMPL_AJ As System.Windows.Forms.TextBox
    Friend WithEvents lblVL_BC_ICMS As System.Windows.Forms.Label
    Friend WithEvents txtVL_BC_ICMS As System.Windows.Forms.TextBox
    Friend WithEvents lblALIQ_ICMS As System.Windows.Forms.Label
    Friend WithEvents txtALIQ_ICMS As System.Windows.Forms.TextBox
    Friend WithEvents lblVL_ICMS As System.Windows.Forms.Label
    Friend WithEvents txtVL_ICMS As System.Windows.Forms.TextBox
    Friend WithEvents lblVL_OUTROS As System.Windows.Forms.Label
    Friend WithEvents txtVL_OUTROS As System.Windows.Forms.TextBox
    Friend WithEvents lblUF As System.Windows.Forms.Label
    Friend WithEvents txtUF As System.Windows.Forms.TextBox
    Friend WithEvents dtgD735 As System.Windows.Forms.DataGridView
    Friend WithEvents dtgD737 As System.Windows.Forms.DataGridView
End Class
