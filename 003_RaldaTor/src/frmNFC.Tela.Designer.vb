Partial Class frmNFC

    ' The designer's InitializeComponent of this form is lost. This one creates the controls that
    ' the form's code uses: the toolbar with its filters and options, the period, the grid of
    ' NFC-e, the items tab and the status bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.btnNumero = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnRelatorioGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepBuscarEventosSefaz = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBuscarEventosSefaz = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepGerarTicketTSPED = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGerarTicketTSPED = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorbtnOpcoes = New System.Windows.Forms.ToolStripSeparator()
        Me.Label111 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbTipoMovimento = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblStatus = New System.Windows.Forms.ToolStripLabel()
        Me.cmbStatus = New System.Windows.Forms.ToolStripComboBox()
        Me.txtDe = New System.Windows.Forms.DateTimePicker()
        Me.txtAte = New System.Windows.Forms.DateTimePicker()
        Me.tabDadosNF = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DataGridItens = New System.Windows.Forms.DataGridView()
        Me.BarraStatus = New System.Windows.Forms.StatusStrip()
        Me.lblStatusProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNumeroNFInexistentes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblSerie = New System.Windows.Forms.ToolStripLabel()
        Me.cmbSerie = New System.Windows.Forms.ToolStripComboBox()
        Me.btnSerieEspecifica = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.tabDadosNF.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BarraStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Location = New System.Drawing.Point(8, 30)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(1059, 270)
        Me.DataGridView1.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnRefresh, Me.btnNumero, Me.ToolStripSeparator6, Me.btnOpcoes, Me.SeparatorbtnOpcoes, Me.Label111, Me.cmbTipoMovimento, Me.ToolStripSeparator2, Me.lblStatus, Me.cmbStatus, Me.ToolStripSeparator5, Me.lblSerie, Me.cmbSerie, Me.btnSerieEspecifica})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1075, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'btnSair
        '
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Text = "Sair"
        '
        'btnRefresh
        '
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Text = "Atualizar"
        '
        'btnNumero
        '
        Me.btnNumero.Name = "btnNumero"
        Me.btnNumero.Text = "Número"
        '
        'btnOpcoes
        '
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRelatorioGrid, Me.btnExcel, Me.sepBuscarEventosSefaz, Me.btnBuscarEventosSefaz, Me.sepGerarTicketTSPED, Me.btnGerarTicketTSPED, Me.ToolStripSeparator4, Me.btnNumeroNFInexistentes})
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Text = "Opções"
        '
        'btnRelatorioGrid
        '
        Me.btnRelatorioGrid.Name = "btnRelatorioGrid"
        Me.btnRelatorioGrid.Text = "Relatório da Grid"
        '
        'btnExcel
        '
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Text = "Exportar Grid para Excel"
        '
        'btnBuscarEventosSefaz
        '
        Me.btnBuscarEventosSefaz.Name = "btnBuscarEventosSefaz"
        Me.btnBuscarEventosSefaz.Text = "Buscar Eventos na Sefaz"
        '
        'btnGerarTicketTSPED
        '
        Me.btnGerarTicketTSPED.Name = "btnGerarTicketTSPED"
        Me.btnGerarTicketTSPED.Text = "Gerar Ticket TSPED"
        '
        'btnNumeroNFInexistentes
        '
        Me.btnNumeroNFInexistentes.Name = "btnNumeroNFInexistentes"
        Me.btnNumeroNFInexistentes.Text = "Verificar Número NFC-e Inexistente"
        '
        'lblSerie
        '
        Me.lblSerie.Name = "lblSerie"
        Me.lblSerie.Text = "Série"
        '
        'cmbSerie
        '
        Me.cmbSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSerie.Items.AddRange(New Object() {"<todos>"})
        Me.cmbSerie.Name = "cmbSerie"
        Me.cmbSerie.Size = New System.Drawing.Size(70, 25)
        '
        'btnSerieEspecifica
        '
        Me.btnSerieEspecifica.Name = "btnSerieEspecifica"
        Me.btnSerieEspecifica.Text = "Série"
        Me.btnSerieEspecifica.ToolTipText = "Filtrar Série Específica"
        '
        'Label111
        '
        Me.Label111.Name = "Label111"
        Me.Label111.Text = "Movimento"
        '
        'cmbTipoMovimento
        '
        Me.cmbTipoMovimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoMovimento.Name = "cmbTipoMovimento"
        Me.cmbTipoMovimento.Size = New System.Drawing.Size(90, 25)
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Text = "Status"
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(220, 25)
        '
        'txtDe
        '
        Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtDe.Location = New System.Drawing.Point(880, 2)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(85, 20)
        Me.txtDe.TabIndex = 2
        '
        'txtAte
        '
        Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtAte.Location = New System.Drawing.Point(970, 2)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(85, 20)
        Me.txtAte.TabIndex = 3
        '
        'tabDadosNF
        '
        Me.tabDadosNF.Controls.Add(Me.TabPage2)
        Me.tabDadosNF.Location = New System.Drawing.Point(8, 304)
        Me.tabDadosNF.Name = "tabDadosNF"
        Me.tabDadosNF.SelectedIndex = 0
        Me.tabDadosNF.Size = New System.Drawing.Size(1059, 330)
        Me.tabDadosNF.TabIndex = 4
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataGridItens)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1051, 304)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Itens"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DataGridItens
        '
        Me.DataGridItens.AllowUserToAddRows = False
        Me.DataGridItens.AllowUserToDeleteRows = False
        Me.DataGridItens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridItens.Name = "DataGridItens"
        Me.DataGridItens.TabIndex = 0
        '
        'BarraStatus
        '
        Me.BarraStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusProgressBar})
        Me.BarraStatus.Name = "BarraStatus"
        Me.BarraStatus.TabIndex = 5
        '
        'lblStatusProgressBar
        '
        Me.lblStatusProgressBar.Name = "lblStatusProgressBar"
        Me.lblStatusProgressBar.Size = New System.Drawing.Size(300, 16)
        Me.lblStatusProgressBar.Visible = False
        '
        'frmNFC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1075, 662)
        Me.Controls.Add(Me.txtAte)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.tabDadosNF)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.BarraStatus)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNFC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(NFC) - Visualização de Notas Fiscais de Consumidor Eletrônicas"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tabDadosNF.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BarraStatus.ResumeLayout(False)
        Me.BarraStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
