Public Class RelatorioTests

    ' The tables that the screens of 002 and 003 fill through TorreNo.Relatorio.
    Private Shared ReadOnly TabelasDosChamadores As String() = {
        "BUFFER_C400", "Buffer_C800", "CRED_OUTORGADO", "Conferencia_ST_IPI", "DIVERGENCIAS", "DIVERGENCIAS_IPI",
        "DTE113", "DiferimentoSaida", "DivergFatorConvxFatorXML", "DivergenciasNCM_Escrituracao_vs_Cadastro",
        "DivergenciasTipoItem", "FEEF", "FPC_RJ", "GAREICMS", "InconsistenciasGIA", "InterestaduaisUso3_4",
        "InterestaduaisUso3_4_7_A", "Livro_E_S", "Livro_RegistroApuracaoICMS", "Livro_RegistroApuracaoIPI",
        "MapaResumo", "MapaResumoSub", "MeioPagamento", "NFEEventos", "NFEEventosManifestacaoVsCancelamento",
        "NotasVendaRJ", "Portaria66CFOPEntradas", "Portaria66CFOPSaidas", "Portaria66Entradas", "Portaria66Saidas",
        "ProdutorRuralConsolidado", "RelCarneEntradas", "RelNFEntradasRecebidasDORMENIA", "RelNFe",
        "RelatorioFaturamento", "RetencoesNaoPreenchidas"}

    <Fact>
    Public Sub NovoRelatorio_TemUmaVezCadaTabelaQueOsChamadoresPreenchem()
        Dim ds As New TorreNo.Relatorio()
        Dim nomes = ds.Tables.Cast(Of DataTable)().Select(Function(t) t.TableName).ToList()

        Assert.Equal(nomes.Count, nomes.Distinct().Count())
        For Each nome In TabelasDosChamadores
            Assert.Contains(nome, nomes)
        Next
        ' The DTE113 listing writes the Simples Nacional credit into E113_S or E113_N.
        Assert.True(ds.DTE113.Columns.Contains("E113_S") AndAlso ds.DTE113.Columns.Contains("E113_N"))
    End Sub

    <Fact>
    Public Sub LinhaPreenchidaComoNaTela_ChegaAoRelatorioPelosNomesDasColunas()
        ' TORROREXProdutorRuralConsolidado fills these columns one by one and gives the table to the report.
        Dim tabela As New TorreNo.Relatorio.ProdutorRuralConsolidadoDataTable()
        Dim linha = CType(tabela.NewRow(), TorreNo.Relatorio.ProdutorRuralConsolidadoRow)
        linha.CaixaEntrada = "12345678000199"
        linha.RazaoSocial = "PRODUTOR"
        linha.MUN = "3550308"
        linha.VL_ENTRADA = "100,00"
        linha.VALOR_ITEM = 100D
        tabela.Rows.Add(linha)

        Assert.Equal("12345678000199", tabela.Rows(0)("CaixaEntrada"))
        Assert.Equal("3550308", tabela.Rows(0)("MUN"))
        Assert.Equal(100D, tabela(0).VALOR_ITEM)
    End Sub

    <Fact>
    Public Sub LeituraXmlComEsquema_RefazAsTabelasTipadasComAsLinhas()
        Dim origem As New TorreNo.Relatorio()
        origem.RetencoesNaoPreenchidas.AddRetencoesNaoPreenchidasRow("123", "12345678000199", "EMITENTE", "P1", "5405", "01/03/2024", "ITEM", "5405", "60", 10D, 1D, 2D)
        origem.Portaria66.AddPortaria66Row("CX", "5102", 1D, 0D, 0D, 0D, "00", 0D, "55", "S")

        Dim serializador As New Xml.Serialization.XmlSerializer(GetType(TorreNo.Relatorio))
        Dim texto As New IO.StringWriter()
        serializador.Serialize(texto, origem)
        Dim lido = CType(serializador.Deserialize(New IO.StringReader(texto.ToString())), TorreNo.Relatorio)

        Assert.Equal(origem.Tables.Count, lido.Tables.Count)
        Assert.IsType(Of TorreNo.Relatorio.RetencoesNaoPreenchidasDataTable)(lido.Tables("RetencoesNaoPreenchidas"))
        Assert.Equal("EMITENTE", lido.RetencoesNaoPreenchidas(0).razaosocial)
        Assert.Equal("5102", lido.Portaria66(0).CFOP)
    End Sub

    <Fact>
    Public Sub SerializacaoBinaria_DevolveORelatorioComAsTabelasTipadas()
        Dim origem As New TorreNo.Relatorio()
        origem.NFEEventosManifestacaoVsCancelamento.AddNFEEventosManifestacaoVsCancelamentoRow("123", "EMITENTE", "1", "10", "01/03/2024", 5D, "", "", "", "", "")

        Dim formatador As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        Dim memoria As New IO.MemoryStream()
        formatador.Serialize(memoria, origem)
        memoria.Position = 0
        Dim lido = CType(formatador.Deserialize(memoria), TorreNo.Relatorio)

        Assert.Equal(origem.Tables.Count, lido.Tables.Count)
        Assert.Equal("EMITENTE", lido.NFEEventosManifestacaoVsCancelamento(0).RazaoSocial)
        Assert.NotNull(lido.InterestaduaisUso3_4_7_A)
    End Sub

End Class
