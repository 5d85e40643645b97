Imports System.Windows.Forms
Imports System.Drawing.Bitmap
Imports System.Data.OleDb
Imports System.Data
Imports Microsoft.VisualBasic
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.CrystalReports.Engine
Imports TorreNo.My.Resources
Imports System.IO.DriveInfo

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form


    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes 'instancia o objeto responsável por estabelecer a conexão com o firebird.

    Dim Feriado As Feriados
    ''' <summary>
    ''' Field initializers run before the constructor body, so DB exists from the start but has no
    ''' connection string until New sets it.
    ''' </summary>
    Dim DB As New System.Data.OleDb.OleDbConnection()
    Dim cmd As New System.Data.OleDb.OleDbCommand
    Dim dtAdapter As New System.Data.OleDb.OleDbDataAdapter
    Dim Dataset As New System.Data.DataSet
    Dim DTmaparesumo As New DataSet
    Dim OperacaoProibida As Boolean = False
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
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
    Public NomeDatabaseSPED As String = "" 'utilizada para atender o módulo administrativo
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
    'isso AqUI foi implementado para permitir que o suporte gere o sped para o cliente em modo de processamento e em modo de processamento e teste
    Public PRD As String = "N"
    Public INV As String = "N"
    Public INTE As String = "N"
    Public TSPED As String = "N"
    Public WSProducaoPRD As String = "N"
    Public VL_PADRAO_DIVERGENCIA As String = "" '1=nota inserida no servidor; 2=codigor gerado pelo sistema; 3=observação de motivo a ser gerado
    'HOJE (04/12/2019) COMEÇO A UTILIZAR O MYSETTINGS. PARA QUE O FORM DE RESULTADO, ONDE É DIGITADO UMA JUSTIFICATIVA DE POR QUE O USUáRIO ESTp CLASSIFICANDO UMA NOTA COMO QUEBRA DE ALIQUIOTA OU COM CST DE ICMS DIFERENTE DA NFE EMITIDA, VEJA O SEGUINTE:
    'INICIALMENTE O FORM ERA CHAMADO APENAS COM A FUNCAO DivergenciasICMS_Resultado.ShowDialog(), PORéM ISSO IMPEDIA TER UM IMPUT DE TEXTO, NAO DAVA PRIORIDADE AO FORM DIVERGENCIAS_RESULTADO, QUE é A TELA ONDE SE DIGITA A JUSTIFICATIVA, SEM PRIORIDADE NA TELA, O USUáRIO CLICAR PARA FORA DAQUELA, DIGITAR OUTRO CFOP AO INVéS DE DIGITAR A JUSTIFICATIVA, OU MAIS GRAVE, O USU]RIO CLICAR EM OUTRO BOTAO «DIGITAR JUSTIFICATIVA»
    'QUE ESTAR]A NO FORM CHAMADOR, QUE SER>A O DIVERGENCIASICMS, ENTAO EU CONVERTI PARA O MODELO DIALOG
    'NO DIALOG, TEMOS A PROPRIEDADE MODAL, QUE PERMITE SUSPENDER O LOOP PELO VALUSE OBJETO ByRef, E EU
    'ENTAO REESCREVI PARTES DO CODIGO ONDE ERA PERMITIDO QUE CONTINUSSE APASSAMDO PELO LOOP QUEMANDAANDO FAZER UMA JUSTIFICATIVA SOBRE O MESMO ITEM, POR EX.: ITEM COM CFOP DIVERGENTE, TAMBñEM CST DE ICMS PARA O MESMO ITEM
    'DESSA FORMA PARA CPNVERTER O DIVERGENCIAS_RESULTADO PARA DIALOG FOI NECESSARIO CRIAR UMA PROPRIEDADE PUBLIC (COMO MYSETTINGS) PARA SIMULAR A PASSAGEM DE PARAMETRO, OU DE VARIAVEL STRING, PARA OVERLOADS, NO CASO AQUI COMO O DIALOG É CONTINUADO DE UM FORM QUE ESTå SENDO CHAMADO NA FUNCAO SHOWDIALOG, PARA RECEBER O PARAMETRO STRING ENTAO A ALTERNATIVA é USAR MyBase.Text, MY.Settings.Tx_NumNota, ISSO TAMBêm PERMITE RETORNAR O PARAMETRO, O RESULTADO DO PROCESSAMENTO, COMO é FeID = 0 SE NãO EXISTIR E FOR PARA ELE ABRIR E ESCOLHER E CASO O USUAURIO DESISTA DEVERå SER SUSPENSO O LOOP TAMBEm
    Private COD_MOD As String = ""
    Private IND_OPER As String = ""
    ''' <summary>
    ''' Toggle state is kept as the text "ON" or "OFF". Controle_btnSomenteQuebras starts OFF, while
    ''' the four COD_SIT toggles start ON.
    ''' </summary>
    Private Controle_btnSomenteQuebras As String = "OFF"
    Private Controle_btnCOD_SITValidadas As String = "ON"
    Private Controle_btnCOD_SITCanceladas As String = "ON"
    Private Controle_btnCOD_SITInutilizadas As String = "ON"
    Private Controle_btnCOD_SITDenegadas As String = "ON"
    Dim PegaCaptionBotao As String = ""
    ''' <summary>
    ''' The private CX_ set covers fewer suffixes than the public COD_AJ_APUR set, which also has
    ''' _19, _46 to _48 and _50 to _54, so the two lists do not map one to one.
    ''' </summary>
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
    Public COD_AJ_APUR_52 As String = ""
    Public COD_AJ_APUR_53 As String = ""
    Public COD_AJ_APUR_54 As String = ""
    Public CX_Data_Vencimento As String = ""
    ''' <summary>
    ''' The Integer 0 converts to False, so this field and the other Boolean fields initialised with
    ''' 0 start as False.
    ''' </summary>
    Public ImprimirMapaResumoSAT As Boolean = 0
    Public CredOutorgado As String = "" 'Código da aótica ou empresa que está sendo  outorgado o crédito , indício de empresa com CNPJ fraudulento
    Public CredOutorgadoSintetico As Boolean = 0 'Saber se no form de entradas e CFOPs outorgados o usuário deseja sintetizar conteúdo só que manter somente a última, com isso saberá os CFOPs existentes que estãoem fraudes fazendo aproveitamento de créditos indevidos de ICMS
    Public RegimeEspecialICMS2 As String = ""
    Public LimiteCredito As String = ""
    Private strOrigemTela As String = ""
    ''' <summary>
    ''' These three flags are private and start False, so only code inside this form can switch them
    ''' on.
    ''' </summary>
    Private SomenteDivergencia As Boolean = False
    Private SemNotaCasada As Boolean = False
    Private ModoSilencioso As Boolean = False
    Public RelC112Loop As String = ""
    Public RelAjusteCombustivelLoop As String = ""
    Public RelAjusteDiferimentoLoop As String = ""
    Private btnNFEEntradasInsumoCreditosICMS_SomenteItensST As Boolean = 0



End Class
