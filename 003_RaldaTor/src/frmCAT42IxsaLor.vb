' Declares the designer-managed half of a Windows Forms window: the fields for its toolbar, grids,
' check boxes and log box, a few string state fields, the constructor and the Dispose override.
' Each control field is declared WithEvents, so handlers elsewhere in the class can bind to it
' with Handles clauses. The constructor builds the controls through InitializeComponent. Dispose
' releases the components container before handing off to the base form.
Imports RaldaTor.frmPrincipal

Imports RaldaTor.clsIxsaLor
Imports RalvaNia.RFDMonitorClienteWebService

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCAT42IxsaLor
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one of them detaches
    ''' Handles-bound handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLOG As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblQtde As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnCriarProjeto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExtrairDocumento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmbModelo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents chkExtracao As System.Windows.Forms.CheckBox
    Friend WithEvents chkTransmissao As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents optExecutado As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents optPendente As System.Windows.Forms.RadioButton
    Friend WithEvents optTodos As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExtrairPlanilhas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExtrairPlanilhaXLS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExtrairPlanilhaCSV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExtrairPlanilhaBCP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepExtrairPlanilhas As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOrdenarTransmissao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnGerarCabecalho As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkkUltimoUpload As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAndamentoTransf As System.Windows.Forms.Button
    Friend WithEvents btnQtdeRegistro As System.Windows.Forms.Button
    Friend WithEvents btnAuditarPVA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRestart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' The year is entered in a plain toolbar text box, so its Text is a free-form string and has
    ''' to be parsed before any numeric use.
    ''' </summary>
    Friend WithEvents txtAno As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCopyClipboard As System.Windows.Forms.Button
    Friend WithEvents chkIgnorarQtdeZero As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnProcessarECF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnProcessarSATXLS As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This field initializer runs when the form is constructed, before the constructor body calls
    ''' InitializeComponent, so the instance already exists when any handler first runs.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Modelo starts as an empty string rather than Nothing, so comparing or concatenating it
    ''' before it is assigned does not need a null check.
    ''' </summary>
    Private Modelo As String = ""

    ''' <summary>
    ''' The log file name and QtdeLocal also start empty, and nothing in the declarations themselves
    ''' assigns them again.
    ''' </summary>
    Private NomeArquivoLOG As String = ""
    Private QtdeLocal As String = ""


    ''' <summary>
    ''' These are public fields, so code that creates the form can set them after New and before
    ''' showing it. If they are not set, they stay empty strings.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""

    ''' <summary>
    ''' InitializeComponent has to run first, because until it does every control field above is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the components
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone. components may also be Nothing if no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call disposes the form's child controls and its window handle, so it must
            ' run on both paths.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
