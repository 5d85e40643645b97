<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmR1600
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnConteudo = New System.Windows.Forms.ToolStripSplitButton
        Me.btnImprimir = New System.Windows.Forms.ToolStripMenuItem
        Me.btnExportar = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.panTotais = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTOTAL = New System.Windows.Forms.TextBox
        Me.txtTOT_DEBITO = New System.Windows.Forms.TextBox
        Me.txtTOT_CREDITO = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTotais.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator3, Me.btnNovo, Me.btnSalvar, Me.btnExcluir, Me.ToolStripSeparator2, Me.btnRefresh, Me.ToolStripSeparator6, Me.btnConteudo, Me.ToolStripLabel1, Me.ToolStripTextBox1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1098, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovo
        '
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovo.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnNovo.Text = "ToolStripButton1"
        Me.btnNovo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton2"
        Me.btnSalvar.ToolTipText = "Salvar o Registro"
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "ToolStripButton3"
        Me.btnExcluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnConteudo
        '
        Me.btnConteudo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConteudo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImprimir, Me.btnExportar})
        Me.btnConteudo.Image = My.Resources.Resources.CopyHS
        Me.btnConteudo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConteudo.Name = "btnConteudo"
        Me.btnConteudo.Size = New System.Drawing.Size(32, 22)
        Me.btnConteudo.Text = "ToolStripSplitButton1"
        '
        'btnImprimir
        '
        Me.btnImprimir.Image = My.Resources.Resources.PrintHS
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(504, 22)
        Me.btnImprimir.Text = "1 - Relatório de Operações com Cartões de Credito e Debito - Tela x XML ( R1600 )"
        '
        'btnExportar
        '
        Me.btnExportar.Image = My.Resources.Resources.excel
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(504, 22)
        Me.btnExportar.Text = "Exportar Conteúdo da Grid para Excel"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripLabel1.Text = "Competencia :"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(70, 25)
        Me.ToolStripTextBox1.Visible = False
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.AllowUserToOrderColumns = True
        Me.dtg.AllowUserToResizeColumns = False
        Me.dtg.AllowUserToResizeRows = False
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg.Location = New System.Drawing.Point(0, 31)
        Me.dtg.Name = "dtg"
        Me.dtg.Size = New System.Drawing.Size(1098, 480)
        Me.dtg.TabIndex = 3
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(257, 5)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 130
        Me.dtpCompetencia.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(690, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = "SOMA"
        '
        'panTotais
        '
        Me.panTotais.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panTotais.Controls.Add(Me.Label2)
        Me.panTotais.Controls.Add(Me.txtTOTAL)
        Me.panTotais.Controls.Add(Me.txtTOT_DEBITO)
        Me.panTotais.Controls.Add(Me.txtTOT_CREDITO)
        Me.panTotais.Controls.Add(Me.Label1)
        Me.panTotais.Location = New System.Drawing.Point(0, 517)
        Me.panTotais.Name = "panTotais"
        Me.panTotais.Size = New System.Drawing.Size(1098, 30)
        Me.panTotais.TabIndex = 135
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(896, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 138
        Me.Label2.Text = "TOTAL"
        '
        'txtTOTAL
        '
        Me.txtTOTAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTOTAL.Location = New System.Drawing.Point(942, 5)
        Me.txtTOTAL.Name = "txtTOTAL"
        Me.txtTOTAL.ReadOnly = True
        Me.txtTOTAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTOTAL.Size = New System.Drawing.Size(75, 20)
        Me.txtTOTAL.TabIndex = 137
        Me.txtTOTAL.Text = "0,00"
        '
        'txtTOT_DEBITO
        '
        Me.txtTOT_DEBITO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTOT_DEBITO.Location = New System.Drawing.Point(811, 5)
        Me.txtTOT_DEBITO.Name = "txtTOT_DEBITO"
        Me.txtTOT_DEBITO.ReadOnly = True
        Me.txtTOT_DEBITO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTOT_DEBITO.Size = New System.Drawing.Size(75, 20)
        Me.txtTOT_DEBITO.TabIndex = 136
        Me.txtTOT_DEBITO.Text = "0,00"
        '
        'txtTOT_CREDITO
        '
        Me.txtTOT_CREDITO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTOT_CREDITO.Location = New System.Drawing.Point(735, 5)
        Me.txtTOT_CREDITO.Name = "txtTOT_CREDITO"
        Me.txtTOT_CREDITO.ReadOnly = True
        Me.txtTOT_CREDITO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTOT_CREDITO.Size = New System.Drawing.Size(75, 20)
        Me.txtTOT_CREDITO.TabIndex = 135
        Me.txtTOT_CREDITO.Text = "0,00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(395, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(491, 13)
        Me.Label3.TabIndex = 136
        Me.Label3.Text = "Registro Válido até 31/12/2021 conforme Guía Prático EFD ICMS/IPI (Versão 3.0.8)." & _
            ""
        '
        'frmR1600
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1098, 552)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.panTotais)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmR1600"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Totais Operações com Cartões de Crédito/Débito (R1600)"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTotais.ResumeLayout(False)
        Me.panTotais.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panTotais As System.Windows.Forms.Panel
    Friend WithEvents txtTOT_DEBITO As System.Windows.Forms.TextBox
    Friend WithEvents txtTOT_CREDITO As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTOTAL As System.Windows.Forms.TextBox
    Friend WithEvents btnConteudo As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExportar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
