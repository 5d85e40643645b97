<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TORROREXReinfPrincipal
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
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.btnTransmitir = New System.Windows.Forms.ToolStripButton
        Me.lblEvento = New System.Windows.Forms.Label
        Me.cmbEvento = New System.Windows.Forms.ComboBox
        Me.lblperApur = New System.Windows.Forms.Label
        Me.dtpperApur = New System.Windows.Forms.DateTimePicker
        Me.lblTotais = New System.Windows.Forms.Label
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.ts.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.sep1, Me.btnRefresh, Me.btnTransmitir})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(860, 25)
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
        'btnRefresh
        '
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnRefresh.Text = "Atualizar"
        '
        'btnTransmitir
        '
        Me.btnTransmitir.Name = "btnTransmitir"
        Me.btnTransmitir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnTransmitir.Text = "Transmitir"
        '
        'lblEvento
        '
        Me.lblEvento.AutoSize = True
        Me.lblEvento.Location = New System.Drawing.Point(12, 36)
        Me.lblEvento.Name = "lblEvento"
        Me.lblEvento.Text = "Evento"
        '
        'cmbEvento
        '
        Me.cmbEvento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEvento.Location = New System.Drawing.Point(60, 32)
        Me.cmbEvento.Name = "cmbEvento"
        Me.cmbEvento.Size = New System.Drawing.Size(100, 20)
        Me.cmbEvento.TabIndex = 2
        '
        'lblperApur
        '
        Me.lblperApur.AutoSize = True
        Me.lblperApur.Location = New System.Drawing.Point(176, 36)
        Me.lblperApur.Name = "lblperApur"
        Me.lblperApur.Text = "Período de Apuração"
        '
        'dtpperApur
        '
        Me.dtpperApur.CustomFormat = "MM/yyyy"
        Me.dtpperApur.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpperApur.ShowUpDown = True
        Me.dtpperApur.Location = New System.Drawing.Point(294, 32)
        Me.dtpperApur.Name = "dtpperApur"
        Me.dtpperApur.Size = New System.Drawing.Size(90, 20)
        Me.dtpperApur.TabIndex = 4
        '
        'lblTotais
        '
        Me.lblTotais.AutoSize = True
        Me.lblTotais.Location = New System.Drawing.Point(400, 36)
        Me.lblTotais.Name = "lblTotais"
        Me.lblTotais.Text = ""
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtg.Location = New System.Drawing.Point(12, 60)
        Me.dtg.MultiSelect = False
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        Me.dtg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtg.Size = New System.Drawing.Size(836, 444)
        Me.dtg.TabIndex = 20
        '
        'TORROREXReinfPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 516)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.lblTotais)
        Me.Controls.Add(Me.dtpperApur)
        Me.Controls.Add(Me.lblperApur)
        Me.Controls.Add(Me.cmbEvento)
        Me.Controls.Add(Me.lblEvento)
        Me.Controls.Add(Me.ts)
        Me.Name = "TORROREXReinfPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestão de Eventos - REINF"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnTransmitir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblEvento As System.Windows.Forms.Label
    Friend WithEvents cmbEvento As System.Windows.Forms.ComboBox
    Friend WithEvents lblperApur As System.Windows.Forms.Label
    Friend WithEvents dtpperApur As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTotais As System.Windows.Forms.Label
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
End Class
