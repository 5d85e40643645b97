<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadProd
    Inherits TORROREXFuncoes.frmProduto

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvPVA = New System.Windows.Forms.DataGridView()
        Me.tsPVA = New System.Windows.Forms.ToolStrip()
        Me.lblCaixaEntrada = New System.Windows.Forms.ToolStripLabel()
        Me.btnImportarPVA = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatusProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        CType(Me.dgvPVA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsPVA.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvPVA
        '
        Me.dgvPVA.AllowUserToAddRows = False
        Me.dgvPVA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgvPVA.Height = 160
        Me.dgvPVA.Name = "dgvPVA"
        '
        'tsPVA
        '
        Me.tsPVA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tsPVA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblCaixaEntrada, Me.btnImportarPVA})
        Me.tsPVA.Name = "tsPVA"
        '
        'lblCaixaEntrada
        '
        Me.lblCaixaEntrada.Name = "lblCaixaEntrada"
        '
        'btnImportarPVA
        '
        Me.btnImportarPVA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnImportarPVA.Name = "btnImportarPVA"
        Me.btnImportarPVA.Text = "Importar Inventário do PVA (H010)"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.lblStatusProgressBar})
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Spring = True
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatusProgressBar
        '
        Me.lblStatusProgressBar.Name = "lblStatusProgressBar"
        Me.lblStatusProgressBar.Size = New System.Drawing.Size(200, 16)
        '
        'frmCadProd
        '
        Me.Controls.Add(Me.dgvPVA)
        Me.Controls.Add(Me.tsPVA)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmCadProd"
        CType(Me.dgvPVA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsPVA.ResumeLayout(False)
        Me.tsPVA.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvPVA As System.Windows.Forms.DataGridView
    Friend WithEvents tsPVA As System.Windows.Forms.ToolStrip
    Friend WithEvents lblCaixaEntrada As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnImportarPVA As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatusProgressBar As System.Windows.Forms.ToolStripProgressBar
End Class
