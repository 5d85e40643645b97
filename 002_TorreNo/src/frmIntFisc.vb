' A Windows Forms form that holds two separate OleDb connection, command, reader and SQL-text
' sets, a stopwatch, and public string fields that start empty; its constructor builds the
' designer controls and Dispose releases the designer component container.
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmIntFisc
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents optDominio As System.Windows.Forms.RadioButton
    Friend WithEvents lblStatus As System.Windows.Forms.Label

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes()
    Private DB As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    Private RS As OleDbDataReader
    Private SQL As String = ""
    ''' <summary>
    ''' Second connection, command, reader and SQL text, kept apart from DB, cmd, RS and SQL.
    ''' </summary>
    Private DB2 As New OleDb.OleDbConnection
    Private cmd2 As New OleDb.OleDbCommand
    Private RS2 As OleDbDataReader
    Private SQL2 As String = ""
    ''' <summary>
    ''' The Stopwatch is created stopped and measures nothing until started.
    ''' </summary>
    Private Crono As New Stopwatch

    Private DataMinima As System.DateTime
    Private CompetenciaInicial As System.DateTime

    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public CaixaEntrada As String = ""
    Public Centralizador As String = ""
    Public ConnectionStringSPED As String = ""
    Public ConnectionString As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public SPEDX As String = ""
    Public GGETX As String = ""
    Public TSPED As String = ""
    Public PRD As String = ""
    Public Mes As String = ""
    Public Ano As String = ""
    Public RegimeTributario As String = ""
    Public IndAtiv As String = ""
    Private COD_MOD As String = ""
    Private IND_OPER As String = ""

    ''' <summary>
    ''' Unlike the fields above, these strings have no initializer, so each is Nothing rather than
    ''' empty until assigned.
    ''' </summary>
    Public CaixaEntradaNome As String
    Public CaixaEntradaIE As String
    Public CaixaEntradaCidade As String
    Public CaixaEntradaUF As String
    Public CaixaEntradaFone As String
    Public CaixaEntradaEndereco As String
    Public CaixaEntradaNro As String
    Public CaixaEntradaComplemento As String
    Public CaixaEntradaBairro As String
    Public CaixaEntradaCEP As String
    Public CaixaEntradaContato As String
    ''' <summary>
    ''' Defaults to True, so SAT is included unless a caller sets it to False.
    ''' </summary>
    Public IncluiSAT As Boolean = True
    Private NR_SAT_ANT As String = ""

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls, such as optDominio and
    ''' lblStatus, exist before anything uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, only the base class is disposed, and the components
            ' container is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
