' Holds the state of a Windows Forms window: its toolbar, menus, status bar, tab pages, group
' boxes, dialogs and radio buttons, along with OleDb data-access objects and string settings
' shared by the rest of the class. Construction runs InitializeComponent before anything else, and
' Dispose releases the component container before the base form tears down. The public string
' fields start empty and can be filled in by the code that creates the form. The private fields
' hold connection, command, transaction and working values that other methods of this partial
' class read and change.
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGia2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every WithEvents control field is Nothing until InitializeComponent assigns it, and
    ''' Handles-clause handlers attach only at that assignment, so this call has to come before any
    ''' use of the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs if releasing the container
        ' throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed objects are
            ' left alone. The null check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on every path, whatever value disposing has, so the base class always gets to
            ' do its own cleanup.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields WithEvents means assigning a new instance moves any Handles-clause
    ''' handlers over to it. Friend access lets other code in the same assembly reach the controls
    ''' directly.
    ''' </summary>
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuVisualizarMensagem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuGiaSemMovimento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGerar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents gbDadosContabilista As System.Windows.Forms.GroupBox
    Friend WithEvents txtRepresentanteLegalDDD As System.Windows.Forms.TextBox
    Friend WithEvents cmbContador As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRepresentanteLegalTelefone As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRepresentanteLegalNome As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtContabilistaDDD As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtContabilistaTelefone As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents gbObservacao As System.Windows.Forms.GroupBox
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents gbObservacaoST As System.Windows.Forms.GroupBox
    Friend WithEvents txtObservacaoST As System.Windows.Forms.TextBox
    Friend WithEvents tabRJ As System.Windows.Forms.TabPage
    Friend WithEvents btnCalc As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOutrosCreditos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnOutrosDebitos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnEstornoDeCreditos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnEstornoDeDebitos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabMG As System.Windows.Forms.TabPage
    Friend WithEvents tabSP As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtArquivoRJ As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseRJ As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbSimplesRJ As System.Windows.Forms.RadioButton
    Friend WithEvents rbRESRJ As System.Windows.Forms.RadioButton
    Friend WithEvents rbDispensadoRJ As System.Windows.Forms.RadioButton
    Friend WithEvents rbRPARJ As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Each form creates its own instance of the helper class when the form is constructed.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string operations on it before it is set
    ''' do not fail on a null.
    ''' </summary>
    Private Competencia As String = ""
    ''' <summary>
    ''' Defaults to False until other code of the class sets it.
    ''' </summary>
    Private OperacaoProibida As Boolean = False
    ''' <summary>
    ''' One connection and one command are created per form and reused. The command and data adapter
    ''' must be associated with this connection before they run.
    ''' </summary>
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Stays Nothing until a transaction is started, so code that commits or rolls back must check
    ''' whether one exists.
    ''' </summary>
    Dim objTran As OleDbTransaction
    ''' <summary>
    ''' Left unassigned, so it is Nothing until code fills it. The same holds for the reader on the
    ''' next line.
    ''' </summary>
    Dim DataSet As DataSet
    Dim RS As OleDbDataReader
    Dim dtAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' Shared SQL text buffer. Each command overwrites it, so its value only reflects the most
    ''' recent statement built.
    ''' </summary>
    Dim SQL As String = ""
    ''' <summary>
    ''' Unassigned DateTime fields hold DateTime.MinValue, so comparisons made before they are set
    ''' treat every date as later than them.
    ''' </summary>
    Private DataMinima As DateTime
    Private CompetenciaInicial As DateTime

    ''' <summary>
    ''' Public settings that default to empty strings, so reading them before the caller assigns
    ''' them gives "" instead of Nothing.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsUsuarioLogin As String = ""
    ''' <summary>
    ''' Several separate connection strings are kept. Each is empty until assigned, and opening a
    ''' connection with an empty string fails.
    ''' </summary>
    Public ConnectionStringDB As String = ""
    Public ConnectionStringSPED As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMyGASGER As String = ""

    ''' <summary>
    ''' Entry-box values stored as plain strings. All of them start empty, so code that uses them
    ''' must allow for missing values.
    ''' </summary>
    Public CaixaEntradaNome As String = ""
    Public CaixaEntradaEndereco As String = ""
    Public CaixaEntradaNumero As String = ""
    Public CaixaEntradaBairro As String = ""
    Public CaixaEntradaCidade As String = ""
    Public CaixaEntradaUF As String = ""
    Public CaixaEntradaIE As String = ""
    Public CaixaEntrada As String = ""
    Public CaixaEntradaSegmento As String = ""
    Public CaixaEntradaContadorNome As String = ""
    Public CaixaEntradaContadorCRC As String = ""
    Public CaixaEntradaContadorCPF As String = ""
    Public CaixaEntradaContadorEmail As String = ""
    Public CaixaEntradaCNAE As String = ""
    Public Centralizador As String = ""
    Public TSPED As String = ""
    ''' <summary>
    ''' Private working values filled in by the rest of the class, all starting as empty strings.
    ''' </summary>
    Private IND_OPER As String = ""
    Private ConnectionString As String = ""
    Private Registro As String = ""
    Private ArquivoSaida As String = ""
    Private ANO As String = ""
    Private MES As String = ""
    Private CodigosGeradoas As String = ""
    ''' <summary>
    ''' Starts as False and can be set by other code of this class.
    ''' </summary>
    Private ImpedeGeracao As Boolean = False

End Class
