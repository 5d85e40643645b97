' Partial form class whose constructor builds the designer controls and whose Dispose releases
' them; it also holds public string settings that start empty, except PRD and INV, which start as
' "N".
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmAppFilasTSped
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes


    Public FiltroCentralizador As String = ""
    Public PerfilUsuario As String = ""
    Public WSProducaoPRD As String = ""
    Public ConnectionStringSPED As String = ""
    Public PRD As String = "N"
    Public INV As String = "N"
    Public CPF As String = ""

    ''' <summary>
    ''' InitializeComponent must run first so that the designer controls exist before any other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container can be Nothing when no designer components were added, so
            ' it is checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes the base form dispose even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
