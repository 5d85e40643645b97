' Holds the form's settings and working values as string fields, most of them public and all
' defaulting to an empty string except three flags set to "N" and one field set to "3". It also
' supplies the constructor and the disposal logic. Field initializers run before the constructor
' body, so every field has its default before any control is built.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.String
Imports System.Security.Cryptography.X509Certificates
Imports HtmlAgilityPack

Partial Public Class frmNF
    Inherits System.Windows.Forms.Form

#Region "Declarações"

    ''' <summary>
    ''' Created once per form instance, alongside the other field initializers and before
    ''' InitializeComponent runs.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Public WorkStation As String = ""
    Public Identificacao As String = ""
    Public NomeIdentificacao As String = ""

    Public vUF As String = ""
    Public vEndereco As String = ""
    Public vNro As String = ""
    Public vBairro As String = ""
    Public vCodigoCidade As String = ""
    Public vCidade As String = ""
    Public vCEP As String = ""


    Public VinculaManifestacaoValidacao As String = ""

    ''' <summary>
    ''' These three flags start at "N" rather than empty, unlike the surrounding fields.
    ''' </summary>
    Public GCD As String = "N"
    Public SPK As String = "N"
    Public INV As String = "N"
    Public vCaixaEntradaBaseRelacionaProduto As String = ""
    Public BAK As String = ""
    Public ConnectionStringSPED As String = ""
    Public NomeDatabaseSPED As String = ""
    Public TSPED As String = ""
    Public WSProducaoPRD As String = ""

    Public INTE As String = ""
    Public PRD As String = ""
    Public IndAtiv As String = ""
    Public LimiteDiasManifestValidEstadual As String = ""
    Public LimiteDiasManifestValidInterEstadual As String = ""
    Public AssumirZerosPLU As String = ""

    Private CodigoAcesso As String = ""
    Private Manifestacao As String = ""
    ''' <summary>
    ''' Starts at "3", not an empty string, until other code assigns it.
    ''' </summary>
    Private OptanteSimplesNacional As String = "3"

    Private SerieEspecifico As String = ""
    Private NumeroEspecifico As String = ""
    Private FiltroRazaoSocial As String = ""
    Private FiltroInformacaoAdicional As String = ""
    Private ChaveEspecifica As String = ""
    Private ProdutoEfetivado As String = ""
    Private ProcEmi As String = ""

    Public RelacionarProdutosNaoCadastrados As String = ""
    Public ImportarNotasBarradasProxDiaUtil As String = ""
    Public RevalidarNotasJaImportadasTSPED As String = ""
    Public ListaDocumentos As String = ""
    Private Ambiente As String = ""

    Public MySettingsCertificadoSerial As String = ""
    Public MySettingsleiauteConsultaCadastro As String = ""
    Public MySettingsPathNFeXML As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public OpcaoCertificadoPublico As String = ""

    Private CadEmitXMLInnerXml As String = ""
    Public NomeComputador As String = ""
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
