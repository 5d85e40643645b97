<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TORROREXConferenciaLivroApuracao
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

    Public Sub New()
        InitializeComponent()
    End Sub

    ' The screen's own designer is not among the project's files: this one creates the controls that
    ' its code uses (the spreadsheet of the book, the grid of the differences found, the competence).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.btnBrowse = New System.Windows.Forms.ToolStripButton()
        Me.txtPathPlanilha = New System.Windows.Forms.ToolStripTextBox()
        Me.btnExecutar = New System.Windows.Forms.ToolStripButton()
        Me.btnOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnGerarTemplate = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnExportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAjustarNotasSelecionadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.cmbMotivo = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.btnBrowse, Me.txtPathPlanilha, Me.btnExecutar, Me.btnOpcoes})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Text = "Sair"
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Text = "Importar Planilha do Livro"
        Me.txtPathPlanilha.Name = "txtPathPlanilha"
        Me.txtPathPlanilha.Size = New System.Drawing.Size(300, 25)
        Me.btnExecutar.Name = "btnExecutar"
        Me.btnExecutar.Text = "Executar Conferência"
        Me.btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGerarTemplate, Me.btnExportar, Me.btnAjustarNotasSelecionadas})
        Me.btnOpcoes.Name = "btnOpcoes"
        Me.btnOpcoes.Text = "Opções"
        Me.btnGerarTemplate.Name = "btnGerarTemplate"
        Me.btnGerarTemplate.Text = "Gerar Modelo da Planilha"
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Text = "Exportar Divergências para Excel"
        Me.btnAjustarNotasSelecionadas.Name = "btnAjustarNotasSelecionadas"
        Me.btnAjustarNotasSelecionadas.Text = "Ajustar Notas Selecionadas"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtCompetencia)
        Me.Panel1.Controls.Add(Me.cmbMotivo)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 34)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Competência:"
        Me.txtCompetencia.CustomFormat = "MM/yyyy"
        Me.txtCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCompetencia.Location = New System.Drawing.Point(90, 6)
        Me.txtCompetencia.Name = "txtCompetencia"
        Me.txtCompetencia.Size = New System.Drawing.Size(90, 20)
        Me.cmbMotivo.Location = New System.Drawing.Point(200, 6)
        Me.cmbMotivo.Name = "cmbMotivo"
        Me.cmbMotivo.Size = New System.Drawing.Size(300, 21)
        Me.cmbMotivo.Visible = False
        Me.Button1.Location = New System.Drawing.Point(510, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Visible = False
        Me.Button2.Location = New System.Drawing.Point(590, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Visible = False
        '
        'DataGridView1 (the differences found) and DataGridView2 (the spreadsheet of the book)
        '
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(1000, 200)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Text = "Status:"
        Me.lblStatus.Visible = False
        '
        'TORROREXConferenciaLivroApuracao
        '
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "TORROREXConferenciaLivroApuracao"
        Me.Text = "Conferência do Livro com a Apuração"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBrowse As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnGerarTemplate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExportar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
End Class
