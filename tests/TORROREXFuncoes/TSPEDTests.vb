Public Class TSPEDTests

    <Fact>
    Public Sub StatusDoTexto_TomaOCodigoEntreParenteses()
        Assert.Equal("6", TORROREXFuncoes.TSPED.StatusDoTexto("Bloqueado (6)"))
        Assert.Equal("", TORROREXFuncoes.TSPED.StatusDoTexto("<Todos>"))
    End Sub

    <Fact>
    Public Sub TextoItem_TemOCodigoDepoisDoUltimoHifen()
        Dim Texto As String = TORROREXFuncoes.TSPED.TextoItem(" Posto Sul-Norte ", "12345678000195")
        Assert.Equal("Posto Sul-Norte-12345678000195", Texto)
        Assert.Equal("12345678000195", TORROREXFuncoes.TSPED.CodigoItem(Texto))
    End Sub

    <Fact>
    Public Sub StatusDoMes_UsaOStatusDoProprioMes()
        Dim Linhas As New List(Of String()) From {New String() {"202401", "F", "A", "A"}, New String() {"202402", "A", "F", "A"}}
        Assert.Equal("F", TORROREXFuncoes.TSPEDCompetencia.StatusDoMes(Linhas, "202401", 1))
        Assert.Equal("F", TORROREXFuncoes.TSPEDCompetencia.StatusDoMes(Linhas, "202402", 2))
        Assert.Equal("A", TORROREXFuncoes.TSPEDCompetencia.StatusDoMes(Linhas, "202402", 1))
    End Sub

    <Fact>
    Public Sub StatusDoMes_MesSemLinhaAntesDeUmFechadoEstaFechado()
        Dim Linhas As New List(Of String()) From {New String() {"202403", "A", "F", "A"}}
        Assert.Equal("F", TORROREXFuncoes.TSPEDCompetencia.StatusDoMes(Linhas, "202401", 2))
        Assert.Equal("A", TORROREXFuncoes.TSPEDCompetencia.StatusDoMes(Linhas, "202405", 2))
        Assert.Equal("A", TORROREXFuncoes.TSPEDCompetencia.StatusDoMes(Linhas, "202401", 1))
    End Sub

    <Fact>
    Public Sub DataLimite_CaiNoDiaDoMesSeguinteOuNoSeuUltimoDia()
        Assert.Equal(New Date(2024, 2, 10), TORROREXFuncoes.TSPEDMalote.DataLimite("2024", "01", "10"))
        Assert.Equal(New Date(2024, 2, 29), TORROREXFuncoes.TSPEDMalote.DataLimite("2024", "1", "31"))
        Assert.Equal(New Date(2025, 1, 5), TORROREXFuncoes.TSPEDMalote.DataLimite("2024", "12", "5"))
    End Sub

    <Fact>
    Public Sub DiasAtraso_ContaSoDocumentosAindaNaoProcessados()
        Dim Limite As New Date(2024, 2, 10)
        Assert.Equal(5, TORROREXFuncoes.TSPEDMalote.DiasAtraso(Limite, "", New Date(2024, 2, 15)))
        Assert.Equal(0, TORROREXFuncoes.TSPEDMalote.DiasAtraso(Limite, "P", New Date(2024, 2, 15)))
        Assert.Equal(0, TORROREXFuncoes.TSPEDMalote.DiasAtraso(Limite, "", New Date(2024, 2, 1)))
    End Sub

    <Fact>
    Public Sub CorCaixaEntrada_SegueFechamentoAtrasoValidacaoEEntrega()
        Dim Fechada As New List(Of String()) From {New String() {"V", "F", "0"}, New String() {"P", "F", "3"}}
        Dim Atrasada As New List(Of String()) From {New String() {"V", "A", "0"}, New String() {"", "A", "2"}}
        Dim AValidar As New List(Of String()) From {New String() {"P", "A", "0"}, New String() {"V", "A", "0"}}
        Dim Pendente As New List(Of String()) From {New String() {"", "A", "0"}}
        Assert.Equal("Azul", TORROREXFuncoes.TSPEDMalote.CorCaixaEntrada(Fechada, True))
        Assert.Equal("Vermelho", TORROREXFuncoes.TSPEDMalote.CorCaixaEntrada(Atrasada, True))
        Assert.Equal("Laranja", TORROREXFuncoes.TSPEDMalote.CorCaixaEntrada(AValidar, True))
        Assert.Equal("Verde", TORROREXFuncoes.TSPEDMalote.CorCaixaEntrada(AValidar, False))
        Assert.Equal("Amarelo", TORROREXFuncoes.TSPEDMalote.CorCaixaEntrada(Pendente, False))
    End Sub

End Class
