<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNFEDI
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.lblProduto = New System.Windows.Forms.ToolStripLabel()
        Me.lblDescricao = New System.Windows.Forms.ToolStripLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtnDI = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtdDI = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtUFDesemb = New System.Windows.Forms.TextBox()
        Me.txtxLocDesemb = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtdDesemb = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtcExportador = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtnSeqAdic = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtnAdicao = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtcFabricante = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtvDescDI = New System.Windows.Forms.TextBox()
        Me.DataGridDI = New System.Windows.Forms.DataGridView()
        Me.cmdAdicionar = New System.Windows.Forms.Button()
        Me.cmdRemover = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DataGridDI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSalvar, Me.ToolStripSeparator3, Me.btnSair, Me.lblProduto, Me.lblDescricao})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(752, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton1"
        Me.btnSalvar.ToolTipText = "Salvar as Informações"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.ToolTipText = "Sair Sem Salvar"
        '
        'lblProduto
        '
        Me.lblProduto.Name = "lblProduto"
        Me.lblProduto.Size = New System.Drawing.Size(58, 22)
        Me.lblProduto.Text = "                 "
        '
        'lblDescricao
        '
        Me.lblDescricao.Name = "lblDescricao"
        Me.lblDescricao.Size = New System.Drawing.Size(89, 22)
        Me.lblDescricao.Text = "ToolStripLabel1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtnDI)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(98, 44)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Número da DI"
        '
        'txtnDI
        '
        Me.txtnDI.Location = New System.Drawing.Point(6, 18)
        Me.txtnDI.MaxLength = 10
        Me.txtnDI.Name = "txtnDI"
        Me.txtnDI.Size = New System.Drawing.Size(82, 20)
        Me.txtnDI.TabIndex = 0
        Me.txtnDI.Text = "9999999999"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtdDI)
        Me.GroupBox2.Location = New System.Drawing.Point(116, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(98, 44)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Data da DI"
        '
        'txtdDI
        '
        Me.txtdDI.Location = New System.Drawing.Point(13, 18)
        Me.txtdDI.Mask = "00/00/0000"
        Me.txtdDI.Name = "txtdDI"
        Me.txtdDI.Size = New System.Drawing.Size(79, 20)
        Me.txtdDI.TabIndex = 60
        Me.txtdDI.ValidatingType = GetType(Date)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.txtUFDesemb)
        Me.GroupBox3.Controls.Add(Me.txtxLocDesemb)
        Me.GroupBox3.Location = New System.Drawing.Point(220, 28)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(520, 44)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Local de Desembaraço"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(451, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 13)
        Me.Label20.TabIndex = 71
        Me.Label20.Text = "UF:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUFDesemb
        '
        Me.txtUFDesemb.Location = New System.Drawing.Point(481, 18)
        Me.txtUFDesemb.MaxLength = 2
        Me.txtUFDesemb.Name = "txtUFDesemb"
        Me.txtUFDesemb.Size = New System.Drawing.Size(29, 20)
        Me.txtUFDesemb.TabIndex = 1
        Me.txtUFDesemb.Text = "AA"
        '
        'txtxLocDesemb
        '
        Me.txtxLocDesemb.Location = New System.Drawing.Point(6, 18)
        Me.txtxLocDesemb.MaxLength = 60
        Me.txtxLocDesemb.Name = "txtxLocDesemb"
        Me.txtxLocDesemb.Size = New System.Drawing.Size(423, 20)
        Me.txtxLocDesemb.TabIndex = 0
        Me.txtxLocDesemb.Text = "AAAAAAAAAABBBBBBBBBBCCCCCCCCCDDDDDDDDDFFFFFFFFZ"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtdDesemb)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 78)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(114, 44)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Data Desembaraço"
        '
        'txtdDesemb
        '
        Me.txtdDesemb.Location = New System.Drawing.Point(9, 18)
        Me.txtdDesemb.Mask = "00/00/0000"
        Me.txtdDesemb.Name = "txtdDesemb"
        Me.txtdDesemb.Size = New System.Drawing.Size(79, 20)
        Me.txtdDesemb.TabIndex = 61
        Me.txtdDesemb.ValidatingType = GetType(Date)
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtcExportador)
        Me.GroupBox5.Location = New System.Drawing.Point(133, 78)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(183, 44)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Código Exportador"
        '
        'txtcExportador
        '
        Me.txtcExportador.Location = New System.Drawing.Point(6, 18)
        Me.txtcExportador.MaxLength = 25
        Me.txtcExportador.Name = "txtcExportador"
        Me.txtcExportador.Size = New System.Drawing.Size(167, 20)
        Me.txtcExportador.TabIndex = 0
        Me.txtcExportador.Text = "999999999900000000012345"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.txtnSeqAdic)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.txtnAdicao)
        Me.GroupBox6.Location = New System.Drawing.Point(322, 78)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(229, 44)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Adição"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(118, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "Seqüencia:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtnSeqAdic
        '
        Me.txtnSeqAdic.Location = New System.Drawing.Point(185, 18)
        Me.txtnSeqAdic.MaxLength = 3
        Me.txtnSeqAdic.Name = "txtnSeqAdic"
        Me.txtnSeqAdic.Size = New System.Drawing.Size(30, 20)
        Me.txtnSeqAdic.TabIndex = 73
        Me.txtnSeqAdic.Text = "999"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "Número:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtnAdicao
        '
        Me.txtnAdicao.Location = New System.Drawing.Point(59, 18)
        Me.txtnAdicao.MaxLength = 3
        Me.txtnAdicao.Name = "txtnAdicao"
        Me.txtnAdicao.Size = New System.Drawing.Size(30, 20)
        Me.txtnAdicao.TabIndex = 0
        Me.txtnAdicao.Text = "999"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtcFabricante)
        Me.GroupBox7.Location = New System.Drawing.Point(557, 78)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(183, 44)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Código Fabricante"
        '
        'txtcFabricante
        '
        Me.txtcFabricante.Location = New System.Drawing.Point(6, 18)
        Me.txtcFabricante.MaxLength = 25
        Me.txtcFabricante.Name = "txtcFabricante"
        Me.txtcFabricante.Size = New System.Drawing.Size(167, 20)
        Me.txtcFabricante.TabIndex = 0
        Me.txtcFabricante.Text = "999999999900000000012345"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtvDescDI)
        Me.GroupBox8.Location = New System.Drawing.Point(12, 128)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(159, 44)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Valor Desc. Item Adic."
        '
        'txtvDescDI
        '
        Me.txtvDescDI.Location = New System.Drawing.Point(6, 18)
        Me.txtvDescDI.MaxLength = 12
        Me.txtvDescDI.Name = "txtvDescDI"
        Me.txtvDescDI.Size = New System.Drawing.Size(147, 20)
        Me.txtvDescDI.TabIndex = 0
        '
        'DataGridDI
        '
        Me.DataGridDI.AllowUserToAddRows = False
        Me.DataGridDI.AllowUserToDeleteRows = False
        Me.DataGridDI.AllowUserToOrderColumns = True
        Me.DataGridDI.AllowUserToResizeColumns = False
        Me.DataGridDI.AllowUserToResizeRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridDI.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridDI.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridDI.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridDI.Location = New System.Drawing.Point(12, 187)
        Me.DataGridDI.Name = "DataGridDI"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridDI.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridDI.Size = New System.Drawing.Size(728, 158)
        Me.DataGridDI.TabIndex = 139
        '
        'cmdAdicionar
        '
        Me.cmdAdicionar.Location = New System.Drawing.Point(194, 139)
        Me.cmdAdicionar.Name = "cmdAdicionar"
        Me.cmdAdicionar.Size = New System.Drawing.Size(112, 27)
        Me.cmdAdicionar.TabIndex = 140
        Me.cmdAdicionar.Text = "Adicionar"
        Me.cmdAdicionar.UseVisualStyleBackColor = True
        '
        'cmdRemover
        '
        Me.cmdRemover.Location = New System.Drawing.Point(322, 139)
        Me.cmdRemover.Name = "cmdRemover"
        Me.cmdRemover.Size = New System.Drawing.Size(112, 27)
        Me.cmdRemover.TabIndex = 141
        Me.cmdRemover.Text = "Remover"
        Me.cmdRemover.UseVisualStyleBackColor = True
        '
        'frmNFEDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 357)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdRemover)
        Me.Controls.Add(Me.cmdAdicionar)
        Me.Controls.Add(Me.DataGridDI)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmNFEDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(NFEDI) - Informar Dados da DI do Produto"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.DataGridDI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblProduto As System.Windows.Forms.ToolStripLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtnDI As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtxLocDesemb As System.Windows.Forms.TextBox
    Friend WithEvents txtUFDesemb As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtcExportador As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtnAdicao As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtnSeqAdic As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtcFabricante As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtvDescDI As System.Windows.Forms.TextBox
    Friend WithEvents DataGridDI As System.Windows.Forms.DataGridView
    Friend WithEvents cmdAdicionar As System.Windows.Forms.Button
    Friend WithEvents cmdRemover As System.Windows.Forms.Button
    Friend WithEvents lblDescricao As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtdDI As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtdDesemb As System.Windows.Forms.MaskedTextBox
End Class
