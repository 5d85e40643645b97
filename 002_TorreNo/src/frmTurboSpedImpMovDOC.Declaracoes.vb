' Holds the shared state of a Windows form: one OLE DB connection and command, an SQL text buffer,
' many public string fields that code outside the class can assign, and fixed product codes and
' flags. The constructor builds the designer controls. Dispose releases the designer's components
' before the base form's resources.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmTurboSpedImpMovDOC

    Inherits System.Windows.Forms.Form
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Created with no connection string here, so it must be given one before it is opened; it and
    ''' cmd are shared by every member of the partial class.
    ''' </summary>
    Private DB As New System.Data.OleDb.OleDbConnection
    Private cmd As New System.Data.OleDb.OleDbCommand
    Private SQL As String = ""
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public RegimeTributario As String = ""
    Public IndAtivSPEDFederal As String = ""
    Public OptanteSimplesNacional As String = ""
    Public UF As String = ""
    Public WorkStation As String = ""
    Public DefaulUsoNFEntrada As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public CriterioPeriodoCalculoBlocoG As String = ""
    Public TicketModeloDocumento As String = ""
    Public TicketDataMovimento As String = ""
    Public TicketIND_OPER As String = ""
    Public TicketCaptionTela As String = ""
    Public ConnectionStringSPED As String = ""


    Public WSProducaoPRD As String = ""
    ''' <summary>
    ''' These four codes are kept as strings; a 14-digit value would overflow Integer, whose limit
    ''' has 10 digits.
    ''' </summary>
    Dim CodigoProdutoEfetivadoUsoConsumo As String = "99999999999993"
    Dim CodigoProdutoEfetivadoAtivo As String = "99999999999994"
    Dim CodigoProdutoEfetivadoFormulacao As String = "99999999999996"
    Dim CodigoProdutoEfetivadoOutros As String = "99999999999995"
    Dim SalvarTabela As String = ""
    Dim TipoDocumento As String = ""
    Dim IND_OPER As String = ""
    Dim Ano As String = ""
    Dim Mes As String = ""
    ''' <summary>
    ''' Starts True, so its first use begins from the True state.
    ''' </summary>
    Private FlagEstadoGeralMarcarDesmarcar As Boolean = True

    Public COD_AJ_APUR As String = ""
    Public COD_AJ_APUR_ENTRADA As String = ""
    Public COD_AJ_APUR_13 As String = ""
    Public COD_AJ_APUR_19 As String = ""
    Public COD_AJ_APUR_36 As String = ""
    Public COD_AJ_APUR_37 As String = ""
    ''' <summary>
    ''' These switches are "N" strings rather than Booleans, so any checks against them compare
    ''' text.
    ''' </summary>
    Public PRD As String = "N"
    Public IndAtiv As String = ""
    Public TSPED As String = "N"
    Public INV As String = "N"
    Public GCD As String = "N"
    Public IgnoraIntervencao As String = "N"
    ''' <summary>
    ''' This is a real Boolean, unlike the "N" string switches nearby.
    ''' </summary>
    Public AssumirCNPJPLU As Boolean = False
    Public PerfilUsuario As String = ""
    Private OperacaoProibida As Boolean = False
    Private StatusCorrente As String = ""
    Private StatusCorrenteFederal As String = ""
    Private StatusTicketTSPEDFilaNFEntrada As String = ""
    Private SalvaUsoEntrada As Boolean = False

    Public NomeDatabaseSPED As String = ""


    Public DeduzirICMSdePisConfinsNFESaidas As String = ""
    Public DeduzirICMSdePisConfinsSATNFC As String = ""
    Public DeduzirICMSdePisConfinsNFEEntradas As String = ""
    Public DeduzirICMSdePisConfinsECF As String = ""
    Public DeduzirICMSdePisConfinsDevolucoesEntradas As String = ""
    Public DeduzirICMSdePisConfinsDevolucoesSaidas As String = ""
    Public DeduzirICMSdePisConfinsCTESaidas As String = ""

    'Exigido pelo Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws. When
        ' disposing is False, the components are skipped and only the base class is disposed.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
