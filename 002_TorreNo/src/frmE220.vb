' Declares part of a Windows Forms dialog: its toolbar buttons, text boxes, combo boxes and
' labels, plus public fields that creating code can fill in, such as connection strings, settings,
' filters and a competence value. The constructor runs InitializeComponent, and Dispose releases
' the components container before the base form's own cleanup. Because the class is Partial, event
' handlers for these controls can live in other files of the same class.
Imports TORROREXFuncoes.TORROREXMonitor
Imports RaldaTor
Imports System.Data.SqlClient
Imports RaldaTor.TORROREXMonitorAtualLib
Imports TORROREXQueryLib
Imports System.Data.Odbc
Imports ValdaNo.ValdaNoLib


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmE220
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so methods with Handles clauses stay wired when a field is reassigned;
    ''' each field stays Nothing until InitializeComponent sets it.
    ''' </summary>
    Friend WithEvents btnE250Novo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnE250Salvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnE250Excluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnE250Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnE240Novo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnE240Salvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnE240Excluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnE240Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnE220Sair As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtE240Sub As System.Windows.Forms.TextBox
    Friend WithEvents txtE240Serie As System.Windows.Forms.TextBox
    Friend WithEvents txtE240Participante As System.Windows.Forms.TextBox
    Friend WithEvents txtE250CodigoReceita As System.Windows.Forms.TextBox
    Friend WithEvents cmbE220CodigoAjuste As System.Windows.Forms.ComboBox
    Friend WithEvents cmbE240Modelo As System.Windows.Forms.ComboBox
    Friend WithEvents cmbE250Obrigacao As System.Windows.Forms.ComboBox
    Friend WithEvents cmbE250UF As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbE220UF As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkCadParticipante As System.Windows.Forms.LinkLabel
    Friend WithEvents lblSequencial As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCHV_DOCe As System.Windows.Forms.Label
    Friend WithEvents txtE240CHV_DOC As System.Windows.Forms.TextBox
    Friend WithEvents cmbCodigoRecEFDICMS As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label

    ''' <summary>
    ''' A field initializer, which VB runs after the base Form constructor and before the body of
    ''' New, so this instance already exists when InitializeComponent runs.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Dim at class level makes these fields private; until assigned they hold DateTime's default,
    ''' the minimum date.
    ''' </summary>
    Dim DataMinima As DateTime
    Dim CompetenciaInicial As DateTime

    ''' <summary>
    ''' Public, so creating code can overwrite these defaults after New returns and before the form
    ''' is shown.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""

    Public CompetenciaHerdada As String = ""

    Public FiltroC3 As String = ""
    Public FiltroC4 As String = ""
    Public OperacaoProibida As Boolean = False

    Public ConnectionStringSPED As String = ""
    Public TSPED As String = "N"

    Public CaixaEntrada As String = ""
    Public Acao As String = ""

    Private StatusCorrente As String = ""
    Private StatusCorrenteFederal As String = ""

    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""


    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsIDCentralizador As String = ""

    ''' <summary>
    ''' InitializeComponent must run first, because every control field is Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched, so the container is released only on an explicit Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally so the base form's cleanup still runs even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
