' Declares the designer-managed part of a Windows Forms form. The constructor builds the controls
' through InitializeComponent, and Dispose releases the component container before handing off to
' the base form. The rest of the class holds references to the form's controls plus public and
' private state fields, which start as empty strings, False, "00" or default dates.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmE311
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base form's Dispose run even if releasing the component
        ' container throws.
        Try
            ' The container is released only on explicit disposal (disposing True) and only if it
            ' was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets procedures declared with Handles attach to these controls' events.
    ''' </summary>
    Friend WithEvents txtE313Serie As System.Windows.Forms.TextBox
    Friend WithEvents txtE313Participante As System.Windows.Forms.TextBox
    Friend WithEvents txtE316CodigoReceita As System.Windows.Forms.TextBox
    Friend WithEvents cmbE311CodigoAjuste As System.Windows.Forms.ComboBox
    Friend WithEvents cmbE313Modelo As System.Windows.Forms.ComboBox
    Friend WithEvents cmbE316Obrigacao As System.Windows.Forms.ComboBox
    Friend WithEvents txtE313NUM_ITEM As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRelE313 As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSequencial As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtOrigemTela As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnHelpLegenda As System.Windows.Forms.Button
    Friend WithEvents cmbIND_OPER As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtFundamentacaoLegalParaGIA As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmbE311UF As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbE316UF As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblCHV_DOCe As System.Windows.Forms.Label
    Friend WithEvents txtCHV_DOCe As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Field initializers run before the constructor's InitializeComponent call, so this instance
    ''' exists before any control is built.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Until assigned, both Date fields hold the Date default, midnight of 1 January year 1.
    ''' </summary>
    Dim DataMinima As Date
    Dim CompetenciaInicial As Date

    ''' <summary>
    ''' These public fields can be set from outside the form; any that a caller leaves untouched
    ''' stays "".
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public CompetenciaHerdada As String = ""

    Public FiltroC3 As String = ""
    Public FiltroC4 As String = ""
    Public OperacaoProibida As Boolean = False

    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public Acao As String = ""
    Public UF As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""

    Public MySettingsUsuarioLogin As String = ""
    ''' <summary>
    ''' OrigemTela is the only string field here with a non-empty default, "00".
    ''' </summary>
    Public OrigemTela As String = "00"
    Public TSPED As String = ""


    ''' <summary>
    ''' Being private, these status fields can be changed only from inside the class.
    ''' </summary>
    Dim StatusCorrente As String = ""
    Dim StatusCorrenteFederal As String = ""

End Class
