<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBlocoK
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
        Me.lblRegistro = New System.Windows.Forms.ToolStripLabel
        Me.cmbRegistro = New System.Windows.Forms.ToolStripComboBox
        Me.btnModelo = New System.Windows.Forms.ToolStripButton
        Me.btnExportar = New System.Windows.Forms.ToolStripButton
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImportar = New System.Windows.Forms.ToolStripButton
        Me.btnValidar = New System.Windows.Forms.ToolStripButton
        Me.btnGravar = New System.Windows.Forms.ToolStripButton
        Me.pb = New System.Windows.Forms.ToolStripProgressBar
        Me.lblCompetencia = New System.Windows.Forms.Label
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.ts.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.sep1, Me.lblRegistro, Me.cmbRegistro, Me.btnModelo, Me.btnExportar, Me.sep2, Me.btnImportar, Me.btnValidar, Me.btnGravar, Me.pb})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(900, 25)
        Me.ts.TabIndex = 0
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Text = "Sair"
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        '
        'lblRegistro
        '
        Me.lblRegistro.Name = "lblRegistro"
        Me.lblRegistro.Text = "Registro"
        '
        'cmbRegistro
        '
        Me.cmbRegistro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegistro.Items.AddRange(New Object() {"K200", "K210", "K215", "K220", "K230", "K235", "K250", "K255", "K260", "K265", "K270", "K275", "K280", "K290", "K291", "K292", "K300", "K301", "K302"})
        Me.cmbRegistro.Name = "cmbRegistro"
        Me.cmbRegistro.Size = New System.Drawing.Size(80, 25)
        '
        'btnModelo
        '
        Me.btnModelo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnModelo.Name = "btnModelo"
        Me.btnModelo.Text = "Modelo"
        '
        'btnExportar
        '
        Me.btnExportar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Text = "Exportar"
        '
        'sep2
        '
        Me.sep2.Name = "sep2"
        '
        'btnImportar
        '
        Me.btnImportar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.Text = "Importar"
        '
        'btnValidar
        '
        Me.btnValidar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnValidar.Name = "btnValidar"
        Me.btnValidar.Text = "Validar"
        '
        'btnGravar
        '
        Me.btnGravar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Text = "Gravar"
        '
        'pb
        '
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(150, 22)
        Me.pb.Visible = False
        '
        'lblCompetencia
        '
        Me.lblCompetencia.AutoSize = True
        Me.lblCompetencia.Location = New System.Drawing.Point(12, 36)
        Me.lblCompetencia.Name = "lblCompetencia"
        Me.lblCompetencia.Text = "Competência"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(100, 32)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(90, 20)
        Me.dtpCompetencia.TabIndex = 1
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtg.Location = New System.Drawing.Point(12, 60)
        Me.dtg.Name = "dtg"
        Me.dtg.Size = New System.Drawing.Size(876, 480)
        Me.dtg.TabIndex = 2
        '
        'frmBlocoK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 552)
        Me.Controls.Add(Me.dtg)
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.lblCompetencia)
        Me.Controls.Add(Me.ts)
        Me.Name = "frmBlocoK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inventário Bloco K"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblRegistro As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbRegistro As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents btnModelo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnValidar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGravar As System.Windows.Forms.ToolStripButton
    Friend WithEvents pb As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblCompetencia As System.Windows.Forms.Label
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
End Class
