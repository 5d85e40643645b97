<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R2055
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNovo = New System.Windows.Forms.ToolStripButton
        Me.btnSalvarEvento = New System.Windows.Forms.ToolStripButton
        Me.btnTransmitir = New System.Windows.Forms.ToolStripButton
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.lblperApur = New System.Windows.Forms.Label
        Me.dtpperApur = New System.Windows.Forms.DateTimePicker
        Me.gp = New System.Windows.Forms.GroupBox
        Me.lblID = New System.Windows.Forms.Label
        Me.txtID = New System.Windows.Forms.TextBox
        Me.lblindRetif = New System.Windows.Forms.Label
        Me.cmbindRetif = New System.Windows.Forms.ComboBox
        Me.lbltpInscProd = New System.Windows.Forms.Label
        Me.cmbtpInscProd = New System.Windows.Forms.ComboBox
        Me.lblnrInscProd = New System.Windows.Forms.Label
        Me.txtnrInscProd = New System.Windows.Forms.TextBox
        Me.lbldetAquis = New System.Windows.Forms.Label
        Me.cmbdetAquis = New System.Windows.Forms.ComboBox
        Me.lblvlrBruto = New System.Windows.Forms.Label
        Me.txtvlrBruto = New System.Windows.Forms.TextBox
        Me.lblvlrCPDescPR = New System.Windows.Forms.Label
        Me.txtvlrCPDescPR = New System.Windows.Forms.TextBox
        Me.lblvlrRatDescPR = New System.Windows.Forms.Label
        Me.txtvlrRatDescPR = New System.Windows.Forms.TextBox
        Me.lblvlrSenarDesc = New System.Windows.Forms.Label
        Me.txtvlrSenarDesc = New System.Windows.Forms.TextBox
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.ts.SuspendLayout()
        Me.gp.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.sep1, Me.btnNovo, Me.btnSalvarEvento, Me.btnTransmitir, Me.sep2, Me.btnRefresh})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(760, 25)
        Me.ts.TabIndex = 0
        '
        'btnSair
        '
        Me.btnSair.Name = "btnSair"
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSair.Text = "Sair"
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        '
        'btnNovo
        '
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnNovo.Text = "Novo"
        '
        'btnSalvarEvento
        '
        Me.btnSalvarEvento.Name = "btnSalvarEvento"
        Me.btnSalvarEvento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSalvarEvento.Text = "Salvar Evento"
        '
        'btnTransmitir
        '
        Me.btnTransmitir.Name = "btnTransmitir"
        Me.btnTransmitir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnTransmitir.Text = "Transmitir"
        '
        'sep2
        '
        Me.sep2.Name = "sep2"
        '
        'btnRefresh
        '
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnRefresh.Text = "Atualizar"
        '
        'lblperApur
        '
        Me.lblperApur.AutoSize = True
        Me.lblperApur.Location = New System.Drawing.Point(12, 36)
        Me.lblperApur.Name = "lblperApur"
        Me.lblperApur.Text = "Período de Apuração"
        '
        'dtpperApur
        '
        Me.dtpperApur.CustomFormat = "MM/yyyy"
        Me.dtpperApur.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpperApur.ShowUpDown = True
        Me.dtpperApur.Location = New System.Drawing.Point(130, 32)
        Me.dtpperApur.Name = "dtpperApur"
        Me.dtpperApur.Size = New System.Drawing.Size(90, 20)
        Me.dtpperApur.TabIndex = 2
        '
        'gp
        '
        Me.gp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblID, Me.txtID, Me.lblindRetif, Me.cmbindRetif, Me.lbltpInscProd, Me.cmbtpInscProd, Me.lblnrInscProd, Me.txtnrInscProd, Me.lbldetAquis, Me.cmbdetAquis, Me.lblvlrBruto, Me.txtvlrBruto, Me.lblvlrCPDescPR, Me.txtvlrCPDescPR, Me.lblvlrRatDescPR, Me.txtvlrRatDescPR, Me.lblvlrSenarDesc, Me.txtvlrSenarDesc})
        Me.gp.Location = New System.Drawing.Point(12, 60)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(736, 150)
        Me.gp.TabIndex = 10
        Me.gp.TabStop = False
        Me.gp.Text = "Evento R-2055"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(12, 20)
        Me.lblID.Name = "lblID"
        Me.lblID.Text = "ID do Evento"
        '
        'txtID
        '
        Me.txtID.ReadOnly = True
        Me.txtID.Location = New System.Drawing.Point(12, 36)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(250, 20)
        Me.txtID.TabIndex = 0
        '
        'lblindRetif
        '
        Me.lblindRetif.AutoSize = True
        Me.lblindRetif.Location = New System.Drawing.Point(270, 20)
        Me.lblindRetif.Name = "lblindRetif"
        Me.lblindRetif.Text = "Indicativo de Retificação"
        '
        'cmbindRetif
        '
        Me.cmbindRetif.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbindRetif.Location = New System.Drawing.Point(270, 36)
        Me.cmbindRetif.Name = "cmbindRetif"
        Me.cmbindRetif.Size = New System.Drawing.Size(200, 20)
        Me.cmbindRetif.TabIndex = 1
        '
        'lbltpInscProd
        '
        Me.lbltpInscProd.AutoSize = True
        Me.lbltpInscProd.Location = New System.Drawing.Point(12, 62)
        Me.lbltpInscProd.Name = "lbltpInscProd"
        Me.lbltpInscProd.Text = "Tipo Inscrição Produtor"
        '
        'cmbtpInscProd
        '
        Me.cmbtpInscProd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtpInscProd.Location = New System.Drawing.Point(12, 78)
        Me.cmbtpInscProd.Name = "cmbtpInscProd"
        Me.cmbtpInscProd.Size = New System.Drawing.Size(120, 20)
        Me.cmbtpInscProd.TabIndex = 2
        '
        'lblnrInscProd
        '
        Me.lblnrInscProd.AutoSize = True
        Me.lblnrInscProd.Location = New System.Drawing.Point(140, 62)
        Me.lblnrInscProd.Name = "lblnrInscProd"
        Me.lblnrInscProd.Text = "Inscrição do Produtor"
        '
        'txtnrInscProd
        '
        Me.txtnrInscProd.MaxLength = 18
        Me.txtnrInscProd.Location = New System.Drawing.Point(140, 78)
        Me.txtnrInscProd.Name = "txtnrInscProd"
        Me.txtnrInscProd.Size = New System.Drawing.Size(150, 20)
        Me.txtnrInscProd.TabIndex = 3
        '
        'lbldetAquis
        '
        Me.lbldetAquis.AutoSize = True
        Me.lbldetAquis.Location = New System.Drawing.Point(298, 62)
        Me.lbldetAquis.Name = "lbldetAquis"
        Me.lbldetAquis.Text = "Indicativo da Aquisição"
        '
        'cmbdetAquis
        '
        Me.cmbdetAquis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdetAquis.Location = New System.Drawing.Point(298, 78)
        Me.cmbdetAquis.Name = "cmbdetAquis"
        Me.cmbdetAquis.Size = New System.Drawing.Size(426, 20)
        Me.cmbdetAquis.TabIndex = 4
        '
        'lblvlrBruto
        '
        Me.lblvlrBruto.AutoSize = True
        Me.lblvlrBruto.Location = New System.Drawing.Point(12, 104)
        Me.lblvlrBruto.Name = "lblvlrBruto"
        Me.lblvlrBruto.Text = "Valor Bruto"
        '
        'txtvlrBruto
        '
        Me.txtvlrBruto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtvlrBruto.Location = New System.Drawing.Point(12, 120)
        Me.txtvlrBruto.Name = "txtvlrBruto"
        Me.txtvlrBruto.Size = New System.Drawing.Size(150, 20)
        Me.txtvlrBruto.TabIndex = 5
        '
        'lblvlrCPDescPR
        '
        Me.lblvlrCPDescPR.AutoSize = True
        Me.lblvlrCPDescPR.Location = New System.Drawing.Point(170, 104)
        Me.lblvlrCPDescPR.Name = "lblvlrCPDescPR"
        Me.lblvlrCPDescPR.Text = "Contribuição Previdenciária"
        '
        'txtvlrCPDescPR
        '
        Me.txtvlrCPDescPR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtvlrCPDescPR.Location = New System.Drawing.Point(170, 120)
        Me.txtvlrCPDescPR.Name = "txtvlrCPDescPR"
        Me.txtvlrCPDescPR.Size = New System.Drawing.Size(150, 20)
        Me.txtvlrCPDescPR.TabIndex = 6
        '
        'lblvlrRatDescPR
        '
        Me.lblvlrRatDescPR.AutoSize = True
        Me.lblvlrRatDescPR.Location = New System.Drawing.Point(328, 104)
        Me.lblvlrRatDescPR.Name = "lblvlrRatDescPR"
        Me.lblvlrRatDescPR.Text = "GILRAT"
        '
        'txtvlrRatDescPR
        '
        Me.txtvlrRatDescPR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtvlrRatDescPR.Location = New System.Drawing.Point(328, 120)
        Me.txtvlrRatDescPR.Name = "txtvlrRatDescPR"
        Me.txtvlrRatDescPR.Size = New System.Drawing.Size(150, 20)
        Me.txtvlrRatDescPR.TabIndex = 7
        '
        'lblvlrSenarDesc
        '
        Me.lblvlrSenarDesc.AutoSize = True
        Me.lblvlrSenarDesc.Location = New System.Drawing.Point(486, 104)
        Me.lblvlrSenarDesc.Name = "lblvlrSenarDesc"
        Me.lblvlrSenarDesc.Text = "SENAR"
        '
        'txtvlrSenarDesc
        '
        Me.txtvlrSenarDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtvlrSenarDesc.Location = New System.Drawing.Point(486, 120)
        Me.txtvlrSenarDesc.Name = "txtvlrSenarDesc"
        Me.txtvlrSenarDesc.Size = New System.Drawing.Size(150, 20)
        Me.txtvlrSenarDesc.TabIndex = 8
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtg.Location = New System.Drawing.Point(12, 216)
        Me.dtg.MultiSelect = False
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        Me.dtg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtg.Size = New System.Drawing.Size(736, 288)
        Me.dtg.TabIndex = 20
        '
        'R2055
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 516)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.dtpperApur)
        Me.Controls.Add(Me.lblperApur)
        Me.Controls.Add(Me.ts)
        Me.Name = "R2055"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "R-2055 - Aquisição de Produção Rural"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.gp.ResumeLayout(False)
        Me.gp.PerformLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvarEvento As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnTransmitir As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblperApur As System.Windows.Forms.Label
    Friend WithEvents dtpperApur As System.Windows.Forms.DateTimePicker
    Friend WithEvents gp As System.Windows.Forms.GroupBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents lblindRetif As System.Windows.Forms.Label
    Friend WithEvents cmbindRetif As System.Windows.Forms.ComboBox
    Friend WithEvents lbltpInscProd As System.Windows.Forms.Label
    Friend WithEvents cmbtpInscProd As System.Windows.Forms.ComboBox
    Friend WithEvents lblnrInscProd As System.Windows.Forms.Label
    Friend WithEvents txtnrInscProd As System.Windows.Forms.TextBox
    Friend WithEvents lbldetAquis As System.Windows.Forms.Label
    Friend WithEvents cmbdetAquis As System.Windows.Forms.ComboBox
    Friend WithEvents lblvlrBruto As System.Windows.Forms.Label
    Friend WithEvents txtvlrBruto As System.Windows.Forms.TextBox
    Friend WithEvents lblvlrCPDescPR As System.Windows.Forms.Label
    Friend WithEvents txtvlrCPDescPR As System.Windows.Forms.TextBox
    Friend WithEvents lblvlrRatDescPR As System.Windows.Forms.Label
    Friend WithEvents txtvlrRatDescPR As System.Windows.Forms.TextBox
    Friend WithEvents lblvlrSenarDesc As System.Windows.Forms.Label
    Friend WithEvents txtvlrSenarDesc As System.Windows.Forms.TextBox
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
End Class
