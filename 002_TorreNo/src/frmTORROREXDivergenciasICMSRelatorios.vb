Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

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

    ''' <summary>
    ''' Each form instance creates its own helper, connection, command and adapter; none of them are
    ''' shared between open screens.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private dtAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' The main results and the summary map use separate DataSets, so filling one never clears or
    ''' mixes tables in the other.
    ''' </summary>
    Private Dataset As New DataSet
    Private DTmaparesumo As New DataSet

    ''' <summary>
    ''' Starts False, so nothing is blocked until the form sets it.
    ''' </summary>
    Private OperacaoProibida As Boolean = False
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = "" 'ANO. 1ouUMAIOR, Pode assumir qualquer ANO que esta no formato centralizador. Pode assumir qualquer valor para tecninco ou 1ANodoCliente.
    Public MySettingsClassificarSolicitacao As String = ""
    Public MySettingsAtenderSolicitacao As String = ""
    Public MySettingsCriarProdutosCAT As String = ""
    Public CaixaEntrada As String = ""
    Public ConnectionStringSPED As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public MySettingsDigitarProdutoRelacionado As String = ""
    Public MySettingsPermSincronizacaoCad As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsNomeCentralizador As String = ""
    Public MySettingsPermCadastroProdutos As String = ""
    Public MySettingsValidaNCM As String = ""
    Public MySettingsPerfilUsuario As String = ""
    Public NomeDatabaseSPED As String = ""
    Public NomeCaixaEntrada As String = ""
    Public CaixaEntradaNome As String = ""
    Public CaixaEntradaIE As String = ""
    Public CaixaEntradaCidade As String = ""
    Public CaixaEntradaUF As String = ""
    Public CaixaEntradaFone As String = ""
    Public CaixaEntradaEndereco As String = ""
    Public CaixaEntradaNro As String = ""
    Public CaixaEntradaComplemento As String = ""
    Public CaixaEntradaBairro As String = ""
    Public CaixaEntradaCEP As String = ""
    Public CaixaEntradaContato As String = ""
    Public UF As String = ""
    Public IndAtiv As String = ""
    Public NomeComputador As String = ""
    Public RegimeTributario As String = ""

    ''' <summary>
    ''' These flags start as the string "N", so checks must compare text rather than treat them as
    ''' Boolean.
    ''' </summary>
    Public PRD As String = "N"
    Public INV As String = "N"
    Public INTE As String = "N"
    Public TSPED As String = "N"
    Public WSProducaoPRD As String = "N"
    Public VL_PADRAO_DIVERGENCIA As String = ""

    Private COD_MOD As String = "" ' CONSIDERA 55 e quando existir 65
    Private IND_OPER As String = "" '0- Entrada 1- Saida

    ' Variavel de controle para mapear os termos de selecionados ou nao selecionado dos botoes
    Private Controle_btnSomenteQuebras As String = "OFF"
    ''' <summary>
    ''' These switches hold the text "ON" or "OFF", not Boolean, so tests must compare those exact
    ''' strings. The situation filters start on and the breaks filter starts off.
    ''' </summary>
    Private Controle_btnCOD_SITValidadas As String = "ON"
    Private Controle_btnCOD_SITCanceladas As String = "ON"
    Private Controle_btnCOD_SITInutilizadas As String = "ON"
    Private Controle_btnCOD_SITDenegadas As String = "ON"

    Private PegaCaptionBotao As String = ""

    '' coMANDO 74 ou '' coMANDO 73 codigo de Ajuste da Apuração
    Private CX_COD_AJ_APUR As String = ""
    Private CX_COD_AJ_APUR_13 As String = ""
    Private CX_COD_AJ_APUR_15 As String = ""
    Private CX_COD_AJ_APUR_16 As String = ""
    Private CX_COD_AJ_APUR_18 As String = ""
    Private CX_COD_AJ_APUR_21 As String = ""
    Private CX_COD_AJ_APUR_22 As String = ""
    Private CX_COD_AJ_APUR_23 As String = ""
    Private CX_COD_AJ_APUR_24 As String = ""
    Private CX_COD_AJ_APUR_25 As String = ""
    Private CX_COD_AJ_APUR_26 As String = ""
    Private CX_COD_AJ_APUR_27 As String = ""
    Private CX_COD_AJ_APUR_28 As String = ""
    Private CX_COD_AJ_APUR_38 As String = ""
    Private CX_COD_AJ_APUR_39 As String = ""
    Private CX_COD_AJ_APUR_40 As String = ""
    Private CX_COD_AJ_APUR_41 As String = ""
    Private CX_COD_AJ_APUR_42 As String = ""
    Private CX_COD_AJ_APUR_43 As String = ""
    Private CX_COD_AJ_APUR_44 As String = ""
    Private CX_COD_AJ_APUR_45 As String = ""

    Public COD_AJ_APUR As String = ""
    Public COD_AJ_APUR_ENTRADA As String = ""
    Public COD_AJ_APUR_13 As String = ""
    Public COD_AJ_APUR_15 As String = ""
    Public COD_AJ_APUR_16 As String = ""
    Public COD_AJ_APUR_18 As String = ""
    Public COD_AJ_APUR_19 As String = ""
    Public COD_AJ_APUR_21 As String = ""
    Public COD_AJ_APUR_22 As String = ""
    Public COD_AJ_APUR_23 As String = ""
    Public COD_AJ_APUR_24 As String = ""
    Public COD_AJ_APUR_25 As String = ""
    Public COD_AJ_APUR_26 As String = ""
    Public COD_AJ_APUR_27 As String = ""
    Public COD_AJ_APUR_28 As String = ""
    Public COD_AJ_APUR_38 As String = ""
    Public COD_AJ_APUR_39 As String = ""
    Public COD_AJ_APUR_40 As String = ""
    Public COD_AJ_APUR_41 As String = ""
    Public COD_AJ_APUR_42 As String = ""
    Public COD_AJ_APUR_43 As String = ""
    Public COD_AJ_APUR_44 As String = ""
    Public COD_AJ_APUR_45 As String = ""
    Public COD_AJ_APUR_46 As String = ""
    Public COD_AJ_APUR_47 As String = ""
    Public COD_AJ_APUR_48 As String = ""
    Public COD_AJ_APUR_50 As String = ""

    Public ImprimirMapaResumoSAT As Boolean = False

    Public CredOutorgado As String = ""
    Public CredOutorgadoSintetico As Boolean = False
    Public RegimeEspecialICMS2 As String = ""
    Public LimiteCredito As String = ""

    'Variaveis para controle de fluxo
    Private strOrigemTela As String = "" '1 - Emissao 2 - Entrada 3 - Notas emitidas NFSaida 4 - Entradas NFEntrada 5 - Notas emitidas NFSaida 4 - Entradas NFEntrada
    ''' <summary>
    ''' These flow flags all start False, meaning full listing, matched notes included and messages
    ''' shown, until a menu choice changes them.
    ''' </summary>
    Private SomenteDivergencia As Boolean = False
    Private SemNotaCasada As Boolean = False
    Private ModoSilencioso As Boolean = False
    Public RelC112Loop As String = ""

    Private Sub frmImpMovDOC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Ctrl+S selects every row of dtg. When the grid allows adding rows, Rows.Count includes
        ' the new-row placeholder, so that row is selected as well. On an empty grid the loop does
        ' nothing.
        If e.Control = True And e.KeyCode = Keys.S Then
            ' The upper bound is Count - 1 because the rows are zero-based. With 3 rows, i runs 0,
            ' 1, 2.
            For i As Integer = 0 To dtg.Rows.Count - 1
                dtg.Rows(i).Selected = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only the SPED connection string is bound to DB here; the centralizer and MYGASGER strings
    ''' are just stored. The connection is not opened, so callers pay no database cost until a query
    ''' runs.
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)

        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada

        ' DB is new and still closed at this point. OleDbConnection refuses a ConnectionString
        ' change while open, so any later switch must close it first.
        DB.ConnectionString = ConnectionStringSPED

        ' cmd shares DB instead of owning its own connection, so whatever DB points to is what
        ' every command run through cmd uses.
        cmd.Connection = DB
        ' Chamada necessária ao designer.
        InitializeComponent()

    End Sub

End Class
