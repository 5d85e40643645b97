' Declares the fields of a Windows Forms form: its event-bound controls, one helper object, public
' settings and filter fields with their starting values, and private ICMS amounts held as text.
' The constructor builds the controls through InitializeComponent, and Dispose frees the
' components container before the base form is disposed.
Imports TORROREXFuncoes
Imports System.Windows.Forms
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGerarC597
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles receive these controls' events; each field is
    ''' Nothing until InitializeComponent assigns it.
    ''' </summary>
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
    Friend WithEvents MnuImprimir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImprimirC597 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Created once for each form instance and shared by every method of the form.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' Public fields start empty, except Bloco ("C"), TSPED ("N") and OperacaoProibida (False), so
    ''' code that reads them before assigning them sees these defaults.
    ''' </summary>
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
    Public Bloco As String = "C"
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public TSPED As String = "N"
    Public RegimeTributario As String = ""
    Public IndAtiv As String = ""

    Private IND_OPER As String = ""
    Private COD_MOD As String = ""

    ''' <summary>
    ''' ICMS amounts are kept as strings in comma-decimal form, each starting at "0,00".
    ''' </summary>
    Private VL_BC_ICMS As String = "0,00"
    Private ALIQ_ICMS As String = "0,00"
    Private VL_ICMS As String = "0,00"
    Private VL_BC_ICMS_ST As String = "0,00"
    Private ALIQ_ICMS_ST As String = "0,00"
    Private VL_ICMS_ST As String = "0,00"

    ''' <summary>
    ''' InitializeComponent has to run here, before any control is used, or the WithEvents fields
    ''' stay Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, or no container was created, components.Dispose is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, base disposal still runs even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
