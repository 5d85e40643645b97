#Region "Imports..."
Imports RaldaTor
Imports TorreNo.RFDMonitorFuncoesX
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data.OleDb
Imports System.Object
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports TORROREXFuncoes
Imports System.Math
Imports System.Diagnostics
Imports System.ComponentModel
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic
Imports System.Data
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ValdaNo
#End Region
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRFDDivergenciasICMSAjustes
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form still releases its window handle when disposing the
        ' component container throws, so a failed child dispose never leaves the form
        ' half-released.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' may already be finalized, so components is touched only on an explicit Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any Handles clause in this class follow a new control automatically when one
    ''' of these fields is reassigned. Friend access lets other code in the same assembly reach the
    ''' controls directly.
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
    ''' A ToolStripDropDownButton only opens its item list. Its own Click carries no action of its
    ''' own.
    ''' </summary>
    Friend WithEvents btnOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnGerarEstornoE113 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFiltros As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnCFOP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCFOP As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnCSTCAD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCSTCAD As System.Windows.Forms.ToolStripTextBox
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
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnTipoItem278 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDevolucao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDiferencasIgnorar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDiferencasIgnorar As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSomenteDivergenciaEstorno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCodigosDaSituacaoTributaria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCOD_SITValidadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCOD_SITCanceladas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCOD_SITInutilizadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCOD_SITDenegadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSomenteQuebras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtDe As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnInterestaduaisUso3_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGerarPlanilhaExcel As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents dtg2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnQuebraSeqSPED As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuStatusNFCs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNCFImportado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCNaoImportado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSituacaoDoNFCs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCRegular As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCXMLCancelamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCCancelado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCQuebraSeq As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSerieNFC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSerieNFC As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnChaveAcessoNFC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtChaveAcessoNFC As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnRelFCPRJ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtAte As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents OptDataDeEmissaoEstorno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptDataDeEntradaEstorno As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' On a ToolStripSplitButton, a click on the button part raises ButtonClick and never opens the
    ''' drop-down. The two print items below it fire only from the drop-down list.
    ''' </summary>
    Friend WithEvents MnuCreditoOutorgado As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents btnImprimirCreditoOutorgado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImprimirDivergenciaCreditoOutorgado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReprocessarTicket As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' This is a ListBox outside the ToolStrip, so its selection is read from the list and not from
    ''' the checked state of a menu item.
    ''' </summary>
    Friend WithEvents lstFiltrosSATs As System.Windows.Forms.ListBox
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuFiltrosSATs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNfeDevolucaoICMSST_EmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptICMSST_DataEmissao_EmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptICMSST_DataEntrada_EmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNFSaidasMateriaPrima As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGFE_ICMSSTvsXML As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A cached Crystal Reports component placed on the form. It lives in the components container
    ''' and is released with it in Dispose.
    ''' </summary>
    Friend WithEvents CachedrptSAT_MapaResumoSUB1 As TORROREXFuncoes.CachedrptSAT_MapaResumoSUB
    Friend WithEvents btnInterestaduaisUso3_4_7_A As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFECP_CFOP As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_FECP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRelFOTRJ As System.Windows.Forms.ToolStripMenuItem

    Private Funcoes As TORROREXMonitorFuncoes
    Private Feriado As Feriados
    ''' <summary>
    ''' Class-level Dim fields are Private and live as long as the form, so every method shares one
    ''' connection, command, reader and adapter. An open OleDbDataReader keeps its connection busy
    ''' until it is closed, so RS must be closed before DB runs another command.
    ''' </summary>
    Dim DB As OleDbConnection
    Dim cmd As OleDbCommand
    Dim RS As OleDbDataReader
    Dim dtAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Two separate DataSets: filling one leaves the tables of the other as they were.
    ''' </summary>
    Dim Dataset As DataSet
    Dim DTmaparesumo As DataSet
    ''' <summary>
    ''' These Booleans start as False until assigned.
    ''' </summary>
    Dim OperacaoProibida As Boolean
    ''' <summary>
    ''' Date fields start at Date.MinValue (1 January of year 1) until assigned, so a comparison
    ''' made before they are set passes every real date.
    ''' </summary>
    Dim DataMinima As Date
    Dim CompetenciaInicial As Date
    ''' <summary>
    ''' Public string fields start as Nothing and are left for the code that opens the form to fill
    ''' before it is shown. Reading one before it is set gives Nothing, not an empty string.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String
    Public MySettingsExercicioEscolhido As String
    Public MySettingsClassificarSolicitacao As String
    Public MySettingsAtenderSolicitacao As String
    Public MySettingsCriarProdutosCAT As String
    Public CaixaEntrada As String
    ''' <summary>
    ''' Connection strings are set from outside the form. This class does not check them.
    ''' </summary>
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
    ''' Kept as a String, so it has to be converted before it can be compared with an amount. The
    ''' conversion must allow for Nothing, empty or non-numeric text.
    ''' </summary>
    Public VL_PADRAO_DIVERGENCIA As String
    Dim COD_MOD As String
    Dim IND_OPER As String
    ''' <summary>
    ''' These control fields are Strings, not Booleans, so any test on them compares text.
    ''' </summary>
    Dim Controle_btnSomenteQuebras As String
    Dim Controle_btnCOD_SITValidadas As String
    Dim Controle_btnCOD_SITCanceladas As String
    Dim Controle_btnCOD_SITInutilizadas As String
    Dim Controle_btnCOD_SITDenegadas As String
    Dim PegaCaptionBotao As String

    ''' <summary>
    ''' Private codes with the CX_ prefix, declared with Dim. Only code inside this form can read or
    ''' write them.
    ''' </summary>
    Dim CX_COD_AJ_APUR As String
    Dim CX_COD_AJ_APUR_13 As String
    Dim CX_COD_AJ_APUR_15 As String
    Dim CX_COD_AJ_APUR_16 As String
    Dim CX_COD_AJ_APUR_18 As String
    Dim CX_COD_AJ_APUR_21 As String
    Dim CX_COD_AJ_APUR_22 As String
    Dim CX_COD_AJ_APUR_23 As String
    Dim CX_COD_AJ_APUR_24 As String
    Dim CX_COD_AJ_APUR_25 As String
    Dim CX_COD_AJ_APUR_26 As String
    Dim CX_COD_AJ_APUR_27 As String
    Dim CX_COD_AJ_APUR_28 As String
    Dim CX_COD_AJ_APUR_38 As String
    Dim CX_COD_AJ_APUR_39 As String
    Dim CX_COD_AJ_APUR_40 As String
    Dim CX_COD_AJ_APUR_41 As String
    Dim CX_COD_AJ_APUR_42 As String
    Dim CX_COD_AJ_APUR_43 As String
    Dim CX_COD_AJ_APUR_44 As String
    Dim CX_COD_AJ_APUR_45 As String
    ''' <summary>
    ''' The public set holds codes with no private CX_ counterpart: ENTRADA, 19, 46, 47, 48 and 50
    ''' to 54. A code added to both sets needs two fields kept in step by name.
    ''' </summary>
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
    Public COD_AJ_APUR_51 As String
    Public COD_AJ_APUR_52 As String
    Public COD_AJ_APUR_53 As String
    Public COD_AJ_APUR_54 As String
    ''' <summary>
    ''' The due date is kept as a String, so it has to be parsed before any date arithmetic or
    ''' comparison, and an empty or Nothing value must be handled at that point.
    ''' </summary>
    Public CX_Data_Vencimento As String

    Dim strOrigemTela As String
    Dim SomenteDivergencia As Boolean
    Dim SemNotaCasada As Boolean
    Dim ModoSilencioso As Boolean
    ''' <summary>
    ''' Public, so code outside the form can read or change it between runs.
    ''' </summary>
    Public RelC112Loop As String
End Class
