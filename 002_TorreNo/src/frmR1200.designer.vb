<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmR1200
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.tsE = New System.Windows.Forms.ToolStrip
        Me.btnR1200Sair = New System.Windows.Forms.ToolStripButton
        Me.tpR1200 = New System.Windows.Forms.TabPage
        Me.tcR1200_Filho = New System.Windows.Forms.TabControl
        Me.tpR1210 = New System.Windows.Forms.TabPage
        Me.gpR1210 = New System.Windows.Forms.GroupBox
        Me.txt1210CHV_DOCe = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt1210VL_CRED_UTIL = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbR1210TIPO_UTIL = New System.Windows.Forms.ComboBox
        Me.txt1210NR_DOC = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.tsR1210 = New System.Windows.Forms.ToolStrip
        Me.btnR1210Novo = New System.Windows.Forms.ToolStripButton
        Me.btnR1210Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnR1210Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnR1210Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.dtgR1210 = New System.Windows.Forms.DataGridView
        Me.gpR1200 = New System.Windows.Forms.GroupBox
        Me.txt1200SLD_CRED_FIM = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt1200CRED_UTIL = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt1200CRED_RECEB = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt1200CRED_APR = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbR1200CodigoAjuste = New System.Windows.Forms.ComboBox
        Me.txt1200SLD_CRED = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtgR1200 = New System.Windows.Forms.DataGridView
        Me.tsR1200 = New System.Windows.Forms.ToolStrip
        Me.btnR1200Novo = New System.Windows.Forms.ToolStripButton
        Me.btnR1200Salvar = New System.Windows.Forms.ToolStripButton
        Me.btnR1200Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnR1200Refresh = New System.Windows.Forms.ToolStripButton
        Me.tcR1200_Papis = New System.Windows.Forms.TabControl
        Me.tsE.SuspendLayout()
        Me.tpR1200.SuspendLayout()
        Me.tcR1200_Filho.SuspendLayout()
        Me.tpR1210.SuspendLayout()
        Me.gpR1210.SuspendLayout()
        Me.tsR1210.SuspendLayout()
        CType(Me.dtgR1210, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpR1200.SuspendLayout()
        CType(Me.dtgR1200, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsR1200.SuspendLayout()
        Me.tcR1200_Papis.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(125, 2)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 1
        Me.dtpCompetencia.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripLabel1.Text = "Competência :"
        '
        'tsE
        '
        Me.tsE.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnR1200Sair, Me.ToolStripSeparator13, Me.ToolStripLabel1})
        Me.tsE.Location = New System.Drawing.Point(0, 0)
        Me.tsE.Name = "tsE"
        Me.tsE.Size = New System.Drawing.Size(649, 25)
        Me.tsE.TabIndex = 2
        '
        'btnR1200Sair
        '
        Me.btnR1200Sair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnR1200Sair.Image = Global.TorreNo.My.Resources.Resources.sair
        Me.btnR1200Sair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnR1200Sair.Name = "btnR1200Sair"
        Me.btnR1200Sair.Size = New System.Drawing.Size(23, 22)
        Me.btnR1200Sair.Text = "ToolStripButton4"
        Me.btnR1200Sair.ToolTipText = "Sair Fechando a Tela"
        '
        'tpR1200
        '
        Me.tpR1200.Controls.Add(Me.tcR1200_Filho)
        Me.tpR1200.Controls.Add(Me.gpR1200)
        Me.tpR1200.Controls.Add(Me.dtgR1200)
        Me.tpR1200.Controls.Add(Me.tsR1200)
        Me.tpR1200.Location = New System.Drawing.Point(4, 22)
        Me.tpR1200.Name = "tpR1200"
        Me.tpR1200.Padding = New System.Windows.Forms.Padding(3)
        Me.tpR1200.Size = New System.Drawing.Size(622, 662)
        Me.tpR1200.TabIndex = 0
        Me.tpR1200.Text = "1200 - Controle de Créditos Fiscais - ICMS"
        Me.tpR1200.UseVisualStyleBackColor = True
        '
        'tcR1200_Filho
        '
        Me.tcR1200_Filho.Controls.Add(Me.tpR1210)
        Me.tcR1200_Filho.Location = New System.Drawing.Point(5, 364)
        Me.tcR1200_Filho.Name = "tcR1200_Filho"
        Me.tcR1200_Filho.SelectedIndex = 0
        Me.tcR1200_Filho.Size = New System.Drawing.Size(610, 301)
        Me.tcR1200_Filho.TabIndex = 0
        '
        'tpR1210
        '
        Me.tpR1210.Controls.Add(Me.gpR1210)
        Me.tpR1210.Controls.Add(Me.tsR1210)
        Me.tpR1210.Controls.Add(Me.dtgR1210)
        Me.tpR1210.Location = New System.Drawing.Point(4, 22)
        Me.tpR1210.Name = "tpR1210"
        Me.tpR1210.Padding = New System.Windows.Forms.Padding(3)
        Me.tpR1210.Size = New System.Drawing.Size(602, 275)
        Me.tpR1210.TabIndex = 0
        Me.tpR1210.Text = "1210 - Utilização de Créditos Fiscais - ICMS"
        Me.tpR1210.UseVisualStyleBackColor = True
        '
        'gpR1210
        '
        Me.gpR1210.Controls.Add(Me.txt1210CHV_DOCe)
        Me.gpR1210.Controls.Add(Me.Label9)
        Me.gpR1210.Controls.Add(Me.txt1210VL_CRED_UTIL)
        Me.gpR1210.Controls.Add(Me.Label10)
        Me.gpR1210.Controls.Add(Me.cmbR1210TIPO_UTIL)
        Me.gpR1210.Controls.Add(Me.txt1210NR_DOC)
        Me.gpR1210.Controls.Add(Me.Label11)
        Me.gpR1210.Controls.Add(Me.Label12)
        Me.gpR1210.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpR1210.Location = New System.Drawing.Point(0, 159)
        Me.gpR1210.Name = "gpR1210"
        Me.gpR1210.Size = New System.Drawing.Size(610, 120)
        Me.gpR1210.TabIndex = 97
        Me.gpR1210.TabStop = False
        '
        'txt1210CHV_DOCe
        '
        Me.txt1210CHV_DOCe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt1210CHV_DOCe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1210CHV_DOCe.Location = New System.Drawing.Point(176, 91)
        Me.txt1210CHV_DOCe.MaxLength = 44
        Me.txt1210CHV_DOCe.Name = "txt1210CHV_DOCe"
        Me.txt1210CHV_DOCe.Size = New System.Drawing.Size(416, 20)
        Me.txt1210CHV_DOCe.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(164, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Chave do Documento Eletrônico:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt1210VL_CRED_UTIL
        '
        Me.txt1210VL_CRED_UTIL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt1210VL_CRED_UTIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1210VL_CRED_UTIL.Location = New System.Drawing.Point(357, 65)
        Me.txt1210VL_CRED_UTIL.MaxLength = 100
        Me.txt1210VL_CRED_UTIL.Name = "txt1210VL_CRED_UTIL"
        Me.txt1210VL_CRED_UTIL.Size = New System.Drawing.Size(237, 20)
        Me.txt1210VL_CRED_UTIL.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(223, 68)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Total de crédito utilizado :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbR1210TIPO_UTIL
        '
        Me.cmbR1210TIPO_UTIL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbR1210TIPO_UTIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbR1210TIPO_UTIL.FormattingEnabled = True
        Me.cmbR1210TIPO_UTIL.Location = New System.Drawing.Point(173, 17)
        Me.cmbR1210TIPO_UTIL.Name = "cmbR1210TIPO_UTIL"
        Me.cmbR1210TIPO_UTIL.Size = New System.Drawing.Size(420, 21)
        Me.cmbR1210TIPO_UTIL.TabIndex = 1
        '
        'txt1210NR_DOC
        '
        Me.txt1210NR_DOC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt1210NR_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1210NR_DOC.Location = New System.Drawing.Point(357, 41)
        Me.txt1210NR_DOC.MaxLength = 100
        Me.txt1210NR_DOC.Name = "txt1210NR_DOC"
        Me.txt1210NR_DOC.Size = New System.Drawing.Size(236, 20)
        Me.txt1210NR_DOC.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(21, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(146, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Tipo de utilização do crédito :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(94, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(257, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Número do documento utilizado na baixa de créditos:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsR1210
        '
        Me.tsR1210.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnR1210Novo, Me.btnR1210Salvar, Me.btnR1210Excluir, Me.ToolStripSeparator5, Me.btnR1210Refresh, Me.ToolStripSeparator6})
        Me.tsR1210.Location = New System.Drawing.Point(3, 3)
        Me.tsR1210.Name = "tsR1210"
        Me.tsR1210.Size = New System.Drawing.Size(596, 25)
        Me.tsR1210.TabIndex = 99
        '
        'btnR1210Novo
        '
        Me.btnR1210Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnR1210Novo.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnR1210Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnR1210Novo.Name = "btnR1210Novo"
        Me.btnR1210Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnR1210Novo.Text = "ToolStripButton1"
        Me.btnR1210Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnR1210Salvar
        '
        Me.btnR1210Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnR1210Salvar.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnR1210Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnR1210Salvar.Name = "btnR1210Salvar"
        Me.btnR1210Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnR1210Salvar.Text = "ToolStripButton2"
        Me.btnR1210Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnR1210Excluir
        '
        Me.btnR1210Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnR1210Excluir.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnR1210Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnR1210Excluir.Name = "btnR1210Excluir"
        Me.btnR1210Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnR1210Excluir.Text = "ToolStripButton3"
        Me.btnR1210Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnR1210Refresh
        '
        Me.btnR1210Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnR1210Refresh.Image = Global.TorreNo.My.Resources.Resources.RefreshDocViewHS
        Me.btnR1210Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnR1210Refresh.Name = "btnR1210Refresh"
        Me.btnR1210Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnR1210Refresh.Text = "ToolStripButton1"
        Me.btnR1210Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'dtgR1210
        '
        Me.dtgR1210.AllowUserToAddRows = False
        Me.dtgR1210.AllowUserToDeleteRows = False
        Me.dtgR1210.AllowUserToOrderColumns = True
        Me.dtgR1210.AllowUserToResizeColumns = False
        Me.dtgR1210.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgR1210.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtgR1210.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgR1210.DefaultCellStyle = DataGridViewCellStyle2
        Me.dtgR1210.Location = New System.Drawing.Point(9, 31)
        Me.dtgR1210.Name = "dtgR1210"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgR1210.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtgR1210.Size = New System.Drawing.Size(590, 122)
        Me.dtgR1210.TabIndex = 96
        '
        'gpR1200
        '
        Me.gpR1200.Controls.Add(Me.txt1200SLD_CRED_FIM)
        Me.gpR1200.Controls.Add(Me.Label7)
        Me.gpR1200.Controls.Add(Me.txt1200CRED_UTIL)
        Me.gpR1200.Controls.Add(Me.Label3)
        Me.gpR1200.Controls.Add(Me.txt1200CRED_RECEB)
        Me.gpR1200.Controls.Add(Me.Label2)
        Me.gpR1200.Controls.Add(Me.txt1200CRED_APR)
        Me.gpR1200.Controls.Add(Me.Label1)
        Me.gpR1200.Controls.Add(Me.cmbR1200CodigoAjuste)
        Me.gpR1200.Controls.Add(Me.txt1200SLD_CRED)
        Me.gpR1200.Controls.Add(Me.Label5)
        Me.gpR1200.Controls.Add(Me.Label6)
        Me.gpR1200.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpR1200.Location = New System.Drawing.Point(5, 192)
        Me.gpR1200.Name = "gpR1200"
        Me.gpR1200.Size = New System.Drawing.Size(610, 166)
        Me.gpR1200.TabIndex = 96
        Me.gpR1200.TabStop = False
        '
        'txt1200SLD_CRED_FIM
        '
        Me.txt1200SLD_CRED_FIM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt1200SLD_CRED_FIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1200SLD_CRED_FIM.Location = New System.Drawing.Point(357, 140)
        Me.txt1200SLD_CRED_FIM.MaxLength = 100
        Me.txt1200SLD_CRED_FIM.Name = "txt1200SLD_CRED_FIM"
        Me.txt1200SLD_CRED_FIM.Size = New System.Drawing.Size(246, 20)
        Me.txt1200SLD_CRED_FIM.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 143)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(347, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Saldo de crédito fiscal acumulado a transportar para o período seguinte:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt1200CRED_UTIL
        '
        Me.txt1200CRED_UTIL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt1200CRED_UTIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1200CRED_UTIL.Location = New System.Drawing.Point(357, 115)
        Me.txt1200CRED_UTIL.MaxLength = 100
        Me.txt1200CRED_UTIL.Name = "txt1200CRED_UTIL"
        Me.txt1200CRED_UTIL.Size = New System.Drawing.Size(246, 20)
        Me.txt1200CRED_UTIL.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(161, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(190, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Total de créditos utilizados no período:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt1200CRED_RECEB
        '
        Me.txt1200CRED_RECEB.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt1200CRED_RECEB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1200CRED_RECEB.Location = New System.Drawing.Point(357, 91)
        Me.txt1200CRED_RECEB.MaxLength = 100
        Me.txt1200CRED_RECEB.Name = "txt1200CRED_RECEB"
        Me.txt1200CRED_RECEB.Size = New System.Drawing.Size(246, 20)
        Me.txt1200CRED_RECEB.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(131, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(220, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Total de créditos recebidos por transferência:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt1200CRED_APR
        '
        Me.txt1200CRED_APR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt1200CRED_APR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1200CRED_APR.Location = New System.Drawing.Point(357, 65)
        Me.txt1200CRED_APR.MaxLength = 100
        Me.txt1200CRED_APR.Name = "txt1200CRED_APR"
        Me.txt1200CRED_APR.Size = New System.Drawing.Size(248, 20)
        Me.txt1200CRED_APR.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(177, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Total de crédito apropriado no mês:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbR1200CodigoAjuste
        '
        Me.cmbR1200CodigoAjuste.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbR1200CodigoAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbR1200CodigoAjuste.FormattingEnabled = True
        Me.cmbR1200CodigoAjuste.Location = New System.Drawing.Point(125, 17)
        Me.cmbR1200CodigoAjuste.Name = "cmbR1200CodigoAjuste"
        Me.cmbR1200CodigoAjuste.Size = New System.Drawing.Size(479, 21)
        Me.cmbR1200CodigoAjuste.TabIndex = 1
        '
        'txt1200SLD_CRED
        '
        Me.txt1200SLD_CRED.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt1200SLD_CRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1200SLD_CRED.Location = New System.Drawing.Point(357, 41)
        Me.txt1200SLD_CRED.MaxLength = 100
        Me.txt1200SLD_CRED.Name = "txt1200SLD_CRED"
        Me.txt1200SLD_CRED.Size = New System.Drawing.Size(247, 20)
        Me.txt1200SLD_CRED.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(26, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Código de Ajuste :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(118, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(233, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Saldo de créditos fiscais de períodos anteriores:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtgR1200
        '
        Me.dtgR1200.AllowUserToAddRows = False
        Me.dtgR1200.AllowUserToDeleteRows = False
        Me.dtgR1200.AllowUserToOrderColumns = True
        Me.dtgR1200.AllowUserToResizeColumns = False
        Me.dtgR1200.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgR1200.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dtgR1200.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgR1200.DefaultCellStyle = DataGridViewCellStyle5
        Me.dtgR1200.Location = New System.Drawing.Point(5, 30)
        Me.dtgR1200.MultiSelect = False
        Me.dtgR1200.Name = "dtgR1200"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgR1200.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dtgR1200.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgR1200.Size = New System.Drawing.Size(610, 156)
        Me.dtgR1200.TabIndex = 95
        '
        'tsR1200
        '
        Me.tsR1200.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnR1200Novo, Me.btnR1200Salvar, Me.btnR1200Excluir, Me.ToolStripSeparator3, Me.btnR1200Refresh})
        Me.tsR1200.Location = New System.Drawing.Point(3, 3)
        Me.tsR1200.Name = "tsR1200"
        Me.tsR1200.Size = New System.Drawing.Size(616, 25)
        Me.tsR1200.TabIndex = 94
        '
        'btnR1200Novo
        '
        Me.btnR1200Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnR1200Novo.Image = Global.TorreNo.My.Resources.Resources.NewDocumentHS
        Me.btnR1200Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnR1200Novo.Name = "btnR1200Novo"
        Me.btnR1200Novo.Size = New System.Drawing.Size(23, 22)
        Me.btnR1200Novo.Text = "ToolStripButton1"
        Me.btnR1200Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btnR1200Salvar
        '
        Me.btnR1200Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnR1200Salvar.Image = Global.TorreNo.My.Resources.Resources.saveHS
        Me.btnR1200Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnR1200Salvar.Name = "btnR1200Salvar"
        Me.btnR1200Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btnR1200Salvar.Text = "ToolStripButton2"
        Me.btnR1200Salvar.ToolTipText = "Salvar o Registro"
        '
        'btnR1200Excluir
        '
        Me.btnR1200Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnR1200Excluir.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnR1200Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnR1200Excluir.Name = "btnR1200Excluir"
        Me.btnR1200Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btnR1200Excluir.Text = "ToolStripButton3"
        Me.btnR1200Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnR1200Refresh
        '
        Me.btnR1200Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnR1200Refresh.Image = Global.TorreNo.My.Resources.Resources.RefreshDocViewHS
        Me.btnR1200Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnR1200Refresh.Name = "btnR1200Refresh"
        Me.btnR1200Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btnR1200Refresh.Text = "ToolStripButton1"
        Me.btnR1200Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'tcR1200_Papis
        '
        Me.tcR1200_Papis.Controls.Add(Me.tpR1200)
        Me.tcR1200_Papis.Location = New System.Drawing.Point(12, 28)
        Me.tcR1200_Papis.Name = "tcR1200_Papis"
        Me.tcR1200_Papis.SelectedIndex = 0
        Me.tcR1200_Papis.Size = New System.Drawing.Size(630, 688)
        Me.tcR1200_Papis.TabIndex = 46
        '
        'frmR1200
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(649, 722)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.tcR1200_Papis)
        Me.Controls.Add(Me.tsE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmR1200"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ajuste, Benefício e Incentivo da Apuração do ICMS"
        Me.tsE.ResumeLayout(False)
        Me.tsE.PerformLayout()
        Me.tpR1200.ResumeLayout(False)
        Me.tpR1200.PerformLayout()
        Me.tcR1200_Filho.ResumeLayout(False)
        Me.tpR1210.ResumeLayout(False)
        Me.tpR1210.PerformLayout()
        Me.gpR1210.ResumeLayout(False)
        Me.gpR1210.PerformLayout()
        Me.tsR1210.ResumeLayout(False)
        Me.tsR1210.PerformLayout()
        CType(Me.dtgR1210, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpR1200.ResumeLayout(False)
        Me.gpR1200.PerformLayout()
        CType(Me.dtgR1200, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsR1200.ResumeLayout(False)
        Me.tsR1200.PerformLayout()
        Me.tcR1200_Papis.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsE As System.Windows.Forms.ToolStrip
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnR1200Sair As System.Windows.Forms.ToolStripButton
    Friend WithEvents tpR1200 As System.Windows.Forms.TabPage
    Friend WithEvents tcR1200_Filho As System.Windows.Forms.TabControl
    Friend WithEvents tpR1210 As System.Windows.Forms.TabPage
    Friend WithEvents tsR1210 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnR1210Novo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnR1210Salvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnR1210Excluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnR1210Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dtgR1210 As System.Windows.Forms.DataGridView
    Friend WithEvents gpR1200 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbR1200CodigoAjuste As System.Windows.Forms.ComboBox
    Friend WithEvents txt1200SLD_CRED As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtgR1200 As System.Windows.Forms.DataGridView
    Friend WithEvents tsR1200 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnR1200Novo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnR1200Salvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnR1200Excluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnR1200Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents tcR1200_Papis As System.Windows.Forms.TabControl
    Friend WithEvents txt1200CRED_UTIL As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt1200CRED_RECEB As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt1200CRED_APR As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt1200SLD_CRED_FIM As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents gpR1210 As System.Windows.Forms.GroupBox
    Friend WithEvents txt1210CHV_DOCe As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt1210VL_CRED_UTIL As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbR1210TIPO_UTIL As System.Windows.Forms.ComboBox
    Friend WithEvents txt1210NR_DOC As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
