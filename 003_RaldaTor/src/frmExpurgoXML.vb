Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmExpurgoXML
    Inherits System.Windows.Forms.Form

#Region "Variaveis"
    ''' <summary>
    ''' Field initializers run before the constructor body, so this instance exists before
    ''' InitializeComponent creates any control.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Starts as "" rather than Nothing, so callers can read it before it is set.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntradaSelecionada As String = ""
    ''' <summary>
    ''' Held as text and starts empty, like the other strings here, so reading it before assignment
    ''' yields "" rather than Nothing.
    ''' </summary>
    Private DataHoraChavesLidaParaProcessamentoDBAExpurgo As String = ""
    Private DataHoraInicioExtracao As String = ""

    'Variaveis 
    Private ArquivoLOG As String = ""

    'BANCO DE DADOS
    Private DB As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Created with no Connection or CommandText; both must be assigned before it can be executed
    ''' against DB.
    ''' </summary>
    Private cmd As New System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Stays Nothing until a reader is assigned; an open OleDbDataReader keeps its connection busy,
    ''' so it must be closed before DB runs another command.
    ''' </summary>
    Private RS As System.Data.OleDb.OleDbDataReader
    Private SQL As String = ""
    ''' <summary>
    ''' Semaforo and SemaforProcesso are separate fields and both start empty.
    ''' </summary>
    Private Semaforo As String = ""

    Private SemaforProcesso As String = ""
#End Region

    ''' <summary>
    ''' InitializeComponent must run first: every WithEvents control field is Nothing until it does,
    ''' and it sets KeyPreview so the form gets keys before the focused control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' InitializeComponent never assigns components, so it stays Nothing and this check
            ' keeps Dispose from throwing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its handle and controls even if
            ' disposing the component container throws.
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
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.cmbModelo = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtLOG = New System.Windows.Forms.TextBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAte = New System.Windows.Forms.DateTimePicker
        Me.txtDe = New System.Windows.Forms.DateTimePicker
        Me.btnExecutar = New System.Windows.Forms.Button
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.txtDiretorio = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnBrowseDownload = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.lblDataHora = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblQtde = New System.Windows.Forms.ToolStripStatusLabel
        Me.ts.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.btnRefresh, Me.ToolStripSeparator1, Me.ToolStripLabel3, Me.cmbModelo, Me.ToolStripSeparator3, Me.ToolStripLabel1})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1253, 25)
        Me.ts.TabIndex = 102
        Me.ts.Text = "ToolStrip1"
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        Me.btnRefresh.ToolTipText = "Trazer Dados para a Grid"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel3.Text = "Modelo:"
        '
        'cmbModelo
        '
        Me.cmbModelo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbModelo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbModelo.MaxDropDownItems = 12
        Me.cmbModelo.Name = "cmbModelo"
        Me.cmbModelo.Size = New System.Drawing.Size(75, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel1.Text = "Período:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtLOG)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(2, 324)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1247, 281)
        Me.GroupBox4.TabIndex = 117
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "LOG do Resultado:    ( Tecle [ESC]  para pausar o processamento ... )"
        '
        'txtLOG
        '
        Me.txtLOG.Font = New System.Drawing.Font("Courier New", 8.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLOG.Location = New System.Drawing.Point(6, 19)
        Me.txtLOG.Multiline = True
        Me.txtLOG.Name = "txtLOG"
        Me.txtLOG.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLOG.Size = New System.Drawing.Size(1235, 254)
        Me.txtLOG.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 30)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1253, 287)
        Me.DataGridView1.TabIndex = 118
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(349, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "ATÉ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAte
        '
        Me.txtAte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAte.Location = New System.Drawing.Point(381, 2)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.Size = New System.Drawing.Size(89, 20)
        Me.txtAte.TabIndex = 121
        Me.txtAte.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'txtDe
        '
        Me.txtDe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDe.Location = New System.Drawing.Point(256, 2)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.Size = New System.Drawing.Size(89, 20)
        Me.txtDe.TabIndex = 120
        Me.txtDe.Value = New Date(2008, 7, 15, 0, 0, 0, 0)
        '
        'btnExecutar
        '
        Me.btnExecutar.Location = New System.Drawing.Point(1136, 3)
        Me.btnExecutar.Name = "btnExecutar"
        Me.btnExecutar.Size = New System.Drawing.Size(111, 22)
        Me.btnExecutar.TabIndex = 124
        Me.btnExecutar.Text = "Executar Extração"
        Me.btnExecutar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExecutar.UseVisualStyleBackColor = True
        '
        'txtDiretorio
        '
        Me.txtDiretorio.Location = New System.Drawing.Point(672, 4)
        Me.txtDiretorio.Name = "txtDiretorio"
        Me.txtDiretorio.ReadOnly = True
        Me.txtDiretorio.Size = New System.Drawing.Size(423, 20)
        Me.txtDiretorio.TabIndex = 128
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(578, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Pasta Download:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBrowseDownload
        '
        Me.btnBrowseDownload.Location = New System.Drawing.Point(1101, 2)
        Me.btnBrowseDownload.Name = "btnBrowseDownload"
        Me.btnBrowseDownload.Size = New System.Drawing.Size(28, 24)
        Me.btnBrowseDownload.TabIndex = 130
        Me.btnBrowseDownload.Text = "..."
        Me.btnBrowseDownload.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.lblDataHora, Me.lblQtde})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 610)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1253, 22)
        Me.StatusStrip1.TabIndex = 133
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(600, 16)
        '
        'lblDataHora
        '
        Me.lblDataHora.Name = "lblDataHora"
        Me.lblDataHora.Size = New System.Drawing.Size(188, 17)
        Me.lblDataHora.Text = "Data/Hora Inicio: 99/99/9999 99:99"
        '
        'lblQtde
        '
        Me.lblQtde.Name = "lblQtde"
        Me.lblQtde.Size = New System.Drawing.Size(132, 17)
        Me.lblQtde.Text = "Qtde Registros na GRID:"
        '
        'frmExpurgoXML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1253, 632)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnBrowseDownload)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDiretorio)
        Me.Controls.Add(Me.btnExecutar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAte)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmExpurgoXML"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Extrair XMLs para Exclusão por Expurgo"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' Declared WithEvents so Handles clauses attach; assigning a new instance to one of these
    ''' fields moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Multiline with both scroll bars and a fixed-width Courier New font, so log lines keep their
    ''' column alignment.
    ''' </summary>
    Friend WithEvents txtLOG As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Users cannot add, delete or resize rows, so every row in the grid comes from code.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtAte and txtDe start on the same date, so the period covers a single day until one of them
    ''' is changed.
    ''' </summary>
    Friend WithEvents txtAte As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDe As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnExecutar As System.Windows.Forms.Button
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' ReadOnly, so the download folder can only be filled in by code, not typed by the user.
    ''' </summary>
    Friend WithEvents txtDiretorio As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseDownload As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Autocomplete draws only on ListItems, and InitializeComponent adds none, so suggestions
    ''' appear only after code fills the list.
    ''' </summary>
    Friend WithEvents cmbModelo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    ''' <summary>
    ''' The 99/99/9999 99:99 text is a layout placeholder that shows until code sets the real start
    ''' time.
    ''' </summary>
    Friend WithEvents lblDataHora As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblQtde As System.Windows.Forms.ToolStripStatusLabel
End Class
