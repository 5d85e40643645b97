Public Class ProdutosTests

    Private Shared Function ProdutoValido() As TORROREXFuncoes.Produtos
        Dim Produto As New TORROREXFuncoes.Produtos("", "", "")
        Produto.modoBackground = True
        Produto.Produto = "001234"
        Produto.Descricao = "REFRIGERANTE COLA 2L"
        Produto.TipoItem = "00"
        Produto.UnidadeEstoque = "UN"
        Produto.FatorConvComercial = "1,000000"
        Produto.OrigemMercadoria = "0"
        Produto.Capitulo = "2202"
        Produto.ItemNCM = "1000"
        Produto.ContaContabil = "411001"
        Produto.CB = "4006381333931"
        Produto.ProdutoReferencialSPED = "22021000.001"
        Return Produto
    End Function

    <Fact>
    Public Sub DicionarioColunasGridSefaz_LeOsSegmentosEOsParesNumeradosDaMatriz()
        Dim Produto As New TORROREXFuncoes.Produtos("", "", "")
        Assert.Equal("Saída CST Indústria", Produto.DicionarioColunasGridSefaz("SaidaCST0", "Matriz"))
        Assert.Equal("CST Atacado", Produto.DicionarioColunasGridSefaz("CSTAtc", "Matriz"))
        Assert.Equal("CST Benefício Específico Saída Indústria Interestadual Código Benefício",
                     Produto.DicionarioColunasGridSefaz("CSTBenefEspSaida0InterEst_cBenef", "Matriz"))
        ' In a reduction pair the digit is the pair's number, not a segment.
        Assert.Equal("ICMS Redução Operação Interestadual Atacado Alíquota 2",
                     Produto.DicionarioColunasGridSefaz("ICMSReducOpeInterAtcAliq2InterEst", "Matriz"))
        Assert.Equal("Vigência Início", Produto.DicionarioColunasGridSefaz("VigenciaInicio", "Matriz"))
    End Sub

    <Fact>
    Public Sub DicionarioColunasGridFederal_LeRegimeTributoESegmento()
        Dim Produto As New TORROREXFuncoes.Produtos("", "", "")
        Assert.Equal("Lucro Real PIS Alíquota Saída Indústria", Produto.DicionarioColunasGridFederal("LRealPISAliqSaida0"))
        Assert.Equal("CST COFINS Saída Lucro Presumido Atacado", Produto.DicionarioColunasGridFederal("CSTCOFINSSaidaLP2"))
    End Sub

    <Fact>
    Public Sub DicionarioColunas_NomeDesconhecidoVoltaComoEsta()
        Dim Produto As New TORROREXFuncoes.Produtos("", "", "")
        Assert.Equal("DataHoraMudanca", Produto.DicionarioColunasGridSefaz("DataHoraMudanca", "Matriz"))
        Assert.Equal("", Produto.DicionarioColunasGridFederal(""))
    End Sub

    <Fact>
    Public Sub AdicionaMensagemErro_IdentificaProdutoUFEVigenciaDaLinha()
        Dim Grade As New System.Windows.Forms.DataGridView
        Grade.Columns.Add("Produto", "Produto")
        Grade.Columns.Add("UF", "UF")
        Grade.Columns.Add("VigenciaInicioPK", "VigenciaInicioPK")
        Grade.Rows.Add("22021000.001", "SP", "2024-03-01")
        Dim Linha As System.Windows.Forms.DataGridViewRow = Grade.Rows(0)
        Assert.Equal(vbNewLine & "  -> 22021000.001  - UF: SP  - VigenciaInicioPK: 01/03/2024 - CST: 99",
                     TORROREXFuncoes.Produtos.AdicionaMensagemErro(Linha, " - CST: 99"))
    End Sub

    <Fact>
    Public Sub Consistencia_ProdutoCompletoPodeSerSalvo()
        Dim Produto As TORROREXFuncoes.Produtos = ProdutoValido()
        Dim Mensagem As String = "anterior"
        Assert.True(Produto.Consistencia(True, Mensagem, Nothing, "N", "S", "S", "S", "S", Nothing, Nothing, Nothing, "S", "", "S"))
        Assert.Equal("", Mensagem)
    End Sub

    <Fact>
    Public Sub Consistencia_CodigoEDescricaoSaoSempreExigidos()
        Dim Produto As TORROREXFuncoes.Produtos = ProdutoValido()
        Produto.Produto = New String("9"c, 61)
        Produto.Descricao = " "
        Dim Mensagem As String = ""
        Assert.False(Produto.Consistencia(True, Mensagem, Nothing, "N", "N", "N", "N", "N", Nothing, Nothing, Nothing, "N", "", "N"))
        Assert.Contains("mais de 60 caracteres", Mensagem)
        Assert.Contains("Descrição Não Informada", Mensagem)
    End Sub

    <Fact>
    Public Sub Consistencia_CadaGrupoLigadoRecusaOSeuCampo()
        Dim Produto As TORROREXFuncoes.Produtos = ProdutoValido()
        Produto.TipoItem = "11"
        Produto.UnidadeEstoque = ""
        Produto.FatorConvComercial = "0"
        Produto.OrigemMercadoria = "9"
        Produto.ItemNCM = "10"
        Produto.ContaContabil = ""
        Produto.CB = "4006381333932"
        Produto.ProdutoReferencialSPED = "30049099.001"
        Dim Mensagem As String = ""
        Assert.False(Produto.Consistencia(True, Mensagem, Nothing, "S", "S", "S", "S", "S", Nothing, Nothing, Nothing, "S", "", "S"))
        For Each Texto As String In {"Tipo do Item Inválido", "Unidade de Estoque Não Informada", "Fator de Conversão Comercial Inválido",
                                     "Origem da Mercadoria Inválida", "NCM Inválido", "Conta Contábil Não Informada", "EAN) Inválido",
                                     "Não Pertence ao NCM"}
            Assert.Contains(Texto, Mensagem)
        Next
    End Sub

    <Fact>
    Public Sub Consistencia_ServicoSemCodigoDeServicoNaoPrecisaDeNCM()
        Dim Produto As TORROREXFuncoes.Produtos = ProdutoValido()
        Produto.TipoItem = "09"
        Produto.Capitulo = "" : Produto.ItemNCM = "" : Produto.CodigoServico = ""
        Dim Mensagem As String = ""
        Assert.False(Produto.Consistencia(True, Mensagem, Nothing, "S", "N", "N", "S", "N", Nothing, Nothing, Nothing, "N", "", "S"))
        Assert.Equal("Código de Serviço Não Informado para o Tipo do Item 09.", Mensagem)
    End Sub

    <Fact>
    Public Sub Consistencia_FalhaNaConsultaDoNCMVoltaVerdadeiroComAMensagem()
        ' The NCM look-up cannot reach a base here: the robot must neither save nor count the product as wrong.
        Dim Produto As TORROREXFuncoes.Produtos = ProdutoValido()
        Dim Mensagem As String = ""
        Assert.True(Produto.Consistencia(True, Mensagem, Nothing, "S", "S", "N", "N", "S", Nothing, Nothing, Nothing, "N", "", "S"))
        Assert.StartsWith("Erro na Consistência do Produto 001234", Mensagem)
    End Sub

    <Fact>
    Public Sub ValidaNCM_ForaDoFormatoRecusaSemConsultarABase()
        Dim Produto As New TORROREXFuncoes.Produtos("", "", "")
        Assert.False(Produto.ValidaNCM("2202", "10A0", ""))
        Assert.False(Produto.ValidaNCM("220", "1000", ""))
    End Sub

    <Fact>
    Public Sub EANValido_ConfereODigitoEOTamanho()
        Assert.True(TORROREXFuncoes.Produtos.EANValido("4006381333931"))
        Assert.False(TORROREXFuncoes.Produtos.EANValido("4006381333932"))
        Assert.False(TORROREXFuncoes.Produtos.EANValido("400638133393"))
    End Sub

    <Fact>
    Public Sub ListaProdutos_TiraBrancosERepetidos()
        Assert.Equal(New String() {"P1", "P2"}, TORROREXFuncoes.Produtos.ListaProdutos("P1, P2,,P1, ").ToArray)
    End Sub

    <Fact>
    Public Sub SincronizaImpostos3_ListaVaziaNadaFaz()
        Dim Produto As New TORROREXFuncoes.Produtos("", "", "")
        Assert.True(Produto.SincronizaImpostos3(True, True, "teste", True, "", " , ", Nothing))
    End Sub

    <Fact>
    Public Sub RecuperaImpostosMatriz_SemNCMNaoTemReferencial()
        Dim Produto As New TORROREXFuncoes.Produtos("", "", "")
        Assert.Equal("NAO_TEM", Produto.RecuperaImpostosMatriz("", "", "", "C", "", "", "", "", "", ""))
    End Sub

    <Fact>
    Public Sub SalvarRegistros_AcaoDesconhecidaERecusada()
        Dim Produto As TORROREXFuncoes.Produtos = ProdutoValido()
        Assert.Throws(Of ArgumentException)(Function() Produto.SalvarRegistros("", "X", Nothing, Nothing, Nothing, "N", "S", "N", "N", "S", False, "", "", "", True))
    End Sub

End Class
