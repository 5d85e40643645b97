''' <summary>
''' The missing conversion rules of frm08 (TORROREXFuncoes.ConversaoRegras): the CFOP/CST/use
''' combinations of the period's incoming items that have no rule yet, and the item column that
''' holds each tax's CST.
''' </summary>
Public Class ConversaoRegrasTests

    Private Shared Function Tabela(ByVal ParamArray Linhas()() As String) As DataTable
        Dim T As New DataTable
        For Each Coluna As String In {"CFOP", "CST", "Aplicacao", "Descricao"}
            T.Columns.Add(Coluna)
        Next
        For Each Linha As String() In Linhas
            T.Rows.Add(Linha(0), Linha(1), Linha(2), If(Linha.Length > 3, Linha(3), ""))
        Next
        Return T
    End Function

    <Fact>
    Public Sub RegrasFaltantes_SoAsCombinacoesSemRegraUmaVezCadaEmOrdem()
        Dim Documentos As DataTable = Tabela({"6102", "00", "1", "Venda"}, {"5102 ", "00", "1", "Venda"}, {"5102", "00", "1", "Venda"}, {"5405", "60", "1", "Venda ST"})
        Dim Regras As DataTable = Tabela({"5405", "60 ", "1"})
        Dim Faltantes As DataTable = TORROREXFuncoes.ConversaoRegras.RegrasFaltantes(Documentos, Regras)
        Assert.Equal({"5102", "6102"}, Faltantes.Rows.Cast(Of DataRow).Select(Function(r) r("CFOP").ToString).ToArray)
        Assert.Equal("Venda", Faltantes.Rows(0)("Descricao"))
        Assert.Equal({"CFOP", "Descricao", "CST", "Aplicacao", "CFOPPara", "CSTPara", "AplicacaoComportamento", "CodContIntegracao", "CodContAux1", "UsuarioManutencao", "DataHoraManutencao"},
                     Faltantes.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray)
    End Sub

    <Fact>
    Public Sub RegrasFaltantes_ARegraValeParaCFOPCSTEAplicacaoJuntos()
        Dim Documentos As DataTable = Tabela({"5102", "00", "2"}, {"5102", "20", "1"})
        Dim Regras As DataTable = Tabela({"5102", "00", "1"})
        Dim Faltantes As DataTable = TORROREXFuncoes.ConversaoRegras.RegrasFaltantes(Documentos, Regras)
        Assert.Equal(2, Faltantes.Rows.Count)
    End Sub

    <Fact>
    Public Sub ColunaCST_OCSTDeCadaImpostoNoItem()
        Assert.Equal("Tributacao", TORROREXFuncoes.ConversaoRegras.ColunaCST("ICMS"))
        Assert.Equal("Tributacao", TORROREXFuncoes.ConversaoRegras.ColunaCST("ICMS-SN"))
        Assert.Equal("TributacaoIPI", TORROREXFuncoes.ConversaoRegras.ColunaCST("IPI"))
        Assert.Equal("TributacaoPIS", TORROREXFuncoes.ConversaoRegras.ColunaCST("PIS/COFINS"))
        Assert.Throws(Of ArgumentException)(Function() TORROREXFuncoes.ConversaoRegras.ColunaCST("ISS"))
    End Sub

End Class
