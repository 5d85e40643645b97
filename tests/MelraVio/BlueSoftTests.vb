''' <summary>
''' 009's BlueSoft side, the parts that run without the API: the list of products as the API
''' pages it (read into the program's own classes), the choice of the API address and the CST to
''' CSOSN conversion the tax return uses.
''' </summary>
Public Class BlueSoftTests

    <Fact>
    Public Sub PaginaDeProdutosLidaNasClassesDoPrograma()
        Dim Json As String = "{""currentPage"":0,""pageSize"":1000,""data"":[" &
            "{""produtoKey"":123,""descricao"":""CERVEJA LATA 350ML"",""gtinPrincipal"":""7891234567895"",""ncm"":""22030000""," &
            """embalagemKey"":""UN"",""fatorEstoque"":12,""fornecedores"":[{""fornecedorKey"":9,""cpfCnpj"":12345678000195}]," &
            """tributacaoEstadual"":[{}]}]}"

        Dim Pagina As MelraVio.RetornoConsultaListaProdutos = Newtonsoft.Json.JsonConvert.DeserializeObject(Of MelraVio.RetornoConsultaListaProdutos)(Json)

        Assert.Equal(1, Pagina.ListaProdutos.Count)
        Dim Item As MelraVio.Produto = Pagina.ListaProdutos(0)
        Assert.Equal(123, Item.produtoKey)
        Assert.Equal("7891234567895", Item.gtinPrincipal)
        Assert.Equal("22030000", Item.ncm)
        Assert.Equal(12.0F, Item.fatorEstoque.Value)
        Assert.Equal(12345678000195L, Item.fornecedores(0).cpfCnpj)
        Assert.Single(Item.tributacaoEstadual)
        ' Fields the page does not carry stay Nothing, so an update sends none of them.
        Assert.Null(Item.cest)
        Assert.False(Item.pesoVariavel.HasValue)
    End Sub

    <Fact>
    Public Sub EnderecoDependeDoAmbienteEDoServico()
        Dim ConsultaProducao As String = MelraVio.BlueSoftFuncoes.ObterEnderecoServico(MelraVio.BlueSoftUtilidades.TipoServico.ConsultaProduto, MelraVio.BlueSoftUtilidades.TipoAmbiente.Producao)
        Dim ConsultaHomologacao As String = MelraVio.BlueSoftFuncoes.ObterEnderecoServico(MelraVio.BlueSoftUtilidades.TipoServico.ConsultaProduto, MelraVio.BlueSoftUtilidades.TipoAmbiente.Homologacao)
        Dim Atualiza As String = MelraVio.BlueSoftFuncoes.ObterEnderecoServico(MelraVio.BlueSoftUtilidades.TipoServico.AtualizaProduto, MelraVio.BlueSoftUtilidades.TipoAmbiente.Homologacao)

        Assert.NotEqual(ConsultaProducao, ConsultaHomologacao)
        Assert.Contains("/beta/", ConsultaHomologacao)
        Assert.DoesNotContain("/beta/", ConsultaProducao)
        ' The lookup has no trailing slash; the update address ends in one.
        Assert.False(ConsultaHomologacao.EndsWith("/"))
        Assert.Equal(ConsultaHomologacao & "/", Atualiza)
    End Sub

    <Theory>
    <InlineData("00", "101")>
    <InlineData("", "900")>
    Public Sub CSTConvertidoEmCSOSN(CST As String, CSOSN As String)
        Assert.Equal(CSOSN, MelraVio.BlueSoftFuncoes.ConvercaoCstParaCsosn(CST))
    End Sub

End Class
