<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmR1921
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
        Me.ts1921 = New System.Windows.Forms.ToolStrip
        Me.btnR1921Sair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.btn1921Novo = New System.Windows.Forms.ToolStripButton
        Me.btn1921Salvar = New System.Windows.Forms.ToolStripButton
        Me.btn1921Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btn1921Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tc1922 = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.ts1922 = New System.Windows.Forms.ToolStrip
        Me.btn1922Novo = New System.Windows.Forms.ToolStripButton
        Me.btn1922Salvar = New System.Windows.Forms.ToolStripButton
        Me.btn1922Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btn1922Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.gp1922 = New System.Windows.Forms.GroupBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cmb1922iOrigem = New System.Windows.Forms.ComboBox
        Me.txt1922Complemento = New System.Windows.Forms.TextBox
        Me.txt1922Processo = New System.Windows.Forms.TextBox
        Me.txt1922NroDA = New System.Windows.Forms.TextBox
        Me.txt1922NroProcesso = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.dtg1922 = New System.Windows.Forms.DataGridView
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.ts1923 = New System.Windows.Forms.ToolStrip
        Me.btn1923Novo = New System.Windows.Forms.ToolStripButton
        Me.btn1923Salvar = New System.Windows.Forms.ToolStripButton
        Me.btn1923Excluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btn1923Refresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.gp1923 = New System.Windows.Forms.GroupBox
        Me.txt1923Sub = New System.Windows.Forms.TextBox
        Me.txt1923Serie = New System.Windows.Forms.TextBox
        Me.txt1923Participante = New System.Windows.Forms.TextBox
        Me.txt1923VlrAjuste = New System.Windows.Forms.TextBox
        Me.txt1923Item = New System.Windows.Forms.TextBox
        Me.dtp1923DtDoc = New System.Windows.Forms.DateTimePicker
        Me.txt1923NroDoc = New System.Windows.Forms.TextBox
        Me.cmb1923Modelo = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.dtg1923 = New System.Windows.Forms.DataGridView
        Me.gp1921 = New System.Windows.Forms.GroupBox
        Me.gp1900 = New System.Windows.Forms.GroupBox
        Me.cmb1900iApuracao = New System.Windows.Forms.ComboBox
        Me.dtpDtFin = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpDtIni = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt1921DescricaoComplementar = New System.Windows.Forms.TextBox
        Me.txt1921VlrAjuste = New System.Windows.Forms.TextBox
        Me.cmb1921CodigoAjuste = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtg1921 = New System.Windows.Forms.DataGridView
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.ts1921.SuspendLayout()
        Me.tc1922.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.ts1922.SuspendLayout()
        Me.gp1922.SuspendLayout()
        CType(Me.dtg1922, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.ts1923.SuspendLayout()
        Me.gp1923.SuspendLayout()
        CType(Me.dtg1923, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gp1921.SuspendLayout()
        Me.gp1900.SuspendLayout()
        CType(Me.dtg1921, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts1921
        '
        Me.ts1921.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnR1921Sair, Me.ToolStripSeparator13, Me.btn1921Novo, Me.btn1921Salvar, Me.btn1921Excluir, Me.ToolStripSeparator3, Me.btn1921Refresh, Me.ToolStripSeparator4})
        Me.ts1921.Location = New System.Drawing.Point(0, 0)
        Me.ts1921.Name = "ts1921"
        Me.ts1921.Size = New System.Drawing.Size(614, 25)
        Me.ts1921.TabIndex = 95
        '
        'btnR1921Sair
        '
        Me.btnR1921Sair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnR1921Sair.Image = My.Resources.Resources.sair
        Me.btnR1921Sair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnR1921Sair.Name = "btnR1921Sair"
        Me.btnR1921Sair.Size = New System.Drawing.Size(23, 22)
        Me.btnR1921Sair.Text = "ToolStripButton4"
        Me.btnR1921Sair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btn1921Novo
        '
        Me.btn1921Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn1921Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btn1921Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn1921Novo.Name = "btn1921Novo"
        Me.btn1921Novo.Size = New System.Drawing.Size(23, 22)
        Me.btn1921Novo.Text = "ToolStripButton1"
        Me.btn1921Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btn1921Salvar
        '
        Me.btn1921Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn1921Salvar.Image = My.Resources.Resources.saveHS
        Me.btn1921Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn1921Salvar.Name = "btn1921Salvar"
        Me.btn1921Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btn1921Salvar.Text = "ToolStripButton2"
        Me.btn1921Salvar.ToolTipText = "Salvar o Registro"
        '
        'btn1921Excluir
        '
        Me.btn1921Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn1921Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btn1921Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn1921Excluir.Name = "btn1921Excluir"
        Me.btn1921Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btn1921Excluir.Text = "ToolStripButton3"
        Me.btn1921Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btn1921Refresh
        '
        Me.btn1921Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn1921Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btn1921Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn1921Refresh.Name = "btn1921Refresh"
        Me.btn1921Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btn1921Refresh.Text = "ToolStripButton1"
        Me.btn1921Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tc1922
        '
        Me.tc1922.Controls.Add(Me.TabPage4)
        Me.tc1922.Controls.Add(Me.TabPage5)
        Me.tc1922.Location = New System.Drawing.Point(0, 319)
        Me.tc1922.Name = "tc1922"
        Me.tc1922.SelectedIndex = 0
        Me.tc1922.Size = New System.Drawing.Size(610, 330)
        Me.tc1922.TabIndex = 97
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ts1922)
        Me.TabPage4.Controls.Add(Me.gp1922)
        Me.TabPage4.Controls.Add(Me.dtg1922)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(602, 304)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "1922 ( informações adicionais )"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ts1922
        '
        Me.ts1922.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn1922Novo, Me.btn1922Salvar, Me.btn1922Excluir, Me.ToolStripSeparator5, Me.btn1922Refresh, Me.ToolStripSeparator6})
        Me.ts1922.Location = New System.Drawing.Point(3, 3)
        Me.ts1922.Name = "ts1922"
        Me.ts1922.Size = New System.Drawing.Size(596, 25)
        Me.ts1922.TabIndex = 99
        '
        'btn1922Novo
        '
        Me.btn1922Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn1922Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btn1922Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn1922Novo.Name = "btn1922Novo"
        Me.btn1922Novo.Size = New System.Drawing.Size(23, 22)
        Me.btn1922Novo.Text = "ToolStripButton1"
        Me.btn1922Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btn1922Salvar
        '
        Me.btn1922Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn1922Salvar.Image = My.Resources.Resources.saveHS
        Me.btn1922Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn1922Salvar.Name = "btn1922Salvar"
        Me.btn1922Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btn1922Salvar.Text = "ToolStripButton2"
        Me.btn1922Salvar.ToolTipText = "Salvar o Registro"
        '
        'btn1922Excluir
        '
        Me.btn1922Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn1922Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btn1922Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn1922Excluir.Name = "btn1922Excluir"
        Me.btn1922Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btn1922Excluir.Text = "ToolStripButton3"
        Me.btn1922Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btn1922Refresh
        '
        Me.btn1922Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn1922Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btn1922Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn1922Refresh.Name = "btn1922Refresh"
        Me.btn1922Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btn1922Refresh.Text = "ToolStripButton1"
        Me.btn1922Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'gp1922
        '
        Me.gp1922.Controls.Add(Me.Label30)
        Me.gp1922.Controls.Add(Me.cmb1922iOrigem)
        Me.gp1922.Controls.Add(Me.txt1922Complemento)
        Me.gp1922.Controls.Add(Me.txt1922Processo)
        Me.gp1922.Controls.Add(Me.txt1922NroDA)
        Me.gp1922.Controls.Add(Me.txt1922NroProcesso)
        Me.gp1922.Controls.Add(Me.Label4)
        Me.gp1922.Controls.Add(Me.Label8)
        Me.gp1922.Controls.Add(Me.Label9)
        Me.gp1922.Controls.Add(Me.Label10)
        Me.gp1922.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp1922.Location = New System.Drawing.Point(5, 135)
        Me.gp1922.Name = "gp1922"
        Me.gp1922.Size = New System.Drawing.Size(590, 130)
        Me.gp1922.TabIndex = 98
        Me.gp1922.TabStop = False
        Me.gp1922.Text = "Informações adicionais"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(421, 29)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(93, 13)
        Me.Label30.TabIndex = 99
        Me.Label30.Text = "Indicador Origem :"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb1922iOrigem
        '
        Me.cmb1922iOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1922iOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb1922iOrigem.FormattingEnabled = True
        Me.cmb1922iOrigem.Location = New System.Drawing.Point(424, 45)
        Me.cmb1922iOrigem.Name = "cmb1922iOrigem"
        Me.cmb1922iOrigem.Size = New System.Drawing.Size(160, 21)
        Me.cmb1922iOrigem.TabIndex = 3
        '
        'txt1922Complemento
        '
        Me.txt1922Complemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1922Complemento.Location = New System.Drawing.Point(114, 95)
        Me.txt1922Complemento.MaxLength = 120
        Me.txt1922Complemento.Name = "txt1922Complemento"
        Me.txt1922Complemento.Size = New System.Drawing.Size(470, 20)
        Me.txt1922Complemento.TabIndex = 5
        '
        'txt1922Processo
        '
        Me.txt1922Processo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1922Processo.Location = New System.Drawing.Point(114, 70)
        Me.txt1922Processo.MaxLength = 120
        Me.txt1922Processo.Name = "txt1922Processo"
        Me.txt1922Processo.Size = New System.Drawing.Size(470, 20)
        Me.txt1922Processo.TabIndex = 4
        '
        'txt1922NroDA
        '
        Me.txt1922NroDA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1922NroDA.Location = New System.Drawing.Point(114, 20)
        Me.txt1922NroDA.MaxLength = 20
        Me.txt1922NroDA.Name = "txt1922NroDA"
        Me.txt1922NroDA.Size = New System.Drawing.Size(243, 20)
        Me.txt1922NroDA.TabIndex = 1
        '
        'txt1922NroProcesso
        '
        Me.txt1922NroProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1922NroProcesso.Location = New System.Drawing.Point(114, 45)
        Me.txt1922NroProcesso.MaxLength = 60
        Me.txt1922NroProcesso.Name = "txt1922NroProcesso"
        Me.txt1922NroProcesso.Size = New System.Drawing.Size(243, 20)
        Me.txt1922NroProcesso.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 13)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Desc. Complementar :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(64, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "No. DA :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(35, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "No. Processo :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Desc. Processo :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtg1922
        '
        Me.dtg1922.AllowUserToAddRows = False
        Me.dtg1922.AllowUserToDeleteRows = False
        Me.dtg1922.AllowUserToOrderColumns = True
        Me.dtg1922.AllowUserToResizeColumns = False
        Me.dtg1922.AllowUserToResizeRows = False
        Me.dtg1922.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg1922.Location = New System.Drawing.Point(5, 30)
        Me.dtg1922.Name = "dtg1922"
        Me.dtg1922.Size = New System.Drawing.Size(590, 100)
        Me.dtg1922.TabIndex = 96
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.ts1923)
        Me.TabPage5.Controls.Add(Me.gp1923)
        Me.TabPage5.Controls.Add(Me.dtg1923)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(602, 304)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "1923 ( identificação dos documentos fiscais )"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'ts1923
        '
        Me.ts1923.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn1923Novo, Me.btn1923Salvar, Me.btn1923Excluir, Me.ToolStripSeparator7, Me.btn1923Refresh, Me.ToolStripSeparator8})
        Me.ts1923.Location = New System.Drawing.Point(3, 3)
        Me.ts1923.Name = "ts1923"
        Me.ts1923.Size = New System.Drawing.Size(596, 25)
        Me.ts1923.TabIndex = 100
        '
        'btn1923Novo
        '
        Me.btn1923Novo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn1923Novo.Image = My.Resources.Resources.NewDocumentHS
        Me.btn1923Novo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn1923Novo.Name = "btn1923Novo"
        Me.btn1923Novo.Size = New System.Drawing.Size(23, 22)
        Me.btn1923Novo.Text = "ToolStripButton1"
        Me.btn1923Novo.ToolTipText = "Entrar com Novo Registro"
        '
        'btn1923Salvar
        '
        Me.btn1923Salvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn1923Salvar.Image = My.Resources.Resources.saveHS
        Me.btn1923Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn1923Salvar.Name = "btn1923Salvar"
        Me.btn1923Salvar.Size = New System.Drawing.Size(23, 22)
        Me.btn1923Salvar.Text = "ToolStripButton2"
        Me.btn1923Salvar.ToolTipText = "Salvar o Registro"
        '
        'btn1923Excluir
        '
        Me.btn1923Excluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn1923Excluir.Image = My.Resources.Resources.DeleteHS
        Me.btn1923Excluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn1923Excluir.Name = "btn1923Excluir"
        Me.btn1923Excluir.Size = New System.Drawing.Size(23, 22)
        Me.btn1923Excluir.Text = "ToolStripButton3"
        Me.btn1923Excluir.ToolTipText = "Excluir o Registro Selecionado"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btn1923Refresh
        '
        Me.btn1923Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn1923Refresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btn1923Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn1923Refresh.Name = "btn1923Refresh"
        Me.btn1923Refresh.Size = New System.Drawing.Size(23, 22)
        Me.btn1923Refresh.Text = "ToolStripButton1"
        Me.btn1923Refresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'gp1923
        '
        Me.gp1923.Controls.Add(Me.txt1923Sub)
        Me.gp1923.Controls.Add(Me.txt1923Serie)
        Me.gp1923.Controls.Add(Me.txt1923Participante)
        Me.gp1923.Controls.Add(Me.txt1923VlrAjuste)
        Me.gp1923.Controls.Add(Me.txt1923Item)
        Me.gp1923.Controls.Add(Me.dtp1923DtDoc)
        Me.gp1923.Controls.Add(Me.txt1923NroDoc)
        Me.gp1923.Controls.Add(Me.cmb1923Modelo)
        Me.gp1923.Controls.Add(Me.Label18)
        Me.gp1923.Controls.Add(Me.Label17)
        Me.gp1923.Controls.Add(Me.Label16)
        Me.gp1923.Controls.Add(Me.Label15)
        Me.gp1923.Controls.Add(Me.Label11)
        Me.gp1923.Controls.Add(Me.Label12)
        Me.gp1923.Controls.Add(Me.Label13)
        Me.gp1923.Controls.Add(Me.Label14)
        Me.gp1923.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp1923.Location = New System.Drawing.Point(5, 135)
        Me.gp1923.Name = "gp1923"
        Me.gp1923.Size = New System.Drawing.Size(590, 143)
        Me.gp1923.TabIndex = 99
        Me.gp1923.TabStop = False
        Me.gp1923.Text = "Identificação dos documentos fiscais"
        '
        'txt1923Sub
        '
        Me.txt1923Sub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1923Sub.Location = New System.Drawing.Point(480, 69)
        Me.txt1923Sub.MaxLength = 3
        Me.txt1923Sub.Name = "txt1923Sub"
        Me.txt1923Sub.Size = New System.Drawing.Size(100, 20)
        Me.txt1923Sub.TabIndex = 4
        '
        'txt1923Serie
        '
        Me.txt1923Serie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1923Serie.Location = New System.Drawing.Point(125, 70)
        Me.txt1923Serie.MaxLength = 4
        Me.txt1923Serie.Name = "txt1923Serie"
        Me.txt1923Serie.Size = New System.Drawing.Size(100, 20)
        Me.txt1923Serie.TabIndex = 3
        '
        'txt1923Participante
        '
        Me.txt1923Participante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1923Participante.Location = New System.Drawing.Point(125, 20)
        Me.txt1923Participante.MaxLength = 60
        Me.txt1923Participante.Name = "txt1923Participante"
        Me.txt1923Participante.Size = New System.Drawing.Size(455, 20)
        Me.txt1923Participante.TabIndex = 1
        '
        'txt1923VlrAjuste
        '
        Me.txt1923VlrAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1923VlrAjuste.Location = New System.Drawing.Point(480, 120)
        Me.txt1923VlrAjuste.MaxLength = 15
        Me.txt1923VlrAjuste.Name = "txt1923VlrAjuste"
        Me.txt1923VlrAjuste.Size = New System.Drawing.Size(100, 20)
        Me.txt1923VlrAjuste.TabIndex = 8
        '
        'txt1923Item
        '
        Me.txt1923Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1923Item.Location = New System.Drawing.Point(125, 120)
        Me.txt1923Item.MaxLength = 60
        Me.txt1923Item.Name = "txt1923Item"
        Me.txt1923Item.Size = New System.Drawing.Size(100, 20)
        Me.txt1923Item.TabIndex = 7
        '
        'dtp1923DtDoc
        '
        Me.dtp1923DtDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp1923DtDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp1923DtDoc.Location = New System.Drawing.Point(480, 95)
        Me.dtp1923DtDoc.Name = "dtp1923DtDoc"
        Me.dtp1923DtDoc.Size = New System.Drawing.Size(100, 20)
        Me.dtp1923DtDoc.TabIndex = 6
        Me.dtp1923DtDoc.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txt1923NroDoc
        '
        Me.txt1923NroDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1923NroDoc.Location = New System.Drawing.Point(125, 95)
        Me.txt1923NroDoc.MaxLength = 0
        Me.txt1923NroDoc.Name = "txt1923NroDoc"
        Me.txt1923NroDoc.Size = New System.Drawing.Size(100, 20)
        Me.txt1923NroDoc.TabIndex = 5
        '
        'cmb1923Modelo
        '
        Me.cmb1923Modelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1923Modelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb1923Modelo.FormattingEnabled = True
        Me.cmb1923Modelo.Location = New System.Drawing.Point(125, 45)
        Me.cmb1923Modelo.Name = "cmb1923Modelo"
        Me.cmb1923Modelo.Size = New System.Drawing.Size(455, 21)
        Me.cmb1923Modelo.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(384, 120)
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
        Me.Label17.Location = New System.Drawing.Point(69, 120)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 13)
        Me.Label17.TabIndex = 99
        Me.Label17.Text = "Item :"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(409, 95)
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
        Me.Label15.Location = New System.Drawing.Point(54, 95)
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
        Me.Label11.Location = New System.Drawing.Point(436, 70)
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
        Me.Label12.Location = New System.Drawing.Point(33, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Participante :"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(54, 45)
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
        Me.Label14.Location = New System.Drawing.Point(65, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Série :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtg1923
        '
        Me.dtg1923.AllowUserToAddRows = False
        Me.dtg1923.AllowUserToDeleteRows = False
        Me.dtg1923.AllowUserToOrderColumns = True
        Me.dtg1923.AllowUserToResizeColumns = False
        Me.dtg1923.AllowUserToResizeRows = False
        Me.dtg1923.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg1923.Location = New System.Drawing.Point(5, 30)
        Me.dtg1923.Name = "dtg1923"
        Me.dtg1923.Size = New System.Drawing.Size(590, 100)
        Me.dtg1923.TabIndex = 96
        '
        'gp1921
        '
        Me.gp1921.Controls.Add(Me.gp1900)
        Me.gp1921.Controls.Add(Me.txt1921DescricaoComplementar)
        Me.gp1921.Controls.Add(Me.txt1921VlrAjuste)
        Me.gp1921.Controls.Add(Me.cmb1921CodigoAjuste)
        Me.gp1921.Controls.Add(Me.Label5)
        Me.gp1921.Controls.Add(Me.Label6)
        Me.gp1921.Controls.Add(Me.Label7)
        Me.gp1921.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp1921.Location = New System.Drawing.Point(0, 133)
        Me.gp1921.Name = "gp1921"
        Me.gp1921.Size = New System.Drawing.Size(610, 180)
        Me.gp1921.TabIndex = 99
        Me.gp1921.TabStop = False
        Me.gp1921.Text = "Ajuste, benefício e incentivo"
        '
        'gp1900
        '
        Me.gp1900.Controls.Add(Me.cmb1900iApuracao)
        Me.gp1900.Controls.Add(Me.dtpDtFin)
        Me.gp1900.Controls.Add(Me.Label1)
        Me.gp1900.Controls.Add(Me.dtpDtIni)
        Me.gp1900.Controls.Add(Me.Label2)
        Me.gp1900.Controls.Add(Me.Label3)
        Me.gp1900.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gp1900.Location = New System.Drawing.Point(6, 96)
        Me.gp1900.Name = "gp1900"
        Me.gp1900.Size = New System.Drawing.Size(598, 79)
        Me.gp1900.TabIndex = 103
        Me.gp1900.TabStop = False
        Me.gp1900.Text = "Indicador e período de sub-apuração do ICMS"
        '
        'cmb1900iApuracao
        '
        Me.cmb1900iApuracao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1900iApuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb1900iApuracao.FormattingEnabled = True
        Me.cmb1900iApuracao.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmb1900iApuracao.Location = New System.Drawing.Point(114, 20)
        Me.cmb1900iApuracao.Name = "cmb1900iApuracao"
        Me.cmb1900iApuracao.Size = New System.Drawing.Size(230, 21)
        Me.cmb1900iApuracao.TabIndex = 1
        '
        'dtpDtFin
        '
        Me.dtpDtFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDtFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDtFin.Location = New System.Drawing.Point(438, 45)
        Me.dtpDtFin.Name = "dtpDtFin"
        Me.dtpDtFin.Size = New System.Drawing.Size(96, 20)
        Me.dtpDtFin.TabIndex = 3
        Me.dtpDtFin.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(362, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Data Final :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDtIni
        '
        Me.dtpDtIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDtIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDtIni.Location = New System.Drawing.Point(114, 45)
        Me.dtpDtIni.Name = "dtpDtIni"
        Me.dtpDtIni.Size = New System.Drawing.Size(96, 20)
        Me.dtpDtIni.TabIndex = 2
        Me.dtpDtIni.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Índice de Apuração :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(45, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Data Inicial :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt1921DescricaoComplementar
        '
        Me.txt1921DescricaoComplementar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt1921DescricaoComplementar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1921DescricaoComplementar.Location = New System.Drawing.Point(125, 45)
        Me.txt1921DescricaoComplementar.MaxLength = 120
        Me.txt1921DescricaoComplementar.Name = "txt1921DescricaoComplementar"
        Me.txt1921DescricaoComplementar.Size = New System.Drawing.Size(479, 20)
        Me.txt1921DescricaoComplementar.TabIndex = 2
        '
        'txt1921VlrAjuste
        '
        Me.txt1921VlrAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1921VlrAjuste.Location = New System.Drawing.Point(125, 70)
        Me.txt1921VlrAjuste.MaxLength = 15
        Me.txt1921VlrAjuste.Name = "txt1921VlrAjuste"
        Me.txt1921VlrAjuste.Size = New System.Drawing.Size(150, 20)
        Me.txt1921VlrAjuste.TabIndex = 3
        '
        'cmb1921CodigoAjuste
        '
        Me.cmb1921CodigoAjuste.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1921CodigoAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb1921CodigoAjuste.FormattingEnabled = True
        Me.cmb1921CodigoAjuste.Location = New System.Drawing.Point(125, 20)
        Me.cmb1921CodigoAjuste.Name = "cmb1921CodigoAjuste"
        Me.cmb1921CodigoAjuste.Size = New System.Drawing.Size(479, 21)
        Me.cmb1921CodigoAjuste.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(28, 20)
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
        Me.Label6.Location = New System.Drawing.Point(10, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Desc. Complementar :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(35, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Valor do Ajuste :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtg1921
        '
        Me.dtg1921.AllowUserToAddRows = False
        Me.dtg1921.AllowUserToDeleteRows = False
        Me.dtg1921.AllowUserToOrderColumns = True
        Me.dtg1921.AllowUserToResizeColumns = False
        Me.dtg1921.AllowUserToResizeRows = False
        Me.dtg1921.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg1921.Location = New System.Drawing.Point(0, 28)
        Me.dtg1921.Name = "dtg1921"
        Me.dtg1921.Size = New System.Drawing.Size(610, 100)
        Me.dtg1921.TabIndex = 98
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(150, 5)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.dtpCompetencia.TabIndex = 1
        Me.dtpCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'frmR1921
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 652)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.tc1922)
        Me.Controls.Add(Me.gp1921)
        Me.Controls.Add(Me.dtg1921)
        Me.Controls.Add(Me.ts1921)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmR1921"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ajustes, Benefícios e Incentivos - Sub-Apuração ICMS"
        Me.ts1921.ResumeLayout(False)
        Me.ts1921.PerformLayout()
        Me.tc1922.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ts1922.ResumeLayout(False)
        Me.ts1922.PerformLayout()
        Me.gp1922.ResumeLayout(False)
        Me.gp1922.PerformLayout()
        CType(Me.dtg1922, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ts1923.ResumeLayout(False)
        Me.ts1923.PerformLayout()
        Me.gp1923.ResumeLayout(False)
        Me.gp1923.PerformLayout()
        CType(Me.dtg1923, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gp1921.ResumeLayout(False)
        Me.gp1921.PerformLayout()
        Me.gp1900.ResumeLayout(False)
        Me.gp1900.PerformLayout()
        CType(Me.dtg1921, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts1921 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn1921Novo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn1921Salvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn1921Excluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn1921Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tc1922 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ts1922 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn1922Novo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn1922Salvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn1922Excluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn1922Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents gp1922 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmb1922iOrigem As System.Windows.Forms.ComboBox
    Friend WithEvents txt1922Complemento As System.Windows.Forms.TextBox
    Friend WithEvents txt1922Processo As System.Windows.Forms.TextBox
    Friend WithEvents txt1922NroDA As System.Windows.Forms.TextBox
    Friend WithEvents txt1922NroProcesso As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtg1922 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents ts1923 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn1923Novo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn1923Salvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn1923Excluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn1923Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents gp1923 As System.Windows.Forms.GroupBox
    Friend WithEvents txt1923Sub As System.Windows.Forms.TextBox
    Friend WithEvents txt1923Serie As System.Windows.Forms.TextBox
    Friend WithEvents txt1923Participante As System.Windows.Forms.TextBox
    Friend WithEvents txt1923VlrAjuste As System.Windows.Forms.TextBox
    Friend WithEvents txt1923Item As System.Windows.Forms.TextBox
    Friend WithEvents dtp1923DtDoc As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt1923NroDoc As System.Windows.Forms.TextBox
    Friend WithEvents cmb1923Modelo As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dtg1923 As System.Windows.Forms.DataGridView
    Friend WithEvents gp1921 As System.Windows.Forms.GroupBox
    Friend WithEvents txt1921DescricaoComplementar As System.Windows.Forms.TextBox
    Friend WithEvents txt1921VlrAjuste As System.Windows.Forms.TextBox
    Friend WithEvents cmb1921CodigoAjuste As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtg1921 As System.Windows.Forms.DataGridView
    Friend WithEvents gp1900 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb1900iApuracao As System.Windows.Forms.ComboBox
    Friend WithEvents dtpDtFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpDtIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnR1921Sair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
End Class
