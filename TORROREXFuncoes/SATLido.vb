''' <summary>
''' Reads a SAT CF-e XML (CFe/infCFe, modelo 59, without namespace): the header in nfeHeader, the
''' items in tabItens.
''' </summary>
Public Class SATLido

    ''' <summary>The header of the CF-e as the monitor uses it.</summary>
    Public Class SATEstrutura
        ''' <summary>The key of the CF-e (infCFe/@Id without "CFe").</summary>
        Public ChaveAcessoNFE As String = ""
        ''' <summary>59.</summary>
        Public ModeloDocumento As String = ""
        ''' <summary>tpAmb: 1 = produção, 2 = homologação.</summary>
        Public AmbienteSubmetido As String = ""
        ''' <summary>The CNPJ of the issuer (emit/CNPJ): the inbox the CF-e belongs to.</summary>
        Public CaixaEntrada As String = ""
    End Class

    Public nfeHeader As New SATEstrutura
    ''' <summary>
    ''' One row per item (det): CodigoProduto, EAN, Descricao, NCM, Tributacao (CST or CSOSN of the
    ''' ICMS), ICMS (pICMS), TributacaoPIS, PIS (pPIS), TributacaoCOFINS, COFINS (pCOFINS).
    ''' </summary>
    Public tabItens As New DataTable("TabItens")

    Private Shared ReadOnly ColunasItens As String() = {
        "CodigoProduto", "EAN", "Descricao", "NCM", "Tributacao", "ICMS", "TributacaoPIS", "PIS", "TributacaoCOFINS", "COFINS"}

    ''' <summary>
    ''' Reads the CF-e from the file Arquivo, or from the text ConteudoXML when Arquivo is "".
    ''' Throws when the document is not a CF-e.
    ''' </summary>
    Public Sub LeituraXML(ByVal Arquivo As String, ByVal ConteudoXML As String)
        If Arquivo IsNot Nothing AndAlso Arquivo.Trim <> "" Then
            ConteudoXML = IO.File.ReadAllText(Arquivo.Trim)
        End If
        nfeHeader = New SATEstrutura
        tabItens = New DataTable("TabItens")
        For Each Coluna As String In ColunasItens
            tabItens.Columns.Add(Coluna, GetType(String))
        Next

        Dim Documento As XDocument = XDocument.Parse(ConteudoXML.Trim)
        Dim infCFe As XElement = Documento.Descendants().FirstOrDefault(Function(e) e.Name.LocalName = "infCFe")
        If infCFe Is Nothing Then Throw New Exception("O XML não é de um CF-e SAT (tag infCFe não encontrada).")
        Dim ns As XNamespace = infCFe.Name.Namespace

        Dim Id As String = CStr(infCFe.Attribute("Id"))
        If Id IsNot Nothing Then nfeHeader.ChaveAcessoNFE = Id.Replace("CFe", "").Trim

        Dim ide As XElement = infCFe.Element(ns + "ide")
        nfeHeader.ModeloDocumento = Texto(ide, ns + "mod")
        nfeHeader.AmbienteSubmetido = Texto(ide, ns + "tpAmb")
        nfeHeader.CaixaEntrada = Texto(infCFe.Element(ns + "emit"), ns + "CNPJ")

        For Each det As XElement In infCFe.Elements(ns + "det")
            Dim Linha As DataRow = tabItens.NewRow
            Dim prod As XElement = det.Element(ns + "prod")
            Linha("CodigoProduto") = Texto(prod, ns + "cProd")
            Linha("EAN") = Texto(prod, ns + "cEAN")
            Linha("Descricao") = Texto(prod, ns + "xProd")
            Linha("NCM") = Texto(prod, ns + "NCM")

            Dim imposto As XElement = det.Element(ns + "imposto")
            ' os grupos ICMS00, ICMS40, ICMSSN102, ICMSSN900, PISAliq, PISNT, ... dentro de ICMS, PIS, COFINS
            Dim ICMS As XElement = If(imposto Is Nothing, Nothing, imposto.Elements(ns + "ICMS").Elements.FirstOrDefault)
            Linha("Tributacao") = Texto(ICMS, ns + "CST")
            If Linha("Tributacao").ToString = "" Then Linha("Tributacao") = Texto(ICMS, ns + "CSOSN")
            Linha("ICMS") = Texto(ICMS, ns + "pICMS")
            Dim PIS As XElement = If(imposto Is Nothing, Nothing, imposto.Elements(ns + "PIS").Elements.FirstOrDefault)
            Linha("TributacaoPIS") = Texto(PIS, ns + "CST")
            Linha("PIS") = Texto(PIS, ns + "pPIS")
            Dim COFINS As XElement = If(imposto Is Nothing, Nothing, imposto.Elements(ns + "COFINS").Elements.FirstOrDefault)
            Linha("TributacaoCOFINS") = Texto(COFINS, ns + "CST")
            Linha("COFINS") = Texto(COFINS, ns + "pCOFINS")
            tabItens.Rows.Add(Linha)
        Next
    End Sub

    Private Shared Function Texto(ByVal Pai As XElement, ByVal Tag As XName) As String
        If Pai Is Nothing Then Return ""
        Dim e As XElement = Pai.Element(Tag)
        If e Is Nothing Then Return ""
        Return e.Value.Trim
    End Function

End Class
