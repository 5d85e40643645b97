Public Class FederalReinfTests

    Private Shared ReadOnly n As XNamespace = XNamespace.Get("http://www.reinf.esocial.gov.br/schemas/evtPgtosDivs/v1_03_02")
    Private Const ID As String = "1123456780000002024011510300000001"

    Public Sub New()
        ' The program runs in the Brazilian locale: the screens' amounts are typed as "1.500,00".
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

    ''' <summary>The fields of a payment to a resident person, as R2070's "Gerar" (btnSalvar_Click) sets them.</summary>
    Private Shared Function PagamentoPF() As TORROREXFuncoes.R2070Funcoes
        Return New TORROREXFuncoes.R2070Funcoes With {
            .CaixaEntrada = "12345678000195", .ID = ID, .indRetif = "1", .perApur = "2024-01",
            .tpAmb = "3", .procEmi = "1", .verProc = "1", .tpInsc = "1", .nrInsc = "12345678000195",
            .codPgto = "0561", .tpInscBenef = "2", .nrInscBenef = "123.456.789-09", .nmRazaoBenef = "FULANO DE TAL",
            .tpInscEstab = "1", .nrInscEstab = "12.345.678/0001-95",
            .dtPgtoPF = "15/01/2024", .indSuspExigPF = "N", .indDecTerceiroPF = "N",
            .vlrRendTributavelPF = "1.500,00", .vlrIRFPF = "112,50",
            .indTpDeducaoPF = "1", .vlrDeducaoPF = "200,00",
            .nrProcRRA = "", .nrProcJudDJ = ""}
    End Function

    <Fact>
    Public Sub GeraR2070XML_PessoaFisicaResidente_LevaPgtoPFComDeducao()
        Dim R As TORROREXFuncoes.R2070Funcoes = PagamentoPF()
        Assert.True(R.ValidaConteudo, R.MensagemErro)
        R.GeraR2070XML()

        Dim Evento As XElement = XDocument.Parse(R.XMLEvt).Root.Element(n + "evtPgtosDivs")
        Assert.Equal("ID" & ID, CStr(Evento.Attribute("id")))
        Assert.Equal("2024-01", Evento.Element(n + "ideEvento").Element(n + "perApur").Value)
        Assert.Equal("12345678", Evento.Element(n + "ideContri").Element(n + "nrInsc").Value)
        Dim Benef As XElement = Evento.Element(n + "ideBenef")
        Assert.Equal("12345678909", Benef.Element(n + "nrInscBenef").Value)
        Assert.Null(Benef.Element(n + "infoResidExt"))
        Dim PF As XElement = Benef.Element(n + "ideEstab").Element(n + "pgtoResidBR").Element(n + "pgtoPF")
        Assert.Equal("2024-01-15", PF.Element(n + "dtPgto").Value)
        Assert.Equal("1500,00", PF.Element(n + "vlrRendTributavel").Value)
        Assert.Equal("112,50", PF.Element(n + "vlrIRRF").Value)
        Assert.Equal("200,00", PF.Element(n + "detDeducao").Element(n + "vlrDeducao").Value)
        Assert.Null(PF.Element(n + "infoRRA"))
        Assert.Null(PF.Element(n + "infoProcJud"))
    End Sub

    <Fact>
    Public Sub GeraR2070XML_ResidenteNoExterior_LevaEnderecoEPgtoResidExtSemInscricao()
        Dim R As TORROREXFuncoes.R2070Funcoes = PagamentoPF()
        R.PaisResid = "249"
        R.dscLograd = "MAIN STREET"
        R.cidade = "NEW YORK"
        R.indNIF = "1"
        R.nifBenef = "987654"
        R.dtPagtoExt = "20/01/2024"
        R.tpRendimentoExt = "500"
        R.formaTributacaoExt = "30"
        R.vlrPgtoExt = "1000"
        R.vlrRetExt = "150"
        Assert.True(R.ValidaConteudo, R.MensagemErro)
        R.GeraR2070XML()

        Dim Benef As XElement = XDocument.Parse(R.XMLEvt).Descendants(n + "ideBenef").Single
        Assert.Null(Benef.Element(n + "tpInscBenef"))
        Assert.Equal("249", Benef.Element(n + "infoResidExt").Element(n + "infoEnder").Element(n + "paisResid").Value)
        Assert.Equal("987654", Benef.Descendants(n + "nifBenef").Single.Value)
        Dim Ext As XElement = Benef.Element(n + "ideEstab").Element(n + "pgtoResidExt")
        Assert.Equal("2024-01-20", Ext.Element(n + "dtPagto").Value)
        Assert.Equal("1000,00", Ext.Element(n + "vlrPgto").Value)
        Assert.Null(Benef.Descendants(n + "pgtoResidBR").FirstOrDefault)
    End Sub

    <Fact>
    Public Sub GeraR2070XML_PessoaJuridicaComProcesso_LevaDespesasAdvogadoEOrigemDosRecursos()
        Dim R As TORROREXFuncoes.R2070Funcoes = PagamentoPF()
        R.tpInscBenef = "1"
        R.nrInscBenef = "11.222.333/0001-81"
        R.dtPagtoPJ = "10/01/2024"
        R.vlrRendTributavelPJ = "10.000,00"
        R.vlrRetPJ = "150,00"
        R.nrProcJudPJ = "00012345620244010000"
        R.indOrigemRecursosPJ = "2"
        R.cnpjOrigemRecursosPJ = "11.444.777/0001-61"
        R.vlrDespCustasPJ = "50"
        R.vlrDespAdvogadosPJ = "300"
        R.tpInscAdvogadoPJ = "2"
        R.nrInscAdvogadoPJ = "111.444.777-35"
        R.vlrAdvogadoPJ = "300"
        Assert.True(R.ValidaConteudo, R.MensagemErro)
        R.GeraR2070XML()

        Dim PJ As XElement = XDocument.Parse(R.XMLEvt).Descendants(n + "pgtoPJ").Single
        Assert.Equal("10000,00", PJ.Element(n + "vlrRendTributavel").Value)
        Dim Proc As XElement = PJ.Element(n + "infoProcJud")
        Assert.Equal("11444777000161", Proc.Element(n + "origemRecursos").Element(n + "cnpjOrigemRecursos").Value)
        Assert.Equal("50,00", Proc.Element(n + "despProcJud").Element(n + "vlrDespCustas").Value)
        Assert.Equal("11144477735", Proc.Descendants(n + "nrInscAdvogado").Single.Value)
        Assert.Null(XDocument.Parse(R.XMLEvt).Descendants(n + "pgtoPF").FirstOrDefault)
    End Sub

    <Fact>
    Public Sub ValidaConteudo_RecusaCPFInvalidoEResidenteNoExteriorSemLogradouro()
        Dim R As TORROREXFuncoes.R2070Funcoes = PagamentoPF()
        R.nrInscBenef = "123.456.789-00"
        Assert.False(R.ValidaConteudo)
        Assert.Contains("CPF do beneficiário inválido", R.MensagemErro)

        R = PagamentoPF()
        R.PaisResid = "249"
        R.indNIF = "2"
        Assert.False(R.ValidaConteudo)
        Assert.Contains("Logradouro", R.MensagemErro)

        R = PagamentoPF()
        R.indRetif = "2"
        Assert.False(R.ValidaConteudo)
        Assert.Contains("recibo", R.MensagemErro)
    End Sub

End Class
