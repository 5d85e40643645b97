Imports System.Data.SqlClient

Partial Public Class frmDarfPisCofins
    Inherits System.Windows.Forms.Form

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public CaixaEntrada As String = ""
    Public CaixaEntradaMatriz As String = ""
    Public DataVencimento As String = ""
    Public CodReceitaPIS As String = "" 'Código para geração da guia PIS
    Public CodReceitaCOFINS As String = "" 'Código para geração da guia com a COFINS
    ''' <summary>
    ''' Decimal keeps the amounts exact to the cent.
    ''' </summary>
    Public ValorPIS As Decimal = 0
    Public ValorCOFINS As Decimal = 0
    Public TSPED As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsEstaServidorHistorico As String = ""

    Dim ValorSaldo As Decimal = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, and managed components
            ' must not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its window handle even if disposing
            ' the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

End Class
