Public Class ReinfR2010R4010Tests

    Private Const ID As String = "1123456780000002024031510300000001"

    Private Shared Function Ns(ByVal Schema As String) As XNamespace
        Return XNamespace.Get("http://www.reinf.esocial.gov.br/schemas/" & Schema & "/v2_01_02")
    End Function

    ''' <summary>A DataSet whose Tables(0) has the columns and rows given (as the lookups return them).</summary>
    Private Shared Function Tabela(ByVal Colunas() As String, ParamArray Linhas()() As Object) As DataSet
        Dim t As New DataTable
        For Each c As String In Colunas
            t.Columns.Add(c)
        Next
        For Each l As Object() In Linhas
            t.Rows.Add(l)
        Next
        Dim d As New DataSet
        d.Tables.Add(t)
        Return d
    End Function

    Private Shared Function R4010Preenchido() As TORROREXFuncoes.R4010Funcoes
        ' As R4010 sets it before saving and as BuscaRegistroIDR4010 loads the groups.
        Dim R As New TORROREXFuncoes.R4010Funcoes With {
            .CaixaEntrada = "12345678000195", .ID = ID, .indRetif = "1", .perApur = "01/3/2024", .tpInsc = "1", .nrInsc = "12345678000195",
            .tpInscEstab = "1", .nrInscEstab = "12.345.678/0001-95", .cpfBenef = "123.456.789-09", .nmBenef = "FULANO"}
        R.DataSetIdePgto = Tabela({"Sequencial", "natRend", "observ"}, {"1", "10001", ""}, {"2", "12001", "DIVIDENDOS"})
        R.DataSetInfoPgto = Tabela({"Sequencial", "Sequencial_idePgto", "dtFG", "compFP", "vlrRendBruto", "vlrRendTrib", "vlrIR"},
                                   {"1", "1", "15/03/2024", "03/2024", "1.500,00", "1500", "37,50"},
                                   {"1", "2", "20/03/2024", "", "800", "", ""})
        R.DataSetDetDed = Tabela({"Sequencial", "Sequencial_idePgto", "Sequencial_infoPgto", "indTpDeducao", "vlrDeducao"}, {"1", "1", "1", "1", "100"})
        R.DataSetDetDedBenefPen = Tabela({"Sequencial", "Sequencial_idePgto", "Sequencial_infoPgto", "Sequencial_detDed", "cpfDep", "vlrDepen"},
                                         {"1", "1", "1", "1", "987.654.321-00", "50"})
        R.DataSetInfoPgtoExt = Tabela({"Sequencial_idePgto", "Sequencial_infoPgto", "indNIF", "nifBenef", "frmTribut", "cidade"}, {"2", "1", "1", "X1", "10", "ASSUNCION"})
        Return R
    End Function

    <Xunit.Fact>
    Public Sub GeraR4010XML_MontaOEvtRetPFComOsPagamentosESeusDetalhesSobCadaPai()
        Dim R As TORROREXFuncoes.R4010Funcoes = R4010Preenchido()
        R.GeraR4010XML("", "", "")
        Dim n As XNamespace = Ns("evt4010PagtoBeneficiarioPF")
        Dim Evento As XElement = XDocument.Parse(R.XMLEvt).Root.Element(n + "evtRetPF")

        Xunit.Assert.Equal("ID" & ID, CStr(Evento.Attribute("id")))
        ' "01/3/2024" as the screen gives it
        Xunit.Assert.Equal("2024-03", Evento.Element(n + "ideEvento").Element(n + "perApur").Value)
        Xunit.Assert.Equal("12345678", Evento.Element(n + "ideContri").Element(n + "nrInsc").Value)
        Dim Benef As XElement = Evento.Element(n + "ideEstab").Element(n + "ideBenef")
        Xunit.Assert.Equal("12345678909", Benef.Element(n + "cpfBenef").Value)

        Dim Pagamentos As List(Of XElement) = Benef.Elements(n + "idePgto").ToList
        Xunit.Assert.Equal({"10001", "12001"}, Pagamentos.Select(Function(p) p.Element(n + "natRend").Value).ToArray)
        Dim Primeiro As XElement = Pagamentos(0).Element(n + "infoPgto")
        Xunit.Assert.Equal({"dtFG", "compFP", "vlrRendBruto", "vlrRendTrib", "vlrIR", "detDed"}, Primeiro.Elements.Select(Function(e) e.Name.LocalName).ToArray)
        Xunit.Assert.Equal("2024-03-15", Primeiro.Element(n + "dtFG").Value)
        Xunit.Assert.Equal("1500,00", Primeiro.Element(n + "vlrRendBruto").Value)
        Xunit.Assert.Equal("37,50", Primeiro.Element(n + "vlrIR").Value)
        Xunit.Assert.Equal("98765432100", Primeiro.Element(n + "detDed").Element(n + "benefPen").Element(n + "cpfDep").Value)
        ' the foreign-resident data belongs to the second payment only
        Xunit.Assert.Null(Primeiro.Element(n + "infoPgtoExt"))
        Dim Exterior As XElement = Pagamentos(1).Element(n + "infoPgto").Element(n + "infoPgtoExt")
        Xunit.Assert.Equal({"indNIF", "nifBenef", "frmTribut", "endExt"}, Exterior.Elements.Select(Function(e) e.Name.LocalName).ToArray)
        Xunit.Assert.Equal("ASSUNCION", Exterior.Element(n + "endExt").Element(n + "cidade").Value)
    End Sub

    <Xunit.Fact>
    Public Sub ValidaConteudoR4010_RecusaCPFDoBeneficiarioECNPJDoEstabelecimentoInvalidos()
        Dim R As TORROREXFuncoes.R4010Funcoes = R4010Preenchido()
        Xunit.Assert.True(R.ValidaConteudo, R.MensagemErro)
        R.cpfBenef = "123.456.789-00"
        Xunit.Assert.False(R.ValidaConteudo)
        Xunit.Assert.Contains("CPF", R.MensagemErro)
        R.cpfBenef = "12345678909"
        R.nrInscEstab = "12345678000196"
        Xunit.Assert.False(R.ValidaConteudo)
        Xunit.Assert.Contains("CNPJ", R.MensagemErro)
        R.nrInscEstab = "12345678000195"
        R.indRetif = "2"
        Xunit.Assert.False(R.ValidaConteudo)
        Xunit.Assert.Contains("recibo", R.MensagemErro)
    End Sub

    <Xunit.Fact>
    Public Sub GeraR4020XML_LevaRetencoesEProcessosSoQuandoHaValores()
        Dim R As New TORROREXFuncoes.R4020Funcoes With {
            .CaixaEntrada = "12345678000195", .ID = ID, .indRetif = "2", .nrRecibo = "1.2.3", .perApur = "01/12/2024", .tpInscEstab = "1",
            .nrInscEstab = "12345678000195", .cnpjBenef = "11.222.333/0001-81", .isenImun = ""}
        Xunit.Assert.True(R.ValidaConteudo, R.MensagemErro)
        R.DataSetIdePgto = Tabela({"Sequencial", "natRend", "observ"}, {"1", "17040", ""})
        R.DataSetInfoPgto = Tabela({"Sequencial", "Sequencial_idePgto", "dtFG", "vlrBruto"}, {"1", "1", "10/12/2024", "10000"}, {"2", "1", "11/12/2024", "500"})
        R.DataSetRetencoes = Tabela({"Sequencial_idePgto", "Sequencial_infoPgto", "vlrBaseIR", "vlrIR", "vlrBaseCSLL", "vlrCSLL"},
                                    {"1", "1", "10000", "150", "", ""}, {"1", "2", "", "", "", ""})
        R.DataSetInfoProcRet = Tabela({"Sequencial", "Sequencial_idePgto", "Sequencial_infoPgto", "tpProcRet", "nrProcRet", "vlrNIR"}, {"1", "1", "1", "2", "0001234", "20"})
        R.GeraR4020XML("", "", "")

        Dim n As XNamespace = Ns("evt4020PagtoBeneficiarioPJ")
        Dim Evento As XElement = XDocument.Parse(R.XMLEvt).Root.Element(n + "evtRetPJ")
        Xunit.Assert.Equal("1.2.3", Evento.Element(n + "ideEvento").Element(n + "nrRecibo").Value)
        Xunit.Assert.Equal("2024-12", Evento.Element(n + "ideEvento").Element(n + "perApur").Value)
        Dim Benef As XElement = Evento.Element(n + "ideEstab").Element(n + "ideBenef")
        Xunit.Assert.Equal("11222333000181", Benef.Element(n + "cnpjBenef").Value)
        Xunit.Assert.Null(Benef.Element(n + "isenImun"))
        Dim Infos As List(Of XElement) = Benef.Element(n + "idePgto").Elements(n + "infoPgto").ToList
        Xunit.Assert.Equal({"vlrBaseIR", "vlrIR"}, Infos(0).Element(n + "retencoes").Elements.Select(Function(e) e.Name.LocalName).ToArray)
        Xunit.Assert.Equal("150,00", Infos(0).Element(n + "retencoes").Element(n + "vlrIR").Value)
        Xunit.Assert.Equal({"tpProcRet", "nrProcRet", "vlrNIR"}, Infos(0).Element(n + "infoProcRet").Elements.Select(Function(e) e.Name.LocalName).ToArray)
        ' a row of empty retentions sends no retencoes group
        Xunit.Assert.Null(Infos(1).Element(n + "retencoes"))
        Xunit.Assert.Null(Infos(1).Element(n + "infoProcRet"))

        R.cnpjBenef = "11222333000182"
        Xunit.Assert.False(R.ValidaConteudo)
    End Sub

    Private Shared Function Notas() As DataTable
        Dim t As DataTable = Tabela({"serie", "numDocto", "dtEmissaoNF", "tpServico", "vlrBruto", "vlrBaseRet", "vlrRetencao", "vlrAdicional"},
                                    {"1", "100", "05/03/2024", "100000003", "1.000,00", "600", "66", ""},
                                    {"1", "100", "05/03/2024", "100000005", "1.000,00", "400", "44", "10"},
                                    {"", "200", "06/03/2024", "100000003", "1.500", "500", "55", ""}).Tables(0)
        t.DataSet.Tables.Remove(t)
        Return t
    End Function

    Private Shared Function Cabecalho(ByVal Colunas() As String, ByVal Valores() As Object) As DataRow
        Return Tabela(Colunas, Valores).Tables(0).Rows(0)
    End Function

    <Xunit.Fact>
    Public Sub GeraXMLEvento_R2010_UmaNfsPorNotaComUmInfoTpServPorTipoETotaisSomados()
        Dim R As New TORROREXFuncoes.R2010Funcoes With {.CaixaEntrada = "12345678000195", .ID = ID, .TipoServico = "T", .cnpjPrestador = "11.222.333/0001-81"}
        R.Registro = Cabecalho({"indRetif", "perApur", "tpInsc", "nrInsc", "tpInscEstab", "nrInscEstab", "indObra", "indCPRB"},
                               {"1", "01/3/2024", "1", "12345678000195", "1", "12345678000195", "0", "0"})
        R.Notas = Notas()
        R.GeraXMLEvento()

        Dim n As XNamespace = Ns("evtTomadorServicos")
        Dim Prest As XElement = XDocument.Parse(R.XMLEvt).Root.Element(n + "evtServTom").Element(n + "infoServTom").Element(n + "ideEstabObra").Element(n + "idePrestServ")
        Xunit.Assert.Equal("11222333000181", Prest.Element(n + "cnpjPrestador").Value)
        ' the gross value of a note counts once, whatever its service types; "1.500" is typed as on the screen
        Xunit.Assert.Equal("2500,00", Prest.Element(n + "vlrTotalBruto").Value)
        Xunit.Assert.Equal("165,00", Prest.Element(n + "vlrTotalRetPrinc").Value)
        Xunit.Assert.Equal("10,00", Prest.Element(n + "vlrTotalRetAdic").Value)
        Xunit.Assert.Null(Prest.Element(n + "vlrTotalNRetPrinc"))
        Dim Nfs As List(Of XElement) = Prest.Elements(n + "nfs").ToList
        Xunit.Assert.Equal(2, Nfs.Count)
        Xunit.Assert.Equal(2, Nfs(0).Elements(n + "infoTpServ").Count)
        Xunit.Assert.Equal("2024-03-05", Nfs(0).Element(n + "dtEmissaoNF").Value)
        ' a note without series goes as series "0"
        Xunit.Assert.Equal("0", Nfs(1).Element(n + "serie").Value)
    End Sub

    <Xunit.Fact>
    Public Sub GeraXMLEvento_R2020_IdentificaOTomadorSobOEstabelecimentoPrestador()
        Dim R As New TORROREXFuncoes.R2010Funcoes With {.CaixaEntrada = "12345678000195", .ID = ID, .TipoServico = "P"}
        R.Registro = Cabecalho({"indRetif", "perApur", "tpInscEstab", "nrInscEstab", "tpInscTomador", "nrInscTomador"},
                               {"1", "01/3/2024", "1", "12345678000195", "1", "11.222.333/0001-81"})
        R.Notas = Notas()
        R.GeraXMLEvento()

        Dim n As XNamespace = Ns("evtPrestadorServicos")
        Dim Estab As XElement = XDocument.Parse(R.XMLEvt).Root.Element(n + "evtServPrest").Element(n + "infoServPrest").Element(n + "ideEstabPrest")
        Xunit.Assert.Equal("12345678000195", Estab.Element(n + "nrInscEstabPrest").Value)
        Dim Tomador As XElement = Estab.Element(n + "ideTomador")
        Xunit.Assert.Equal({"tpInscTomador", "nrInscTomador", "indObra", "vlrTotalBruto"}, Tomador.Elements.Take(4).Select(Function(e) e.Name.LocalName).ToArray)
        Xunit.Assert.Equal("11222333000181", Tomador.Element(n + "nrInscTomador").Value)
    End Sub

End Class
