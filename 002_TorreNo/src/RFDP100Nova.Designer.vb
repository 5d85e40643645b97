<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RFDP100Nova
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtCompetencia = New System.Windows.Forms.DateTimePicker
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnCalcular = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.cmbCOD_ATIV_ECON = New System.Windows.Forms.ToolStripComboBox
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnHelp = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.gb = New System.Windows.Forms.GroupBox
        Me.btnExclusoes = New System.Windows.Forms.PictureBox
        Me.btnReceitaPorAtividade = New System.Windows.Forms.PictureBox
        Me.btnReceitaBruta = New System.Windows.Forms.PictureBox
        Me.lblVL_AJ_DEBITOS = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtVL_REC_TOT_EST = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblVL_ESTORNOS_CRED = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtVL_REC_ATIV_ESTAB = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblVL_TOT_AJ_DEBITOS = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtVL_EXC = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblTD = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtVL_BC_CONT = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblVL_TOT_CREDITOS = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtALIQ_CONT = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblVL_AJ_CREDITOS = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtVL_CONT_APU = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTotal_VL_REC_ATIV_ESTAB = New System.Windows.Forms.TextBox
        Me.txtPatronal = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.ts.SuspendLayout()
        Me.gb.SuspendLayout()
        CType(Me.btnExclusoes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnReceitaPorAtividade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnReceitaBruta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCompetencia
        '
        Me.txtCompetencia.CustomFormat = "MM/yyyy"
        Me.txtCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCompetencia.Location = New System.Drawing.Point(750, 5)
        Me.txtCompetencia.Name = "txtCompetencia"
        Me.txtCompetencia.ShowUpDown = True
        Me.txtCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.txtCompetencia.TabIndex = 1
        Me.txtCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnCalcular, Me.ToolStripSeparator3, Me.btnExcluir, Me.ToolStripSeparator5, Me.ToolStripLabel2, Me.cmbCOD_ATIV_ECON, Me.btnRefresh, Me.ToolStripSeparator12, Me.btnImprimir, Me.ToolStripSeparator4, Me.btnHelp, Me.ToolStripSeparator2, Me.ToolStripLabel1})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(820, 25)
        Me.ts.TabIndex = 102
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = Global.TorreNo.My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnCalcular
        '
        Me.btnCalcular.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCalcular.Image = Global.TorreNo.My.Resources.Resources.compareversionsHS
        Me.btnCalcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(23, 22)
        Me.btnCalcular.Text = "ToolStripButton2"
        Me.btnCalcular.ToolTipText = "Cálculo da Apuração dos Valores para os Registros P100 e P200"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = Global.TorreNo.My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "ToolStripButton2"
        Me.btnExcluir.ToolTipText = "Excluir o Cálculo da Apuração dos Valores para os Registros P100 e P200"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripLabel2.Text = "Ativ. Econôm.:"
        '
        'cmbCOD_ATIV_ECON
        '
        Me.cmbCOD_ATIV_ECON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_ATIV_ECON.Name = "cmbCOD_ATIV_ECON"
        Me.cmbCOD_ATIV_ECON.Size = New System.Drawing.Size(400, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = Global.TorreNo.My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'btnImprimir
        '
        Me.btnImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnImprimir.Image = Global.TorreNo.My.Resources.Resources.PrintHS
        Me.btnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnHelp
        '
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelp.Image = Global.TorreNo.My.Resources.Resources.Help
        Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(23, 22)
        Me.btnHelp.ToolTipText = "Help"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        '
        'gb
        '
        Me.gb.Controls.Add(Me.btnExclusoes)
        Me.gb.Controls.Add(Me.btnReceitaPorAtividade)
        Me.gb.Controls.Add(Me.btnReceitaBruta)
        Me.gb.Controls.Add(Me.lblVL_AJ_DEBITOS)
        Me.gb.Controls.Add(Me.Label10)
        Me.gb.Controls.Add(Me.Label8)
        Me.gb.Controls.Add(Me.txtVL_REC_TOT_EST)
        Me.gb.Controls.Add(Me.Label13)
        Me.gb.Controls.Add(Me.lblVL_ESTORNOS_CRED)
        Me.gb.Controls.Add(Me.Label11)
        Me.gb.Controls.Add(Me.txtVL_REC_ATIV_ESTAB)
        Me.gb.Controls.Add(Me.Label16)
        Me.gb.Controls.Add(Me.lblVL_TOT_AJ_DEBITOS)
        Me.gb.Controls.Add(Me.Label14)
        Me.gb.Controls.Add(Me.txtVL_EXC)
        Me.gb.Controls.Add(Me.Label19)
        Me.gb.Controls.Add(Me.lblTD)
        Me.gb.Controls.Add(Me.Label17)
        Me.gb.Controls.Add(Me.txtVL_BC_CONT)
        Me.gb.Controls.Add(Me.Label22)
        Me.gb.Controls.Add(Me.lblVL_TOT_CREDITOS)
        Me.gb.Controls.Add(Me.Label20)
        Me.gb.Controls.Add(Me.txtALIQ_CONT)
        Me.gb.Controls.Add(Me.Label25)
        Me.gb.Controls.Add(Me.lblVL_AJ_CREDITOS)
        Me.gb.Controls.Add(Me.Label4)
        Me.gb.Controls.Add(Me.txtVL_CONT_APU)
        Me.gb.Location = New System.Drawing.Point(7, 31)
        Me.gb.Name = "gb"
        Me.gb.Size = New System.Drawing.Size(809, 135)
        Me.gb.TabIndex = 105
        Me.gb.TabStop = False
        '
        'btnExclusoes
        '
        Me.btnExclusoes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.btnExclusoes.Image = Global.TorreNo.My.Resources.Resources.PrintPreviewHS
        Me.btnExclusoes.Location = New System.Drawing.Point(773, 48)
        Me.btnExclusoes.Name = "btnExclusoes"
        Me.btnExclusoes.Size = New System.Drawing.Size(18, 20)
        Me.btnExclusoes.TabIndex = 175
        Me.btnExclusoes.TabStop = False
        '
        'btnReceitaPorAtividade
        '
        Me.btnReceitaPorAtividade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.btnReceitaPorAtividade.Image = Global.TorreNo.My.Resources.Resources.PrintPreviewHS
        Me.btnReceitaPorAtividade.Location = New System.Drawing.Point(773, 29)
        Me.btnReceitaPorAtividade.Name = "btnReceitaPorAtividade"
        Me.btnReceitaPorAtividade.Size = New System.Drawing.Size(18, 20)
        Me.btnReceitaPorAtividade.TabIndex = 174
        Me.btnReceitaPorAtividade.TabStop = False
        '
        'btnReceitaBruta
        '
        Me.btnReceitaBruta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.btnReceitaBruta.Image = Global.TorreNo.My.Resources.Resources.PrintPreviewHS
        Me.btnReceitaBruta.Location = New System.Drawing.Point(773, 10)
        Me.btnReceitaBruta.Name = "btnReceitaBruta"
        Me.btnReceitaBruta.Size = New System.Drawing.Size(18, 20)
        Me.btnReceitaBruta.TabIndex = 173
        Me.btnReceitaBruta.TabStop = False
        '
        'lblVL_AJ_DEBITOS
        '
        Me.lblVL_AJ_DEBITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJ_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJ_DEBITOS.CausesValidation = False
        Me.lblVL_AJ_DEBITOS.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblVL_AJ_DEBITOS.Location = New System.Drawing.Point(40, 10)
        Me.lblVL_AJ_DEBITOS.Name = "lblVL_AJ_DEBITOS"
        Me.lblVL_AJ_DEBITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJ_DEBITOS.Size = New System.Drawing.Size(563, 20)
        Me.lblVL_AJ_DEBITOS.TabIndex = 5
        Me.lblVL_AJ_DEBITOS.Text = "Valor da Receita Bruta no Período"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.CausesValidation = False
        Me.Label10.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label10.Location = New System.Drawing.Point(6, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label10.Size = New System.Drawing.Size(33, 20)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "002"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.CausesValidation = False
        Me.Label8.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label8.Location = New System.Drawing.Point(605, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label8.Size = New System.Drawing.Size(28, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "04"
        '
        'txtVL_REC_TOT_EST
        '
        Me.txtVL_REC_TOT_EST.BackColor = System.Drawing.SystemColors.Control
        Me.txtVL_REC_TOT_EST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_REC_TOT_EST.Location = New System.Drawing.Point(635, 10)
        Me.txtVL_REC_TOT_EST.Name = "txtVL_REC_TOT_EST"
        Me.txtVL_REC_TOT_EST.ReadOnly = True
        Me.txtVL_REC_TOT_EST.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_REC_TOT_EST.Size = New System.Drawing.Size(138, 20)
        Me.txtVL_REC_TOT_EST.TabIndex = 7
        Me.txtVL_REC_TOT_EST.Text = "0,00"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.CausesValidation = False
        Me.Label13.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label13.Location = New System.Drawing.Point(6, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label13.Size = New System.Drawing.Size(33, 20)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "003"
        '
        'lblVL_ESTORNOS_CRED
        '
        Me.lblVL_ESTORNOS_CRED.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_ESTORNOS_CRED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_ESTORNOS_CRED.CausesValidation = False
        Me.lblVL_ESTORNOS_CRED.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblVL_ESTORNOS_CRED.Location = New System.Drawing.Point(40, 29)
        Me.lblVL_ESTORNOS_CRED.Name = "lblVL_ESTORNOS_CRED"
        Me.lblVL_ESTORNOS_CRED.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_ESTORNOS_CRED.Size = New System.Drawing.Size(563, 20)
        Me.lblVL_ESTORNOS_CRED.TabIndex = 9
        Me.lblVL_ESTORNOS_CRED.Text = "Valor da Receita Bruta Correspondente à Atividade Econômica"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.CausesValidation = False
        Me.Label11.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label11.Location = New System.Drawing.Point(605, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label11.Size = New System.Drawing.Size(28, 20)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "06"
        '
        'txtVL_REC_ATIV_ESTAB
        '
        Me.txtVL_REC_ATIV_ESTAB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_REC_ATIV_ESTAB.Location = New System.Drawing.Point(635, 29)
        Me.txtVL_REC_ATIV_ESTAB.Name = "txtVL_REC_ATIV_ESTAB"
        Me.txtVL_REC_ATIV_ESTAB.ReadOnly = True
        Me.txtVL_REC_ATIV_ESTAB.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_REC_ATIV_ESTAB.Size = New System.Drawing.Size(138, 20)
        Me.txtVL_REC_ATIV_ESTAB.TabIndex = 11
        Me.txtVL_REC_ATIV_ESTAB.Text = "0,00"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.CausesValidation = False
        Me.Label16.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label16.Location = New System.Drawing.Point(6, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label16.Size = New System.Drawing.Size(33, 20)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "004"
        '
        'lblVL_TOT_AJ_DEBITOS
        '
        Me.lblVL_TOT_AJ_DEBITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_AJ_DEBITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_AJ_DEBITOS.CausesValidation = False
        Me.lblVL_TOT_AJ_DEBITOS.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblVL_TOT_AJ_DEBITOS.Location = New System.Drawing.Point(40, 48)
        Me.lblVL_TOT_AJ_DEBITOS.Name = "lblVL_TOT_AJ_DEBITOS"
        Me.lblVL_TOT_AJ_DEBITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_AJ_DEBITOS.Size = New System.Drawing.Size(563, 20)
        Me.lblVL_TOT_AJ_DEBITOS.TabIndex = 13
        Me.lblVL_TOT_AJ_DEBITOS.Text = "Valor das Exclusões da Receita Bruta"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.CausesValidation = False
        Me.Label14.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label14.Location = New System.Drawing.Point(605, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label14.Size = New System.Drawing.Size(28, 20)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "07"
        '
        'txtVL_EXC
        '
        Me.txtVL_EXC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_EXC.Location = New System.Drawing.Point(635, 48)
        Me.txtVL_EXC.Name = "txtVL_EXC"
        Me.txtVL_EXC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_EXC.Size = New System.Drawing.Size(138, 20)
        Me.txtVL_EXC.TabIndex = 15
        Me.txtVL_EXC.Text = "0,00"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.CausesValidation = False
        Me.Label19.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label19.Location = New System.Drawing.Point(6, 67)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label19.Size = New System.Drawing.Size(33, 20)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "005"
        '
        'lblTD
        '
        Me.lblTD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTD.CausesValidation = False
        Me.lblTD.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblTD.Location = New System.Drawing.Point(40, 67)
        Me.lblTD.Name = "lblTD"
        Me.lblTD.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTD.Size = New System.Drawing.Size(563, 20)
        Me.lblTD.TabIndex = 17
        Me.lblTD.Text = "Valor da Base de Cálculo da Contribuição Previdenciária sobre a Receita Bruta"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.CausesValidation = False
        Me.Label17.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label17.Location = New System.Drawing.Point(605, 67)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label17.Size = New System.Drawing.Size(28, 20)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "08"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtVL_BC_CONT
        '
        Me.txtVL_BC_CONT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_BC_CONT.Location = New System.Drawing.Point(635, 67)
        Me.txtVL_BC_CONT.Name = "txtVL_BC_CONT"
        Me.txtVL_BC_CONT.ReadOnly = True
        Me.txtVL_BC_CONT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_BC_CONT.Size = New System.Drawing.Size(138, 20)
        Me.txtVL_BC_CONT.TabIndex = 19
        Me.txtVL_BC_CONT.Text = "0,00"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.CausesValidation = False
        Me.Label22.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label22.Location = New System.Drawing.Point(6, 86)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label22.Size = New System.Drawing.Size(33, 20)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "006"
        '
        'lblVL_TOT_CREDITOS
        '
        Me.lblVL_TOT_CREDITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_TOT_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_TOT_CREDITOS.CausesValidation = False
        Me.lblVL_TOT_CREDITOS.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblVL_TOT_CREDITOS.Location = New System.Drawing.Point(40, 86)
        Me.lblVL_TOT_CREDITOS.Name = "lblVL_TOT_CREDITOS"
        Me.lblVL_TOT_CREDITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_TOT_CREDITOS.Size = New System.Drawing.Size(563, 20)
        Me.lblVL_TOT_CREDITOS.TabIndex = 21
        Me.lblVL_TOT_CREDITOS.Text = "Alíquota da Contribuição Previdenciária sobre a Receita Bruta"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.CausesValidation = False
        Me.Label20.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label20.Location = New System.Drawing.Point(605, 86)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label20.Size = New System.Drawing.Size(28, 20)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "09"
        '
        'txtALIQ_CONT
        '
        Me.txtALIQ_CONT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtALIQ_CONT.Location = New System.Drawing.Point(635, 86)
        Me.txtALIQ_CONT.Name = "txtALIQ_CONT"
        Me.txtALIQ_CONT.ReadOnly = True
        Me.txtALIQ_CONT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtALIQ_CONT.Size = New System.Drawing.Size(138, 20)
        Me.txtALIQ_CONT.TabIndex = 23
        Me.txtALIQ_CONT.Text = "0,00"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.CausesValidation = False
        Me.Label25.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label25.Location = New System.Drawing.Point(6, 105)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label25.Size = New System.Drawing.Size(33, 20)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "007"
        '
        'lblVL_AJ_CREDITOS
        '
        Me.lblVL_AJ_CREDITOS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblVL_AJ_CREDITOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVL_AJ_CREDITOS.CausesValidation = False
        Me.lblVL_AJ_CREDITOS.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblVL_AJ_CREDITOS.Location = New System.Drawing.Point(40, 105)
        Me.lblVL_AJ_CREDITOS.Name = "lblVL_AJ_CREDITOS"
        Me.lblVL_AJ_CREDITOS.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblVL_AJ_CREDITOS.Size = New System.Drawing.Size(563, 20)
        Me.lblVL_AJ_CREDITOS.TabIndex = 25
        Me.lblVL_AJ_CREDITOS.Text = "Valor da Contribuição Previdenciária Apurada sobre a Receita Bruta"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.CausesValidation = False
        Me.Label4.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label4.Location = New System.Drawing.Point(605, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label4.Size = New System.Drawing.Size(28, 20)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "10"
        '
        'txtVL_CONT_APU
        '
        Me.txtVL_CONT_APU.BackColor = System.Drawing.SystemColors.Control
        Me.txtVL_CONT_APU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVL_CONT_APU.Location = New System.Drawing.Point(635, 105)
        Me.txtVL_CONT_APU.Name = "txtVL_CONT_APU"
        Me.txtVL_CONT_APU.ReadOnly = True
        Me.txtVL_CONT_APU.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVL_CONT_APU.Size = New System.Drawing.Size(138, 20)
        Me.txtVL_CONT_APU.TabIndex = 27
        Me.txtVL_CONT_APU.Text = "0,00"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.CausesValidation = False
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(47, 169)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label1.Size = New System.Drawing.Size(563, 20)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "Valor Total da Receita Bruta não Desonerada nos Códigos de Atividade Econômica"
        '
        'txtTotal_VL_REC_ATIV_ESTAB
        '
        Me.txtTotal_VL_REC_ATIV_ESTAB.BackColor = System.Drawing.Color.White
        Me.txtTotal_VL_REC_ATIV_ESTAB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal_VL_REC_ATIV_ESTAB.ForeColor = System.Drawing.Color.Red
        Me.txtTotal_VL_REC_ATIV_ESTAB.Location = New System.Drawing.Point(642, 169)
        Me.txtTotal_VL_REC_ATIV_ESTAB.Name = "txtTotal_VL_REC_ATIV_ESTAB"
        Me.txtTotal_VL_REC_ATIV_ESTAB.ReadOnly = True
        Me.txtTotal_VL_REC_ATIV_ESTAB.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTotal_VL_REC_ATIV_ESTAB.Size = New System.Drawing.Size(138, 20)
        Me.txtTotal_VL_REC_ATIV_ESTAB.TabIndex = 107
        Me.txtTotal_VL_REC_ATIV_ESTAB.Text = "0,00"
        '
        'txtPatronal
        '
        Me.txtPatronal.BackColor = System.Drawing.SystemColors.Control
        Me.txtPatronal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPatronal.Location = New System.Drawing.Point(642, 192)
        Me.txtPatronal.Name = "txtPatronal"
        Me.txtPatronal.ReadOnly = True
        Me.txtPatronal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPatronal.Size = New System.Drawing.Size(138, 20)
        Me.txtPatronal.TabIndex = 108
        Me.txtPatronal.Text = "0,00"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.CausesValidation = False
        Me.Label2.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label2.Location = New System.Drawing.Point(47, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label2.Size = New System.Drawing.Size(563, 20)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "Contribuição Patronal"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 224)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(820, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 157
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(250, 16)
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(121, 17)
        Me.lblStatus.Text = "ToolStripStatusLabel1"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.CausesValidation = False
        Me.Label50.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label50.Location = New System.Drawing.Point(612, 169)
        Me.Label50.Name = "Label50"
        Me.Label50.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label50.Size = New System.Drawing.Size(28, 20)
        Me.Label50.TabIndex = 162
        Me.Label50.Text = "11"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.CausesValidation = False
        Me.Label53.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label53.Location = New System.Drawing.Point(612, 192)
        Me.Label53.Name = "Label53"
        Me.Label53.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label53.Size = New System.Drawing.Size(28, 20)
        Me.Label53.TabIndex = 163
        Me.Label53.Text = "12"
        '
        'RFDP100Nova
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(820, 246)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPatronal)
        Me.Controls.Add(Me.txtTotal_VL_REC_ATIV_ESTAB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gb)
        Me.Controls.Add(Me.txtCompetencia)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RFDP100Nova"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contribuição Previdenciária Sobre a Receita Bruta (P100)"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.gb.ResumeLayout(False)
        Me.gb.PerformLayout()
        CType(Me.btnExclusoes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnReceitaPorAtividade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnReceitaBruta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents gb As System.Windows.Forms.GroupBox
    Friend WithEvents lblVL_AJ_DEBITOS As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtVL_REC_TOT_EST As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblVL_ESTORNOS_CRED As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtVL_REC_ATIV_ESTAB As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblVL_TOT_AJ_DEBITOS As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtVL_EXC As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblTD As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtVL_BC_CONT As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblVL_TOT_CREDITOS As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtALIQ_CONT As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblVL_AJ_CREDITOS As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtVL_CONT_APU As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbCOD_ATIV_ECON As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCalcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_VL_REC_ATIV_ESTAB As System.Windows.Forms.TextBox
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtPatronal As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents btnReceitaPorAtividade As System.Windows.Forms.PictureBox
    Friend WithEvents btnReceitaBruta As System.Windows.Forms.PictureBox
    Friend WithEvents btnExclusoes As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
