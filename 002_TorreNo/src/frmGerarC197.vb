' Declares the designer half of a Windows Forms window: its controls, public text and flag fields
' with preset defaults, private amounts kept as text, and the cleanup of designer components.
' Controls are declared WithEvents so handlers in the partial class can bind to them with Handles
' clauses. The constructor calls InitializeComponent before anything else in its body runs. The
' public fields keep their defaults unless something assigns them after construction.
Imports ValdaNo.Principal
Imports RaldaTor.Modulo
Imports TORROREXFuncoes.TORROREXMonitorFuncoes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGerarC197
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbUF As System.Windows.Forms.ComboBox
    Friend WithEvents txtVL_OUTROS As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtC170_ALIQ_ICMS As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtC170_VL_BC_ICMS As System.Windows.Forms.TextBox
    Friend WithEvents txtC170_VL_ICMS As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GbICMSProp_ICMSST As System.Windows.Forms.GroupBox
    Friend WithEvents RdICMSST As System.Windows.Forms.RadioButton
    Friend WithEvents RdICMSPropio As System.Windows.Forms.RadioButton
    Friend WithEvents CSTIcmsCADPROD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCSTIcmsCADPROD As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbOrigemTela As System.Windows.Forms.ComboBox
    Friend WithEvents btnImprimirC197 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImprimir197 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPortaria66 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPortaria66ComTotalizador As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScriptPortaria66 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScriptVerificacaoPortaria66 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The helper object is created by the field initializer, which runs before the constructor
    ''' body, so it is ready when InitializeComponent executes.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public CompetenciaHerdada As String = ""
    Public FiltroC3 As String = ""
    Public FiltroC4 As String = ""
    Public OperacaoProibida As Boolean = False
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public Centralizador As String = ""
    Public NomeCaixaEntrada As String = ""
    Public UF As String = ""
    Public OrigemTela As String = ""
    ''' <summary>
    ''' Unlike most public fields, which start empty, Bloco starts as "C" and TSPED as "N", so
    ''' readers see these values if nothing overwrites them.
    ''' </summary>
    Public Bloco As String = "C"
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public TSPED As String = "N"
    Public RegimeTributario As String = ""
    Public IndAtiv As String = ""
    Public IND_OPER As String = ""
    Private COD_MOD As String = ""
    ''' <summary>
    ''' Amounts are held as text with a comma decimal separator, as in "0,00", so any arithmetic on
    ''' them needs parsing under a culture that reads the comma as the decimal mark.
    ''' </summary>
    Private VL_BC_ICMS As String = "0,00"
    Private ALIQ_ICMS As String = "0,00"
    Private VL_ICMS As String = "0,00"
    Private VL_BC_ICMS_ST As String = "0,00"
    Private ALIQ_ICMS_ST As String = "0,00"
    Private VL_ICMS_ST As String = "0,00"
    Private ScriptVerificacaoPortaria66 As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose always runs, even if disposing the
        ' components throws; when disposing is False, or no components were created, only the base
        ' cleanup happens.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
