' Declares the form's shared fields, including period strings, indicator strings, a flag, a row
' index, and one OLE DB connection and command held for the form's lifetime. It also builds the
' designer controls on construction and releases them on disposal.
Imports System.Data.OleDb
Partial Public Class frmCalculoSimplesNacional
    Inherits System.Windows.Forms.Form

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public Ano As String = ""
    Public Mes As String = ""
    Private Anexo As String = ""
    Private Aba As String = ""
    Private AnexoCadastro As String = ""
    Private IndAtivSPEDFederal As String = ""
    Private IndAtivAnexo As String = ""
    Dim OperacaoProibida As Boolean = False
    Dim LinhaAtual As Integer = 0
    Dim PrimeiraCompetencia As String = ""
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Public Producao As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form still disposes even if releasing the designer
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
