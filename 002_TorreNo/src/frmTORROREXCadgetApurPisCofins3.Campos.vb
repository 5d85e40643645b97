Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement


Partial Public Class frmTORROREXCadgetApurPisCofins3
    Inherits System.Windows.Forms.Form


#Region "DECLARAÇÕES DA ROTINA"

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes                     'Declara o objeto principal da rotina

    Public ConnectionStringSPED As String = ""                          'String de acesso ao banco de dados SQL
    Public CaixaEntradaMatriz As String = ""                            'CNPJ Matriz da Empresa
    Public NomeCaixaEntrada As String = ""                              'Nome da Empresa
    Public RegimeTributario As String = ""                              'Se é Lucro Presumido ou Real

    Public CaixaEntradaCNPJ As String = ""                              'CNPJ da Filial Selecionada
    Public CodContribuicaoDefault As String = ""
    Public TSPED As String = ""
    Public PRD As String = ""
    Public NomeDatabaseSPED As String = ""
    Public IPServidorSPED As String = ""

    Dim DescricaoCaixaEntradaSelecionadaParaDetalhamento As String = ""
    Dim CaixaEntradaSelecionadaParaDetalhamento As String = ""
    Dim OperacaoProibida As Boolean = False
    Dim GrupoCaixasEntradas As String = ""
    Dim ListaCaixasEntradasGeral As String = ""
    Dim Ano As String = ""
    Dim Mes As String = ""
    ''' <summary>
    ''' Starts as "LOAD" rather than empty, so a check for an empty value does not match until
    ''' something changes it.
    ''' </summary>
    Dim JaDeuAlerta As String = "LOAD"
    Dim Consolidado As Boolean = False
    Public IndAtiv As String = ""

    'Critérios de Cálculo - Teremos de informar na empresa do cliente
    Public ConsiderarIPInoPISCOFINS As String = ""                   'Esta opção é muito cara importar os registros do Bloco H deve ser evitado. Poder ser Não
    ''' <summary>
    ''' These criteria are text, not Booleans, and start empty; empty is different text from a "no"
    ''' answer.
    ''' </summary>
    Public DeduzirICMSdePisConfins As String = ""                    'Pode ser Não
    Public GerarEstornoDevulucaoVendas As String = ""                'Pode ser Não
    Public DeduzirICMSdePisConfinsNFESaidas As String = ""           'Pode ser Não
    Public DeduzirICMSdePisConfinsSATNFC As String = ""              'Pode ser Não
    Public DeduzirICMSdePisConfinsNFEEntradas As String = ""         'Pode ser Não
    Public DeduzirICMSdePisConfinsECF As String = ""                 'Pode ser Não
    Public DeduzirICMSdePisConfinsDevolucoesEntradas As String = ""  'Pode ser Não
    Public DeduzirICMSdePisConfinsDevolucoesSaidas As String = ""    'Pode ser Não
    Public DeduzirICMSdePisConfinsCTESaidas As String = ""           'Pode ser Não

    Dim TemExclusaoICMS As Boolean = False

#End Region

    'Exigido pelo Windows Form Designer

    ''' <summary>
    ''' InitializeComponent must run first; the controls do not exist until it has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the components throws, so the
        ' form's own handles are still released.
        Try
            ' Managed components are disposed only on an explicit Dispose, not from the finalizer,
            ' and only if components was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
