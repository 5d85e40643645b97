''' <summary>
''' The lines of the EFD-Contribuições file that ValdaNoGerarTXTFederal writes through the
''' library's ValdaNoGerarTXTFederalRegistros, from rows made here the way the generator gets them
''' (a DataRow of its own query, or the reader of a block's procedure).
''' </summary>
Public Class ValdaNoGerarTXTFederalRegistrosTests

    Private Shared Function Tabela(ByVal ParamArray Colunas() As Object) As DataTable
        ' Colunas: name, value, name, value, ...
        Dim T As New DataTable("Registros")
        Dim Valores As New List(Of Object)
        For i As Integer = 0 To Colunas.Length - 1 Step 2
            Dim Valor As Object = Colunas(i + 1)
            T.Columns.Add(CStr(Colunas(i)), If(Valor Is Nothing OrElse IsDBNull(Valor), GetType(String), Valor.GetType))
            Valores.Add(If(Valor, DBNull.Value))
        Next
        T.Rows.Add(Valores.ToArray)
        Return T
    End Function

    Private Shared Function Leitor(ByVal T As DataTable) As DataTableReader
        Dim R As DataTableReader = T.CreateDataReader
        R.Read()
        Return R
    End Function

    <Xunit.Fact>
    Public Sub R_0000_AberturaDoArquivoSemMovimento_DatasComoDDMMAAAA()
        ' The row that MontaArquivoSemMovimento selects for the 0000 (dates as smalldatetime).
        Dim T As DataTable = Tabela("CaixaEntrada", "12345678000195", "Ano", "2024", "Mes", "03", "COD_VER", "006",
                                    "TIPO_ESCRIT", "0", "IND_SIT_ESP", "", "NUM_REC_ANTERIOR", "",
                                    "DT_INI", New Date(2024, 3, 1), "DT_FIN", New Date(2024, 3, 31),
                                    "NOME", "EMPRESA TESTE LTDA ", "CNPJ", "12345678000195", "UF", "SP", "COD_MUN", "3550308",
                                    "SUFRAMA", DBNull.Value, "IND_NAT_PJ", "00", "IND_ATIV", "1", "CodIncTrib", "1")
        Dim Gerador As New TORROREXFuncoes.ValdaNoGerarTXTFederalRegistros

        Dim Linha As String = "|" & Gerador.R_0000(T.Rows(0), Nothing)

        Xunit.Assert.Equal("|0000|006|0|||01032024|31032024|EMPRESA TESTE LTDA|12345678000195|SP|3550308||00|1|", Linha)
    End Sub

    <Xunit.Fact>
    Public Sub C100_DoLeitorDoBloco_NumerosComVirgulaQualquerQueSejaACultura()
        Dim T As DataTable = Tabela("Registro", "C100", "IND_OPER", "0", "IND_EMIT", "1", "COD_PART", "F001", "COD_MOD", "55",
                                    "COD_SIT", "00", "SER", "1", "NUM_DOC", "123", "CHV_NFE", "35240312345678000195550010000001231000001230",
                                    "DT_DOC", New Date(2024, 3, 5), "DT_E_S", New Date(2024, 3, 6), "VL_DOC", 1234.5D, "IND_PGTO", "1",
                                    "VL_DESC", 0D, "VL_ABAT_NT", 0D, "VL_MERC", 1234.5D, "IND_FRT", "9", "VL_FRT", 0D, "VL_SEG", 0D,
                                    "VL_OUT_DA", 0D, "VL_BC_ICMS", 1234.5D, "VL_ICMS", 222.21D, "VL_BC_ICMS_ST", 0D, "VL_ICMS_ST", 0D,
                                    "VL_IPI", 0D, "VL_PIS", 20.37D, "VL_COFINS", 93.82D, "VL_PIS_ST", 0D, "VL_COFINS_ST", 0D)
        T.Rows(0)("VL_DOC") = Decimal.Parse("1234.50", Globalization.CultureInfo.InvariantCulture)
        Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Dim Gerador As New TORROREXFuncoes.ValdaNoGerarTXTFederalRegistros

            Dim Linha As String = "|" & Gerador.C100(Nothing, Leitor(T))

            Xunit.Assert.Equal("|C100|0|1|F001|55|00|1|123|35240312345678000195550010000001231000001230|05032024|06032024|1234,50|1|0|0|1234,5|9|0|0|0|1234,5|222,21|0|0|0|20,37|93,82|0|0|", Linha)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub

    <Xunit.Fact>
    Public Sub LimparCOD_CTA_EsvaziaAContaDosDocumentosMasNaoDoPlanoDeContas()
        Dim Gerador As New TORROREXFuncoes.ValdaNoGerarTXTFederalRegistros
        Gerador.LimparCOD_CTA = "S"
        Dim F600 As DataTable = Tabela("CST_PIS", "01", "VL_ITEM", 10D, "VL_BC_PIS", 10D, "ALIQ_PIS", 1.65D, "VL_PIS", 0.17D, "COD_CTA", "3.1.01")
        Dim Conta As DataTable = Tabela("DT_ALT", New Date(2020, 1, 1), "COD_NAT_CC", "04", "IND_CTA", "A", "NIVEL", "4",
                                        "COD_CTA", "3.1.01", "NOME_CTA", "VENDAS", "COD_CTA_REF", "", "CNPJ_EST", "")

        Xunit.Assert.Equal("D201|01|10|10|1,65|0,17||", Gerador.D201(F600.Rows(0), Nothing))
        Xunit.Assert.Equal("0500|01012020|04|A|4|3.1.01|VENDAS|||", Gerador.R_0500(Conta.Rows(0), Nothing))
    End Sub

    <Xunit.Theory>
    <Xunit.InlineData("201812", "M210|51|1000|1000|0,65|||6,5|0|0|0|0|6,5|")>
    <Xunit.InlineData("201901", "M210|51|1000|1000|0|0|1000|0,65|||6,5|0|0|0|0|6,5|")>
    Public Sub M210_AjustesDaBaseDeCalculoAPartirDeJaneiroDe2019(ByVal Periodo As String, ByVal Esperado As String)
        Dim T As DataTable = Tabela("COD_CONT", "51", "VL_REC_BRT", 1000D, "VL_BC_CONT", 1000D, "VL_AJUS_ACRES_BC_PIS", 0D,
                                    "VL_AJUS_REDUC_BC_PIS", 0D, "VL_BC_CONT_AJUS", 1000D, "ALIQ_PIS", 0.65D, "QUANT_BC_PIS", "",
                                    "ALIQ_PIS_QUANT", "", "VL_CONT_APUR", 6.5D, "VL_AJUS_ACRES", 0D, "VL_AJUS_REDUC", 0D,
                                    "VL_CONT_DIFER", 0D, "VL_CONT_DIFER_ANT", 0D, "VL_CONT_PER", 6.5D)
        Dim Gerador As New TORROREXFuncoes.ValdaNoGerarTXTFederalRegistros
        Gerador.DT_FIN = Periodo

        Xunit.Assert.Equal(Esperado, Gerador.M210(T.Rows(0), Nothing))
    End Sub

    <Xunit.Theory>
    <Xunit.InlineData("002", "0110|1|1|1|")>
    <Xunit.InlineData("003", "0110|1|1|1||")>
    Public Sub R_0110_IND_REG_CUM_APartirDoLeiaute003(ByVal Versao As String, ByVal Esperado As String)
        Dim T As DataTable = Tabela("COD_INC_TRIB", "1", "IND_APRO_CRED", "1", "COD_TIPO_CONT", "1", "IND_REG_CUM", "")
        Dim Gerador As New TORROREXFuncoes.ValdaNoGerarTXTFederalRegistros
        Gerador.CODVER = Versao

        Xunit.Assert.Equal(Esperado, Gerador.R_0110(Nothing, Leitor(T)))
    End Sub

    <Xunit.Fact>
    Public Sub RegistrosDeNomeComF_GravamOCodigoDoLeiaute()
        ' These lines are counted into 9900 by the four letters after the first "|".
        Dim Gerador As New TORROREXFuncoes.ValdaNoGerarTXTFederalRegistros
        Dim Totais As DataTable = Tabela("Registro", "9900", "REG_BLC", "C190", "QTD_REG_BLC", 3)

        Xunit.Assert.Equal("9900|C190|3|", Gerador.R_9900F(Totais.Rows(0), Nothing))
        Xunit.Assert.StartsWith("C190|", Gerador.C190F(Tabela("COD_MOD", "55", "DT_REF_INI", "", "DT_REF_FIN", "", "COD_ITEM", "X", "COD_NCM", "", "EX_IPI", "", "VL_TOT_ITEM", 1D).Rows(0), Nothing))
        Xunit.Assert.StartsWith("C490|", Gerador.C490F(Tabela("DT_DOC_INI", "", "DT_DOC_FIN", "", "COD_MOD", "2D").Rows(0), Nothing))
        Xunit.Assert.StartsWith("D600|", Gerador.D600F(Nothing, Nothing))
    End Sub

    <Xunit.Fact>
    Public Sub ColunaQueAOrigemNaoTraz_ErroComONomeDaColuna()
        Dim T As DataTable = Tabela("COD_VER", "006", "TIPO_ESCRIT", "0")
        Dim Gerador As New TORROREXFuncoes.ValdaNoGerarTXTFederalRegistros

        Dim Erro As Exception = Xunit.Assert.ThrowsAny(Of Exception)(Function() Gerador.R_0000(T.Rows(0), Nothing))
        Xunit.Assert.Contains("IND_SIT_ESP", Erro.Message)
        Dim ErroLeitor As Exception = Xunit.Assert.ThrowsAny(Of Exception)(Function() Gerador.R_0000(Nothing, Leitor(T)))
        Xunit.Assert.Contains("IND_SIT_ESP", ErroLeitor.Message)
    End Sub

End Class

''' <summary>The federal PVA file's own work that needs no database.</summary>
Public Class ValdaNoGerarTXTFederalTests

    <Xunit.Fact>
    Public Sub DeletaArquivo_ApagaOArquivoDaPastaDoPVAFederal()
        Dim Pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "pvafederal_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Pasta)
        Dim Anterior As String = TORROREXFuncoes.Diversos.PathGeracaoArquivoPVAFederal
        Try
            TORROREXFuncoes.Diversos.PathGeracaoArquivoPVAFederal = Pasta
            IO.File.WriteAllText(IO.Path.Combine(Pasta, "EFDC.txt"), "|0000|")
            Dim Gerador As New ValdaNo.ValdaNoGerarTXTFederal(False)
            Dim Mensagem As String = ""

            Xunit.Assert.True(Gerador.DeletaArquivo("EFDC.txt", Mensagem, False))
            Xunit.Assert.False(IO.File.Exists(IO.Path.Combine(Pasta, "EFDC.txt")))
            Xunit.Assert.Equal("", Mensagem)
        Finally
            TORROREXFuncoes.Diversos.PathGeracaoArquivoPVAFederal = Anterior
            IO.Directory.Delete(Pasta, True)
        End Try
    End Sub

End Class
