' Holds the form's state as public fields that outside code can set, such as period, connection
' strings and login settings, plus private flags, along with the constructor and disposal that
' build and release its designer components.
Imports System.Data.SqlClient

Partial Public Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Public ANO As String = ""
    Public MES As String = ""
    Dim TrazInfoDocumentosNaoConformidade As String = ""
    Private GridSelecionada As String = ""
    Dim OperacaoProibida As Boolean = False

    Private UF As String = ""
    Private RegimeTributario As String = ""
    Private IndAtiv As String = ""

    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public CriterioPeriodoCalculoBlocoG As String = ""
    Public IE As String = ""
    Public NomeCaixaEntrada As String = ""
    Public IncluirSTLivroFiscal As String = ""
    Public Dt_vencimento As String = ""
    Public Cod_Receita As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsNomeUsuarioLogin As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    ''' <summary>
    ''' With no As clause this field is typed Object, so it holds a boxed False rather than a
    ''' Boolean.
    ''' </summary>
    Public IgnorarSPEDSefaz = False

    Public TSPED As String = "N"

    Private TermoUtilizado As String = "Folha"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal; a finalizer pass (disposing
            ' False) skips them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is still disposed if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

End Class
