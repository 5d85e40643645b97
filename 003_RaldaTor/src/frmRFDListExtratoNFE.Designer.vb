<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRFDListExtratoNFE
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRFDListExtratoNFE))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Label111 = New System.Windows.Forms.ToolStripLabel
        Me.cmbGrupoEconomico = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.lblCompetencia = New System.Windows.Forms.ToolStripLabel
        Me.txtAte = New System.Windows.Forms.DateTimePicker
        Me.txtDe = New System.Windows.Forms.DateTimePicker
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ListaCaixasEntrada = New System.Windows.Forms.ListBox
        Me.ListaItensGrupoEconomico = New System.Windows.Forms.ListBox
        Me.btnSelecionar = New System.Windows.Forms.Button
        Me.btnLimpar = New System.Windows.Forms.Button
        Me.btnDeselecionar = New System.Windows.Forms.Button
        Me.opcDataGravacao = New System.Windows.Forms.RadioButton
        Me.opcDataEmissao = New System.Windows.Forms.RadioButton
        Me.gbData = New System.Windows.Forms.GroupBox
        Me.dbRelatorio = New System.Windows.Forms.GroupBox
        Me.opcSintetico = New System.Windows.Forms.RadioButton
        Me.opcAnalítico = New System.Windows.Forms.RadioButton
        Me.ToolStrip1.SuspendLayout()
        Me.gbData.SuspendLayout()
        Me.dbRelatorio.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator4, Me.btnPrint, Me.ToolStripSeparator1, Me.Label111, Me.cmbGrupoEconomico, Me.ToolStripSeparator2, Me.lblCompetencia})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(924, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = CType(resources.GetObject("btnSair.Image"), System.Drawing.Image)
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
        'btnPrint
        '
        Me.btnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrint.Image = My.Resources.Resources.PrintHS
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(23, 22)
        Me.btnPrint.Text = "ToolStripButton1"
        Me.btnPrint.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Label111
        '
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(43, 22)
        Me.Label111.Text = "Grupo:"
        '
        'cmbGrupoEconomico
        '
        Me.cmbGrupoEconomico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrupoEconomico.Name = "cmbGrupoEconomico"
        Me.cmbGrupoEconomico.Size = New System.Drawing.Size(180, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'lblCompetencia
        '
        Me.lblCompetencia.Name = "lblCompetencia"
        Me.lblCompetencia.Size = New System.Drawing.Size(51, 22)
        Me.lblCompetencia.Text = "Período:"
        '
        'txtAte
        '
        Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAte.Location = New System.Drawing.Point(432, 4)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(80, 20)
        Me.txtAte.TabIndex = 59
        Me.txtAte.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtDe
        '
        Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDe.Location = New System.Drawing.Point(349, 4)
        Me.txtDe.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(79, 20)
        Me.txtDe.TabIndex = 58
        Me.txtDe.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "eps_closedHS.png")
        Me.ImageList1.Images.SetKeyName(1, "spacer.gif")
        '
        'ListaCaixasEntrada
        '
        Me.ListaCaixasEntrada.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.ListaCaixasEntrada.FormattingEnabled = True
        Me.ListaCaixasEntrada.ItemHeight = 14
        Me.ListaCaixasEntrada.Location = New System.Drawing.Point(512, 75)
        Me.ListaCaixasEntrada.Name = "ListaCaixasEntrada"
        Me.ListaCaixasEntrada.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListaCaixasEntrada.Size = New System.Drawing.Size(400, 284)
        Me.ListaCaixasEntrada.Sorted = True
        Me.ListaCaixasEntrada.TabIndex = 61
        '
        'ListaItensGrupoEconomico
        '
        Me.ListaItensGrupoEconomico.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.ListaItensGrupoEconomico.FormattingEnabled = True
        Me.ListaItensGrupoEconomico.ItemHeight = 14
        Me.ListaItensGrupoEconomico.Location = New System.Drawing.Point(10, 75)
        Me.ListaItensGrupoEconomico.Name = "ListaItensGrupoEconomico"
        Me.ListaItensGrupoEconomico.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListaItensGrupoEconomico.Size = New System.Drawing.Size(400, 284)
        Me.ListaItensGrupoEconomico.Sorted = True
        Me.ListaItensGrupoEconomico.TabIndex = 60
        '
        'btnSelecionar
        '
        Me.btnSelecionar.Location = New System.Drawing.Point(416, 137)
        Me.btnSelecionar.Name = "btnSelecionar"
        Me.btnSelecionar.Size = New System.Drawing.Size(90, 23)
        Me.btnSelecionar.TabIndex = 62
        Me.btnSelecionar.Text = "Selecionar"
        Me.btnSelecionar.UseVisualStyleBackColor = True
        '
        'btnLimpar
        '
        Me.btnLimpar.Location = New System.Drawing.Point(416, 195)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(90, 23)
        Me.btnLimpar.TabIndex = 63
        Me.btnLimpar.Text = "Limpar Todos"
        Me.btnLimpar.UseVisualStyleBackColor = True
        '
        'btnDeselecionar
        '
        Me.btnDeselecionar.Location = New System.Drawing.Point(416, 166)
        Me.btnDeselecionar.Name = "btnDeselecionar"
        Me.btnDeselecionar.Size = New System.Drawing.Size(90, 23)
        Me.btnDeselecionar.TabIndex = 64
        Me.btnDeselecionar.Text = "Deselecionar"
        Me.btnDeselecionar.UseVisualStyleBackColor = True
        '
        'opcDataGravacao
        '
        Me.opcDataGravacao.AutoSize = True
        Me.opcDataGravacao.Checked = True
        Me.opcDataGravacao.Location = New System.Drawing.Point(6, 19)
        Me.opcDataGravacao.Name = "opcDataGravacao"
        Me.opcDataGravacao.Size = New System.Drawing.Size(72, 17)
        Me.opcDataGravacao.TabIndex = 65
        Me.opcDataGravacao.TabStop = True
        Me.opcDataGravacao.Text = "Gravação"
        Me.opcDataGravacao.UseVisualStyleBackColor = True
        '
        'opcDataEmissao
        '
        Me.opcDataEmissao.AutoSize = True
        Me.opcDataEmissao.Location = New System.Drawing.Point(80, 19)
        Me.opcDataEmissao.Name = "opcDataEmissao"
        Me.opcDataEmissao.Size = New System.Drawing.Size(64, 17)
        Me.opcDataEmissao.TabIndex = 66
        Me.opcDataEmissao.Text = "Emissão"
        Me.opcDataEmissao.UseVisualStyleBackColor = True
        '
        'gbData
        '
        Me.gbData.Controls.Add(Me.opcDataGravacao)
        Me.gbData.Controls.Add(Me.opcDataEmissao)
        Me.gbData.Location = New System.Drawing.Point(525, 5)
        Me.gbData.Name = "gbData"
        Me.gbData.Size = New System.Drawing.Size(150, 48)
        Me.gbData.TabIndex = 67
        Me.gbData.TabStop = False
        Me.gbData.Text = "por Data de :"
        '
        'dbRelatorio
        '
        Me.dbRelatorio.Controls.Add(Me.opcSintetico)
        Me.dbRelatorio.Controls.Add(Me.opcAnalítico)
        Me.dbRelatorio.Location = New System.Drawing.Point(685, 5)
        Me.dbRelatorio.Name = "dbRelatorio"
        Me.dbRelatorio.Size = New System.Drawing.Size(150, 48)
        Me.dbRelatorio.TabIndex = 68
        Me.dbRelatorio.TabStop = False
        Me.dbRelatorio.Text = "Relatório :"
        '
        'opcSintetico
        '
        Me.opcSintetico.AutoSize = True
        Me.opcSintetico.Checked = True
        Me.opcSintetico.Location = New System.Drawing.Point(6, 19)
        Me.opcSintetico.Name = "opcSintetico"
        Me.opcSintetico.Size = New System.Drawing.Size(66, 17)
        Me.opcSintetico.TabIndex = 67
        Me.opcSintetico.TabStop = True
        Me.opcSintetico.Text = "Sintético"
        Me.opcSintetico.UseVisualStyleBackColor = True
        '
        'opcAnalítico
        '
        Me.opcAnalítico.AutoSize = True
        Me.opcAnalítico.Location = New System.Drawing.Point(78, 19)
        Me.opcAnalítico.Name = "opcAnalítico"
        Me.opcAnalítico.Size = New System.Drawing.Size(67, 17)
        Me.opcAnalítico.TabIndex = 68
        Me.opcAnalítico.Text = "Analítico"
        Me.opcAnalítico.UseVisualStyleBackColor = True
        '
        'frmRFDListExtratoNFE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 372)
        Me.ControlBox = False
        Me.Controls.Add(Me.dbRelatorio)
        Me.Controls.Add(Me.gbData)
        Me.Controls.Add(Me.btnDeselecionar)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnSelecionar)
        Me.Controls.Add(Me.ListaCaixasEntrada)
        Me.Controls.Add(Me.ListaItensGrupoEconomico)
        Me.Controls.Add(Me.txtAte)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRFDListExtratoNFE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form1"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.gbData.ResumeLayout(False)
        Me.gbData.PerformLayout()
        Me.dbRelatorio.ResumeLayout(False)
        Me.dbRelatorio.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCompetencia As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label111 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbGrupoEconomico As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents txtAte As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDe As System.Windows.Forms.DateTimePicker
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListaCaixasEntrada As System.Windows.Forms.ListBox
    Friend WithEvents ListaItensGrupoEconomico As System.Windows.Forms.ListBox
    Friend WithEvents btnSelecionar As System.Windows.Forms.Button
    Friend WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents btnDeselecionar As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents opcDataGravacao As System.Windows.Forms.RadioButton
    Friend WithEvents opcDataEmissao As System.Windows.Forms.RadioButton
    Friend WithEvents gbData As System.Windows.Forms.GroupBox
    Friend WithEvents dbRelatorio As System.Windows.Forms.GroupBox
    Friend WithEvents opcSintetico As System.Windows.Forms.RadioButton
    Friend WithEvents opcAnalítico As System.Windows.Forms.RadioButton
End Class
