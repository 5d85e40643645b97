Public Class LivrosFiscaisTests

    ''' <summary>Writes one line of the book the way the screens do: a blank line, the texts at their columns, then the line recorded on the page.</summary>
    Private Shared Sub EscreveLinha(ByVal Tabela As TorreNo.Relatorio.Livro_E_SDataTable, ByVal PagSEQ As Integer, ByVal Margem As String, ByVal ParamArray Textos() As Object)
        Dim LinhaDetalhe As String = TorreNo.LivroFiscalTexto.NovaLinha("140")
        For i As Integer = 0 To Textos.Length - 1 Step 2
            LinhaDetalhe = TorreNo.LivroFiscalTexto.MontaLinha(LinhaDetalhe, CStr(Textos(i)), CInt(Textos(i + 1)))
        Next
        TorreNo.LivroFiscalTexto.GravaLinha(Tabela, PagSEQ, Margem & LinhaDetalhe)
    End Sub

    <Fact>
    Public Sub RegistroDeEntradas_PaginaEscritaDasLinhasDadas()
        Dim Tabela As New TorreNo.Relatorio.Livro_E_SDataTable
        Dim Notas = {New With {.Data = "05/03/24", .Numero = "1234", .CFOP = "1102", .Valor = "1.500,00"},
                     New With {.Data = "09/03/24", .Numero = "88", .CFOP = "2102", .Valor = "35,10"}}

        TorreNo.LivroFiscalTexto.GravaLinha(Tabela, 1, "  " & TorreNo.LivroFiscalTexto.Tracejado("140"))
        EscreveLinha(Tabela, 1, "  ", "REGISTRO DE ENTRADAS", 52)
        EscreveLinha(Tabela, 1, "  ", "DT_DOC", 1, "NUM_DOC", 16, "VL_Cont", 59, "CFOP", 68)
        For Each Nota In Notas
            EscreveLinha(Tabela, 2, "  ", Nota.Data, 1, Nota.Numero, 16, Nota.Valor.PadLeft(8), 59, Nota.CFOP, 68)
        Next

        Assert.Equal(5, Tabela.Rows.Count)
        Assert.Equal("  " & New String("-"c, 140), Tabela(0).Texto)
        Assert.Equal("  " & Space(51) & "REGISTRO DE ENTRADAS", Tabela(1).Texto)
        Assert.Equal("  05/03/24" & Space(7) & "1234" & Space(39) & "1.500,00" & Space(1) & "1102", Tabela(3).Texto)
        Assert.Equal("  09/03/24" & Space(7) & "88" & Space(41) & "   35,10" & Space(1) & "2102", Tabela(4).Texto)
        Assert.Equal({"00001", "00001", "00001", "00002", "00002"}, Tabela.Select(Function(Linha) Linha.Pagina).ToArray)
    End Sub

    <Fact>
    Public Sub MontaLinha_EscrevePorCimaDoQueEstaNaColunaEEstendeALinha()
        Dim LinhaDetalhe As String = TorreNo.LivroFiscalTexto.NovaLinha("10")
        LinhaDetalhe = TorreNo.LivroFiscalTexto.MontaLinha(LinhaDetalhe, "ABCDEF", 3)
        LinhaDetalhe = TorreNo.LivroFiscalTexto.MontaLinha(LinhaDetalhe, "xy", 4)
        Assert.Equal("  AxyDEF  ", LinhaDetalhe)
        Assert.Equal("  AxyDEF 0123456789", TorreNo.LivroFiscalTexto.MontaLinha(LinhaDetalhe, "0123456789", 10))
    End Sub

End Class
