Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRFDDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind through Handles clauses. Assigning a new instance to one of
    ''' these fields moves those handlers to the new object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbTipoDocumento As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A drop-down button opens its menu when clicked and has no separate action of its own, so its
    ''' options live in its DropDownItems. The same applies to btnFiltros.
    ''' </summary>
    Friend WithEvents btnOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFiltros As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnCFOP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCFOP As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnCSTCAD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCSTCAD As System.Windows.Forms.ToolStripTextBox
    ''' <summary>
    ''' This is declared as a separator despite its name. So are ToolStripMenuItem4, 5, 6, 7, 10,
    ''' 13, 16 and 2, while ToolStripMenuItem8 and ToolStripMenuItem9 are real menu items.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAliqICMSXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtAliqICMSXML As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnCSTXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCSTXML As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAliqICMSCAD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtAliqICMSCAD As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnLimparFiltros As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnReducXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtReducXML As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnReducCAD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtReducCAD As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnNaoInterUF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtNroNF As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnProdutosAtalho As System.Windows.Forms.Button
    Friend WithEvents btnCFOPNao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCFOPNao As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnProdutoFiltro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtProdutoFiltro As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnICMSSTEstadual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnComplementarCIAP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCreditoSimplesNacional As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDevolucaoSimplesNacional As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGFE_ICMSSTNaoCalculados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGFE_NFeEntrValidadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGFE_ValEntSimpl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnGFE_ValEntCompl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGFE_NFeSaidaValidadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGFE_NFeSaiSimpl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnGFE_NFeSaiCompl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDiferencasIgnorar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDiferencasIgnorar As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnNecessitamNotaComplementar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDivergenciaECF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnEmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCodigosDaSituacaoTributaria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCOD_SITValidadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCOD_SITCanceladas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCOD_SITInutilizadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCOD_SITDenegadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSomenteQuebras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMapaResumoNovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' txtDe is a plain TextBox, while txtAte is a ToolStripTextBox hosted in the tool strip.
    ''' Properties and events available on one are not all available on the other, so code written
    ''' for one cannot be copied to the other unchanged.
    ''' </summary>
    Friend WithEvents txtDe As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnICMSSTInterEstadual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAnaliseICMSProprio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGerarPlanilhaExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDevolucao_ST As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnEstornoICMSProprio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSAT_EmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnComQuebras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSituacaoDoSATs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optSATRegular As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optSATCancelado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optSATXMLDeCancelamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optSATQuebraDeSequencial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuStatusSATs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optSATImportado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optSATNaoImportado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnGIAInconsistenciasCFOP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtg2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnRelGnre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnQuebraSeqSPED As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDevolucao_ProdutosComST As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNFsRecebidasdoGrupoDormenia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnICMSSTEstadual_InterEstadual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFEEF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuStatusNFCs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNCFImportado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCNaoImportado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSituacaoDoNFCs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCRegular As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCXMLCancelamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCCancelado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCQuebraSeq As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSAT_EscrituracaoVsCadastro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSAT As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNFC_EmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNFC_EscrituracaoVsCadastro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSerieNFC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSerieNFC As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnChaveAcessoNFC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtChaveAcessoNFC As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnNFsVendasCarne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVeiculosUsados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTipoItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtAte As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents mnuNotasVendaPJ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNFsLimiteCredito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnConsultaNFEEventosSaidas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNfEventosRecusa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptDataDeEmissaoComplemento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptDataDeEntradaComplemento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptICMSSTEstadualInterEmissao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptICMSSTEstadualInterEntrada As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptNFsVendasCarneEmissao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptNFsVendasCarneEntrada As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptNFsLimiteCreditoEmissao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptNFsLimiteCreditoEntrada As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptAnaliseICMSProprioEmissao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptAnaliseICMSProprioEntrada As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNFCInutilizadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDifal_872015 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpDifal_872015Emissao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpDifal_872015Entrada As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' As a split button, clicking its main face raises ButtonClick, while the two print items
    ''' under it raise their own Click. The face and the drop-down items therefore need separate
    ''' handlers.
    ''' </summary>
    Friend WithEvents MnuCreditoOutorgado As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents btnImprimirCreditoOutorgado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImprimirDivergenciaCreditoOutorgado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNFsDivergICMSSTInter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNotasEmitidasSaidas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSomenteDivergenciaEstornoXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptDataDeEmissaoEstornoXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptDataDeEntradaEstornoXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReprocessarTicket As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDivergFatorConvxFatorXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents lstFiltrosSATs As System.Windows.Forms.ListBox
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuFiltrosSATs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRelAuxFaturamentoSAT_Novo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRelAuxFaturamentoSAT_Novo_Totais As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMapaResumo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNFEEntradasInsumoCreditosICMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAnaliseXMLemitidoComICMSSTVazio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CachedrptSAT_MapaResumoSUB1 As TORROREXFuncoes.CachedrptSAT_MapaResumoSUB

