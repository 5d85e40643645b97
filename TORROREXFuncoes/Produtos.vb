''' <summary>
''' The product register of the SPED bases (table Produtos, its tax tables ProdutosFederal and
''' ProdutosSefaz, and the log Produtos_Log), with the look-ups the screens make in the tax
''' matrix of the RFDCAT base (EFDMatrizNCM, EFDMatrizProdutos*, EFDCOLECAO) and the captions of
''' the matrix grids. The fields below hold one product, as the integration robots fill it
''' before Consistencia and SalvarRegistros; every one of them is text, as the callers write it.
''' </summary>
Public Class Produtos

    ''' <summary>The mandatory CNPJ under which the shared product register is kept.</summary>
    Public Const CnpjCpfMandatorioPadrao As String = "99999999999999"

    Private ReadOnly ConnectionStringMYGASGER As String
    Private ReadOnly ConnectionStringCENTRALIZADOR As String
    Private ReadOnly ConnectionStringSPED As String

    'Cadastro (Produtos)
    Public Produto As String = ""
    Public Apelido As String = ""
    Public ValorRefVenda As String = ""
    Public QtdeUnitICMSValorPauta As String = ""
    Public ProdutoRegistroSped As String = ""
    Public CB As String = ""
    Public TipoItem As String = ""
    Public Descricao As String = ""
    Public DescricaoFiscal As String = ""
    Public ContaContabil As String = ""
    Public ContaContabilEntradas As String = ""
    Public Capitulo As String = ""
    Public ItemNCM As String = ""
    Public CodigoServico As String = ""
    Public CodigoServicoPrestados As String = ""
    Public OrigemMercadoria As String = ""
    Public GeneroItem As String = ""
    Public UnidadeEstoque As String = ""
    Public UnidadeComercial As String = ""
    Public FatorConvComercial As String = ""
    Public ProdutoReferencialSPED As String = ""
    Public ArmazemSped As String = ""
    Public FlagCombustivel As String = ""
    Public BloqueadoImpSPED As String = ""
    Public ProdutoEssencial As String = ""
    Public cProdANP As String = ""
    Public FormulacaoDireta As String = ""
    Public Desativado As String = ""
    Public NaoSincBuffer As String = ""
    Public IgnorarDivergICMS As String = ""
    Public IndicadorPropriedade As String = ""
    Public CnpjCpfPropriedade As String = ""
    Public EX_IPI As String = ""
    Public FlagGenerico As String = ""
    Public FlagControlaEstoque As String = ""
    Public Departamento As String = ""
    Public Setor As String = ""
    Public Grupo As String = ""
    Public SubGrupo As String = ""
    Public Familia As String = ""

    'Impostos federais (ProdutosFederal)
    Public VigenciaInicio As String = ""
    Public VigenciaFinal As String = ""
    Public CSTIpi As String = ""
    Public IPI As String = ""
    Public cEnq As String = ""
    Public ValorIPIPauta As String = ""
    Public IndicadorApuracaoIPI As String = ""
    Public LeiIPI As String = ""
    Public CSTPis As String = ""
    Public CSTPisSaida As String = ""
    Public LRealPISAliq As String = ""
    Public LRealPISAliqSaida As String = ""
    Public LRealPISValor As String = ""
    Public LRealPISMonofasico As String = ""
    Public LPresPISAliq As String = ""
    Public LPresPISValor As String = ""
    Public LPresPISMonofasico As String = ""
    Public LeiPIS As String = ""
    Public NatRecPIS As String = ""
    Public NatRecPIS0 As String = ""
    Public CSTCofins As String = ""
    Public CSTCofinsSaida As String = ""
    Public LRealCOFINSAliq As String = ""
    Public LRealCOFINSAliqSaida As String = ""
    Public LRealCOFINSValor As String = ""
    Public LRealCOFINSMonofasico As String = ""
    Public LPresCOFINSAliq As String = ""
    Public LPresCOFINSValor As String = ""
    Public LPresCOFINSMonofasico As String = ""
    Public LeiCOFINS As String = ""
    Public NatRecCOFINS As String = ""
    Public NatRecCOFINS0 As String = ""
    Public UnidPISCofins As String = ""
    Public ICMSPauta As String = ""
    Public ValorICMSPauta As String = ""
    Public LeiICMSPauta As String = ""
    Public CSTPisLP As String = ""
    Public CSTPisSaidaLP As String = ""
    Public CSTCofinsLP As String = ""
    Public CSTCofinsSaidaLP As String = ""

    ''' <summary>Filled by SelectProdutoNCMUsoItem: chapter and item of the product (8 digits).</summary>
    Public NCM As String = ""
    ''' <summary>Filled by SelectProdutoNCMUsoItem: the use the issuer's link gives the item on entry notes.</summary>
    Public UsoNFEntrada As String = ""

    ''' <summary>Who saves: the origin of the change ("Externa" for the robots) and the user written in the log.</summary>
    Public OrigemProcesso As String = ""
    Public MySettingsUsuarioLogin As String = ""
    ''' <summary>True when no one sits at the screen: the checks then show no message box.</summary>
    Public modoBackground As Boolean = False

    ''' <summary>
    ''' The central base (MYGASGER, or the RFDCAT matrix base in 007), the centralizer and the SPED
    ''' base that holds Produtos. The matrix tables are read as RFDCAT.dbo.* through the first,
    ''' the product register through the last.
    ''' </summary>
    Public Sub New(ByVal ConnectionStringMYGASGER As String, ByVal ConnectionStringCENTRALIZADOR As String, ByVal ConnectionStringSPED As String)
        Me.ConnectionStringMYGASGER = If(ConnectionStringMYGASGER, "")
        Me.ConnectionStringCENTRALIZADOR = If(ConnectionStringCENTRALIZADOR, "")
        Me.ConnectionStringSPED = If(ConnectionStringSPED, "")
    End Sub

End Class
