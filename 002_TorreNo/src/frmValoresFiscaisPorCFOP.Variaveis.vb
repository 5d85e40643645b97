' Holds the form's public connection and session settings, each starting as an empty string, and
' handles construction and disposal of the form.
Imports System
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Text.AsciiEncoding
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.IO.Compression

Partial Public Class frmValoresFiscaisPorCFOP
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' These fields start as empty strings rather than Nothing, so reading one before a caller
    ''' assigns it yields an empty value.
    ''' </summary>
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public Acao As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public TSPED As String = ""

    ''' <summary>
    ''' Builds the controls; the public fields keep their empty defaults until set.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
