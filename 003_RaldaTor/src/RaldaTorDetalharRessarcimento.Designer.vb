<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RaldaTorDetalharRessarcimento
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RaldaTorDetalharRessarcimento))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.dtPeriodo = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtTotalItensCalculados = New System.Windows.Forms.TextBox
        Me.txtDevolucaoSaidas = New System.Windows.Forms.TextBox
        Me.txtEnquadramento4 = New System.Windows.Forms.TextBox
        Me.txtEnquadramento3 = New System.Windows.Forms.TextBox
        Me.txtEnquadramento2 = New System.Windows.Forms.TextBox
        Me.txtEnquadramento1 = New System.Windows.Forms.TextBox
        Me.txtEnquadramento0 = New System.Windows.Forms.TextBox
        Me.txtSaidas = New System.Windows.Forms.TextBox
        Me.txtDevolucaoEntradas = New System.Windows.Forms.TextBox
        Me.txtEntradas = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnFechamentoCal = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtProtocoloCalc = New System.Windows.Forms.TextBox
        Me.lblDataRCal = New System.Windows.Forms.Label
        Me.lblUsuarioPCal = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblDataCal = New System.Windows.Forms.Label
        Me.lblUsuarioCal = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btnFechamentoRecal = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtProtocoloRecalc = New System.Windows.Forms.TextBox
        Me.lblDataPRecal = New System.Windows.Forms.Label
        Me.lblUsuarioPRecal = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.lblDataRecal = New System.Windows.Forms.Label
        Me.lblUsuarioRecal = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtTotalPeriodo = New System.Windows.Forms.TextBox
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator4, Me.btnSair, Me.btnRefresh, Me.ToolStripSeparator1})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(852, 25)
        Me.ToolStrip.TabIndex = 9
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = CType(resources.GetObject("btnSair.Image"), System.Drawing.Image)
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'dtPeriodo
        '
        Me.dtPeriodo.CustomFormat = "MM/yyyy"
        Me.dtPeriodo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPeriodo.Location = New System.Drawing.Point(155, 3)
        Me.dtPeriodo.Name = "dtPeriodo"
        Me.dtPeriodo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPeriodo.Size = New System.Drawing.Size(111, 20)
        Me.dtPeriodo.TabIndex = 23
        Me.dtPeriodo.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(101, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Periodo :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTotalItensCalculados)
        Me.GroupBox1.Controls.Add(Me.txtDevolucaoSaidas)
        Me.GroupBox1.Controls.Add(Me.txtEnquadramento4)
        Me.GroupBox1.Controls.Add(Me.txtEnquadramento3)
        Me.GroupBox1.Controls.Add(Me.txtEnquadramento2)
        Me.GroupBox1.Controls.Add(Me.txtEnquadramento1)
        Me.GroupBox1.Controls.Add(Me.txtEnquadramento0)
        Me.GroupBox1.Controls.Add(Me.txtSaidas)
        Me.GroupBox1.Controls.Add(Me.txtDevolucaoEntradas)
        Me.GroupBox1.Controls.Add(Me.txtEntradas)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(359, 328)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Totais de Itens Calculados por Pedíodo : "
        '
        'txtTotalItensCalculados
        '
        Me.txtTotalItensCalculados.Location = New System.Drawing.Point(168, 257)
        Me.txtTotalItensCalculados.Name = "txtTotalItensCalculados"
        Me.txtTotalItensCalculados.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalItensCalculados.TabIndex = 19
        '
        'txtDevolucaoSaidas
        '
        Me.txtDevolucaoSaidas.Location = New System.Drawing.Point(144, 216)
        Me.txtDevolucaoSaidas.Name = "txtDevolucaoSaidas"
        Me.txtDevolucaoSaidas.Size = New System.Drawing.Size(124, 20)
        Me.txtDevolucaoSaidas.TabIndex = 18
        '
        'txtEnquadramento4
        '
        Me.txtEnquadramento4.Location = New System.Drawing.Point(168, 192)
        Me.txtEnquadramento4.Name = "txtEnquadramento4"
        Me.txtEnquadramento4.Size = New System.Drawing.Size(100, 20)
        Me.txtEnquadramento4.TabIndex = 17
        '
        'txtEnquadramento3
        '
        Me.txtEnquadramento3.Location = New System.Drawing.Point(168, 167)
        Me.txtEnquadramento3.Name = "txtEnquadramento3"
        Me.txtEnquadramento3.Size = New System.Drawing.Size(100, 20)
        Me.txtEnquadramento3.TabIndex = 16
        '
        'txtEnquadramento2
        '
        Me.txtEnquadramento2.Location = New System.Drawing.Point(168, 143)
        Me.txtEnquadramento2.Name = "txtEnquadramento2"
        Me.txtEnquadramento2.Size = New System.Drawing.Size(100, 20)
        Me.txtEnquadramento2.TabIndex = 15
        '
        'txtEnquadramento1
        '
        Me.txtEnquadramento1.Location = New System.Drawing.Point(167, 118)
        Me.txtEnquadramento1.Name = "txtEnquadramento1"
        Me.txtEnquadramento1.Size = New System.Drawing.Size(100, 20)
        Me.txtEnquadramento1.TabIndex = 14
        '
        'txtEnquadramento0
        '
        Me.txtEnquadramento0.Location = New System.Drawing.Point(168, 94)
        Me.txtEnquadramento0.Name = "txtEnquadramento0"
        Me.txtEnquadramento0.Size = New System.Drawing.Size(100, 20)
        Me.txtEnquadramento0.TabIndex = 13
        '
        'txtSaidas
        '
        Me.txtSaidas.Location = New System.Drawing.Point(92, 70)
        Me.txtSaidas.Name = "txtSaidas"
        Me.txtSaidas.Size = New System.Drawing.Size(176, 20)
        Me.txtSaidas.TabIndex = 12
        '
        'txtDevolucaoEntradas
        '
        Me.txtDevolucaoEntradas.Location = New System.Drawing.Point(159, 46)
        Me.txtDevolucaoEntradas.Name = "txtDevolucaoEntradas"
        Me.txtDevolucaoEntradas.Size = New System.Drawing.Size(109, 20)
        Me.txtDevolucaoEntradas.TabIndex = 11
        '
        'txtEntradas
        '
        Me.txtEntradas.Location = New System.Drawing.Point(92, 23)
        Me.txtEntradas.Name = "txtEntradas"
        Me.txtEntradas.Size = New System.Drawing.Size(176, 20)
        Me.txtEntradas.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(31, 264)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(133, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Total de Itens Calculados :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(31, 220)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Devoluções Saídas :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(64, 199)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Enquadramento 4 :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(64, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Enquadramento 3 :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(64, 150)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Enquadramento 2 :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(64, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Enquadramento 1 :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(64, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Enquadramento 0 :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(31, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Saídas :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Devoluções de Entradas :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Entradas :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnFechamentoCal)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(388, 31)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(449, 180)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Arquivo de Cálculo do Ressarcimento / Complemento de ICMS :"
        '
        'btnFechamentoCal
        '
        Me.btnFechamentoCal.Location = New System.Drawing.Point(135, 146)
        Me.btnFechamentoCal.Name = "btnFechamentoCal"
        Me.btnFechamentoCal.Size = New System.Drawing.Size(174, 26)
        Me.btnFechamentoCal.TabIndex = 4
        Me.btnFechamentoCal.Text = "Fechamento do Periodo"
        Me.btnFechamentoCal.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblDataCal)
        Me.GroupBox4.Controls.Add(Me.lblUsuarioCal)
        Me.GroupBox4.Controls.Add(Me.txtProtocoloCalc)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Location = New System.Drawing.Point(227, 26)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 116)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Protocolo :"
        '
        'txtProtocoloCalc
        '
        Me.txtProtocoloCalc.Location = New System.Drawing.Point(14, 21)
        Me.txtProtocoloCalc.Name = "txtProtocoloCalc"
        Me.txtProtocoloCalc.Size = New System.Drawing.Size(180, 20)
        Me.txtProtocoloCalc.TabIndex = 7
        '
        'lblDataRCal
        '
        Me.lblDataRCal.AutoSize = True
        Me.lblDataRCal.Location = New System.Drawing.Point(73, 84)
        Me.lblDataRCal.Name = "lblDataRCal"
        Me.lblDataRCal.Size = New System.Drawing.Size(45, 13)
        Me.lblDataRCal.TabIndex = 5
        Me.lblDataRCal.Text = "Label34"
        '
        'lblUsuarioPCal
        '
        Me.lblUsuarioPCal.AutoSize = True
        Me.lblUsuarioPCal.Location = New System.Drawing.Point(73, 51)
        Me.lblUsuarioPCal.Name = "lblUsuarioPCal"
        Me.lblUsuarioPCal.Size = New System.Drawing.Size(45, 13)
        Me.lblUsuarioPCal.TabIndex = 4
        Me.lblUsuarioPCal.Text = "Label33"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(11, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Data :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 53)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Usuário :"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblDataRCal)
        Me.GroupBox3.Controls.Add(Me.lblUsuarioPCal)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Location = New System.Drawing.Point(17, 26)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(204, 116)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Geração : "
        '
        'lblDataCal
        '
        Me.lblDataCal.AutoSize = True
        Me.lblDataCal.Location = New System.Drawing.Point(62, 84)
        Me.lblDataCal.Name = "lblDataCal"
        Me.lblDataCal.Size = New System.Drawing.Size(45, 13)
        Me.lblDataCal.TabIndex = 5
        Me.lblDataCal.Text = "Label31"
        '
        'lblUsuarioCal
        '
        Me.lblUsuarioCal.AutoSize = True
        Me.lblUsuarioCal.Location = New System.Drawing.Point(62, 53)
        Me.lblUsuarioCal.Name = "lblUsuarioCal"
        Me.lblUsuarioCal.Size = New System.Drawing.Size(45, 13)
        Me.lblUsuarioCal.TabIndex = 4
        Me.lblUsuarioCal.Text = "Label30"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(18, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Data :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(18, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Usuário :"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnFechamentoRecal)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Location = New System.Drawing.Point(388, 226)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(449, 180)
        Me.GroupBox5.TabIndex = 26
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Arquivo de Recálculo do Ressarcimento / Complemento de ICMS :"
        '
        'btnFechamentoRecal
        '
        Me.btnFechamentoRecal.Location = New System.Drawing.Point(135, 147)
        Me.btnFechamentoRecal.Name = "btnFechamentoRecal"
        Me.btnFechamentoRecal.Size = New System.Drawing.Size(174, 26)
        Me.btnFechamentoRecal.TabIndex = 4
        Me.btnFechamentoRecal.Text = "Fechamento do Periodo"
        Me.btnFechamentoRecal.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtProtocoloRecalc)
        Me.GroupBox6.Controls.Add(Me.lblDataPRecal)
        Me.GroupBox6.Controls.Add(Me.lblUsuarioPRecal)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Location = New System.Drawing.Point(227, 26)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(200, 116)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Protocolo :"
        '
        'txtProtocoloRecalc
        '
        Me.txtProtocoloRecalc.Location = New System.Drawing.Point(14, 19)
        Me.txtProtocoloRecalc.Name = "txtProtocoloRecalc"
        Me.txtProtocoloRecalc.Size = New System.Drawing.Size(180, 20)
        Me.txtProtocoloRecalc.TabIndex = 7
        '
        'lblDataPRecal
        '
        Me.lblDataPRecal.AutoSize = True
        Me.lblDataPRecal.Location = New System.Drawing.Point(62, 86)
        Me.lblDataPRecal.Name = "lblDataPRecal"
        Me.lblDataPRecal.Size = New System.Drawing.Size(45, 13)
        Me.lblDataPRecal.TabIndex = 5
        Me.lblDataPRecal.Text = "Label41"
        '
        'lblUsuarioPRecal
        '
        Me.lblUsuarioPRecal.AutoSize = True
        Me.lblUsuarioPRecal.Location = New System.Drawing.Point(62, 56)
        Me.lblUsuarioPRecal.Name = "lblUsuarioPRecal"
        Me.lblUsuarioPRecal.Size = New System.Drawing.Size(45, 13)
        Me.lblUsuarioPRecal.TabIndex = 4
        Me.lblUsuarioPRecal.Text = "Label40"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 87)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(36, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Data :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 56)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Usuário :"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lblDataRecal)
        Me.GroupBox7.Controls.Add(Me.lblUsuarioRecal)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Location = New System.Drawing.Point(17, 26)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(204, 116)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Geração :"
        '
        'lblDataRecal
        '
        Me.lblDataRecal.AutoSize = True
        Me.lblDataRecal.Location = New System.Drawing.Point(73, 86)
        Me.lblDataRecal.Name = "lblDataRecal"
        Me.lblDataRecal.Size = New System.Drawing.Size(45, 13)
        Me.lblDataRecal.TabIndex = 5
        Me.lblDataRecal.Text = "Label38"
        '
        'lblUsuarioRecal
        '
        Me.lblUsuarioRecal.AutoSize = True
        Me.lblUsuarioRecal.Location = New System.Drawing.Point(73, 56)
        Me.lblUsuarioRecal.Name = "lblUsuarioRecal"
        Me.lblUsuarioRecal.Size = New System.Drawing.Size(45, 13)
        Me.lblUsuarioRecal.TabIndex = 4
        Me.lblUsuarioRecal.Text = "Label37"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(18, 87)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(36, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Data :"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(18, 56)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Usuário :"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 420)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(852, 22)
        Me.StatusStrip1.TabIndex = 27
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.Location = New System.Drawing.Point(25, 422)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(38, 15)
        Me.Label26.TabIndex = 28
        Me.Label26.Text = "Data :"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Location = New System.Drawing.Point(754, 423)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 15)
        Me.Label27.TabIndex = 29
        Me.Label27.Text = "Hora :"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(22, 42)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(239, 13)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "Total (Ressarcimento ou Complemento) Período :"
        '
        'txtTotalPeriodo
        '
        Me.txtTotalPeriodo.Location = New System.Drawing.Point(267, 35)
        Me.txtTotalPeriodo.Name = "txtTotalPeriodo"
        Me.txtTotalPeriodo.Size = New System.Drawing.Size(104, 20)
        Me.txtTotalPeriodo.TabIndex = 31
        '
        'RaldaTorDetalharRessarcimento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 442)
        Me.Controls.Add(Me.txtTotalPeriodo)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dtPeriodo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RaldaTorDetalharRessarcimento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RaldaTorDetalharRessarcimento"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtPeriodo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtDevolucaoEntradas As System.Windows.Forms.TextBox
    Friend WithEvents txtEntradas As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalItensCalculados As System.Windows.Forms.TextBox
    Friend WithEvents txtDevolucaoSaidas As System.Windows.Forms.TextBox
    Friend WithEvents txtEnquadramento4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEnquadramento3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEnquadramento2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEnquadramento1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEnquadramento0 As System.Windows.Forms.TextBox
    Friend WithEvents txtSaidas As System.Windows.Forms.TextBox
    Friend WithEvents lblDataRCal As System.Windows.Forms.Label
    Friend WithEvents lblUsuarioPCal As System.Windows.Forms.Label
    Friend WithEvents lblDataCal As System.Windows.Forms.Label
    Friend WithEvents lblUsuarioCal As System.Windows.Forms.Label
    Friend WithEvents txtTotalPeriodo As System.Windows.Forms.TextBox
    Friend WithEvents lblDataPRecal As System.Windows.Forms.Label
    Friend WithEvents lblUsuarioPRecal As System.Windows.Forms.Label
    Friend WithEvents lblDataRecal As System.Windows.Forms.Label
    Friend WithEvents lblUsuarioRecal As System.Windows.Forms.Label
    Friend WithEvents btnFechamentoCal As System.Windows.Forms.Button
    Friend WithEvents txtProtocoloCalc As System.Windows.Forms.TextBox
    Friend WithEvents btnFechamentoRecal As System.Windows.Forms.Button
    Friend WithEvents txtProtocoloRecalc As System.Windows.Forms.TextBox
End Class
