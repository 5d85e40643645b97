' Builds and disposes the form, and declares the state its other partial parts share: two helper
' instances, an action string, a rate string and public filter strings.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.Text.Encoding
Imports System.Security.Cryptography

Partial Public Class frmMatrizConsultaSefaz
    Inherits System.Windows.Forms.Form

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private FormFiltro As New TORROREXFuncoes.frmSuperFiltro
    Private Acao As String = ""
    Private ArrAliquotaICMS As String = ""
    Public lblWorkstation As String = ""
    Public FiltroNCMTelaReadOnly As String = ""
    Public FiltroUFTelaReadOnly As String = ""

    ''' <summary>
    ''' Designer controls exist only after InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components go only on explicit disposal and only if the container exists; the
        ' base call runs either way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
