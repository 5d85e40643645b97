Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergenciasICMS

    Dim Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim Feriado As Feriados

    ''' <summary>
    ''' These ADO.NET objects are form-level fields, so every member of the form uses the same
    ''' connection, command and reader. Close RS before reusing cmd or DB for another query.
    ''' </summary>
    Dim DB As OleDbConnection
    Dim cmd As OleDbCommand
    ''' <summary>
    ''' While RS is open, its connection serves only that reader. Other commands on the same
    ''' OleDbConnection fail until RS is closed.
    ''' </summary>
    Dim RS As OleDbDataReader
    Dim dtAdapter As OleDbDataAdapter
    Dim Dataset As DataSet
    Dim DTmaparesumo As DataSet
    Dim OperacaoProibida As Boolean
    ''' <summary>
    ''' An unassigned Date field holds Date.MinValue, so any comparison made before DataMinima or
    ''' CompetenciaInicial is set treats every date as later than the limit.
    ''' </summary>
    Dim DataMinima As Date
    Dim CompetenciaInicial As Date 'Parametro da Central.DB pegando limite para divergencias
    ''' <summary>
    ''' These are public fields, so any code that holds the form can read or overwrite them. String
    ''' fields start as Nothing, and calling a method on one before it is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String
    Public MySettingsExercicioEscolhido As String
    Public MySettingsClassificarSolicitacao As String
    Public MySettingsAtenderSolicitacao As String
    Public MySettingsCriarProdutosCAT As String
    Public CaixaEntrada As String
    Public ConnectionStringSPED As String 'Somente para funcao de importacao CSV
    Public ConnectionStringCENTRALIZADOR As String 'Gerenciar dados do Cadastro de clientes TORROREX
    Public ConnectionStringMYGASGER As String 'Gerenciar dados do Cadastro de Notas Fiscais
    Public MySettingsDigitarProdutoRelacionado As String 'Digitar o código do produto para localizar nas notas
    Public MySettingsPermSincronizacaoCad As String
    Public MySettingsUsuarioLogin As String
    Public MySettingsIDCentralizador As String
    Public MySettingsNomeCentralizador As String
    Public MySettingsPermCadastroProdutos As String
    Public MySettingsValidaNCM As String
    Public MySettingsPerfilUsuario As String
    Public NomeDatabaseSPED As String
    Public NomeCaixaEntrada As String 'Nome da caixa de entrada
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
    Public PRD As String 'Passando o valor da porta_virtual WebService_TORROREXConnect.exe de leitura
    Public INV As String 'Passando o valor da porta_virtual WebService_TORROREXConnect.exe de importação CSV
    Public INTE As String 'Passando o valor da porta_virtual WebService_TORROREXConnect.exe de Interface de arquivos
    Public TSPED As String 'Passando o valor da porta_virtual WebService_TORROREXConnect.exe de leitura do sped TOTVS
    Public WSProducaoPRD As String 'VALOR ZERO PARA WSPRODUCAO E UM PARA DESENVOLVIMENTO APENAS NO CASO DE PRD
    Public VL_PADRAO_DIVERGENCIA As String
    Private COD_MOD As String 'Tipo de nota selecionada
    Private IND_OPER As String 'Para indicar entrada ou saida de notas
    'Para os botões de Relatórios somente quebras, mas manter sua situação
    Private Controle_btnSomenteQuebras As String
    Private Controle_btnCOD_SITValidadas As String
    Private Controle_btnCOD_SITCanceladas As String
    Private Controle_btnCOD_SITInutilizadas As String
    Private Controle_btnCOD_SITDenegadas As String
    'Para pegar o caption dos botões dos menus em string
    Private PegaCaptionBotao As String
    'Para gerar numeração dos ajustes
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
    ''' <summary>
    ''' The suffixes 19, 46, 47, 48, 50, 52, 53 and 54 exist only in this public set and have no
    ''' private CX_ field above.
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
    Public COD_AJ_APUR_52 As String
    Public COD_AJ_APUR_53 As String
    Public COD_AJ_APUR_54 As String
    Public CX_Data_Vencimento As String
    Public ImprimirMapaResumoSAT As Boolean
    Public CredOutorgado As String
    ''' <summary>
    ''' Until assigned, both bounds hold Date.MinValue (1/1/0001), so a range check between them
    ''' rejects every real invoice date.
    ''' </summary>
    Public VigenciaInicialCreditoOutorgado As Date
    Public VigenciaFinalCreditoOutorgado As Date
    ''' <summary>
    ''' Boolean fields start False, so this flag and the others declared here are off until code
    ''' sets them.
    ''' </summary>
    Public CredOutorgadoSintetico As Boolean
    Public RegimeEspecialICMS2 As String
    Public LimiteCredito As String
    'SINALIZADOR QUE PERMITE MONTAR DIVERGENCIAS PARA BOTOES DE SAT
    Private strOrigemTela As String
    'ESSA VARIAVEL GUARDA A CONDICAO DE SOMENTE DIVERGENCIA SOLICITADA PELO USUARIO NO MONITOR DE NFS EMITIDAS (SAIDAS)
    Private SomenteDivergencia As Boolean
    Private SemNotaCasada As Boolean 'Usado apenas para NOTAS NAO EMITIDAS  com base do XML
    Private ModoSilencioso As Boolean
    Public RelC112Loop As String 'Taxas recolhidas pelo estado para ajuste E111.C112
    'RELATORIO DE AJUSTES PARA COMBUSTÍVEL (REG. C181) E PARA REG. C111 (DIFERIMENTO)
    Public RelAjusteCombustivelLoop As String 'PARA IMPRIMIR FATOR CONVERSAO COM CODIGO DO PRODUTO (AJUSTES DO CAMPO 08 REG. C181)
    Public RelAjusteDiferimentoLoop As String  'PARA IMPRIMIR RELATÓRIO COM Notas vs ajustes feitos no Regime de Diferimento = C111
    'Caso a marca seja STHIHL essa lista deverá sair somente itens ST da tributação garantindo o crédito do ICMS ST
    Private btnNFEEntradasInsumoCreditosICMS_SomenteItensST As Boolean
End Class
