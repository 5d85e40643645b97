''' <summary>
''' Product record sent in update bodies and read from query and update replies. Newtonsoft maps it
''' through its public field names. Nested lists and objects carry suppliers, per-store assortment,
''' state and federal taxes, equivalent products and grades.
''' </summary>
Public Class Produto
    ''' <summary>
    ''' Also selects the update URL path, as /key after the service address.
    ''' </summary>
    Public produtoKey As Integer
    ''' <summary>
    ''' Nullable fields are Nothing when absent or null in the JSON, and the update body then leaves
    ''' them out.
    ''' </summary>
    Public produtoUnitarioKey As Integer?
    Public descricao As String
    Public fatorEstoque As Single?
    Public embalagemKey As String
    Public gtins As List(Of String)
    Public obrigatoriedadeDataValidade As Boolean?
    Public obrigatoriedadeLote As Boolean?
    Public obrigatoriedadeAuditoria As Boolean?
    Public caixa As Boolean?
    Public ultimaAlteracao As String
    Public fornecedores As List(Of Fornecedores)
    Public produtosEquivalentesCustoEPrecoVenda As List(Of Produtosequivalentescustoeprecovenda)
    Public ncm As String
    Public cest As String
    Public pesoVariavel As Boolean?
    Public status As String
    Public tipoComposicao As String
    Public tipoComposicaoKey As Integer?
    Public sortimento As List(Of Sortimento)
    Public tributacaoEstadual As List(Of Tributacaoestadual)
    Public pisCofinsEntradaCumulativo As Piscofinsentradacumulativo
    Public pisCofinsSaidaCumulativo As Piscofinssaidacumulativo
    Public pisCofinsEntradaNaoCumulativo As Piscofinsentradanaocumulativo
    Public pisCofinsSaidaNaoCumulativo As Piscofinssaidanaocumulativo
    Public tributacaoFederal As Tributacaofederal
    Public grades As List(Of grades)
    ''' <summary>
    ''' Plain Integer and Single fields like this are always sent on update, as 0 if never set. A
    ''' JSON null for one of them makes deserialization throw.
    ''' </summary>
    Public subGrupoProdutoKey As Integer
    Public pesoBruto As Single
    Public pesoLiquido As Single
    Public altura As Integer
    Public largura As Integer
    Public comprimento As Integer
    Public lastro As Integer?
    Public camada As Integer?
    Public volume As Single?
    Public descricaoCupom As String
    Public descricaoBalanca As String
    Public gtinPrincipal As String
    Public pedidoMaximo As Integer
    Public pontoPedido As Integer
    Public pedidoMinimo As Integer
    Public valorMargem As Single
    Public custoAdicionalLogistica As Single?
    Public margemAdicionalLogistica As Single?
    Public quebraMargem As Single
    Public descricaoGondola As String
    Public produtoPrecoEquivalenteKey As Integer?
    Public classificacaoFiscalEx As String
    Public principalDestinoProduto As String
    Public embalagem As String
    Public observacaoFiscal As String
    Public subGrupoProduto As Integer?
    Public codigoIntegracao As Integer?
    Public fabricanteCpfCnpj As String
End Class