#Region "Variáveis Globais"
    Private Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes
    Private DB As OleDbConnection
    Private cmd As OleDbCommand
    ''' <summary>
    ''' The command and reader are held at form level, so RS can hold only one reader at a time.
    ''' Assigning a new reader to RS does not close the previous one.
    ''' </summary>
    Private RS As OleDbDataReader
    ''' <summary>
    ''' Filling an existing DataSet table appends rows unless that table has a primary key.
    ''' Refilling Dataset or DTmaparesumo without clearing them can therefore repeat rows.
    ''' </summary>
    Private dtAdapter As OleDbDataAdapter
    Private Dataset As DataSet
    Private DTmaparesumo As DataSet
    Private OperacaoProibida As Boolean

    ''' <summary>
    ''' Dim at class level makes these Private. Both start at Date.MinValue until assigned, so
    ''' comparisons against them made before assignment see 1/1/0001.
    ''' </summary>
    Dim DataMinima As Date
    Dim CompetenciaInicial As Date

    ''' <summary>
    ''' These public String fields can be assigned from outside the form and start as Nothing. VB's
    ''' = operator treats Nothing as equal to "", so a test like MySettingsValidaNCM = "" is True
    ''' both when the field is unset and when it is set to an empty string.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String
    Public MySettingsExercicioEscolhido As String
    Public MySettingsClassificarSolicitacao As String
    Public MySettingsAtenderSolicitacao As String
    Public MySettingsCriarProdutosCAT As String
    Public CaixaEntrada As String
    Public ConnectionStringSPED As String
    Public ConnectionStringCENTRALIZADOR As String
    Public ConnectionStringMYGASGER As String
    Public MySettingsDigitarProdutoRelacionado As String
    Public MySettingsPermSincronizacaoCad As String
    Public MySettingsUsuarioLogin As String
    Public MySettingsIDCentralizador As String
    Public MySettingsNomeCentralizador As String
    Public MySettingsPermCadastroProdutos As String
    Public MySettingsValidaNCM As String
    Public MySettingsPerfilUsuario As String

    Public NomeDatabaseSPED As String
    Public NomeCaixaEntrada As String
    Public CaixaEntradaNome As String
    Public CaixaEntradaIE As String
    Public CaixaEntradaCidade As String
    Public CaixaEntradaUF As String
    Public CaixaEntradaFone As String
    Public CaixaEntradaEndereco As String
    Public CaixaEntradaNro As String
    Public CaixaEntradaComplemento As String
    Public CaixaEntradaBairro As String
    Public CaixaEntradaCEP As String
    Public CaixaEntradaContato As String
    Public UF As String
    Public IndAtiv As String
    Public NomeComputador As String
    Public RegimeTributario As String
    Public PRD As String
    Public INV As String
    Public INTE As String
    Public TSPED As String
    Public WSProducaoPRD As String
    ''' <summary>
    ''' Held as text, so it must be converted before any numeric comparison. A non-numeric value
    ''' fails at that conversion.
    ''' </summary>
    Public VL_PADRAO_DIVERGENCIA As String

    Private COD_MOD As String
    Private IND_OPER As String
    ''' <summary>
    ''' These control flags are Strings, not Booleans, and start as Nothing. Compare them by text
    ''' value, keeping in mind that Nothing and "" compare equal with =.
    ''' </summary>
    Private Controle_btnSomenteQuebras As String
    Private Controle_btnCOD_SITValidadas As String
    Private Controle_btnCOD_SITCanceladas As String
    Private Controle_btnCOD_SITInutilizadas As String
    Private Controle_btnCOD_SITDenegadas As String
    Dim PegaCaptionBotao As String

    ''' <summary>
    ''' This private CX_ set does not match the public COD_AJ_APUR set below one to one. It has no
    ''' 19, 46, 47, 48 or 50 suffix, and no counterpart for COD_AJ_APUR or COD_AJ_APUR_ENTRADA, so
    ''' code that pairs the two sets by suffix must allow for the ones missing here.
    ''' </summary>
    Private CX_COD_AJ_APUR As String
    Private CX_COD_AJ_APUR_13 As String
    Private CX_COD_AJ_APUR_15 As String
    Private CX_COD_AJ_APUR_16 As String
    Private CX_COD_AJ_APUR_18 As String
    Private CX_COD_AJ_APUR_21 As String
    Private CX_COD_AJ_APUR_22 As String
    Private CX_COD_AJ_APUR_23 As String
    Private CX_COD_AJ_APUR_24 As String
    Private CX_COD_AJ_APUR_25 As String
    Private CX_COD_AJ_APUR_26 As String
    Private CX_COD_AJ_APUR_27 As String
    Private CX_COD_AJ_APUR_28 As String
    Private CX_COD_AJ_APUR_38 As String
    Private CX_COD_AJ_APUR_39 As String
    Private CX_COD_AJ_APUR_40 As String
    Private CX_COD_AJ_APUR_41 As String
    Private CX_COD_AJ_APUR_42 As String
    Private CX_COD_AJ_APUR_43 As String
    Private CX_COD_AJ_APUR_44 As String
    Private CX_COD_AJ_APUR_45 As String

    Public COD_AJ_APUR As String
    Public COD_AJ_APUR_ENTRADA As String
    Public COD_AJ_APUR_13 As String
    Public COD_AJ_APUR_15 As String
    Public COD_AJ_APUR_16 As String
    Public COD_AJ_APUR_18 As String
    Public COD_AJ_APUR_19 As String
    Public COD_AJ_APUR_21 As String
    Public COD_AJ_APUR_22 As String
    Public COD_AJ_APUR_23 As String
    Public COD_AJ_APUR_24 As String
    Public COD_AJ_APUR_25 As String
    Public COD_AJ_APUR_26 As String
    Public COD_AJ_APUR_27 As String
    Public COD_AJ_APUR_28 As String
    Public COD_AJ_APUR_38 As String
    Public COD_AJ_APUR_39 As String
    Public COD_AJ_APUR_40 As String
    Public COD_AJ_APUR_41 As String
    Public COD_AJ_APUR_42 As String
    Public COD_AJ_APUR_43 As String
    Public COD_AJ_APUR_44 As String
    Public COD_AJ_APUR_45 As String
    Public COD_AJ_APUR_46 As String
    Public COD_AJ_APUR_47 As String
    Public COD_AJ_APUR_48 As String
    Public COD_AJ_APUR_50 As String

    Public ImprimirMapaResumoSAT As Boolean
    Public CredOutorgado As String
    ''' <summary>
    ''' Both validity bounds are Date fields that start at Date.MinValue (1/1/0001) until assigned.
    ''' While they are unset, a range test such as "d &gt;= VigenciaInicialCreditoOutorgado And d
    ''' &lt;= VigenciaFinalCreditoOutorgado" matches no real date.
    ''' </summary>
    Public VigenciaInicialCreditoOutorgado As Date
    Public VigenciaFinalCreditoOutorgado As Date
    Public CredOutorgadoSintetico As Boolean

    ''' <summary>
    ''' Both are kept as text and start as Nothing, so LimiteCredito needs conversion before numeric
    ''' use.
    ''' </summary>
    Public RegimeEspecialICMS2 As String
    Public LimiteCredito As String


    Dim strOrigemTela As String

    ''' <summary>
    ''' These Booleans start as False until assigned, as do OperacaoProibida, ImprimirMapaResumoSAT
    ''' and CredOutorgadoSintetico.
    ''' </summary>
    Dim SomenteDivergencia As Boolean
    Dim SemNotaCasada As Boolean
    Dim ModoSilencioso As Boolean
    Public RelC112Loop As String
#End Region
End Class
