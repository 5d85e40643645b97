''' <summary>
''' The validation and fiscal rules of TORROREXMonitorFuncoes: check digits of CNPJ/CPF, IE and
''' EAN, the UF table, the tax situation tables and the SQL pieces the screens append.
''' </summary>
Public Class TORROREXMonitorFuncoesValidacaoTests

    <Theory>
    <InlineData("11.222.333/0001-81")>
    <InlineData("52998224725")>
    Public Sub ValidaCNPJ_CPF_AceitaCNPJECPFComDigitosCertosComOuSemMascara(ByVal Numero As String)
        Assert.True(TORROREXMonitorFuncoes.ValidaCNPJ_CPF(Numero))
    End Sub

    <Theory>
    <InlineData("11222333000182")>
    <InlineData("52998224726")>
    <InlineData("11111111111")>
    <InlineData("00000000000000")>
    <InlineData("1122233300018")>
    <InlineData("")>
    <InlineData("ISENTO")>
    Public Sub ValidaCNPJ_CPF_RecusaDigitoErradoDigitosIguaisEComprimentoErrado(ByVal Numero As String)
        Assert.False(TORROREXMonitorFuncoes.ValidaCNPJ_CPF(Numero))
    End Sub

    ' One IE of each state rule, with its mask as the forms accept it.
    <Theory>
    <InlineData("01.004.823/001-12", "AC")>
    <InlineData("240000048", "AL")>
    <InlineData("030123459", "AP")>
    <InlineData("04.145.871-0", "AM")>
    <InlineData("123456-63", "BA")>
    <InlineData("1000003-06", "BA")>
    <InlineData("06000001-5", "CE")>
    <InlineData("07300001001-09", "DF")>
    <InlineData("10.987.654-7", "GO")>
    <InlineData("12000038-5", "MA")>
    <InlineData("0013000001-9", "MT")>
    <InlineData("062.307.904/0081", "MG")>
    <InlineData("15-999999-5", "PA")>
    <InlineData("123.45678-50", "PR")>
    <InlineData("0321418-40", "PE")>
    <InlineData("18.1.001.0000004-9", "PE")>
    <InlineData("19.301.656-7", "PI")>
    <InlineData("99.999.99-3", "RJ")>
    <InlineData("20.040.040-1", "RN")>
    <InlineData("20.0.040.040-0", "RN")>
    <InlineData("224/3658792", "RS")>
    <InlineData("101.62521-3", "RO")>
    <InlineData("0000000062521-3", "RO")>
    <InlineData("24006628-1", "RR")>
    <InlineData("251.040.852", "SC")>
    <InlineData("110.042.490.114", "SP")>
    <InlineData("P-01100424.3/002", "SP")>
    <InlineData("29010227836", "TO")>
    <InlineData("isento", "RJ")>
    Public Sub ValidaIE_AceitaInscricaoComDigitoCertoPelaRegraDaUF(ByVal IE As String, ByVal UF As String)
        Assert.True(TORROREXMonitorFuncoes.ValidaIE(IE, UF))
    End Sub

    <Theory>
    <InlineData("110.042.490.115", "SP")>
    <InlineData("110.042.491.114", "SP")>
    <InlineData("062.307.904/0082", "MG")>
    <InlineData("99.999.99-4", "RJ")>
    <InlineData("123456-64", "BA")>
    <InlineData("99.999.99-3", "SP")>
    <InlineData("110.042.490.114", "XX")>
    <InlineData("", "SP")>
    Public Sub ValidaIE_RecusaDigitoErradoOutraUFUFDesconhecidaEVazio(ByVal IE As String, ByVal UF As String)
        Assert.False(TORROREXMonitorFuncoes.ValidaIE(IE, UF))
    End Sub

    <Fact>
    Public Sub CodigoUFCodigo_TraduzSiglaEmCodigoECodigoEmSigla()
        Assert.Equal("35", TORROREXMonitorFuncoes.CodigoUFCodigo("SP"))
        Assert.Equal("33", TORROREXMonitorFuncoes.CodigoUFCodigo(" rj "))
        Assert.Equal("MG", TORROREXMonitorFuncoes.CodigoUFCodigo("31"))
        Assert.Equal("", TORROREXMonitorFuncoes.CodigoUFCodigo("XX"))
        Assert.Equal("", TORROREXMonitorFuncoes.CodigoUFCodigo("99"))
    End Sub

    <Fact>
    Public Sub ValidaUF_AceitaSoSiglasDasVinteESeteUFs()
        Assert.True(TORROREXMonitorFuncoes.ValidaUF("DF"))
        Assert.True(TORROREXMonitorFuncoes.ValidaUF("to"))
        Assert.False(TORROREXMonitorFuncoes.ValidaUF("35"))
        Assert.False(TORROREXMonitorFuncoes.ValidaUF("EX"))
        Assert.False(TORROREXMonitorFuncoes.ValidaUF(""))
    End Sub

    <Theory>
    <InlineData("ICMS", "60", True)>
    <InlineData("ICMS", "260", True)>
    <InlineData("ICMS", "960", False)>
    <InlineData("ICMS", "35", False)>
    <InlineData("ICMS", "105", False)>
    <InlineData("CSOSN", "102", True)>
    <InlineData("CSOSN", "0500", True)>
    <InlineData("CSOSN", "104", False)>
    <InlineData("IPI", "50", True)>
    <InlineData("IPI", "06", False)>
    <InlineData("PIS", "73", True)>
    <InlineData("PIS", "10", False)>
    <InlineData("ICMS", "", False)>
    <InlineData("XYZ", "00", False)>
    Public Sub ValidaSituacaoTributaria_ConfereOCodigoNaTabelaDoTipo(ByVal Tipo As String, ByVal Codigo As String, ByVal Esperado As Boolean)
        Assert.Equal(Esperado, TORROREXMonitorFuncoes.ValidaSituacaoTributaria(Tipo, Codigo))
    End Sub

    <Theory>
    <InlineData("fiscal@empresa.com.br", True)>
    <InlineData("fiscal@empresa", False)>
    <InlineData("fiscal@-empresa.com", False)>
    <InlineData("fiscal@empresa.c0m", False)>
    <InlineData("fiscalempresa.com", False)>
    <InlineData("fiscal@", False)>
    Public Sub ValidaDominioEmail_ExigeEnderecoEDominioBemFormados(ByVal Email As String, ByVal Esperado As Boolean)
        Assert.Equal(Esperado, TORROREXMonitorFuncoes.ValidaDominioEmail(Email))
    End Sub

    <Theory>
    <InlineData("17891000315504", "4")>
    <InlineData("12345", "")>
    <InlineData("78910003155A7", "")>
    Public Sub CalculaDigitoEAN_DaODigitoEsperadoParaOsComprimentosGTIN(ByVal Codigo As String, ByVal Digito As String)
        Assert.Equal(Digito, TORROREXMonitorFuncoes.CalculaDigitoEAN(Codigo))
    End Sub

    <Fact>
    Public Sub FalsoEAN_ModoVConfereARegraEModoSDevolveAMesmaRegraEmSQL()
        Dim Nada As String = ""
        Assert.True(TORROREXMonitorFuncoes.FalsoEAN("7890000123457", "V", Nada))
        Assert.True(TORROREXMonitorFuncoes.FalsoEAN("2000123456781", "V", Nada))
        Assert.True(TORROREXMonitorFuncoes.FalsoEAN("0001234567", "V", Nada))
        Assert.False(TORROREXMonitorFuncoes.FalsoEAN("7891000315507", "V", Nada))
        Assert.Equal("", Nada)

        Dim Condicao As String = ""
        Assert.True(TORROREXMonitorFuncoes.FalsoEAN("", "S", Condicao))
        Assert.Contains("'7890000'", Condicao)
        ' The caller renames the column with Replace("EAN", "CB"): nothing else may read EAN.
        Assert.DoesNotContain("EAN", Condicao.Replace("EAN)", ""))
    End Sub

    <Fact>
    Public Sub AjustaAtividade_FiltraAAtividadeNoAliasDadoComUmPorPadrao()
        Assert.Equal(" and p.IndAtivProd = '0'", TORROREXMonitorFuncoes.AjustaAtividade("0", "p"))
        Assert.Equal(" and s.IndAtivProd = '1'", TORROREXMonitorFuncoes.AjustaAtividade("", "s"))
        Assert.Equal(" and IndAtivProd = '2'", TORROREXMonitorFuncoes.AjustaAtividade("2", ""))
        Assert.Equal(" and f.IndAtivProd = 'x''y'", TORROREXMonitorFuncoes.AjustaAtividade("x'y", "f"))
    End Sub

    <Fact>
    Public Sub RemoveCodigosNaoAplicaveis_MantemSoOsCodigosDosCaracteres3E4()
        Dim Combo As New ComboBox
        Combo.Items.AddRange(New Object() {"SP000207 - Outros débitos", "SP010301 - Estorno", "SP020720 - Crédito", "SP100207 - ST"})
        TORROREXMonitorFuncoes.RemoveCodigosNaoAplicaveis(Combo, "0", "0|2")
        Assert.Equal(New String() {"SP000207 - Outros débitos", "SP020720 - Crédito"}, Combo.Items.Cast(Of String).ToArray)

        TORROREXMonitorFuncoes.RemoveCodigosNaoAplicaveis(Combo, "", "")
        Assert.Equal(2, Combo.Items.Count)
    End Sub

    <Fact>
    Public Sub RemoveCodigosNaoAplicaveis_FiltraComboLigadoAComboItem()
        Dim Lista As New ComboItem
        Lista.add("SP000207 - Outros débitos", "SP000207")
        Lista.add("SP010301 - Estorno", "SP010301")
        Dim Combo As New ComboBox With {.BindingContext = New BindingContext}
        Lista.Bind(Combo)
        TORROREXMonitorFuncoes.RemoveCodigosNaoAplicaveis(Combo, "0", "1")
        Assert.Equal(1, Combo.Items.Count)
        Assert.Equal("SP010301", DirectCast(Combo.Items(0), ComboItem.ItemTextValue).getValue)
    End Sub

End Class
