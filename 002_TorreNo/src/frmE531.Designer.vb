<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmE531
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
        Me.tsE531 = New System.Windows.Forms.ToolStrip()
        Me.btnE531Novo = New System.Windows.Forms.ToolStripButton()
        Me.btnE531Salvar = New System.Windows.Forms.ToolStripButton()
        Me.btnE531Excluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnE531Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.gpE531 = New System.Windows.Forms.GroupBox()
        Me.lblCHV_DOCe = New System.Windows.Forms.Label()
        Me.txtE531CHV_DOC = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbIND_OPER = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtE531NUM_ITEM = New System.Windows.Forms.TextBox()
        Me.cmbE531Modelo = New System.Windows.Forms.ComboBox()
        Me.txtE531Sub = New System.Windows.Forms.TextBox()
        Me.txtE531Serie = New System.Windows.Forms.TextBox()
        Me.txtE531Participante = New System.Windows.Forms.TextBox()
        Me.txtE531VlrAjuste = New System.Windows.Forms.TextBox()
        Me.txtE531Item = New System.Windows.Forms.TextBox()
        Me.dtpE531DtDoc = New System.Windows.Forms.DateTimePicker()
        Me.txtE531NroDoc = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dtgE531 = New System.Windows.Forms.DataGridView()
        Me.tsE531.SuspendLayout()
        Me.gpE531.SuspendLayout()
        CType(Me.dtgE531, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsE531
        '
        Me.tsE531.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnE531Novo, Me.btnE531Salvar, Me.btnE531Excluir, Me.ToolStripSeparator7, Me.btnE531Refresh, Me.ToolStripSeparator8})
        Me.tsE531.Location = New System.Drawing.Point(0, 0)
        Me.tsE531.Name = "tsE531"
        Me.tsE531.Size = New System.Drawing.Size(608, 25)
        Me.tsE531.TabIndex = 103
        '
        'btnE531Novo
        '
        Me.btnE531Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE531Novo.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnE531Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE531Novo.Name = "btnE531Novo"
        Me.btnE531Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnE531Novo.Text = "ToolStripButton1"
        Me.btnE531Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnE531Salvar
        '
        Me.btnE531Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE531Salvar.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnE531Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE531Salvar.Name = "btnE531Salvar"
        Me.btnE531Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnE531Salvar.Text = "ToolStripButton2"
        Me.btnE531Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnE531Excluir
        '
        Me.btnE531Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE531Excluir.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnE531Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE531Excluir.Name = "btnE531Excluir"
        Me.btnE531Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnE531Excluir.Text = "ToolStripButton3"
        Me.btnE531Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnE531Refresh
        '
        Me.btnE531Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnE531Refresh.Image = Global.TorreNo.My.Resources.Resources.RefreshDocViewHS
        Me.btnE531Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnE531Refresh.Name = "btnE531Refresh"
        Me.btnE531Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnE531Refresh.Text = "ToolStripButton1"
        Me.btnE531Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'gpE531
        '
        Me.gpE531.Controls.Add(Me.lblCHV_DOCe)
        Me.gpE531.Controls.Add(Me.txtE531CHV_DOC)
        Me.gpE531.Controls.Add(Me.Label32)
        Me.gpE531.Controls.Add(Me.cmbIND_OPER)
        Me.gpE531.Controls.Add(Me.Label1)
        Me.gpE531.Controls.Add(Me.txtE531NUM_ITEM)
        Me.gpE531.Controls.Add(Me.cmbE531Modelo)
        Me.gpE531.Controls.Add(Me.txtE531Sub)
        Me.gpE531.Controls.Add(Me.txtE531Serie)
        Me.gpE531.Controls.Add(Me.txtE531Participante)
        Me.gpE531.Controls.Add(Me.txtE531VlrAjuste)
        Me.gpE531.Controls.Add(Me.txtE531Item)
        Me.gpE531.Controls.Add(Me.dtpE531DtDoc)
        Me.gpE531.Controls.Add(Me.txtE531NroDoc)
        Me.gpE531.Controls.Add(Me.Label18)
        Me.gpE531.Controls.Add(Me.Label17)
        Me.gpE531.Controls.Add(Me.Label16)
        Me.gpE531.Controls.Add(Me.Label15)
        Me.gpE531.Controls.Add(Me.Label11)
        Me.gpE531.Controls.Add(Me.Label12)
        Me.gpE531.Controls.Add(Me.Label13)
        Me.gpE531.Controls.Add(Me.Label14)
        Me.gpE531.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpE531.Location = New System.Drawing.Point(13, 134)
        Me.gpE531.Name = "gpE531"
        Me.gpE531.Size = New System.Drawing.Size(590, 210)
        Me.gpE531.TabIndex = 102
        Me.gpE531.TabStop = False
        Me.gpE531.Text = "Identificação dos documentos fiscais"
        '
        'lblCHV_DOCe
        '
        Me.lblCHV_DOCe.AutoSize = True
        Me.lblCHV_DOCe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCHV_DOCe.Location = New System.Drawing.Point(49, 176)
        Me.lblCHV_DOCe.Name = "lblCHV_DOCe"
        Me.lblCHV_DOCe.Size = New System.Drawing.Size(70, 13)
        Me.lblCHV_DOCe.TabIndex = 108
        Me.lblCHV_DOCe.Text = "Chave DOC :"
        Me.lblCHV_DOCe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtE531CHV_DOC
        '
        Me.txtE531CHV_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE531CHV_DOC.Location = New System.Drawing.Point(125, 176)
        Me.txtE531CHV_DOC.MaxLength = 44
        Me.txtE531CHV_DOC.Name = "txtE531CHV_DOC"
        Me.txtE531CHV_DOC.Size = New System.Drawing.Size(455, 20)
        Me.txtE531CHV_DOC.TabIndex = 107
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(440, 72)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(34, 13)
        Me.Label32.TabIndex = 104
        Me.Label32.Text = "Tipo :"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIND_OPER
        '
        Me.cmbIND_OPER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_OPER.FormattingEnabled = True
        Me.cmbIND_OPER.Items.AddRange(New Object() {"Entrada", "Saída"})
        Me.cmbIND_OPER.Location = New System.Drawing.Point(480, 72)
        Me.cmbIND_OPER.Name = "cmbIND_OPER"
        Me.cmbIND_OPER.Size = New System.Drawing.Size(100, 21)
        Me.cmbIND_OPER.TabIndex = 103
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(31, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "Número do Item :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtE531NUM_ITEM
        '
        Me.txtE531NUM_ITEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE531NUM_ITEM.Location = New System.Drawing.Point(125, 150)
        Me.txtE531NUM_ITEM.MaxLength = 2
        Me.txtE531NUM_ITEM.Name = "txtE531NUM_ITEM"
        Me.txtE531NUM_ITEM.Size = New System.Drawing.Size(40, 20)
        Me.txtE531NUM_ITEM.TabIndex = 109
        '
        'cmbE531Modelo
        '
        Me.cmbE531Modelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbE531Modelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbE531Modelo.FormattingEnabled = True
        Me.cmbE531Modelo.Location = New System.Drawing.Point(125, 45)
        Me.cmbE531Modelo.Name = "cmbE531Modelo"
        Me.cmbE531Modelo.Size = New System.Drawing.Size(455, 21)
        Me.cmbE531Modelo.TabIndex = 2
        '
        'txtE531Sub
        '
        Me.txtE531Sub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE531Sub.Location = New System.Drawing.Point(480, 99)
        Me.txtE531Sub.MaxLength = 3
        Me.txtE531Sub.Name = "txtE531Sub"
        Me.txtE531Sub.Size = New System.Drawing.Size(100, 20)
        Me.txtE531Sub.TabIndex = 4
        '
        'txtE531Serie
        '
        Me.txtE531Serie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE531Serie.Location = New System.Drawing.Point(125, 72)
        Me.txtE531Serie.MaxLength = 4
        Me.txtE531Serie.Name = "txtE531Serie"
        Me.txtE531Serie.Size = New System.Drawing.Size(100, 20)
        Me.txtE531Serie.TabIndex = 3
        '
        'txtE531Participante
        '
        Me.txtE531Participante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE531Participante.Location = New System.Drawing.Point(125, 20)
        Me.txtE531Participante.MaxLength = 60
        Me.txtE531Participante.Name = "txtE531Participante"
        Me.txtE531Participante.Size = New System.Drawing.Size(455, 20)
        Me.txtE531Participante.TabIndex = 1
        '
        'txtE531VlrAjuste
        '
        Me.txtE531VlrAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE531VlrAjuste.Location = New System.Drawing.Point(480, 151)
        Me.txtE531VlrAjuste.MaxLength = 15
        Me.txtE531VlrAjuste.Name = "txtE531VlrAjuste"
        Me.txtE531VlrAjuste.Size = New System.Drawing.Size(100, 20)
        Me.txtE531VlrAjuste.TabIndex = 110
        '
        'txtE531Item
        '
        Me.txtE531Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE531Item.Location = New System.Drawing.Point(125, 124)
        Me.txtE531Item.MaxLength = 60
        Me.txtE531Item.Name = "txtE531Item"
        Me.txtE531Item.Size = New System.Drawing.Size(100, 20)
        Me.txtE531Item.TabIndex = 108
        '
        'dtpE531DtDoc
        '
        Me.dtpE531DtDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpE531DtDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpE531DtDoc.Location = New System.Drawing.Point(480, 125)
        Me.dtpE531DtDoc.Name = "dtpE531DtDoc"
        Me.dtpE531DtDoc.Size = New System.Drawing.Size(100, 20)
        Me.dtpE531DtDoc.TabIndex = 6
        Me.dtpE531DtDoc.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtE531NroDoc
        '
        Me.txtE531NroDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE531NroDoc.Location = New System.Drawing.Point(125, 98)
        Me.txtE531NroDoc.MaxLength = 10
        Me.txtE531NroDoc.Name = "txtE531NroDoc"
        Me.txtE531NroDoc.Size = New System.Drawing.Size(100, 20)
        Me.txtE531NroDoc.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(390, 151)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(84, 13)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = "Valor do Ajuste :"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(35, 124)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 13)
        Me.Label17.TabIndex = 99
        Me.Label17.Text = "Código do Item :"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(415, 125)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 13)
        Me.Label16.TabIndex = 98
        Me.Label16.Text = "Data Doc :"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(71, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 13)
        Me.Label15.TabIndex = 97
        Me.Label15.Text = "Nº Doc :"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(442, 99)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "Sub :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(25, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Cod. Participante :"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(71, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Modelo :"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(82, 75)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Série :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgE531
        '
        Me.dtgE531.AllowUserToAddRows = False
        Me.dtgE531.AllowUserToDeleteRows = False
        Me.dtgE531.AllowUserToOrderColumns = True
        Me.dtgE531.AllowUserToResizeColumns = False
        Me.dtgE531.AllowUserToResizeRows = False
        Me.dtgE531.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgE531.Location = New System.Drawing.Point(12, 28)
        Me.dtgE531.Name = "dtgE531"
        Me.dtgE531.Size = New System.Drawing.Size(590, 100)
        Me.dtgE531.TabIndex = 101
        '
        'frmE531
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 349)
        Me.Controls.Add(Me.tsE531)
        Me.Controls.Add(Me.gpE531)
        Me.Controls.Add(Me.dtgE531)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(624, 387)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(624, 387)
        Me.Name = "frmE531"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E531"
        Me.tsE531.ResumeLayout(False)
        Me.tsE531.PerformLayout()
        Me.gpE531.ResumeLayout(False)
        Me.gpE531.PerformLayout()
        CType(Me.dtgE531, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsE531 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnE531Novo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnE531Salvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnE531Excluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnE531Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents gpE531 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCHV_DOCe As System.Windows.Forms.Label
    Friend WithEvents txtE531CHV_DOC As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmbIND_OPER As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtE531NUM_ITEM As System.Windows.Forms.TextBox
    Friend WithEvents cmbE531Modelo As System.Windows.Forms.ComboBox
    Friend WithEvents txtE531Sub As System.Windows.Forms.TextBox
    Friend WithEvents txtE531Serie As System.Windows.Forms.TextBox
    Friend WithEvents txtE531Participante As System.Windows.Forms.TextBox
    Friend WithEvents txtE531VlrAjuste As System.Windows.Forms.TextBox
    Friend WithEvents txtE531Item As System.Windows.Forms.TextBox
    Friend WithEvents dtpE531DtDoc As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtE531NroDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dtgE531 As System.Windows.Forms.DataGridView
End Class
