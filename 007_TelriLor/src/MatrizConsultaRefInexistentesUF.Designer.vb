<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MatrizConsultaRefInexistentesUF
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MatrizConsultaRefInexistentesUF))
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.txtPesquisar = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExportExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMultiplos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblCentralizador = New System.Windows.Forms.ToolStripLabel()
        Me.cmbCentralizador = New System.Windows.Forms.ToolStripComboBox()
        Me.lblCaixaEntrada = New System.Windows.Forms.ToolStripLabel()
        Me.cmbCaixaEntrada = New System.Windows.Forms.ToolStripComboBox()
        Me.btnPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.dtgConsulta = New System.Windows.Forms.DataGridView()
        Me.GroupBoxOculto = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTotalRef = New System.Windows.Forms.Label()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.dtgConsulta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxOculto.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator12, Me.ToolStripLabel3, Me.txtPesquisar, Me.ToolStripSeparator13, Me.btnRefresh, Me.ToolStripSeparator14, Me.btnExportExcel, Me.ToolStripSeparator1, Me.btnMultiplos, Me.ToolStripSeparator2, Me.lblCentralizador, Me.cmbCentralizador, Me.lblCaixaEntrada, Me.cmbCaixaEntrada, Me.btnPesquisar})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1284, 25)
        Me.ToolStrip2.TabIndex = 12
        Me.ToolStrip2.Text = "(TelriLor) - Consultar Referenciais Inexistentes as UFs"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = CType(resources.GetObject("btnSair.Image"), System.Drawing.Image)
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "Sair"
        Me.btnSair.ToolTipText = "Sair"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripLabel3.Text = "Pesquisar :"
        Me.ToolStripLabel3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'txtPesquisar
        '
        Me.txtPesquisar.AutoSize = False
        Me.txtPesquisar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPesquisar.MaxLength = 18
        Me.txtPesquisar.Name = "txtPesquisar"
        Me.txtPesquisar.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Refresh"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'btnExportExcel
        '
        Me.btnExportExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcel.Image = CType(resources.GetObject("btnExportExcel.Image"), System.Drawing.Image)
        Me.btnExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcel.Text = "ToolStripButton2"
        Me.btnExportExcel.ToolTipText = "Exportar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnMultiplos
        '
        Me.btnMultiplos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMultiplos.Image = My.Resources.Resources.OptionsHS
        Me.btnMultiplos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMultiplos.Name = "btnMultiplos"
        Me.btnMultiplos.Size = New System.Drawing.Size(23, 22)
        Me.btnMultiplos.Text = "ToolStripButton1"
        Me.btnMultiplos.ToolTipText = "Multiplos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'lblCentralizador
        '
        Me.lblCentralizador.Name = "lblCentralizador"
        Me.lblCentralizador.Size = New System.Drawing.Size(80, 22)
        Me.lblCentralizador.Text = "Centralizador:"
        '
        'cmbCentralizador
        '
        Me.cmbCentralizador.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCentralizador.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCentralizador.BackColor = System.Drawing.Color.White
        Me.cmbCentralizador.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCentralizador.MaxDropDownItems = 12
        Me.cmbCentralizador.Name = "cmbCentralizador"
        Me.cmbCentralizador.Size = New System.Drawing.Size(340, 25)
        '
        'lblCaixaEntrada
        '
        Me.lblCaixaEntrada.Name = "lblCaixaEntrada"
        Me.lblCaixaEntrada.Size = New System.Drawing.Size(78, 22)
        Me.lblCaixaEntrada.Text = "CaixaEntrada:"
        '
        'cmbCaixaEntrada
        '
        Me.cmbCaixaEntrada.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCaixaEntrada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCaixaEntrada.BackColor = System.Drawing.Color.White
        Me.cmbCaixaEntrada.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.cmbCaixaEntrada.MaxDropDownItems = 12
        Me.cmbCaixaEntrada.Name = "cmbCaixaEntrada"
        Me.cmbCaixaEntrada.Size = New System.Drawing.Size(350, 25)
        '
        'btnPesquisar
        '
        Me.btnPesquisar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPesquisar.Image = My.Resources.Resources.FindHS
        Me.btnPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(23, 22)
        Me.btnPesquisar.Text = "ToolStripButton1"
        Me.btnPesquisar.ToolTipText = "Realizar Pesquisa Por Caixa de Entrada"
        '
        'dtgConsulta
        '
        Me.dtgConsulta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgConsulta.Location = New System.Drawing.Point(7, 37)
        Me.dtgConsulta.Name = "dtgConsulta"
        Me.dtgConsulta.Size = New System.Drawing.Size(1265, 525)
        Me.dtgConsulta.TabIndex = 13
        '
        'GroupBoxOculto
        '
        Me.GroupBoxOculto.Controls.Add(Me.DataGridView1)
        Me.GroupBoxOculto.Location = New System.Drawing.Point(737, 198)
        Me.GroupBoxOculto.Name = "GroupBoxOculto"
        Me.GroupBoxOculto.Size = New System.Drawing.Size(511, 234)
        Me.GroupBoxOculto.TabIndex = 14
        Me.GroupBoxOculto.TabStop = False
        Me.GroupBoxOculto.Text = "Grids Ocultas"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 19)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(499, 209)
        Me.DataGridView1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(597, 570)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Status do Processamento : "
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(740, 569)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(169, 14)
        Me.ProgressBar1.TabIndex = 16
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(922, 568)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(350, 16)
        Me.ProgressBar2.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 568)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Total de Referenciais : "
        '
        'lblTotalRef
        '
        Me.lblTotalRef.AutoSize = True
        Me.lblTotalRef.Location = New System.Drawing.Point(128, 568)
        Me.lblTotalRef.Name = "lblTotalRef"
        Me.lblTotalRef.Size = New System.Drawing.Size(39, 13)
        Me.lblTotalRef.TabIndex = 19
        Me.lblTotalRef.Text = "Label3"
        '
        'MatrizConsultaRefInexistentesUF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1284, 591)
        Me.Controls.Add(Me.lblTotalRef)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBoxOculto)
        Me.Controls.Add(Me.dtgConsulta)
        Me.Controls.Add(Me.ToolStrip2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MatrizConsultaRefInexistentesUF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MatrizConsultaRefInexistentesUF"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.dtgConsulta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxOculto.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtPesquisar As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExportExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtgConsulta As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBoxOculto As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMultiplos As System.Windows.Forms.ToolStripButton
    Friend WithEvents openFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblCentralizador As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbCentralizador As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lblCaixaEntrada As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmbCaixaEntrada As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents btnPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalRef As System.Windows.Forms.Label
End Class
