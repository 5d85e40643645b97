Partial Class frm05
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSomar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.lblEAD = New System.Windows.Forms.Label
        Me.tab = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.tab00 = New System.Windows.Forms.DataGridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.tab01 = New System.Windows.Forms.DataGridView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.btnSalvarE02 = New System.Windows.Forms.Button
        Me.btnNovoE02 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.tab02 = New System.Windows.Forms.DataGridView
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.btnSalvarE12 = New System.Windows.Forms.Button
        Me.btnNovoE12 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.tab12 = New System.Windows.Forms.DataGridView
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.btnCompararE13 = New System.Windows.Forms.Button
        Me.btnSalvarE13 = New System.Windows.Forms.Button
        Me.btnNovoE13 = New System.Windows.Forms.Button
        Me.btnGerarE13 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.tab13 = New System.Windows.Forms.DataGridView
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.btnLocalizarCOO = New System.Windows.Forms.Button
        Me.txtlocalizarCOO = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tab14 = New System.Windows.Forms.DataGridView
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.cmbFiltroE15 = New System.Windows.Forms.ComboBox
        Me.btnFiltrarCOO = New System.Windows.Forms.Button
        Me.txtFiltroCOO = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tab15 = New System.Windows.Forms.DataGridView
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.tab16 = New System.Windows.Forms.DataGridView
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Label13 = New System.Windows.Forms.Label
        Me.tab19 = New System.Windows.Forms.DataGridView
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.Label12 = New System.Windows.Forms.Label
        Me.tab20 = New System.Windows.Forms.DataGridView
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.tab21 = New System.Windows.Forms.DataGridView
        Me.txtEAD = New System.Windows.Forms.TextBox
        Me.ToolStrip1.SuspendLayout()
        Me.tab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.tab00, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.tab01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.tab02, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.tab12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.tab13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.tab14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.tab15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.tab16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage11.SuspendLayout()
        CType(Me.tab19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        CType(Me.tab20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.tab21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator3, Me.btnExcel, Me.ToolStripSeparator1, Me.btnSomar, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1099, 25)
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
        'btnExcel
        '
        Me.btnExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExcel.Text = "ToolStripButton1"
        Me.btnExcel.ToolTipText = "Exportar Grid Selecionada para o Excel"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSomar
        '
        Me.btnSomar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSomar.Image = My.Resources.Resources.SUM
        Me.btnSomar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSomar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSomar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSomar.Name = "btnSomar"
        Me.btnSomar.Size = New System.Drawing.Size(297, 22)
        Me.btnSomar.Text = "Somar Valores de toda a Coluna onde esta o Cursor"
        Me.btnSomar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'lblEAD
        '
        Me.lblEAD.AutoSize = True
        Me.lblEAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEAD.Location = New System.Drawing.Point(12, 33)
        Me.lblEAD.Name = "lblEAD"
        Me.lblEAD.Size = New System.Drawing.Size(198, 13)
        Me.lblEAD.TabIndex = 2
        Me.lblEAD.Text = "Registro EAD - Assinatura Digital:"
        Me.lblEAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tab
        '
        Me.tab.Controls.Add(Me.TabPage1)
        Me.tab.Controls.Add(Me.TabPage2)
        Me.tab.Controls.Add(Me.TabPage3)
        Me.tab.Controls.Add(Me.TabPage4)
        Me.tab.Controls.Add(Me.TabPage5)
        Me.tab.Controls.Add(Me.TabPage6)
        Me.tab.Controls.Add(Me.TabPage7)
        Me.tab.Controls.Add(Me.TabPage8)
        Me.tab.Controls.Add(Me.TabPage11)
        Me.tab.Controls.Add(Me.TabPage10)
        Me.tab.Controls.Add(Me.TabPage9)
        Me.tab.Location = New System.Drawing.Point(0, 56)
        Me.tab.Name = "tab"
        Me.tab.SelectedIndex = 0
        Me.tab.Size = New System.Drawing.Size(1080, 476)
        Me.tab.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.tab00)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1072, 450)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tipo - E00"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1060, 31)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Registro Tipo E00 - Identificação da Software House"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab00
        '
        Me.tab00.AllowUserToAddRows = False
        Me.tab00.AllowUserToDeleteRows = False
        Me.tab00.AllowUserToOrderColumns = True
        Me.tab00.AllowUserToResizeColumns = False
        Me.tab00.AllowUserToResizeRows = False
        Me.tab00.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab00.Location = New System.Drawing.Point(6, 39)
        Me.tab00.Name = "tab00"
        Me.tab00.Size = New System.Drawing.Size(1060, 405)
        Me.tab00.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.tab01)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1072, 450)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Tipo - E01"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1060, 31)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Registro Tipo E01 - Identificação do ECF"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab01
        '
        Me.tab01.AllowUserToAddRows = False
        Me.tab01.AllowUserToDeleteRows = False
        Me.tab01.AllowUserToOrderColumns = True
        Me.tab01.AllowUserToResizeColumns = False
        Me.tab01.AllowUserToResizeRows = False
        Me.tab01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab01.Location = New System.Drawing.Point(6, 39)
        Me.tab01.Name = "tab01"
        Me.tab01.Size = New System.Drawing.Size(1060, 405)
        Me.tab01.TabIndex = 4
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnSalvarE02)
        Me.TabPage3.Controls.Add(Me.btnNovoE02)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.tab02)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1072, 450)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Tipo - E02"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btnSalvarE02
        '
        Me.btnSalvarE02.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSalvarE02.Image = My.Resources.Resources.saveHS
        Me.btnSalvarE02.Location = New System.Drawing.Point(1032, 7)
        Me.btnSalvarE02.Name = "btnSalvarE02"
        Me.btnSalvarE02.Size = New System.Drawing.Size(27, 27)
        Me.btnSalvarE02.TabIndex = 181
        Me.btnSalvarE02.UseVisualStyleBackColor = True
        '
        'btnNovoE02
        '
        Me.btnNovoE02.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNovoE02.Image = My.Resources.Resources.EditInformationHS
        Me.btnNovoE02.Location = New System.Drawing.Point(1002, 7)
        Me.btnNovoE02.Name = "btnNovoE02"
        Me.btnNovoE02.Size = New System.Drawing.Size(27, 27)
        Me.btnNovoE02.TabIndex = 180
        Me.btnNovoE02.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1060, 31)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Registro Tipo E02 - Identificação do atual contribuinte usuário do ECF"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab02
        '
        Me.tab02.AllowUserToAddRows = False
        Me.tab02.AllowUserToDeleteRows = False
        Me.tab02.AllowUserToOrderColumns = True
        Me.tab02.AllowUserToResizeColumns = False
        Me.tab02.AllowUserToResizeRows = False
        Me.tab02.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab02.Location = New System.Drawing.Point(6, 39)
        Me.tab02.Name = "tab02"
        Me.tab02.Size = New System.Drawing.Size(1060, 405)
        Me.tab02.TabIndex = 6
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.btnSalvarE12)
        Me.TabPage4.Controls.Add(Me.btnNovoE12)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.tab12)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1072, 450)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Tipo - E12"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btnSalvarE12
        '
        Me.btnSalvarE12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSalvarE12.Image = My.Resources.Resources.saveHS
        Me.btnSalvarE12.Location = New System.Drawing.Point(1032, 7)
        Me.btnSalvarE12.Name = "btnSalvarE12"
        Me.btnSalvarE12.Size = New System.Drawing.Size(27, 27)
        Me.btnSalvarE12.TabIndex = 179
        Me.btnSalvarE12.UseVisualStyleBackColor = True
        '
        'btnNovoE12
        '
        Me.btnNovoE12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNovoE12.Image = My.Resources.Resources.EditInformationHS
        Me.btnNovoE12.Location = New System.Drawing.Point(1002, 7)
        Me.btnNovoE12.Name = "btnNovoE12"
        Me.btnNovoE12.Size = New System.Drawing.Size(27, 27)
        Me.btnNovoE12.TabIndex = 178
        Me.btnNovoE12.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1060, 31)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Registro Tipo E12 - Relação de reduções Z"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab12
        '
        Me.tab12.AllowUserToAddRows = False
        Me.tab12.AllowUserToDeleteRows = False
        Me.tab12.AllowUserToOrderColumns = True
        Me.tab12.AllowUserToResizeColumns = False
        Me.tab12.AllowUserToResizeRows = False
        Me.tab12.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab12.Location = New System.Drawing.Point(6, 39)
        Me.tab12.Name = "tab12"
        Me.tab12.Size = New System.Drawing.Size(1060, 405)
        Me.tab12.TabIndex = 6
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.btnCompararE13)
        Me.TabPage5.Controls.Add(Me.btnSalvarE13)
        Me.TabPage5.Controls.Add(Me.btnNovoE13)
        Me.TabPage5.Controls.Add(Me.btnGerarE13)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.tab13)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1072, 450)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Tipo - E13"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'btnCompararE13
        '
        Me.btnCompararE13.Image = My.Resources.Resources.CheckGrammarHS
        Me.btnCompararE13.Location = New System.Drawing.Point(705, 7)
        Me.btnCompararE13.Name = "btnCompararE13"
        Me.btnCompararE13.Size = New System.Drawing.Size(181, 27)
        Me.btnCompararE13.TabIndex = 184
        Me.btnCompararE13.Text = "Comparar Calculado x Existente"
        Me.btnCompararE13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCompararE13.UseVisualStyleBackColor = True
        '
        'btnSalvarE13
        '
        Me.btnSalvarE13.Image = My.Resources.Resources.saveHS
        Me.btnSalvarE13.Location = New System.Drawing.Point(1039, 7)
        Me.btnSalvarE13.Name = "btnSalvarE13"
        Me.btnSalvarE13.Size = New System.Drawing.Size(27, 27)
        Me.btnSalvarE13.TabIndex = 183
        Me.btnSalvarE13.UseVisualStyleBackColor = True
        '
        'btnNovoE13
        '
        Me.btnNovoE13.Image = My.Resources.Resources.EditInformationHS
        Me.btnNovoE13.Location = New System.Drawing.Point(1006, 6)
        Me.btnNovoE13.Name = "btnNovoE13"
        Me.btnNovoE13.Size = New System.Drawing.Size(27, 27)
        Me.btnNovoE13.TabIndex = 182
        Me.btnNovoE13.UseVisualStyleBackColor = True
        '
        'btnGerarE13
        '
        Me.btnGerarE13.Image = My.Resources.Resources.compareversionsHS
        Me.btnGerarE13.Location = New System.Drawing.Point(892, 7)
        Me.btnGerarE13.Name = "btnGerarE13"
        Me.btnGerarE13.Size = New System.Drawing.Size(107, 27)
        Me.btnGerarE13.TabIndex = 135
        Me.btnGerarE13.Text = "Gerar Valores"
        Me.btnGerarE13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGerarE13.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1063, 31)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Registro Tipo E13 - Detalhe da Redução Z"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab13
        '
        Me.tab13.AllowUserToAddRows = False
        Me.tab13.AllowUserToDeleteRows = False
        Me.tab13.AllowUserToOrderColumns = True
        Me.tab13.AllowUserToResizeColumns = False
        Me.tab13.AllowUserToResizeRows = False
        Me.tab13.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab13.Location = New System.Drawing.Point(6, 39)
        Me.tab13.Name = "tab13"
        Me.tab13.Size = New System.Drawing.Size(1060, 405)
        Me.tab13.TabIndex = 6
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.btnLocalizarCOO)
        Me.TabPage6.Controls.Add(Me.txtlocalizarCOO)
        Me.TabPage6.Controls.Add(Me.Label11)
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.tab14)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1072, 450)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Tipo - E14"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'btnLocalizarCOO
        '
        Me.btnLocalizarCOO.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLocalizarCOO.Image = My.Resources.Resources.FindHS
        Me.btnLocalizarCOO.Location = New System.Drawing.Point(1041, 10)
        Me.btnLocalizarCOO.Name = "btnLocalizarCOO"
        Me.btnLocalizarCOO.Size = New System.Drawing.Size(25, 21)
        Me.btnLocalizarCOO.TabIndex = 134
        Me.btnLocalizarCOO.UseVisualStyleBackColor = True
        '
        'txtlocalizarCOO
        '
        Me.txtlocalizarCOO.Location = New System.Drawing.Point(977, 11)
        Me.txtlocalizarCOO.Name = "txtlocalizarCOO"
        Me.txtlocalizarCOO.Size = New System.Drawing.Size(58, 20)
        Me.txtlocalizarCOO.TabIndex = 133
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(893, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 13)
        Me.Label11.TabIndex = 132
        Me.Label11.Text = "Localizar COO:"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(881, 31)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Registro Tipo E14 - Cupom Fiscal, Nota Fiscal de Venda a Consumidor ou Bilhete de " & _
            "Passagem"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab14
        '
        Me.tab14.AllowUserToAddRows = False
        Me.tab14.AllowUserToDeleteRows = False
        Me.tab14.AllowUserToOrderColumns = True
        Me.tab14.AllowUserToResizeColumns = False
        Me.tab14.AllowUserToResizeRows = False
        Me.tab14.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab14.Location = New System.Drawing.Point(6, 39)
        Me.tab14.Name = "tab14"
        Me.tab14.Size = New System.Drawing.Size(1060, 405)
        Me.tab14.TabIndex = 6
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.cmbFiltroE15)
        Me.TabPage7.Controls.Add(Me.btnFiltrarCOO)
        Me.TabPage7.Controls.Add(Me.txtFiltroCOO)
        Me.TabPage7.Controls.Add(Me.Label10)
        Me.TabPage7.Controls.Add(Me.Label7)
        Me.TabPage7.Controls.Add(Me.tab15)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1072, 450)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Tipo - E15"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'cmbFiltroE15
        '
        Me.cmbFiltroE15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroE15.FormattingEnabled = True
        Me.cmbFiltroE15.Location = New System.Drawing.Point(863, 11)
        Me.cmbFiltroE15.Name = "cmbFiltroE15"
        Me.cmbFiltroE15.Size = New System.Drawing.Size(91, 21)
        Me.cmbFiltroE15.TabIndex = 132
        '
        'btnFiltrarCOO
        '
        Me.btnFiltrarCOO.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFiltrarCOO.Image = My.Resources.Resources.Filter2HS
        Me.btnFiltrarCOO.Location = New System.Drawing.Point(1040, 11)
        Me.btnFiltrarCOO.Name = "btnFiltrarCOO"
        Me.btnFiltrarCOO.Size = New System.Drawing.Size(25, 21)
        Me.btnFiltrarCOO.TabIndex = 131
        Me.btnFiltrarCOO.UseVisualStyleBackColor = True
        '
        'txtFiltroCOO
        '
        Me.txtFiltroCOO.Location = New System.Drawing.Point(959, 11)
        Me.txtFiltroCOO.Name = "txtFiltroCOO"
        Me.txtFiltroCOO.Size = New System.Drawing.Size(76, 20)
        Me.txtFiltroCOO.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(825, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Filtrar:"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gray
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(813, 31)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Registro Tipo E15 - Detalhe do Cupom Fiscal, da Nota Fiscal de Venda a Consumidor " & _
            "ou do Bilhete de Passagem"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab15
        '
        Me.tab15.AllowUserToAddRows = False
        Me.tab15.AllowUserToDeleteRows = False
        Me.tab15.AllowUserToOrderColumns = True
        Me.tab15.AllowUserToResizeColumns = False
        Me.tab15.AllowUserToResizeRows = False
        Me.tab15.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab15.Location = New System.Drawing.Point(6, 39)
        Me.tab15.Name = "tab15"
        Me.tab15.Size = New System.Drawing.Size(1060, 405)
        Me.tab15.TabIndex = 6
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label8)
        Me.TabPage8.Controls.Add(Me.tab16)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1072, 450)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Tipo - E16"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1060, 31)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Registro Tipo E16 - Demais documentos emitidos pelo ECF"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab16
        '
        Me.tab16.AllowUserToAddRows = False
        Me.tab16.AllowUserToDeleteRows = False
        Me.tab16.AllowUserToOrderColumns = True
        Me.tab16.AllowUserToResizeColumns = False
        Me.tab16.AllowUserToResizeRows = False
        Me.tab16.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab16.Location = New System.Drawing.Point(6, 39)
        Me.tab16.Name = "tab16"
        Me.tab16.Size = New System.Drawing.Size(1060, 405)
        Me.tab16.TabIndex = 6
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Label13)
        Me.TabPage11.Controls.Add(Me.tab19)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(1072, 450)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Tipo - E19"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Gray
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(1060, 31)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Registro Tipo E19 - Documento Não Fiscal - Operações Não Fiscais"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab19
        '
        Me.tab19.AllowUserToAddRows = False
        Me.tab19.AllowUserToDeleteRows = False
        Me.tab19.AllowUserToOrderColumns = True
        Me.tab19.AllowUserToResizeColumns = False
        Me.tab19.AllowUserToResizeRows = False
        Me.tab19.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab19.Location = New System.Drawing.Point(6, 40)
        Me.tab19.Name = "tab19"
        Me.tab19.Size = New System.Drawing.Size(1060, 405)
        Me.tab19.TabIndex = 10
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Label12)
        Me.TabPage10.Controls.Add(Me.tab20)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1072, 450)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Tipo - E20"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Gray
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(1060, 31)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Registro Tipo E20 - Detalhe do Documento Não Fiscal - Operações Não Fiscais"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab20
        '
        Me.tab20.AllowUserToAddRows = False
        Me.tab20.AllowUserToDeleteRows = False
        Me.tab20.AllowUserToOrderColumns = True
        Me.tab20.AllowUserToResizeColumns = False
        Me.tab20.AllowUserToResizeRows = False
        Me.tab20.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab20.Location = New System.Drawing.Point(6, 40)
        Me.tab20.Name = "tab20"
        Me.tab20.Size = New System.Drawing.Size(1060, 405)
        Me.tab20.TabIndex = 8
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label9)
        Me.TabPage9.Controls.Add(Me.tab21)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1072, 450)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Tipo - E21"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gray
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1060, 31)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Registro Tipo E21 - Detalhe do Cupom Fiscal e Documento Não Fiscal - Meio de Pagam" & _
            "ento"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab21
        '
        Me.tab21.AllowUserToAddRows = False
        Me.tab21.AllowUserToDeleteRows = False
        Me.tab21.AllowUserToOrderColumns = True
        Me.tab21.AllowUserToResizeColumns = False
        Me.tab21.AllowUserToResizeRows = False
        Me.tab21.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab21.Location = New System.Drawing.Point(6, 39)
        Me.tab21.Name = "tab21"
        Me.tab21.Size = New System.Drawing.Size(1060, 405)
        Me.tab21.TabIndex = 6
        '
        'txtEAD
        '
        Me.txtEAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEAD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtEAD.Location = New System.Drawing.Point(216, 30)
        Me.txtEAD.Name = "txtEAD"
        Me.txtEAD.ReadOnly = True
        Me.txtEAD.Size = New System.Drawing.Size(860, 20)
        Me.txtEAD.TabIndex = 10
        Me.txtEAD.Text = "9X9X9X9X9X9X9X9X9X9X9X9X9X9X9X"
        '
        'frm05
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1099, 534)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtEAD)
        Me.Controls.Add(Me.tab)
        Me.Controls.Add(Me.lblEAD)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm05"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(05) - Visualizar Contéudo do Arquivo da ECF"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.tab00, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.tab01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.tab02, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.tab12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.tab13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.tab14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.tab15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        CType(Me.tab16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        CType(Me.tab19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        CType(Me.tab20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        CType(Me.tab21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
