Partial Class frmAlertas
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlertas))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblP1_P = New System.Windows.Forms.Label
        Me.lblP1 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtT1 = New System.Windows.Forms.Label
        Me.txtT1_Vermelho = New System.Windows.Forms.Label
        Me.txtT1_Amarelo = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtT1_Verde = New System.Windows.Forms.Label
        Me.pct1 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblP3_P = New System.Windows.Forms.Label
        Me.lblP3 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtT3 = New System.Windows.Forms.Label
        Me.txtT3_Vermelho = New System.Windows.Forms.Label
        Me.txtT3_Amarelo = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtT3_Verde = New System.Windows.Forms.Label
        Me.pct3 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblP5_P = New System.Windows.Forms.Label
        Me.lblP5 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.pct5 = New System.Windows.Forms.PictureBox
        Me.txtT5 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lblP7_P = New System.Windows.Forms.Label
        Me.lblP7 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtT7 = New System.Windows.Forms.Label
        Me.pct7 = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtTNaoEncon_Vermelho = New System.Windows.Forms.Label
        Me.txtTNaoEncon_Amarelo = New System.Windows.Forms.Label
        Me.txtTNaoEncon_Verde = New System.Windows.Forms.Label
        Me.txtTNaoEncon = New System.Windows.Forms.Label
        Me.lblTPend_P = New System.Windows.Forms.Label
        Me.txtTPend_Vermelho = New System.Windows.Forms.Label
        Me.txtTPend_Amarelo = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtTPend_Verde = New System.Windows.Forms.Label
        Me.lblTPend = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTPend = New System.Windows.Forms.Label
        Me.pctPend = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TimerPend = New System.Windows.Forms.Timer(Me.components)
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnVisualizar = New System.Windows.Forms.Button
        Me.txtTicket = New System.Windows.Forms.Label
        Me.lblTicket = New System.Windows.Forms.Label
        Me.lblRev_P = New System.Windows.Forms.Label
        Me.txtTR_Vermelho = New System.Windows.Forms.Label
        Me.txtTR_Amarelo = New System.Windows.Forms.Label
        Me.txtTR_Verde = New System.Windows.Forms.Label
        Me.txtTR = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtTL_Vermelho = New System.Windows.Forms.Label
        Me.txtTL_Amarelo = New System.Windows.Forms.Label
        Me.txtTL_Verde = New System.Windows.Forms.Label
        Me.txtTL = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtTS_Vermelho = New System.Windows.Forms.Label
        Me.txtTS_Amarelo = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtTS_Verde = New System.Windows.Forms.Label
        Me.lblRev = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtTS = New System.Windows.Forms.Label
        Me.pctRev = New System.Windows.Forms.PictureBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TimerREV = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Label12 = New System.Windows.Forms.Label
        Me.pnlCadastrosAbertos = New System.Windows.Forms.Panel
        Me.btnFechar = New System.Windows.Forms.Button
        Me.TimerIMPC = New System.Windows.Forms.Timer(Me.components)
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtRefSemFedSefaz = New System.Windows.Forms.Label
        Me.pctIMPC_NCM = New System.Windows.Forms.PictureBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.lblIMPC_P = New System.Windows.Forms.Label
        Me.lblIMPC = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtTPendIMPC_Verde = New System.Windows.Forms.Label
        Me.txtTPendIMPC = New System.Windows.Forms.Label
        Me.txtTPendIMPC_Vermelho = New System.Windows.Forms.Label
        Me.txtTPendIMPC_Amarelo = New System.Windows.Forms.Label
        Me.pctIMPC_EAN = New System.Windows.Forms.PictureBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtCenariosParadosIC = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtCenariosParadosIG = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtTRefIMPC_Vermelho = New System.Windows.Forms.Label
        Me.txtTRefIMPC_Amarelo = New System.Windows.Forms.Label
        Me.txtTRefIMPC_Verde = New System.Windows.Forms.Label
        Me.txtTRefIMPC = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.pct1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.pct3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.pct5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.pct7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.pctPend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.pctRev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCadastrosAbertos.SuspendLayout()
        CType(Me.pctIMPC_NCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctIMPC_EAN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(64, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(298, 18)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "1-EANs ainda sem referenciais"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(64, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(248, 18)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "3-NCMs alterados por XML"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(64, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(198, 18)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "5-NCMs Inexistentes"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(64, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(408, 18)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "7-EAN c/ Referencial Não Mais Existentes"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblP1_P)
        Me.Panel1.Controls.Add(Me.lblP1)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtT1)
        Me.Panel1.Controls.Add(Me.txtT1_Vermelho)
        Me.Panel1.Controls.Add(Me.txtT1_Amarelo)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtT1_Verde)
        Me.Panel1.Controls.Add(Me.pct1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(5, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1007, 58)
        Me.Panel1.TabIndex = 21
        '
        'lblP1_P
        '
        Me.lblP1_P.AutoSize = True
        Me.lblP1_P.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP1_P.ForeColor = System.Drawing.Color.White
        Me.lblP1_P.Location = New System.Drawing.Point(879, 35)
        Me.lblP1_P.Name = "lblP1_P"
        Me.lblP1_P.Size = New System.Drawing.Size(127, 16)
        Me.lblP1_P.TabIndex = 133
        Me.lblP1_P.Text = "Próximo: HH:mm:ss"
        Me.lblP1_P.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblP1
        '
        Me.lblP1.AutoSize = True
        Me.lblP1.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP1.ForeColor = System.Drawing.Color.White
        Me.lblP1.Location = New System.Drawing.Point(885, 12)
        Me.lblP1.Name = "lblP1"
        Me.lblP1.Size = New System.Drawing.Size(120, 16)
        Me.lblP1.TabIndex = 132
        Me.lblP1.Text = "Último: HH:mm:ss"
        Me.lblP1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label13.Location = New System.Drawing.Point(482, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 18)
        Me.Label13.TabIndex = 131
        Me.Label13.Text = "TOTAL"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtT1
        '
        Me.txtT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT1.ForeColor = System.Drawing.Color.White
        Me.txtT1.Location = New System.Drawing.Point(482, 30)
        Me.txtT1.Name = "txtT1"
        Me.txtT1.Size = New System.Drawing.Size(81, 18)
        Me.txtT1.TabIndex = 130
        Me.txtT1.Text = "9.999.999"
        Me.txtT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtT1_Vermelho
        '
        Me.txtT1_Vermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT1_Vermelho.ForeColor = System.Drawing.Color.White
        Me.txtT1_Vermelho.Location = New System.Drawing.Point(788, 30)
        Me.txtT1_Vermelho.Name = "txtT1_Vermelho"
        Me.txtT1_Vermelho.Size = New System.Drawing.Size(81, 18)
        Me.txtT1_Vermelho.TabIndex = 129
        Me.txtT1_Vermelho.Text = "9.999.999"
        Me.txtT1_Vermelho.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtT1_Amarelo
        '
        Me.txtT1_Amarelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT1_Amarelo.ForeColor = System.Drawing.Color.White
        Me.txtT1_Amarelo.Location = New System.Drawing.Point(687, 30)
        Me.txtT1_Amarelo.Name = "txtT1_Amarelo"
        Me.txtT1_Amarelo.Size = New System.Drawing.Size(81, 18)
        Me.txtT1_Amarelo.TabIndex = 128
        Me.txtT1_Amarelo.Text = "9.999.999"
        Me.txtT1_Amarelo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(770, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 18)
        Me.Label9.TabIndex = 127
        Me.Label9.Text = "> 48h"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Yellow
        Me.Label8.Location = New System.Drawing.Point(670, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 18)
        Me.Label8.TabIndex = 126
        Me.Label8.Text = " 24h - 48h"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Green
        Me.Label7.Location = New System.Drawing.Point(587, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 18)
        Me.Label7.TabIndex = 125
        Me.Label7.Text = "< 24h"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtT1_Verde
        '
        Me.txtT1_Verde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT1_Verde.ForeColor = System.Drawing.Color.White
        Me.txtT1_Verde.Location = New System.Drawing.Point(587, 30)
        Me.txtT1_Verde.Name = "txtT1_Verde"
        Me.txtT1_Verde.Size = New System.Drawing.Size(81, 18)
        Me.txtT1_Verde.TabIndex = 124
        Me.txtT1_Verde.Text = "9.999.999"
        Me.txtT1_Verde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pct1
        '
        Me.pct1.Image = Global.TelriLor.My.Resources.Resources.ico_ball_green
        Me.pct1.Location = New System.Drawing.Point(6, 3)
        Me.pct1.Name = "pct1"
        Me.pct1.Size = New System.Drawing.Size(48, 48)
        Me.pct1.TabIndex = 28
        Me.pct1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblP3_P)
        Me.Panel2.Controls.Add(Me.lblP3)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txtT3)
        Me.Panel2.Controls.Add(Me.txtT3_Vermelho)
        Me.Panel2.Controls.Add(Me.txtT3_Amarelo)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.txtT3_Verde)
        Me.Panel2.Controls.Add(Me.pct3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(5, 67)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1006, 58)
        Me.Panel2.TabIndex = 22
        '
        'lblP3_P
        '
        Me.lblP3_P.AutoSize = True
        Me.lblP3_P.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP3_P.ForeColor = System.Drawing.Color.White
        Me.lblP3_P.Location = New System.Drawing.Point(879, 30)
        Me.lblP3_P.Name = "lblP3_P"
        Me.lblP3_P.Size = New System.Drawing.Size(127, 16)
        Me.lblP3_P.TabIndex = 141
        Me.lblP3_P.Text = "Próximo: HH:mm:ss"
        Me.lblP3_P.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblP3
        '
        Me.lblP3.AutoSize = True
        Me.lblP3.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP3.ForeColor = System.Drawing.Color.White
        Me.lblP3.Location = New System.Drawing.Point(885, 13)
        Me.lblP3.Name = "lblP3"
        Me.lblP3.Size = New System.Drawing.Size(120, 16)
        Me.lblP3.TabIndex = 140
        Me.lblP3.Text = "Último: HH:mm:ss"
        Me.lblP3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label14.Location = New System.Drawing.Point(482, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 18)
        Me.Label14.TabIndex = 139
        Me.Label14.Text = "TOTAL"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtT3
        '
        Me.txtT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT3.ForeColor = System.Drawing.Color.White
        Me.txtT3.Location = New System.Drawing.Point(482, 30)
        Me.txtT3.Name = "txtT3"
        Me.txtT3.Size = New System.Drawing.Size(81, 18)
        Me.txtT3.TabIndex = 138
        Me.txtT3.Text = "9.999.999"
        Me.txtT3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtT3_Vermelho
        '
        Me.txtT3_Vermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT3_Vermelho.ForeColor = System.Drawing.Color.White
        Me.txtT3_Vermelho.Location = New System.Drawing.Point(788, 30)
        Me.txtT3_Vermelho.Name = "txtT3_Vermelho"
        Me.txtT3_Vermelho.Size = New System.Drawing.Size(81, 18)
        Me.txtT3_Vermelho.TabIndex = 137
        Me.txtT3_Vermelho.Text = "9.999.999"
        Me.txtT3_Vermelho.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtT3_Amarelo
        '
        Me.txtT3_Amarelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT3_Amarelo.ForeColor = System.Drawing.Color.White
        Me.txtT3_Amarelo.Location = New System.Drawing.Point(687, 30)
        Me.txtT3_Amarelo.Name = "txtT3_Amarelo"
        Me.txtT3_Amarelo.Size = New System.Drawing.Size(81, 18)
        Me.txtT3_Amarelo.TabIndex = 136
        Me.txtT3_Amarelo.Text = "9.999.999"
        Me.txtT3_Amarelo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(770, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 18)
        Me.Label18.TabIndex = 135
        Me.Label18.Text = "> 48h"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Yellow
        Me.Label19.Location = New System.Drawing.Point(670, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(112, 18)
        Me.Label19.TabIndex = 134
        Me.Label19.Text = " 24h - 48h"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Green
        Me.Label20.Location = New System.Drawing.Point(587, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 18)
        Me.Label20.TabIndex = 133
        Me.Label20.Text = "< 24h"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtT3_Verde
        '
        Me.txtT3_Verde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT3_Verde.ForeColor = System.Drawing.Color.White
        Me.txtT3_Verde.Location = New System.Drawing.Point(587, 30)
        Me.txtT3_Verde.Name = "txtT3_Verde"
        Me.txtT3_Verde.Size = New System.Drawing.Size(81, 18)
        Me.txtT3_Verde.TabIndex = 132
        Me.txtT3_Verde.Text = "9.999.999"
        Me.txtT3_Verde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pct3
        '
        Me.pct3.Image = Global.TelriLor.My.Resources.Resources.ico_ball_green
        Me.pct3.Location = New System.Drawing.Point(6, 3)
        Me.pct3.Name = "pct3"
        Me.pct3.Size = New System.Drawing.Size(50, 50)
        Me.pct3.TabIndex = 29
        Me.pct3.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblP5_P)
        Me.Panel3.Controls.Add(Me.lblP5)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.pct5)
        Me.Panel3.Controls.Add(Me.txtT5)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(5, 131)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1007, 58)
        Me.Panel3.TabIndex = 23
        '
        'lblP5_P
        '
        Me.lblP5_P.AutoSize = True
        Me.lblP5_P.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP5_P.ForeColor = System.Drawing.Color.White
        Me.lblP5_P.Location = New System.Drawing.Point(879, 29)
        Me.lblP5_P.Name = "lblP5_P"
        Me.lblP5_P.Size = New System.Drawing.Size(127, 16)
        Me.lblP5_P.TabIndex = 143
        Me.lblP5_P.Text = "Próximo: HH:mm:ss"
        Me.lblP5_P.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblP5
        '
        Me.lblP5.AutoSize = True
        Me.lblP5.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP5.ForeColor = System.Drawing.Color.White
        Me.lblP5.Location = New System.Drawing.Point(885, 11)
        Me.lblP5.Name = "lblP5"
        Me.lblP5.Size = New System.Drawing.Size(120, 16)
        Me.lblP5.TabIndex = 142
        Me.lblP5.Text = "Último: HH:mm:ss"
        Me.lblP5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label22.Location = New System.Drawing.Point(482, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(81, 18)
        Me.Label22.TabIndex = 141
        Me.Label22.Text = "TOTAL"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pct5
        '
        Me.pct5.Image = Global.TelriLor.My.Resources.Resources.ico_ball_green
        Me.pct5.Location = New System.Drawing.Point(6, 5)
        Me.pct5.Name = "pct5"
        Me.pct5.Size = New System.Drawing.Size(50, 50)
        Me.pct5.TabIndex = 29
        Me.pct5.TabStop = False
        '
        'txtT5
        '
        Me.txtT5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT5.ForeColor = System.Drawing.Color.White
        Me.txtT5.Location = New System.Drawing.Point(482, 29)
        Me.txtT5.Name = "txtT5"
        Me.txtT5.Size = New System.Drawing.Size(81, 18)
        Me.txtT5.TabIndex = 140
        Me.txtT5.Text = "9.999.999"
        Me.txtT5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lblP7_P)
        Me.Panel4.Controls.Add(Me.lblP7)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.txtT7)
        Me.Panel4.Controls.Add(Me.pct7)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Location = New System.Drawing.Point(5, 195)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1007, 58)
        Me.Panel4.TabIndex = 24
        '
        'lblP7_P
        '
        Me.lblP7_P.AutoSize = True
        Me.lblP7_P.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP7_P.ForeColor = System.Drawing.Color.White
        Me.lblP7_P.Location = New System.Drawing.Point(879, 29)
        Me.lblP7_P.Name = "lblP7_P"
        Me.lblP7_P.Size = New System.Drawing.Size(127, 16)
        Me.lblP7_P.TabIndex = 145
        Me.lblP7_P.Text = "Próximo: HH:mm:ss"
        Me.lblP7_P.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblP7
        '
        Me.lblP7.AutoSize = True
        Me.lblP7.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP7.ForeColor = System.Drawing.Color.White
        Me.lblP7.Location = New System.Drawing.Point(885, 11)
        Me.lblP7.Name = "lblP7"
        Me.lblP7.Size = New System.Drawing.Size(120, 16)
        Me.lblP7.TabIndex = 144
        Me.lblP7.Text = "Último: HH:mm:ss"
        Me.lblP7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label24.Location = New System.Drawing.Point(482, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(81, 18)
        Me.Label24.TabIndex = 143
        Me.Label24.Text = "TOTAL"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtT7
        '
        Me.txtT7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT7.ForeColor = System.Drawing.Color.White
        Me.txtT7.Location = New System.Drawing.Point(482, 26)
        Me.txtT7.Name = "txtT7"
        Me.txtT7.Size = New System.Drawing.Size(81, 18)
        Me.txtT7.TabIndex = 142
        Me.txtT7.Text = "9.999.999"
        Me.txtT7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pct7
        '
        Me.pct7.Image = Global.TelriLor.My.Resources.Resources.ico_ball_green
        Me.pct7.Location = New System.Drawing.Point(6, 3)
        Me.pct7.Name = "pct7"
        Me.pct7.Size = New System.Drawing.Size(50, 50)
        Me.pct7.TabIndex = 31
        Me.pct7.TabStop = False
        '
        'Timer1
        '
        '
        'Timer3
        '
        '
        'Timer5
        '
        '
        'Timer7
        '
        '
        'Timer8
        '
        '
        'Timer9
        '
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ico-ball-green.png")
        Me.ImageList1.Images.SetKeyName(1, "ico-ball-yel.png")
        Me.ImageList1.Images.SetKeyName(2, "ico-ball-red.png")
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label34)
        Me.Panel7.Controls.Add(Me.txtTNaoEncon_Vermelho)
        Me.Panel7.Controls.Add(Me.txtTNaoEncon_Amarelo)
        Me.Panel7.Controls.Add(Me.txtTNaoEncon_Verde)
        Me.Panel7.Controls.Add(Me.txtTNaoEncon)
        Me.Panel7.Controls.Add(Me.lblTPend_P)
        Me.Panel7.Controls.Add(Me.txtTPend_Vermelho)
        Me.Panel7.Controls.Add(Me.txtTPend_Amarelo)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.Label21)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Controls.Add(Me.txtTPend_Verde)
        Me.Panel7.Controls.Add(Me.lblTPend)
        Me.Panel7.Controls.Add(Me.Label11)
        Me.Panel7.Controls.Add(Me.txtTPend)
        Me.Panel7.Controls.Add(Me.pctPend)
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Location = New System.Drawing.Point(5, 387)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1007, 80)
        Me.Panel7.TabIndex = 27
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(84, 55)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(388, 18)
        Me.Label34.TabIndex = 158
        Me.Label34.Text = "Solicitacoes no Status NÃO ENCONTRADOS"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTNaoEncon_Vermelho
        '
        Me.txtTNaoEncon_Vermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTNaoEncon_Vermelho.ForeColor = System.Drawing.Color.White
        Me.txtTNaoEncon_Vermelho.Location = New System.Drawing.Point(788, 51)
        Me.txtTNaoEncon_Vermelho.Name = "txtTNaoEncon_Vermelho"
        Me.txtTNaoEncon_Vermelho.Size = New System.Drawing.Size(81, 18)
        Me.txtTNaoEncon_Vermelho.TabIndex = 157
        Me.txtTNaoEncon_Vermelho.Text = "9.999.999"
        Me.txtTNaoEncon_Vermelho.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTNaoEncon_Amarelo
        '
        Me.txtTNaoEncon_Amarelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTNaoEncon_Amarelo.ForeColor = System.Drawing.Color.White
        Me.txtTNaoEncon_Amarelo.Location = New System.Drawing.Point(687, 53)
        Me.txtTNaoEncon_Amarelo.Name = "txtTNaoEncon_Amarelo"
        Me.txtTNaoEncon_Amarelo.Size = New System.Drawing.Size(81, 18)
        Me.txtTNaoEncon_Amarelo.TabIndex = 156
        Me.txtTNaoEncon_Amarelo.Text = "9.999.999"
        Me.txtTNaoEncon_Amarelo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTNaoEncon_Verde
        '
        Me.txtTNaoEncon_Verde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTNaoEncon_Verde.ForeColor = System.Drawing.Color.White
        Me.txtTNaoEncon_Verde.Location = New System.Drawing.Point(587, 53)
        Me.txtTNaoEncon_Verde.Name = "txtTNaoEncon_Verde"
        Me.txtTNaoEncon_Verde.Size = New System.Drawing.Size(81, 18)
        Me.txtTNaoEncon_Verde.TabIndex = 155
        Me.txtTNaoEncon_Verde.Text = "9.999.999"
        Me.txtTNaoEncon_Verde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTNaoEncon
        '
        Me.txtTNaoEncon.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTNaoEncon.ForeColor = System.Drawing.Color.White
        Me.txtTNaoEncon.Location = New System.Drawing.Point(482, 53)
        Me.txtTNaoEncon.Name = "txtTNaoEncon"
        Me.txtTNaoEncon.Size = New System.Drawing.Size(81, 18)
        Me.txtTNaoEncon.TabIndex = 154
        Me.txtTNaoEncon.Text = "9.999.999"
        Me.txtTNaoEncon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTPend_P
        '
        Me.lblTPend_P.AutoSize = True
        Me.lblTPend_P.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTPend_P.ForeColor = System.Drawing.Color.White
        Me.lblTPend_P.Location = New System.Drawing.Point(879, 31)
        Me.lblTPend_P.Name = "lblTPend_P"
        Me.lblTPend_P.Size = New System.Drawing.Size(127, 16)
        Me.lblTPend_P.TabIndex = 153
        Me.lblTPend_P.Text = "Próximo: HH:mm:ss"
        Me.lblTPend_P.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTPend_Vermelho
        '
        Me.txtTPend_Vermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPend_Vermelho.ForeColor = System.Drawing.Color.White
        Me.txtTPend_Vermelho.Location = New System.Drawing.Point(788, 28)
        Me.txtTPend_Vermelho.Name = "txtTPend_Vermelho"
        Me.txtTPend_Vermelho.Size = New System.Drawing.Size(81, 18)
        Me.txtTPend_Vermelho.TabIndex = 152
        Me.txtTPend_Vermelho.Text = "9.999.999"
        Me.txtTPend_Vermelho.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTPend_Amarelo
        '
        Me.txtTPend_Amarelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPend_Amarelo.ForeColor = System.Drawing.Color.White
        Me.txtTPend_Amarelo.Location = New System.Drawing.Point(687, 30)
        Me.txtTPend_Amarelo.Name = "txtTPend_Amarelo"
        Me.txtTPend_Amarelo.Size = New System.Drawing.Size(81, 18)
        Me.txtTPend_Amarelo.TabIndex = 151
        Me.txtTPend_Amarelo.Text = "9.999.999"
        Me.txtTPend_Amarelo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(769, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 18)
        Me.Label17.TabIndex = 150
        Me.Label17.Text = "> 72h"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Yellow
        Me.Label21.Location = New System.Drawing.Point(670, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 18)
        Me.Label21.TabIndex = 149
        Me.Label21.Text = "48h - 72h"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Green
        Me.Label23.Location = New System.Drawing.Point(587, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(81, 18)
        Me.Label23.TabIndex = 148
        Me.Label23.Text = "< 48h"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTPend_Verde
        '
        Me.txtTPend_Verde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPend_Verde.ForeColor = System.Drawing.Color.White
        Me.txtTPend_Verde.Location = New System.Drawing.Point(587, 30)
        Me.txtTPend_Verde.Name = "txtTPend_Verde"
        Me.txtTPend_Verde.Size = New System.Drawing.Size(81, 18)
        Me.txtTPend_Verde.TabIndex = 147
        Me.txtTPend_Verde.Text = "9.999.999"
        Me.txtTPend_Verde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTPend
        '
        Me.lblTPend.AutoSize = True
        Me.lblTPend.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTPend.ForeColor = System.Drawing.Color.White
        Me.lblTPend.Location = New System.Drawing.Point(885, 12)
        Me.lblTPend.Name = "lblTPend"
        Me.lblTPend.Size = New System.Drawing.Size(120, 16)
        Me.lblTPend.TabIndex = 146
        Me.lblTPend.Text = "Último: HH:mm:ss"
        Me.lblTPend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label11.Location = New System.Drawing.Point(482, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 18)
        Me.Label11.TabIndex = 145
        Me.Label11.Text = "TOTAL"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTPend
        '
        Me.txtTPend.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPend.ForeColor = System.Drawing.Color.White
        Me.txtTPend.Location = New System.Drawing.Point(482, 30)
        Me.txtTPend.Name = "txtTPend"
        Me.txtTPend.Size = New System.Drawing.Size(81, 18)
        Me.txtTPend.TabIndex = 144
        Me.txtTPend.Text = "9.999.999"
        Me.txtTPend.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pctPend
        '
        Me.pctPend.Image = Global.TelriLor.My.Resources.Resources.ico_ball_green
        Me.pctPend.Location = New System.Drawing.Point(6, 17)
        Me.pctPend.Name = "pctPend"
        Me.pctPend.Size = New System.Drawing.Size(50, 50)
        Me.pctPend.TabIndex = 31
        Me.pctPend.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(84, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(328, 18)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Solicitacoes no Status PENDENTES"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TimerPend
        '
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.btnRefresh)
        Me.Panel8.Controls.Add(Me.btnVisualizar)
        Me.Panel8.Controls.Add(Me.txtTicket)
        Me.Panel8.Controls.Add(Me.lblTicket)
        Me.Panel8.Controls.Add(Me.lblRev_P)
        Me.Panel8.Controls.Add(Me.txtTR_Vermelho)
        Me.Panel8.Controls.Add(Me.txtTR_Amarelo)
        Me.Panel8.Controls.Add(Me.txtTR_Verde)
        Me.Panel8.Controls.Add(Me.txtTR)
        Me.Panel8.Controls.Add(Me.Label43)
        Me.Panel8.Controls.Add(Me.txtTL_Vermelho)
        Me.Panel8.Controls.Add(Me.txtTL_Amarelo)
        Me.Panel8.Controls.Add(Me.txtTL_Verde)
        Me.Panel8.Controls.Add(Me.txtTL)
        Me.Panel8.Controls.Add(Me.Label38)
        Me.Panel8.Controls.Add(Me.txtTS_Vermelho)
        Me.Panel8.Controls.Add(Me.txtTS_Amarelo)
        Me.Panel8.Controls.Add(Me.Label16)
        Me.Panel8.Controls.Add(Me.Label25)
        Me.Panel8.Controls.Add(Me.Label27)
        Me.Panel8.Controls.Add(Me.txtTS_Verde)
        Me.Panel8.Controls.Add(Me.lblRev)
        Me.Panel8.Controls.Add(Me.Label31)
        Me.Panel8.Controls.Add(Me.txtTS)
        Me.Panel8.Controls.Add(Me.pctRev)
        Me.Panel8.Controls.Add(Me.Label33)
        Me.Panel8.Location = New System.Drawing.Point(5, 473)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1007, 146)
        Me.Panel8.TabIndex = 28
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(806, 113)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(90, 23)
        Me.btnRefresh.TabIndex = 167
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnVisualizar
        '
        Me.btnVisualizar.Location = New System.Drawing.Point(902, 113)
        Me.btnVisualizar.Name = "btnVisualizar"
        Me.btnVisualizar.Size = New System.Drawing.Size(90, 23)
        Me.btnVisualizar.TabIndex = 166
        Me.btnVisualizar.Text = "Visualizar"
        Me.btnVisualizar.UseVisualStyleBackColor = True
        '
        'txtTicket
        '
        Me.txtTicket.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicket.ForeColor = System.Drawing.Color.White
        Me.txtTicket.Location = New System.Drawing.Point(482, 115)
        Me.txtTicket.Name = "txtTicket"
        Me.txtTicket.Size = New System.Drawing.Size(81, 18)
        Me.txtTicket.TabIndex = 165
        Me.txtTicket.Text = "9.999.999"
        Me.txtTicket.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTicket
        '
        Me.lblTicket.AutoSize = True
        Me.lblTicket.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTicket.ForeColor = System.Drawing.Color.White
        Me.lblTicket.Location = New System.Drawing.Point(64, 117)
        Me.lblTicket.Name = "lblTicket"
        Me.lblTicket.Size = New System.Drawing.Size(408, 18)
        Me.lblTicket.TabIndex = 164
        Me.lblTicket.Text = "TICKETS GERADOS INCLUSÃO EM LOTE C/ ERRO"
        Me.lblTicket.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRev_P
        '
        Me.lblRev_P.AutoSize = True
        Me.lblRev_P.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRev_P.ForeColor = System.Drawing.Color.White
        Me.lblRev_P.Location = New System.Drawing.Point(879, 33)
        Me.lblRev_P.Name = "lblRev_P"
        Me.lblRev_P.Size = New System.Drawing.Size(127, 16)
        Me.lblRev_P.TabIndex = 163
        Me.lblRev_P.Text = "Próximo: HH:mm:ss"
        Me.lblRev_P.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTR_Vermelho
        '
        Me.txtTR_Vermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTR_Vermelho.ForeColor = System.Drawing.Color.White
        Me.txtTR_Vermelho.Location = New System.Drawing.Point(788, 89)
        Me.txtTR_Vermelho.Name = "txtTR_Vermelho"
        Me.txtTR_Vermelho.Size = New System.Drawing.Size(81, 18)
        Me.txtTR_Vermelho.TabIndex = 162
        Me.txtTR_Vermelho.Text = "9.999.999"
        Me.txtTR_Vermelho.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTR_Amarelo
        '
        Me.txtTR_Amarelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTR_Amarelo.ForeColor = System.Drawing.Color.White
        Me.txtTR_Amarelo.Location = New System.Drawing.Point(687, 89)
        Me.txtTR_Amarelo.Name = "txtTR_Amarelo"
        Me.txtTR_Amarelo.Size = New System.Drawing.Size(81, 18)
        Me.txtTR_Amarelo.TabIndex = 161
        Me.txtTR_Amarelo.Text = "9.999.999"
        Me.txtTR_Amarelo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTR_Verde
        '
        Me.txtTR_Verde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTR_Verde.ForeColor = System.Drawing.Color.White
        Me.txtTR_Verde.Location = New System.Drawing.Point(587, 89)
        Me.txtTR_Verde.Name = "txtTR_Verde"
        Me.txtTR_Verde.Size = New System.Drawing.Size(81, 18)
        Me.txtTR_Verde.TabIndex = 160
        Me.txtTR_Verde.Text = "9.999.999"
        Me.txtTR_Verde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTR
        '
        Me.txtTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTR.ForeColor = System.Drawing.Color.White
        Me.txtTR.Location = New System.Drawing.Point(482, 89)
        Me.txtTR.Name = "txtTR"
        Me.txtTR.Size = New System.Drawing.Size(81, 18)
        Me.txtTR.TabIndex = 159
        Me.txtTR.Text = "9.999.999"
        Me.txtTR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(64, 89)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(408, 18)
        Me.Label43.TabIndex = 158
        Me.Label43.Text = "REVISÕES PENDENTES NO STATUS: R-Falta UF"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTL_Vermelho
        '
        Me.txtTL_Vermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTL_Vermelho.ForeColor = System.Drawing.Color.White
        Me.txtTL_Vermelho.Location = New System.Drawing.Point(788, 59)
        Me.txtTL_Vermelho.Name = "txtTL_Vermelho"
        Me.txtTL_Vermelho.Size = New System.Drawing.Size(81, 18)
        Me.txtTL_Vermelho.TabIndex = 157
        Me.txtTL_Vermelho.Text = "9.999.999"
        Me.txtTL_Vermelho.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTL_Amarelo
        '
        Me.txtTL_Amarelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTL_Amarelo.ForeColor = System.Drawing.Color.White
        Me.txtTL_Amarelo.Location = New System.Drawing.Point(687, 59)
        Me.txtTL_Amarelo.Name = "txtTL_Amarelo"
        Me.txtTL_Amarelo.Size = New System.Drawing.Size(81, 18)
        Me.txtTL_Amarelo.TabIndex = 156
        Me.txtTL_Amarelo.Text = "9.999.999"
        Me.txtTL_Amarelo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTL_Verde
        '
        Me.txtTL_Verde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTL_Verde.ForeColor = System.Drawing.Color.White
        Me.txtTL_Verde.Location = New System.Drawing.Point(587, 59)
        Me.txtTL_Verde.Name = "txtTL_Verde"
        Me.txtTL_Verde.Size = New System.Drawing.Size(81, 18)
        Me.txtTL_Verde.TabIndex = 155
        Me.txtTL_Verde.Text = "9.999.999"
        Me.txtTL_Verde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTL
        '
        Me.txtTL.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTL.ForeColor = System.Drawing.Color.White
        Me.txtTL.Location = New System.Drawing.Point(482, 59)
        Me.txtTL.Name = "txtTL"
        Me.txtTL.Size = New System.Drawing.Size(81, 18)
        Me.txtTL.TabIndex = 154
        Me.txtTL.Text = "9.999.999"
        Me.txtTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(64, 59)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(398, 18)
        Me.Label38.TabIndex = 153
        Me.Label38.Text = "REVISÕES PENDENTES NO STATUS: L-Lote.WS"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTS_Vermelho
        '
        Me.txtTS_Vermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTS_Vermelho.ForeColor = System.Drawing.Color.White
        Me.txtTS_Vermelho.Location = New System.Drawing.Point(788, 31)
        Me.txtTS_Vermelho.Name = "txtTS_Vermelho"
        Me.txtTS_Vermelho.Size = New System.Drawing.Size(81, 18)
        Me.txtTS_Vermelho.TabIndex = 152
        Me.txtTS_Vermelho.Text = "9.999.999"
        Me.txtTS_Vermelho.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTS_Amarelo
        '
        Me.txtTS_Amarelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTS_Amarelo.ForeColor = System.Drawing.Color.White
        Me.txtTS_Amarelo.Location = New System.Drawing.Point(687, 31)
        Me.txtTS_Amarelo.Name = "txtTS_Amarelo"
        Me.txtTS_Amarelo.Size = New System.Drawing.Size(81, 18)
        Me.txtTS_Amarelo.TabIndex = 151
        Me.txtTS_Amarelo.Text = "9.999.999"
        Me.txtTS_Amarelo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(770, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(112, 18)
        Me.Label16.TabIndex = 150
        Me.Label16.Text = "> 21d"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Yellow
        Me.Label25.Location = New System.Drawing.Point(670, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(112, 18)
        Me.Label25.TabIndex = 149
        Me.Label25.Text = "11d - 20d"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Green
        Me.Label27.Location = New System.Drawing.Point(587, 10)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(81, 18)
        Me.Label27.TabIndex = 148
        Me.Label27.Text = "< 10d"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTS_Verde
        '
        Me.txtTS_Verde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTS_Verde.ForeColor = System.Drawing.Color.White
        Me.txtTS_Verde.Location = New System.Drawing.Point(587, 31)
        Me.txtTS_Verde.Name = "txtTS_Verde"
        Me.txtTS_Verde.Size = New System.Drawing.Size(81, 18)
        Me.txtTS_Verde.TabIndex = 147
        Me.txtTS_Verde.Text = "9.999.999"
        Me.txtTS_Verde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRev
        '
        Me.lblRev.AutoSize = True
        Me.lblRev.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRev.ForeColor = System.Drawing.Color.White
        Me.lblRev.Location = New System.Drawing.Point(885, 13)
        Me.lblRev.Name = "lblRev"
        Me.lblRev.Size = New System.Drawing.Size(120, 16)
        Me.lblRev.TabIndex = 146
        Me.lblRev.Text = "Último: HH:mm:ss"
        Me.lblRev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label31.Location = New System.Drawing.Point(482, 10)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(81, 18)
        Me.Label31.TabIndex = 145
        Me.Label31.Text = "QT. CAD."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTS
        '
        Me.txtTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTS.ForeColor = System.Drawing.Color.White
        Me.txtTS.Location = New System.Drawing.Point(482, 31)
        Me.txtTS.Name = "txtTS"
        Me.txtTS.Size = New System.Drawing.Size(81, 18)
        Me.txtTS.TabIndex = 144
        Me.txtTS.Text = "9.999.999"
        Me.txtTS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pctRev
        '
        Me.pctRev.Image = Global.TelriLor.My.Resources.Resources.ico_ball_green
        Me.pctRev.Location = New System.Drawing.Point(6, 34)
        Me.pctRev.Name = "pctRev"
        Me.pctRev.Size = New System.Drawing.Size(50, 50)
        Me.pctRev.TabIndex = 31
        Me.pctRev.TabStop = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(64, 28)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(398, 18)
        Me.Label33.TabIndex = 14
        Me.Label33.Text = "REVISÕES PENDENTES NO STATUS: S-StartUp"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TimerREV
        '
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.Maroon
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.GridColor = System.Drawing.Color.Black
        Me.DataGridView1.Location = New System.Drawing.Point(5, 34)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(255, 522)
        Me.DataGridView1.TabIndex = 102
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(8, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(247, 18)
        Me.Label12.TabIndex = 132
        Me.Label12.Text = "Cadastros em Aberto"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCadastrosAbertos
        '
        Me.pnlCadastrosAbertos.BackColor = System.Drawing.Color.White
        Me.pnlCadastrosAbertos.Controls.Add(Me.btnFechar)
        Me.pnlCadastrosAbertos.Controls.Add(Me.DataGridView1)
        Me.pnlCadastrosAbertos.Controls.Add(Me.Label12)
        Me.pnlCadastrosAbertos.Location = New System.Drawing.Point(1021, 533)
        Me.pnlCadastrosAbertos.Name = "pnlCadastrosAbertos"
        Me.pnlCadastrosAbertos.Size = New System.Drawing.Size(265, 594)
        Me.pnlCadastrosAbertos.TabIndex = 133
        '
        'btnFechar
        '
        Me.btnFechar.Location = New System.Drawing.Point(105, 561)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(67, 27)
        Me.btnFechar.TabIndex = 133
        Me.btnFechar.Text = "Fechar"
        Me.btnFechar.UseVisualStyleBackColor = True
        '
        'TimerIMPC
        '
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(1102, 109)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 45)
        Me.Label10.TabIndex = 134
        Me.Label10.Text = "SOLIC. PEND."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRefSemFedSefaz
        '
        Me.txtRefSemFedSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefSemFedSefaz.ForeColor = System.Drawing.Color.White
        Me.txtRefSemFedSefaz.Location = New System.Drawing.Point(1155, 468)
        Me.txtRefSemFedSefaz.Name = "txtRefSemFedSefaz"
        Me.txtRefSemFedSefaz.Size = New System.Drawing.Size(81, 18)
        Me.txtRefSemFedSefaz.TabIndex = 168
        Me.txtRefSemFedSefaz.Text = "9.999.999"
        Me.txtRefSemFedSefaz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pctIMPC_NCM
        '
        Me.pctIMPC_NCM.Image = Global.TelriLor.My.Resources.Resources.ico_ball_green
        Me.pctIMPC_NCM.Location = New System.Drawing.Point(1089, 453)
        Me.pctIMPC_NCM.Name = "pctIMPC_NCM"
        Me.pctIMPC_NCM.Size = New System.Drawing.Size(50, 50)
        Me.pctIMPC_NCM.TabIndex = 167
        Me.pctIMPC_NCM.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(1032, 420)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(228, 18)
        Me.Label29.TabIndex = 169
        Me.Label29.Text = "Ref. SEM Fed. ou Sefaz"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIMPC_P
        '
        Me.lblIMPC_P.AutoSize = True
        Me.lblIMPC_P.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIMPC_P.ForeColor = System.Drawing.Color.White
        Me.lblIMPC_P.Location = New System.Drawing.Point(1018, 71)
        Me.lblIMPC_P.Name = "lblIMPC_P"
        Me.lblIMPC_P.Size = New System.Drawing.Size(127, 16)
        Me.lblIMPC_P.TabIndex = 171
        Me.lblIMPC_P.Text = "Próximo: HH:mm:ss"
        Me.lblIMPC_P.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIMPC
        '
        Me.lblIMPC.AutoSize = True
        Me.lblIMPC.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIMPC.ForeColor = System.Drawing.Color.White
        Me.lblIMPC.Location = New System.Drawing.Point(1023, 46)
        Me.lblIMPC.Name = "lblIMPC"
        Me.lblIMPC.Size = New System.Drawing.Size(120, 16)
        Me.lblIMPC.TabIndex = 170
        Me.lblIMPC.Text = "Último: HH:mm:ss"
        Me.lblIMPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Yellow
        Me.Label30.Location = New System.Drawing.Point(1026, 13)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(231, 18)
        Me.Label30.TabIndex = 172
        Me.Label30.Text = "IMPOSTO CERTO/GRAMA"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Yellow
        Me.Label32.Location = New System.Drawing.Point(1047, 397)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(231, 18)
        Me.Label32.TabIndex = 173
        Me.Label32.Text = "MATRIZ DE IMPOSTOS"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Green
        Me.Label35.Location = New System.Drawing.Point(1045, 189)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(55, 18)
        Me.Label35.TabIndex = 175
        Me.Label35.Text = "< 48h:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label36.Location = New System.Drawing.Point(1035, 157)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 18)
        Me.Label36.TabIndex = 174
        Me.Label36.Text = "TOTAL:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Red
        Me.Label37.Location = New System.Drawing.Point(1042, 251)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(55, 18)
        Me.Label37.TabIndex = 177
        Me.Label37.Text = "> 72h:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Yellow
        Me.Label39.Location = New System.Drawing.Point(1017, 216)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(83, 18)
        Me.Label39.TabIndex = 176
        Me.Label39.Text = "48h - 72h:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTPendIMPC_Verde
        '
        Me.txtTPendIMPC_Verde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPendIMPC_Verde.ForeColor = System.Drawing.Color.White
        Me.txtTPendIMPC_Verde.Location = New System.Drawing.Point(1102, 189)
        Me.txtTPendIMPC_Verde.Name = "txtTPendIMPC_Verde"
        Me.txtTPendIMPC_Verde.Size = New System.Drawing.Size(81, 18)
        Me.txtTPendIMPC_Verde.TabIndex = 179
        Me.txtTPendIMPC_Verde.Text = "999.999"
        Me.txtTPendIMPC_Verde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTPendIMPC
        '
        Me.txtTPendIMPC.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPendIMPC.ForeColor = System.Drawing.Color.White
        Me.txtTPendIMPC.Location = New System.Drawing.Point(1101, 157)
        Me.txtTPendIMPC.Name = "txtTPendIMPC"
        Me.txtTPendIMPC.Size = New System.Drawing.Size(81, 18)
        Me.txtTPendIMPC.TabIndex = 178
        Me.txtTPendIMPC.Text = "999.999"
        Me.txtTPendIMPC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTPendIMPC_Vermelho
        '
        Me.txtTPendIMPC_Vermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPendIMPC_Vermelho.ForeColor = System.Drawing.Color.White
        Me.txtTPendIMPC_Vermelho.Location = New System.Drawing.Point(1102, 251)
        Me.txtTPendIMPC_Vermelho.Name = "txtTPendIMPC_Vermelho"
        Me.txtTPendIMPC_Vermelho.Size = New System.Drawing.Size(81, 18)
        Me.txtTPendIMPC_Vermelho.TabIndex = 181
        Me.txtTPendIMPC_Vermelho.Text = "999.999"
        Me.txtTPendIMPC_Vermelho.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtTPendIMPC_Amarelo
        '
        Me.txtTPendIMPC_Amarelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPendIMPC_Amarelo.ForeColor = System.Drawing.Color.White
        Me.txtTPendIMPC_Amarelo.Location = New System.Drawing.Point(1101, 219)
        Me.txtTPendIMPC_Amarelo.Name = "txtTPendIMPC_Amarelo"
        Me.txtTPendIMPC_Amarelo.Size = New System.Drawing.Size(81, 18)
        Me.txtTPendIMPC_Amarelo.TabIndex = 180
        Me.txtTPendIMPC_Amarelo.Text = "999.999"
        Me.txtTPendIMPC_Amarelo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pctIMPC_EAN
        '
        Me.pctIMPC_EAN.Image = Global.TelriLor.My.Resources.Resources.ico_ball_green
        Me.pctIMPC_EAN.Location = New System.Drawing.Point(1169, 46)
        Me.pctIMPC_EAN.Name = "pctIMPC_EAN"
        Me.pctIMPC_EAN.Size = New System.Drawing.Size(50, 50)
        Me.pctIMPC_EAN.TabIndex = 182
        Me.pctIMPC_EAN.TabStop = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label40.Location = New System.Drawing.Point(1032, 329)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(107, 18)
        Me.Label40.TabIndex = 183
        Me.Label40.Text = "IMP-GRAMA:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCenariosParadosIC
        '
        Me.txtCenariosParadosIC.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCenariosParadosIC.ForeColor = System.Drawing.Color.White
        Me.txtCenariosParadosIC.Location = New System.Drawing.Point(1166, 355)
        Me.txtCenariosParadosIC.Name = "txtCenariosParadosIC"
        Me.txtCenariosParadosIC.Size = New System.Drawing.Size(81, 18)
        Me.txtCenariosParadosIC.TabIndex = 184
        Me.txtCenariosParadosIC.Text = "9.999.999"
        Me.txtCenariosParadosIC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(1058, 299)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(178, 18)
        Me.Label41.TabIndex = 185
        Me.Label41.Text = "CENARIOS PARADOS:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label42.Location = New System.Drawing.Point(1032, 355)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(106, 18)
        Me.Label42.TabIndex = 186
        Me.Label42.Text = "IMP-CERTO:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCenariosParadosIG
        '
        Me.txtCenariosParadosIG.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCenariosParadosIG.ForeColor = System.Drawing.Color.White
        Me.txtCenariosParadosIG.Location = New System.Drawing.Point(1166, 329)
        Me.txtCenariosParadosIG.Name = "txtCenariosParadosIG"
        Me.txtCenariosParadosIG.Size = New System.Drawing.Size(81, 18)
        Me.txtCenariosParadosIG.TabIndex = 187
        Me.txtCenariosParadosIG.Text = "9.999.999"
        Me.txtCenariosParadosIG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(1182, 109)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(78, 45)
        Me.Label44.TabIndex = 188
        Me.Label44.Text = "EAN SEM REFER."
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTRefIMPC_Vermelho
        '
        Me.txtTRefIMPC_Vermelho.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTRefIMPC_Vermelho.ForeColor = System.Drawing.Color.White
        Me.txtTRefIMPC_Vermelho.Location = New System.Drawing.Point(1182, 251)
        Me.txtTRefIMPC_Vermelho.Name = "txtTRefIMPC_Vermelho"
        Me.txtTRefIMPC_Vermelho.Size = New System.Drawing.Size(81, 18)
        Me.txtTRefIMPC_Vermelho.TabIndex = 192
        Me.txtTRefIMPC_Vermelho.Text = "999.999"
        Me.txtTRefIMPC_Vermelho.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTRefIMPC_Amarelo
        '
        Me.txtTRefIMPC_Amarelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTRefIMPC_Amarelo.ForeColor = System.Drawing.Color.White
        Me.txtTRefIMPC_Amarelo.Location = New System.Drawing.Point(1182, 219)
        Me.txtTRefIMPC_Amarelo.Name = "txtTRefIMPC_Amarelo"
        Me.txtTRefIMPC_Amarelo.Size = New System.Drawing.Size(81, 18)
        Me.txtTRefIMPC_Amarelo.TabIndex = 191
        Me.txtTRefIMPC_Amarelo.Text = "999.999"
        Me.txtTRefIMPC_Amarelo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTRefIMPC_Verde
        '
        Me.txtTRefIMPC_Verde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTRefIMPC_Verde.ForeColor = System.Drawing.Color.White
        Me.txtTRefIMPC_Verde.Location = New System.Drawing.Point(1182, 189)
        Me.txtTRefIMPC_Verde.Name = "txtTRefIMPC_Verde"
        Me.txtTRefIMPC_Verde.Size = New System.Drawing.Size(81, 18)
        Me.txtTRefIMPC_Verde.TabIndex = 190
        Me.txtTRefIMPC_Verde.Text = "999.999"
        Me.txtTRefIMPC_Verde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTRefIMPC
        '
        Me.txtTRefIMPC.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTRefIMPC.ForeColor = System.Drawing.Color.White
        Me.txtTRefIMPC.Location = New System.Drawing.Point(1182, 157)
        Me.txtTRefIMPC.Name = "txtTRefIMPC"
        Me.txtTRefIMPC.Size = New System.Drawing.Size(81, 18)
        Me.txtTRefIMPC.TabIndex = 189
        Me.txtTRefIMPC.Text = "999.999"
        Me.txtTRefIMPC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAlertas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1272, 710)
        Me.Controls.Add(Me.txtTRefIMPC_Vermelho)
        Me.Controls.Add(Me.txtTRefIMPC_Amarelo)
        Me.Controls.Add(Me.txtTRefIMPC_Verde)
        Me.Controls.Add(Me.txtTRefIMPC)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.txtCenariosParadosIG)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.txtCenariosParadosIC)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.pctIMPC_EAN)
        Me.Controls.Add(Me.txtTPendIMPC_Vermelho)
        Me.Controls.Add(Me.txtTPendIMPC_Amarelo)
        Me.Controls.Add(Me.txtTPendIMPC_Verde)
        Me.Controls.Add(Me.txtTPendIMPC)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblIMPC_P)
        Me.Controls.Add(Me.lblIMPC)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtRefSemFedSefaz)
        Me.Controls.Add(Me.pctIMPC_NCM)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.pnlCadastrosAbertos)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlertas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(TelriLor) - Dashboard da Coleção Produtos Emitentes"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pct1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.pct3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.pct5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.pct7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.pctPend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.pctRev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCadastrosAbertos.ResumeLayout(False)
        CType(Me.pctIMPC_NCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctIMPC_EAN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
