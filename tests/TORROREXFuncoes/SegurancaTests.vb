Public Class SegurancaTests

    <Fact>
    Public Sub ResultadoLogin_SenhaCertaDeUsuarioAtivoPassa()
        Assert.Equal("", TORROREXFuncoes.Seguranca.ResultadoLogin("abc123", "A", "abc123"))
    End Sub

    <Fact>
    Public Sub ResultadoLogin_SenhaErradaOuUsuarioBloqueadoEhRecusado()
        Assert.Equal("Senha Inválida!", TORROREXFuncoes.Seguranca.ResultadoLogin("abc123", "A", "abc124"))
        Assert.Contains("Bloqueado", TORROREXFuncoes.Seguranca.ResultadoLogin("abc123", "B", "abc123"))
    End Sub

    <Fact>
    Public Sub ResultadoLogin_SenhaReiniciadaTomaADigitadaComoNova()
        Assert.Equal("NOVA", TORROREXFuncoes.Seguranca.ResultadoLogin("", "A", "nova1"))
        Assert.Equal("Informe a Nova Senha!", TORROREXFuncoes.Seguranca.ResultadoLogin("", "A", ""))
    End Sub

    <Fact>
    Public Sub TelaAutorizada_PerfilNaoOperacionalAlcancaQualquerTelaSemConsultarABase()
        Dim Item As New System.Windows.Forms.ToolStripMenuItem With {.Name = "mnuGIA"}
        Dim Seg As New TORROREXFuncoes.Seguranca("usuario")
        Assert.True(Seg.TelaAutorizada("", Item, "5"))
    End Sub

    <Fact>
    Public Sub TelaAutorizada_OperacionalSemTelaIdentificadaNaoEntra()
        Dim Seg As New TORROREXFuncoes.Seguranca("usuario")
        Assert.False(Seg.TelaAutorizada("", New Object, "6"))
    End Sub

    <Fact>
    Public Sub CodigosDaLista_TiraAsAspasDaListaDeCentralizadores()
        Dim Codigos As List(Of String) = TORROREXFuncoes.Seguranca.CodigosDaLista("'60409075012673', 'D''Avila',''")
        Assert.Equal(New String() {"60409075012673", "D'Avila"}, Codigos.ToArray)
    End Sub

End Class
