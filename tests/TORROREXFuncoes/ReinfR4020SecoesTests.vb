''' <summary>The court process with its lawyers and the payment abroad of each infoPgto in the R-4020 event XML.</summary>
Public Class ReinfR4020SecoesTests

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

    Private Shared Function R4020ComDoisDetalhes() As TORROREXFuncoes.R4020Funcoes
        ' As BuscaRegistroIDR4020 loads the event: one payment with two details.
        Dim R As New TORROREXFuncoes.R4020Funcoes With {
            .CaixaEntrada = "12345678000195", .ID = "1123456780000002024121010300000001", .perApur = "01/12/2024", .nrInscEstab = "12345678000195", .cnpjBenef = "11222333000181"}
        R.DataSetIdePgto = Tabela({"Sequencial", "natRend", "observ"}, {"0", "17040", ""})
        R.DataSetInfoPgto = Tabela({"Sequencial", "Sequencial_idePgto", "dtFG", "vlrBruto"}, {"0", "0", "10/12/2024", "10000"}, {"1", "0", "11/12/2024", "500"})
        R.DataSetInfoProcRet = Tabela({"Sequencial", "Sequencial_idePgto", "Sequencial_infoPgto", "tpProcRet", "nrProcRet"}, {"0", "0", "0", "2", "0001234"})
        R.DataSetInfoProcJud = Tabela({"Sequencial_idePgto", "Sequencial_infoPgto", "nrProc", "indOrigRec", "cnpjOrigRecurso", "desc", "vlrDespCustas", "vlrDespAdvogados"},
                                      {"0", "0", "5001", "1", "", "ACAO", "100", "300"}, {"0", "1", "5002", "1", "", "", "", ""})
        R.DataSetIdeAdv = Tabela({"Sequencial", "Sequencial_idePgto", "Sequencial_infoPgto", "tpInscAdv", "nrInscAdv", "vlrAdv"},
                                 {"0", "0", "0", "2", "123.456.789-09", "300"})
        R.DataSetInfoPgtoExt = Tabela({"Sequencial_idePgto", "Sequencial_infoPgto", "indNIF", "nifBenef", "relFontPg", "frmTribut", "cidade", "telef"},
                                      {"0", "0", "1", "AR123", "500", "10", "ROSARIO", ""})
        Return R
    End Function

    <Xunit.Fact>
    Public Sub GeraR4020XML_LevaProcessoJudicialComAdvogadosEPagamentoNoExteriorAoFimDoInfoPgto()
        Dim R As TORROREXFuncoes.R4020Funcoes = R4020ComDoisDetalhes()
        R.GeraR4020XML("", "", "")

        Dim n As XNamespace = XNamespace.Get("http://www.reinf.esocial.gov.br/schemas/evt4020PagtoBeneficiarioPJ/v2_01_02")
        Dim Infos As List(Of XElement) = XDocument.Parse(R.XMLEvt).Descendants(n + "infoPgto").ToList
        Xunit.Assert.Equal({"dtFG", "vlrBruto", "infoProcRet", "infoProcJud", "infoPgtoExt"}, Infos(0).Elements.Select(Function(e) e.Name.LocalName).ToArray)
        Dim Desp As XElement = Infos(0).Element(n + "infoProcJud").Element(n + "despProcJud")
        Xunit.Assert.Equal("300,00", Desp.Element(n + "vlrDespAdvogados").Value)
        Xunit.Assert.Equal("12345678909", Desp.Element(n + "ideAdv").Element(n + "nrInscAdv").Value)
        Dim Ext As XElement = Infos(0).Element(n + "infoPgtoExt")
        Xunit.Assert.Equal({"indNIF", "nifBenef", "relFontPg", "frmTribut", "endExt"}, Ext.Elements.Select(Function(e) e.Name.LocalName).ToArray)
        Xunit.Assert.Equal({"cidade"}, Ext.Element(n + "endExt").Elements.Select(Function(e) e.Name.LocalName).ToArray)
        ' a court process without expenses nor lawyers sends no despProcJud; a detail without a payment abroad no infoPgtoExt
        Xunit.Assert.Null(Infos(1).Element(n + "infoProcJud").Element(n + "despProcJud"))
        Xunit.Assert.Null(Infos(1).Element(n + "infoPgtoExt"))
    End Sub

End Class
