Public Class CaixaEntradaTests

    <Fact>
    Public Sub FlagsGravadosComoSNOuBooleanoSaoLidosDosDoisJeitos()
        Dim Caixa As New TORROREXFuncoes.CaixaEntrada("", "")
        Caixa.RelacionarProdutosNaoCadastrados = IIf(True, "S", "N")
        Caixa.FatorR = True
        Caixa.ECF = True

        Dim Marcado As Boolean = Caixa.RelacionarProdutosNaoCadastrados
        Assert.True(Marcado)
        Assert.Equal("S", Caixa.FatorR)
        Assert.Equal("S", Caixa.ValorColuna("RelacionarProdutosNaoCadastrados"))
        Assert.Equal("S", Caixa.ValorColuna("ECF"))
        Assert.Equal("N", Caixa.ValorColuna("BlocoP"))
    End Sub

    <Fact>
    Public Sub GrupoICMSST_LigaCadaFiltroAoSeuGrupoDeContas()
        Assert.Equal("TotalCreditos", TORROREXFuncoes.CaixaEntrada.GrupoICMSST("<Crédito>"))
        Assert.Equal("TotalCompensar", TORROREXFuncoes.CaixaEntrada.GrupoICMSST("<Impostos a Compensar>"))
        Assert.Equal("", TORROREXFuncoes.CaixaEntrada.GrupoICMSST("<todos>"))
    End Sub

    <Fact>
    Public Sub CNPJMatriz_PrefereAMarcadaDaMesmaRaizDepoisAFilial0001()
        Dim Marcadas As New List(Of String) From {"11111111000290", "22222222000370"}
        Assert.Equal("22222222000370", TORROREXFuncoes.CaixaEntrada.CNPJMatriz("22222222000450", Marcadas))
        Assert.Equal("33333333000191", TORROREXFuncoes.CaixaEntrada.CNPJMatriz("33333333000191", Marcadas))
        Assert.Equal("", TORROREXFuncoes.CaixaEntrada.CNPJMatriz("33333333000272", Marcadas))
    End Sub

    <Fact>
    Public Sub ListaRestrita_AceitaListaComAspasOuComBarras()
        Assert.Equal(New String() {"A1", "B2"}, TORROREXFuncoes.CaixaEntrada.ListaRestrita("'A1','B2'").ToArray)
        Assert.Equal(New String() {"A1", "B2"}, TORROREXFuncoes.CaixaEntrada.ListaRestrita("A1|B2").ToArray)
        Assert.Null(TORROREXFuncoes.CaixaEntrada.ListaRestrita(" "))
    End Sub

End Class
