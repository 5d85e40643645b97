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

    <Fact>
    Public Sub RegistroDeEntradas_ObservacaoLongaSomaOIPIUmaVez()
        ' A note over 65 characters takes four lines; the IPI of the item goes into the IPI total once.
        Dim Tab As New System.Data.DataTable
        For Each Coluna In {"DT_DOC", "DT_E_S", "NUM_DOC", "COD_MOD", "SER", "COD_PART", "UF", "CFOP", "ValorContabil", "CodigoDeValoresFiscais", "ValorBase", "Aliquota", "ValorImposto", "ValorIPI", "ValorST", "ValorDesconto", "VL_ICMS_ST_FCP", "CHV_NFE_REF", "COD_PART_Nome", "COD_PART_IE"}
            Tab.Columns.Add(Coluna)
        Next
        Tab.Rows.Add("05/03/2024", "06/03/2024", "4711", "55", "1", "F1", "SP", "1202", "1234567890123", "1", "1234567890123", "18", "0", "1234567890123", "1234567890123", "1234567890123", "0", "", "FORNECEDOR", "123")
        Dim Membros As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Using Livro As New TorreNo.LivrosFiscaisBase
                GetType(TorreNo.LivrosFiscaisBase).GetField("Tabela", Membros).SetValue(Livro, New TorreNo.Relatorio.Livro_E_SDataTable)
                GetType(TorreNo.LivrosFiscaisBase).GetMethod("RegistroDeEntradas_AdicionaLinha", Membros).Invoke(Livro, New Object() {CDate("05/03/2024"), Tab.Select(), New System.Data.DataRow() {}})

                Assert.Equal(1234567890123.0, TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(GetType(TorreNo.LivrosFiscaisBase).GetField("COL06", Membros).GetValue(Livro)))
            End Using
        End Using
    End Sub

End Class
