<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTORROREXConsultaColecao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTORROREXConsultaColecao))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnConsultar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.cmbFiltroOrigem = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.cmbFiltroNecessitaRevisao = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.Label111 = New System.Windows.Forms.ToolStripLabel
        Me.cmbFiltroDetalhes = New System.Windows.Forms.ToolStripComboBox
        Me.txtOpcoes = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExportExcel = New System.Windows.Forms.ToolStripButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.chkSomenteSemReferenciais = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtDeAtribuicao = New System.Windows.Forms.DateTimePicker
        Me.txtAteAtribuicao = New System.Windows.Forms.DateTimePicker
        Me.chkRestringirDataAtribuicao = New System.Windows.Forms.CheckBox
        Me.pnlRestringirAtribuicao = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.optNao = New System.Windows.Forms.RadioButton
        Me.optSim = New System.Windows.Forms.RadioButton
        Me.pnlRestringirRevisado = New System.Windows.Forms.Panel
        Me.txtDeRevisado = New System.Windows.Forms.DateTimePicker
        Me.txtAteRevisado = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkRestringirDataRevisao = New System.Windows.Forms.CheckBox
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRestringirAtribuicao.SuspendLayout()
        Me.pnlRestringirRevisado.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator4, Me.btnConsultar, Me.ToolStripSeparator1, Me.ToolStripLabel3, Me.cmbFiltroOrigem, Me.ToolStripSeparator2, Me.ToolStripLabel2, Me.cmbFiltroNecessitaRevisao, Me.ToolStripSeparator3, Me.Label111, Me.cmbFiltroDetalhes, Me.txtOpcoes, Me.ToolStripSeparator8, Me.btnExportExcel})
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
        Me.ToolStripLabel2.Size = New System.Drawing.Size(106, 22)
        Me.ToolStripLabel2.Text = "Necessita Revisão :"
        '
        'cmbFiltroNecessitaRevisao
        '
        Me.cmbFiltroNecessitaRevisao.AutoSize = False
        Me.cmbFiltroNecessitaRevisao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroNecessitaRevisao.Name = "cmbFiltroNecessitaRevisao"
        Me.cmbFiltroNecessitaRevisao.Size = New System.Drawing.Size(60, 23)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'Label111
        '
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(53, 22)
        Me.Label111.Text = "Opções :"
        '
        'cmbFiltroDetalhes
        '
        Me.cmbFiltroDetalhes.AutoSize = False
        Me.cmbFiltroDetalhes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroDetalhes.Name = "cmbFiltroDetalhes"
        Me.cmbFiltroDetalhes.Size = New System.Drawing.Size(165, 23)
        '
        'txtOpcoes
        '
        Me.txtOpcoes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOpcoes.Name = "txtOpcoes"
        Me.txtOpcoes.Size = New System.Drawing.Size(300, 25)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'btnExportExcel
        '
        Me.btnExportExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcel.Image = CType(resources.GetObject("btnExportExcel.Image"), System.Drawing.Image)
        Me.btnExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcel.Text = "Exportar"
        Me.btnExportExcel.ToolTipText = "Exportar do Excel"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(9, 69)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1256, 591)
        Me.DataGridView1.TabIndex = 6
        '
        'chkSomenteSemReferenciais
        '
        Me.chkSomenteSemReferenciais.AutoSize = True
        Me.chkSomenteSemReferenciais.Location = New System.Drawing.Point(1059, 9)
        Me.chkSomenteSemReferenciais.Name = "chkSomenteSemReferenciais"
        Me.chkSomenteSemReferenciais.Size = New System.Drawing.Size(203, 17)
        Me.chkSomenteSemReferenciais.TabIndex = 14
        Me.chkSomenteSemReferenciais.Text = "Somente Sem Referenciais Atribuidos"
        Me.chkSomenteSemReferenciais.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(109, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 13)
        Me.Label10.TabIndex = 149
        Me.Label10.Text = "ATÉ"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDeAtribuicao
        '
        Me.txtDeAtribuicao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDeAtribuicao.Location = New System.Drawing.Point(3, 4)
        Me.txtDeAtribuicao.Name = "txtDeAtribuicao"
        Me.txtDeAtribuicao.Size = New System.Drawing.Size(100, 20)
        Me.txtDeAtribuicao.TabIndex = 151
        '
        'txtAteAtribuicao
        '
        Me.txtAteAtribuicao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAteAtribuicao.Location = New System.Drawing.Point(143, 4)
        Me.txtAteAtribuicao.Name = "txtAteAtribuicao"
        Me.txtAteAtribuicao.Size = New System.Drawing.Size(100, 20)
        Me.txtAteAtribuicao.TabIndex = 152
        '
        'chkRestringirDataAtribuicao
        '
        Me.chkRestringirDataAtribuicao.AutoSize = True
        Me.chkRestringirDataAtribuicao.Location = New System.Drawing.Point(112, 38)
        Me.chkRestringirDataAtribuicao.Name = "chkRestringirDataAtribuicao"
        Me.chkRestringirDataAtribuicao.Size = New System.Drawing.Size(164, 17)
        Me.chkRestringirDataAtribuicao.TabIndex = 153
        Me.chkRestringirDataAtribuicao.Text = "Restringir Data de Atribuição:"
        Me.chkRestringirDataAtribuicao.UseVisualStyleBackColor = True
        '
        'pnlRestringirAtribuicao
        '
        Me.pnlRestringirAtribuicao.Controls.Add(Me.Label2)
        Me.pnlRestringirAtribuicao.Controls.Add(Me.optNao)
        Me.pnlRestringirAtribuicao.Controls.Add(Me.optSim)
        Me.pnlRestringirAtribuicao.Controls.Add(Me.txtDeAtribuicao)
        Me.pnlRestringirAtribuicao.Controls.Add(Me.txtAteAtribuicao)
        Me.pnlRestringirAtribuicao.Controls.Add(Me.Label10)
        Me.pnlRestringirAtribuicao.Location = New System.Drawing.Point(279, 32)
        Me.pnlRestringirAtribuicao.Name = "pnlRestringirAtribuicao"
        Me.pnlRestringirAtribuicao.Size = New System.Drawing.Size(450, 24)
        Me.pnlRestringirAtribuicao.TabIndex = 155
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(257, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 158
        Me.Label2.Text = "Nunca Revisados:"
        '
        'optNao
        '
        Me.optNao.AutoSize = True
        Me.optNao.Location = New System.Drawing.Point(402, 5)
        Me.optNao.Name = "optNao"
        Me.optNao.Size = New System.Drawing.Size(45, 17)
        Me.optNao.TabIndex = 154
        Me.optNao.Text = "Não"
        Me.optNao.UseVisualStyleBackColor = True
        '
        'optSim
        '
        Me.optSim.AutoSize = True
        Me.optSim.Checked = True
        Me.optSim.Location = New System.Drawing.Point(358, 5)
        Me.optSim.Name = "optSim"
        Me.optSim.Size = New System.Drawing.Size(42, 17)
        Me.optSim.TabIndex = 153
        Me.optSim.TabStop = True
        Me.optSim.Text = "Sim"
        Me.optSim.UseVisualStyleBackColor = True
        '
        'pnlRestringirRevisado
        '
        Me.pnlRestringirRevisado.Controls.Add(Me.txtDeRevisado)
        Me.pnlRestringirRevisado.Controls.Add(Me.txtAteRevisado)
        Me.pnlRestringirRevisado.Controls.Add(Me.Label1)
        Me.pnlRestringirRevisado.Location = New System.Drawing.Point(975, 32)
        Me.pnlRestringirRevisado.Name = "pnlRestringirRevisado"
        Me.pnlRestringirRevisado.Size = New System.Drawing.Size(261, 24)
        Me.pnlRestringirRevisado.TabIndex = 157
        '
        'txtDeRevisado
        '
        Me.txtDeRevisado.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDeRevisado.Location = New System.Drawing.Point(3, 4)
        Me.txtDeRevisado.Name = "txtDeRevisado"
        Me.txtDeRevisado.Size = New System.Drawing.Size(100, 20)
        Me.txtDeRevisado.TabIndex = 151
        '
        'txtAteRevisado
        '
        Me.txtAteRevisado.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAteRevisado.Location = New System.Drawing.Point(143, 4)
        Me.txtAteRevisado.Name = "txtAteRevisado"
        Me.txtAteRevisado.Size = New System.Drawing.Size(100, 20)
        Me.txtAteRevisado.TabIndex = 152
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(109, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 149
        Me.Label1.Text = "ATÉ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkRestringirDataRevisao
        '
        Me.chkRestringirDataRevisao.AutoSize = True
        Me.chkRestringirDataRevisao.Location = New System.Drawing.Point(825, 38)
        Me.chkRestringirDataRevisao.Name = "chkRestringirDataRevisao"
        Me.chkRestringirDataRevisao.Size = New System.Drawing.Size(144, 17)
        Me.chkRestringirDataRevisao.TabIndex = 156
        Me.chkRestringirDataRevisao.Text = "Restringir Data Revisado"
        Me.chkRestringirDataRevisao.UseVisualStyleBackColor = True
        '
        'frmTORROREXConsultaColecao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1274, 672)
        Me.Controls.Add(Me.pnlRestringirRevisado)
        Me.Controls.Add(Me.chkRestringirDataRevisao)
        Me.Controls.Add(Me.pnlRestringirAtribuicao)
        Me.Controls.Add(Me.chkRestringirDataAtribuicao)
        Me.Controls.Add(Me.chkSomenteSemReferenciais)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTORROREXConsultaColecao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TelriLor - Consulta Geral da Coleção"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRestringirAtribuicao.ResumeLayout(False)
        Me.pnlRestringirAtribuicao.PerformLayout()
        Me.pnlRestringirRevisado.ResumeLayout(False)
        Me.pnlRestringirRevisado.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnConsultar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label111 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbFiltroDetalhes As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbFiltroOrigem As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtOpcoes As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmbFiltroNecessitaRevisao As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents chkSomenteSemReferenciais As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDeAtribuicao As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtAteAtribuicao As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkRestringirDataAtribuicao As System.Windows.Forms.CheckBox
    Friend WithEvents pnlRestringirAtribuicao As System.Windows.Forms.Panel
    Friend WithEvents pnlRestringirRevisado As System.Windows.Forms.Panel
    Friend WithEvents txtDeRevisado As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtAteRevisado As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkRestringirDataRevisao As System.Windows.Forms.CheckBox
    Friend WithEvents optNao As System.Windows.Forms.RadioButton
    Friend WithEvents optSim As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnExportExcel As System.Windows.Forms.ToolStripButton
End Class
