' Declares part of a Windows Forms form class: menu-item controls with WithEvents, and private
' fields (flags, a date, many text values and a host entry) that the form's other partial parts
' read and set. System.Net is imported so IPHostEntry can be named without qualification.
Imports System.Net

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these items' events with Handles clauses,
    ''' and Friend makes them reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SPEDReverso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TicktsImportacao_SPEDReverso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu1200ControleCreditosFiscaisICMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatoriosDeServicosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIntervencaoCFOPTipoItemSaida As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Declared without New, so it stays Nothing until some part of the class assigns it; any
    ''' member call before then throws NullReferenceException.
    ''' </summary>
    Private Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' A Date field starts as Date.MinValue, not as the current date, until it is assigned.
    ''' </summary>
    Private UltimaConsultaSeCentralizadorManutencao As Date
    Private DataOriginalDetectadoVersaoSistema As String
    Private IndAtivSPEDFederal As String
    Private IndAtiv As String
    Private OptanteSimplesNacional As String

    ''' <summary>
    ''' Boolean fields start as False until they are assigned.
    ''' </summary>
    Private VerificarSeIgnoraSefaz As Boolean
    Private RegimeTributario As String
    Private DefaulUsoNFEntrada As String
    Private MinhaCaixaEntradaBaseRelacionaProduto As String
    Private NomeRegraConversaoICMS As String
    Private NomeRegraConversaoIPI As String
    Private CodContribuicao As String
    Private InscricaoMunicipal As String
    Private CodigoCidadeCaixaEntrada As String
    Private CodIncTrib As String
    Private IndAproCred As String
    Private CodTipoCont As String
    Private BlocoP As String
    Private ConnectionStringSPED As String
    Private IPServidorSPED As String
    Private NomeDatabaseSPED As String


    Private CaixaEntradaBloqueada As Boolean

    ''' <summary>
    ''' String fields start as Nothing; VB's = operator treats Nothing as equal to "", but calling a
    ''' String method on one throws.
    ''' </summary>
    Private BAK As String
    Private PRD As String
    Private INTE As String
    Private GCD As String
    Private SPK As String
    Private OrigemCliente As String
    Private TSPED As String
    Private WSProducaoPRD As String
    Private INTENativ As String
    Private NFCSAT As String
    Private INV As String

    Private TipoClienteGestaoEmalote As String

    ''' <summary>
    ''' These values are kept as text, not Date, so any code that reads them must parse or compare
    ''' them itself.
    ''' </summary>
    Private DataInicioEnvioXML As String
    Private DataInicioEnvioECF As String
    Private DataInicioEnvioNFCSAT As String

    Private COD_AJ_APUR As String
    Private COD_AJ_APUR_ENTRADA As String
    Private COD_AJ_APUR_13 As String
    Private CaixaEntradaSelecionada As String
    Private NomeCaixaEntrada As String
    Private UFCaixaEntrada As String
    Private CaixaEntradaNome As String
    Private CaixaEntradaEndereco As String
    Private CaixaEntradaNumero As String
    Private CaixaEntradaBairro As String
    Private CaixaEntradaCidade As String
    Private CaixaEntradaCodigoCidade As String
    Private CaixaEntradaUF As String
    Private CaixaEntradaIE As String
    Private CaixaEntradaCNPJ As String
    Private CaixaEntradaSegmento As String
    Private CaixaEntradaCNAE As String
    Private CodigoGenericoNFServico As String

    ''' <summary>
    ''' An IPHostEntry carries a host name, its aliases and its IP addresses; it is Nothing until
    ''' assigned.
    ''' </summary>
    Private NomeComputador As IPHostEntry

End Class
