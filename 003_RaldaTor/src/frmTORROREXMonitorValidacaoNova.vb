' Partial Windows Forms class holding the form's shared state: connection strings, settings text,
' mode flags and per-line buffers, each starting empty, False or with a fixed value. Public fields
' can be set by any code that holds the form instance, and until then they keep these defaults.
' The constructor builds the designer controls through InitializeComponent. Dispose releases the
' component container before handing over to the base form.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports HtmlAgilityPack
Imports System.Net.Mail
Imports System.Xml.XPath
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Globalization.NumberStyles
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Security

Partial Class frmRFDMonitorValidacaoNova
    Inherits System.Windows.Forms.Form

#Region "Declaracao de Variaveis"
    ''' <summary>
    ''' Three fixed 14-character product codes that differ only in their last digit. As instance
    ''' fields, every new form starts with the same three values.
    ''' </summary>
    Dim CodigoProdutoEfetivadoUsoConsumo As String = "99999999999993"
    Dim CodigoProdutoEfetivadoAtivo As String = "99999999999994"
    Dim CodigoProdutoEfetivadoFormulacao As String = "99999999999996"
    Dim DataEntradaDefaultHoje As Boolean = False
    Dim VirarStatusC As Boolean = False
    Dim MsgCompartilhaCadastro As Boolean = False
    ''' <summary>
    ''' The public fields from here on are plain fields, not properties, so an assignment takes
    ''' effect with no validation or change notification.
    ''' </summary>
    Public TipoDOCOperacao As String = ""

    Public SomenteConsulta As Boolean = False
    Public SomenteConsultaCadEmitente As Boolean = False
    Public ConnectionStringDBCentralizador As String = ""
    Public MySettingsConnectionStringSPED As String = ""
    Public NomeDatabaseSPED As String = ""
    Public ConnectionStringDB2 As String = ""
    Public OpcaoCertificadoPublico As String = ""
    Public Identificacao As String = ""
    Public WorkStation As String = ""
    Public OrigemChamada As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsDigitarProdutoRelacionado As String = ""
    Public MySettingsPermCadastroProdutos As String = ""
    Public MySettingsBloqueioAplicacao As String = ""
    Public MySettingsCfopBloqueio As String = ""

    ''' <summary>
    ''' Private text buffers start empty, so code reading them before they are filled gets an empty
    ''' string rather than Nothing.
    ''' </summary>
    Dim NfeXMLInnerXml As String = ""
    Dim CadEmitXMLInnerXml As String = ""

    Dim NCMCorrente As String = ""
    Dim EANCorrente As String = ""
    Dim EANTribCorrente As String = ""
    Dim EANTrib As String = ""
    Dim DescricaoCorrente As String = ""
    Dim UnidadeCorrente As String = ""
    Dim ConteudoXML As String = ""
    ''' <summary>
    ''' LinhaCorrente starts at -1, which lies outside any zero-based index range, unlike the text
    ''' fields around it that start empty.
    ''' </summary>
    Dim LinhaCorrente As Integer = -1
    Dim msgAlertaNaoRegular As String = ""

    Public VinculaManifestacaoValidacao As String = ""
    Public GCD As String = ""
    Public TSPED As String = ""
    Public WSProducaoPRD As String = ""
    Public SPK As String = ""
    Public INV As String = ""
    Public Manifestacao As String = ""
    Public MinhaCaixaEntradaBaseRelacionaProduto As String = ""
    Public UFCaixaEntrada As String = ""
    Public LimiteDiasManifestValidEstadual As String = ""
    Public LimiteDiasManifestValidInterEstadual As String = ""
    Public IndAtiv As String = ""
    Public NomeCaixaEntrada As String = ""
    Public NomeCentralizador As String = ""
    Public MySettingsPathNFeWSDL As String = ""
    Public MySettingsCertificadoSerial As String = ""
    Public MySettingsleiauteConsSitNFe As String = ""
    Public MySettingsleiauteConsultaCadastro As String = ""
    Public MySettingsPathNFeXML As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsPermSincronizacaoCad As String = ""
    Public MySettingsNotaFiscalSQL As String = ""
    Public AssumirZerosPLU As String = ""
    Public MySettingsPRD As String = ""
    Public MySettingsTSPED As String = ""
    Public MySettingsINTE As String = ""
    Dim UsarBaseFisicaSPED As Boolean = False
    Public ObrigatorioValidarDuplicata As Boolean = False
    Public IE As String = ""
    Public ModoSilenciosoChaveAcessoNFE As String = ""
    Public ModoSilenciosoCNPJEmitente As String = ""
    Public ModoSilencioso As Boolean = False

    Dim DataEntradaSaidaOriginal As String = ""
    Dim DataEmissaoNFE As String = ""
    Dim Ambiente As String = ""
    Dim StatusConsultaNFe As String = ""
    Dim CodMsgSefaz As String = ""
    Dim MsgSefaz As String = ""

    ''' <summary>
    ''' One helper instance is created per form, of the type also imported on the first Imports
    ''' line. It lives as long as the form.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim TipoXML As String = ""
    Dim UF As String = ""
    Public MySettingsValidaNCM As String = ""
    Public MySettingsTicketCompetenciaFechada As String = ""
    ''' <summary>
    ''' FuncaoTicket is the only text field in this region whose default is not empty: it starts as
    ''' "A".
    ''' </summary>
    Dim FuncaoTicket As String = "A"
    Public RelacionarProdutosNaoCadastrados As String = ""

    Public ImportarNotasBarradasProxDiaUtil As String = ""
    Public RevalidarNotasJaImportadasTSPED As String = ""

    Dim VeioCFOP As Boolean = False
    Dim Dormenia As Boolean = False
    Dim ValidacaoNegativaPrevia As Boolean = False
    Public UFEmitente As String = ""
    Public ModoCalculoGNRE As Boolean = False
    Public NomeComputador As String = ""
    Dim ChaveAcessoPesquisada As String = ""

#End Region

    ''' <summary>
    ''' InitializeComponent builds the designer controls, so any code that reads or changes controls
    ''' must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when disposing the component container throws.
        Try
            ' The container is released only on explicit disposal (disposing True) and only if it
            ' was created. On the finalizer path (disposing False), managed objects are left
            ' alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
