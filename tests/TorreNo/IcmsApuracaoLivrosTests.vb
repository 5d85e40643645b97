''' <summary>
''' Livros fiscais: o número de folhas por extenso dos termos de abertura e de encerramento.
''' </summary>
Public Class IcmsApuracaoLivrosTests

    <Fact>
    Public Sub NumeroToExtenso_EscreveAQuantidadeDeFolhasDoLivro()
        Assert.Equal("duzentos e cinquenta e três", TorreNo.NumeroExtenso.NumeroToExtenso(253))
    End Sub

    <Fact>
    Public Sub NumeroToExtenso_CemRedondoECentoComResto()
        Assert.Equal("cem", TorreNo.NumeroExtenso.NumeroToExtenso(100))
        Assert.Equal("cento e dezesseis", TorreNo.NumeroExtenso.NumeroToExtenso(116))
    End Sub

    <Fact>
    Public Sub NumeroToExtenso_MilSemUmELigadoPorEQuandoORestoEMenorQueCemOuCentenaRedonda()
        Assert.Equal("mil e cem", TorreNo.NumeroExtenso.NumeroToExtenso(1100))
        Assert.Equal("mil e sete", TorreNo.NumeroExtenso.NumeroToExtenso(1007))
        Assert.Equal("dois mil quatrocentos e oito", TorreNo.NumeroExtenso.NumeroToExtenso(2408))
    End Sub

    <Fact>
    Public Sub NumeroToExtenso_MilhoesNoSingularENoPlural()
        Assert.Equal("um milhão", TorreNo.NumeroExtenso.NumeroToExtenso(1000000))
        Assert.Equal("dois milhões e vinte", TorreNo.NumeroExtenso.NumeroToExtenso(2000020))
    End Sub

    <Fact>
    Public Sub NumeroToExtenso_Zero()
        Assert.Equal("zero", TorreNo.NumeroExtenso.NumeroToExtenso(0))
    End Sub


    Private Const Membros As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    ''' <summary>Duas linhas de uma nota de saída, do mesmo CFOP (100,00 e 50,00 de valor contábil).</summary>
    Private Shared Function NotaDeSaida() As System.Data.DataRow()
        Dim Tab As New System.Data.DataTable
        For Each Coluna In {"SER", "NUM_DOC", "DT_DOC", "UF", "CFOP", "VALOR_CONTABIL", "VALOR_BASE", "ALIQ_ICMS", "VALOR_ICMS", "VALOR_ISENTO", "VALOR_OUTRAS", "VALOR_ST", "Modelo", "Observacoes", "ValorCanceladas", "ValorDesconto", "ValorST", "VL_DESC", "NFeReferenciadas", "CHV_NFE_REF"}
            Tab.Columns.Add(Coluna)
        Next
        Tab.Rows.Add("1", "4711", "05/03/2024", "SP", "5102", "100", "100", "18", "18", "0", "0", "0", "55", "", "0", "0", "0", "0", "", "")
        Tab.Rows.Add("1", "4711", "05/03/2024", "SP", "5102", "50", "50", "18", "9", "0", "0", "0", "55", "", "0", "0", "0", "0", "", "")
        Return Tab.Select()
    End Function

    <Fact>
    Public Sub RegistroDeSaidas_NotaSaiNaFolhaComOValorContabilDoCFOPSomadoNaPrimeiraLinha()
        Using Livro As New TorreNo.LivrosFiscaisBase
            Dim Tabela As New TorreNo.Relatorio.Livro_E_SDataTable
            GetType(TorreNo.LivrosFiscaisBase).GetField("Tabela", Membros).SetValue(Livro, Tabela)
            GetType(TorreNo.LivrosFiscaisBase).GetField("PagSEQ", Membros).SetValue(Livro, 3)
            GetType(TorreNo.LivrosFiscaisBase).GetMethod("RegistroDeSaidas_AdicionaLinha", Membros).Invoke(Livro, New Object() {CDate("05/03/2024"), NotaDeSaida()})

            Assert.True(Tabela.Rows.Count >= 2)
            Dim Primeira As String = Tabela(0).Texto
            Assert.Equal("00003", Tabela(0).Pagina)
            Assert.Contains("4711", Primeira)
            Assert.Contains("5102", Primeira)
            Assert.Contains(Format(150D, "###,###,##0.00"), Primeira)
            Assert.DoesNotContain("4711", Tabela(1).Texto)
        End Using
    End Sub

    <Fact>
    Public Sub RegistroDeSaidas_ObservacaoLongaSaiEmPedacosDe17SemRepetir()
        ' A late (EXTEMPORANEA) document prints its observations 17 characters a line in column 109.
        Dim Texto As String = "NOTA-EXTEMPORANEA-REFERENTE-AO-PERIODO-01/2024"
        Dim Linhas() As System.Data.DataRow = NotaDeSaida()
        Linhas(0)("NFeReferenciadas") = "EXTEMPORANEA"
        Linhas(0)("Observacoes") = Texto
        Using Livro As New TorreNo.LivrosFiscaisBase
            Dim Tabela As New TorreNo.Relatorio.Livro_E_SDataTable
            GetType(TorreNo.LivrosFiscaisBase).GetField("Tabela", Membros).SetValue(Livro, Tabela)
            GetType(TorreNo.LivrosFiscaisBase).GetMethod("RegistroDeSaidas_AdicionaLinha", Membros).Invoke(Livro, New Object() {CDate("05/03/2024"), New System.Data.DataRow() {Linhas(0)}})

            Assert.EndsWith(Mid(Texto, 1, 17), Tabela(0).Texto)
            Assert.Equal(Mid(Texto, 18, 17), Tabela(1).Texto.Trim)
            Assert.Equal(Mid(Texto, 35), Tabela(2).Texto.Trim)
        End Using
    End Sub

End Class
