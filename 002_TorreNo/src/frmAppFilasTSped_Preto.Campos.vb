' Partial form class that runs the designer setup when constructed, frees designer components on
' disposal, and holds public string settings that start empty or "N".
Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Class frmAppFilasTSped_Preto
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are freed only on an explicit dispose, never from the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally still disposes the base form if freeing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public FiltroCentralizador As String = ""

    Public PerfilUsuario As String = ""
    Public WSProducaoPRD As String = ""
    Public ConnectionStringSPED As String = ""

    ''' <summary>
    ''' Both flags start as "N".
    ''' </summary>
    Public PRD As String = "N"
    Public INV As String = "N"
    Public CPF As String = ""

End Class
