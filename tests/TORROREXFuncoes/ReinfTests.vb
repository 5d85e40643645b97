Public Class ReinfTests

    Private Const CaixaEntrada As String = "12345678000195"
    Private Const ID As String = "1123456780000002024011510300000001"

    Private Shared Function Ns(ByVal Schema As String) As XNamespace
        Return XNamespace.Get("http://www.reinf.esocial.gov.br/schemas/" & Schema & "/v2_01_02")
    End Function

    Private Shared Function R1000Preenchido() As TORROREXFuncoes.R1000Funcoes
        ' As frmR1000 sets it before GeraR1000XML.
        Dim R As New TORROREXFuncoes.R1000Funcoes With {
            .CaixaEntrada = CaixaEntrada, .ID = ID, .IND = "I", .PeriodoDe = "01/2024", .PeriodoAte = "",
            .classTrib = "99", .indEscrituracao = "1", .indDesoneracao = "0", .indAcordoIsenMulta = "0", .indSitPJ = "0",
            .nmCtt = "FULANO", .cpfCtt = "12345678909", .foneFixo = "1123456789", .email = "a@b.com", .ideEFR = "S"}
        Return R
    End Function

    <Fact>
    Public Sub GeraR1000XML_Inclusao_SegueOLeiauteDoEvtInfoContri()
        Dim R As TORROREXFuncoes.R1000Funcoes = R1000Preenchido()
        R.GeraR1000XML("", "", "")
        Dim n As XNamespace = Ns("evtInfoContribuinte")
        Dim Evento As XElement = XDocument.Parse(R.XMLEvt).Root.Element(n + "evtInfoContri")

        Assert.Equal("ID" & ID, CStr(Evento.Attribute("id")))
        ' the contributor is the CNPJ root
        Assert.Equal("12345678", Evento.Element(n + "ideContri").Element(n + "nrInsc").Value)
        Dim Inclusao As XElement = Evento.Element(n + "infoContri").Element(n + "inclusao")
        Assert.Equal("2024-01", Inclusao.Element(n + "idePeriodo").Element(n + "iniValid").Value)
        Assert.Null(Inclusao.Element(n + "idePeriodo").Element(n + "fimValid"))
        Assert.Equal("99", Inclusao.Element(n + "infoCadastro").Element(n + "classTrib").Value)
        Assert.Equal("12345678909", Inclusao.Descendants(n + "cpfCtt").Single.Value)
        Assert.Null(Inclusao.Descendants(n + "foneCel").FirstOrDefault)
    End Sub

    <Fact>
    Public Sub GeraR1000XML_AlteracaoEExclusao_LevamNovaValidadeOuSoOPeriodo()
        Dim n As XNamespace = Ns("evtInfoContribuinte")
        Dim R As TORROREXFuncoes.R1000Funcoes = R1000Preenchido()
        R.IND = "A"
        R.PeriodoDeNovaValidade = "03/2024"
        R.GeraR1000XML("", "", "")
        Dim Alteracao As XElement = XDocument.Parse(R.XMLEvt).Descendants(n + "alteracao").Single
        Assert.Equal("2024-03", Alteracao.Element(n + "novaValidade").Element(n + "iniValid").Value)

        R.IND = "E"
        R.GeraR1000XML("", "", "")
        Dim Exclusao As XElement = XDocument.Parse(R.XMLEvt).Descendants(n + "exclusao").Single
        Assert.Equal({"idePeriodo"}, Exclusao.Elements.Select(Function(e) e.Name.LocalName).ToArray)
    End Sub

    <Fact>
    Public Sub ValidaConteudo_RecusaCPFComDigitoErradoECNPJDoEFRInvalido()
        Dim R As TORROREXFuncoes.R1000Funcoes = R1000Preenchido()
        Assert.True(R.ValidaConteudo, R.MensagemErro)

        R.cpfCtt = "12345678900"
        Assert.False(R.ValidaConteudo)
        Assert.Contains("CPF", R.MensagemErro)

        R.cpfCtt = "123.456.789-09"
        R.ideEFR = "N"
        R.cnpjEFR = "12345678000196"
        Assert.False(R.ValidaConteudo)
        Assert.Contains("CNPJ", R.MensagemErro)
        R.cnpjEFR = "12.345.678/0001-95"
        Assert.True(R.ValidaConteudo, R.MensagemErro)
    End Sub

    <Fact>
    Public Sub GeraR1070XML_SoOProcessoJudicialLevaAutoriaEDadosDaVara()
        Dim n As XNamespace = Ns("evtTabProcesso")
        Dim R As New TORROREXFuncoes.R1070Funcoes With {
            .CaixaEntrada = CaixaEntrada, .ID = ID, .IND = "I", .PeriodoDe = "01/2024", .tpAmb = "2", .procEmi = "1", .verProc = "1.0",
            .tpProc = "2", .nrProc = "00012345620244036100", .indAutoria = "1", .indSusp = "01", .dtDecisao = "10/01/2024",
            .indDeposito = "N", .ufVara = "sp", .codMunic = "3550308", .idVara = "12"}
        Assert.True(R.ValidaConteudo, R.MensagemErro)
        R.GeraR1070XML("", "", "")
        Dim ide As XElement = XDocument.Parse(R.XMLEvt).Descendants(n + "ideProcesso").Single
        Assert.Equal("2", XDocument.Parse(R.XMLEvt).Descendants(n + "tpAmb").Single.Value)
        Assert.Equal("2024-01-10", ide.Element(n + "infoSusp").Element(n + "dtDecisao").Value)
        Assert.Equal("SP", ide.Element(n + "dadosProcJud").Element(n + "ufVara").Value)
        Assert.NotNull(ide.Element(n + "indAutoria"))

        R.tpProc = "1"
        R.GeraR1070XML("", "", "")
        ide = XDocument.Parse(R.XMLEvt).Descendants(n + "ideProcesso").Single
        Assert.Null(ide.Element(n + "dadosProcJud"))
        Assert.Null(ide.Element(n + "indAutoria"))
    End Sub

    <Fact>
    Public Sub GeraR2099XML_FechaOPeriodoComOsIndicadoresDosEventos()
        Dim n As XNamespace = Ns("evtFechamento")
        Dim R As New TORROREXFuncoes.R2099Funcoes With {
            .CaixaEntrada = CaixaEntrada, .ID = ID, .perApur = "2024-01", .tpInsc = "1", .nrInsc = CaixaEntrada,
            .nmResp = "FULANO", .cpfResp = "12345678909", .telefone = "1123456789", .email = "a@b.com",
            .evtServTm = "S", .evtServPr = "N", .evtAssDespRec = "N", .evtAssDespRep = "N", .evtComProd = "N", .evtCPRB = "N", .evtAquis = "S", .evtPgtos = "N"}
        Assert.True(R.ValidaConteudo, R.MensagemErro)
        R.GeraR2099XML("", "", "")
        Dim Evento As XElement = XDocument.Parse(R.XMLEvt).Root.Element(n + "evtFechaEvPer")
        Assert.Equal("2024-01", Evento.Element(n + "ideEvento").Element(n + "perApur").Value)
        Assert.Equal({"evtServTm", "evtServPr", "evtAssDespRec", "evtAssDespRep", "evtComProd", "evtCPRB", "evtAquis"},
                     Evento.Element(n + "infoFech").Elements.Select(Function(e) e.Name.LocalName).ToArray)
        Assert.Equal("S", Evento.Element(n + "infoFech").Element(n + "evtAquis").Value)

        R.evtCPRB = ""
        Assert.False(R.ValidaConteudo)
    End Sub

    <Fact>
    Public Sub GeraR4099XML_LevaOIndicativoDeFechamentoOuReabertura()
        Dim n As XNamespace = Ns("evt4099FechamentoDirf")
        Dim R As New TORROREXFuncoes.R4099Funcoes With {
            .CaixaEntrada = CaixaEntrada, .ID = ID, .perApur = "2024-01", .tpInsc = "1", .nrInsc = CaixaEntrada,
            .nmResp = "FULANO", .cpfResp = "12345678909", .fechRet = "1"}
        Assert.True(R.ValidaConteudo, R.MensagemErro)
        R.GeraR4099XML("", "", "")
        Assert.Equal("1", XDocument.Parse(R.XMLEvt).Descendants(n + "fechRet").Single.Value)
        R.fechRet = "2"
        Assert.False(R.ValidaConteudo)
    End Sub

    <Fact>
    Public Sub GeraR9000XML_IndicaOEventoEORecibo_EGravaOArquivo()
        Dim n As XNamespace = Ns("evtExclusao")
        Dim Pasta As String = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString)
        Try
            Dim R As New TORROREXFuncoes.R9000Funcoes With {
                .CaixaEntrada = CaixaEntrada, .ID = ID, .perApur = "2024-01", .tpInsc = "1", .nrInsc = CaixaEntrada,
                .tpEvento = "R-2010", .nrRecEvt = "1234-56-7890-1234-5678"}
            R.GeraR9000XML(Pasta, "", "")
            Dim info As XElement = XDocument.Parse(R.XMLEvt).Descendants(n + "infoExclusao").Single
            Assert.Equal("R-2010", info.Element(n + "tpEvento").Value)
            Assert.Equal("1234-56-7890-1234-5678", info.Element(n + "nrRecEvt").Value)
            Assert.Equal(R.XMLEvt, IO.File.ReadAllText(IO.Path.Combine(Pasta, "REINF", "R9000-" & ID & ".xml")))
        Finally
            If IO.Directory.Exists(Pasta) Then IO.Directory.Delete(Pasta, True)
        End Try
    End Sub

    <Fact>
    Public Sub GeraR1050XML_ExclusaoNaoLevaOTipoDaEntidade()
        Dim n As XNamespace = Ns("evt1050TabLig")
        Dim R As New TORROREXFuncoes.R1050Funcoes With {
            .CaixaEntrada = CaixaEntrada, .ID = ID, .IND = "I", .iniValid = "01/2024", .tpEntLig = "4", .cnpjLig = "11.222.333/0001-81"}
        Assert.True(R.ValidaConteudo, R.MensagemErro)
        R.GeraR1050XML("", "", "")
        Assert.Equal("11222333000181", XDocument.Parse(R.XMLEvt).Descendants(n + "cnpjLig").Single.Value)
        Assert.Equal("4", XDocument.Parse(R.XMLEvt).Descendants(n + "tpEntLig").Single.Value)
        R.IND = "E"
        R.GeraR1050XML("", "", "")
        Assert.Empty(XDocument.Parse(R.XMLEvt).Descendants(n + "tpEntLig"))
    End Sub

    <Fact>
    Public Sub GeraR2055XML_LevaOProdutorEOsValoresComVirgulaDecimal()
        Dim n As XNamespace = Ns("evt2055AquisicaoProdRural")
        ' As frmDivergeciasProdutorRuralNovo sets it (values formatted "#0.00").
        Dim R As New TORROREXFuncoes.R2055Funcoes With {
            .CaixaEntrada = CaixaEntrada, .ID = ID, .tpInsc = "1", .nrInsc = CaixaEntrada, .perApur = "2024-03", .indRetif = "1",
            .tpInscAdq = "1", .nrInscAdq = CaixaEntrada, .tpInscProd = "2", .nrInscProd = "12345678909", .detAquis = "1",
            .vlrBruto = Format(1234.5, "#0.00"), .vlrCPDescPR = Format(14.81, "#0.00"), .vlrRatDescPR = Format(1.23, "#0.00"), .vlrSenarDesc = Format(2.47, "#0.00")}
        R.GeraR2055XML("", "", "")
        Dim ide As XElement = XDocument.Parse(R.XMLEvt).Descendants(n + "ideEvento").Single
        Assert.Equal({"indRetif", "perApur", "tpAmb", "procEmi", "verProc"}, ide.Elements.Select(Function(e) e.Name.LocalName).ToArray)
        Dim Produtor As XElement = XDocument.Parse(R.XMLEvt).Descendants(n + "ideProdutor").Single
        Assert.Equal("12345678909", Produtor.Element(n + "nrInscProd").Value)
        Dim det As XElement = Produtor.Element(n + "detAquis")
        Assert.Equal("1", det.Element(n + "indAquis").Value)
        Assert.Equal("1234,50", det.Element(n + "vlrBruto").Value)
        Assert.Equal("2,47", det.Element(n + "vlrSenarDesc").Value)
    End Sub

    <Fact>
    Public Sub GeraR2060XML_PoeAjustesEProcessosSobACadaAtividade()
        Dim n As XNamespace = Ns("evtInfoCPRB")
        Dim R As New TORROREXFuncoes.R2060Funcoes With {
            .CaixaEntrada = CaixaEntrada, .ID = ID, .tpInsc = "1", .nrInsc = CaixaEntrada, .perApur = "2024-03", .indRetif = "2", .nrRecibo = "1-23-4567",
            .tpInscEstab = "1", .nrInscEstab = CaixaEntrada, .vlrRecBrutaTotal = Format(1000, "#0.00"), .vlrCPApurTotal = Format(45, "#0.00")}
        ' The tables BuscaRegistroIDR2060 loads.
        Dim Itens As New DataTable("Itens")
        For Each c As String In {"codAtivEcon", "vlrRecBrutaAtiv", "vlrExcRecBruta", "vlrAdicRecBruta", "vlrBcCPRB", "vlrCPRBapur"}
            Itens.Columns.Add(c)
        Next
        Itens.Rows.Add("11111111", "600.00", "0.00", "0.00", "600.00", "27.00")
        Itens.Rows.Add("22222222", "400.00", "0.00", "0.00", "400.00", "18.00")
        Dim Processos As New DataTable("Processos")
        For Each c As String In {"codAtivEcon", "tpProc", "nrProc", "codSusp", "vlrCPRBSusp"}
            Processos.Columns.Add(c)
        Next
        Processos.Rows.Add("22222222", "2", "00012345620244036100", "", "18.00")
        Processos.Rows.Add("", "1", "999", "", "1.00")
        Dim Ajustes As New DataTable("Ajustes")
        For Each c As String In {"codAtivEcon", "tpAjuste", "codAjuste", "vlrAjuste", "descAjuste", "dtAjuste"}
            Ajustes.Columns.Add(c)
        Next
        Ajustes.Rows.Add("11111111", "0", "10", "5.00", "AJUSTE", "03/2024")
        R.DataSetItens.Tables.AddRange({Itens, Processos, Ajustes})

        R.GeraR2060XML("", "", "")

        Dim Doc As XDocument = XDocument.Parse(R.XMLEvt)
        Assert.Equal("1-23-4567", Doc.Descendants(n + "nrRecibo").Single.Value)
        Dim Tipos As XElement() = Doc.Descendants(n + "tipoCod").ToArray
        Assert.Equal(2, Tipos.Length)
        ' the adjustment of the first activity; the process without activity also goes under the first
        Assert.Equal("2024-03", Tipos(0).Element(n + "tipoAjuste").Element(n + "dtAjuste").Value)
        Assert.Equal({"999"}, Tipos(0).Elements(n + "infoProc").Select(Function(p) p.Element(n + "nrProc").Value).ToArray)
        Assert.Equal({"00012345620244036100"}, Tipos(1).Elements(n + "infoProc").Select(Function(p) p.Element(n + "nrProc").Value).ToArray)
        Assert.Empty(Tipos(1).Elements(n + "tipoAjuste"))
        Assert.Equal("1000,00", Doc.Descendants(n + "vlrRecBrutaTotal").Single.Value)
    End Sub

End Class
