' Holds the menu form's shared state and its lifetime code: helper objects, string settings that
' all start empty, a timestamp, and a flag that starts True. Other parts of the partial class read
' and write these fields, and the designer components are built in the constructor and released in
' Dispose.
Imports TORROREXFuncoes
Imports System.ComponentModel
Imports RaldaTor.MessageNotifictaionsServidor
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Data.OleDb

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private AplicacaoInativa As New RaldaTor.ActivityMonitor.ActivityMonitor

    Public LogadoAmbienteHomologacao As String = ""
    Private DataOriginalDetectadoVersaoSistema As String = ""
    Private QtdeLimiteCX As String = ""
    Private URLNotificacao As String = ""

    ''' <summary>
    ''' Set to the moment this form instance is constructed, because field initializers run before
    ''' the constructor body.
    ''' </summary>
    Private UltimaConsultaSeCentralizadorManutencao As DateTime = Now

    Private CaixaEntradaSelecionada As String = ""
    Private NomeCaixaEntradaSelecionada As String = ""

    Private BAK As String = ""
    Private PRD As String = ""
    Private INTE As String = ""
    Private GCD As String = ""
    Private SPK As String = ""
    Private OrigemCliente As String = ""
    Private TSPED As String = ""
    Private WSProducaoPRD As String = ""
    Private INTENativ As String = ""
    Private NFCSAT As String = ""
    Private INV As String = ""
    Private TipoClienteGestaoEmalote As String = ""
    Private ServidorLocalRemoto As String = ""
    Private PortaIP As String = ""

    Private DataInicioEnvioXML As String = ""
    Private DataInicioEnvioECF As String = ""
    Private DataInicioEnvioNFCSAT As String = ""

    Private ConnectionStringSPED As String = ""
    Private IPServidorSPED As String = ""
    Private NomeDatabaseSPED As String = ""

    ''' <summary>
    ''' Starts True, so the blocked state is the default until other code clears it.
    ''' </summary>
    Private CaixaEntradaBloqueada As Boolean = True

    Private CodContribuicao As String = ""

    Private InscricaoMunicipal As String = ""
    Private CodigoCidadeCaixaEntrada As String = ""

    ''' <summary>
    ''' Field initializers have already run here, so InitializeComponent can rely on the helper
    ''' objects existing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
