''' <summary>
''' Reads an NF-e / NFC-e XML (nfeProc with its protocol, or NFe alone) of the SEFAZ layout
''' (namespace http://www.portalfiscal.inf.br/nfe): the header in nfeHeader, the items in
''' tabItens, the document text in ConteudoXML.
''' </summary>
Public Class NFELida

    ''' <summary>The header of the note as the monitor uses it.</summary>
    Public Class NFEEstrutura
        ''' <summary>The key of the authorisation protocol (protNFe/infProt/chNFe).</summary>
        Public ChaveAcessoNFE As String = ""
        ''' <summary>The key of the note itself (infNFe/@Id without "NFe"), to check against the protocol.</summary>
        Public ChaveAcessoNFEContraProva As String = ""
        ''' <summary>55 (NF-e) or 65 (NFC-e).</summary>
        Public ModeloDocumento As String = ""
        Public Serie As String = ""
        ''' <summary>nNF.</summary>
        Public NumeroNFE As String = ""
        ''' <summary>The number the monitor keeps the note under (set by the callers).</summary>
        Public Numero As String = ""
        ''' <summary>Issue date as "yyyy-MM-dd".</summary>
        Public DataEmissao As String = ""
        ''' <summary>tpNF = 1.</summary>
        Public TipoSaida As Boolean = False
        ''' <summary>tpNF = 0.</summary>
        Public TipoEntrada As Boolean = False
        ''' <summary>tpAmb: 1 = produção, 2 = homologação.</summary>
        Public AmbienteSubmetido As String = ""
        Public CNPJCPFEmitente As String = ""
        Public RazaoSocialEmitente As String = ""
        ''' <summary>CNPJ or CPF of the addressee.</summary>
        Public CnpjCpf As String = ""
        ''' <summary>nProt of the protocol.</summary>
        Public ProtocoloSefaz As String = ""
        ''' <summary>cStat of the protocol.</summary>
        Public CodigoResposta As String = ""
    End Class

    Public nfeHeader As New NFEEstrutura
    ''' <summary>One row per item (det): the tags of prod and of the taxes, named as in the layout.</summary>
    Public tabItens As New DataTable("TabItens")
    ''' <summary>The XML as read.</summary>
    Public ConteudoXML As String = ""
    ''' <summary>The cancellation event (procEventoNFe 110111) when the document holds one.</summary>
    Public ProtocoloXMLCancel As String = ""

    Private Shared ReadOnly ns As XNamespace = "http://www.portalfiscal.inf.br/nfe"

    Private Shared ReadOnly ColunasItens As String() = {
        "nItem", "cProd", "cEAN", "xProd", "NCM", "CEST", "CFOP", "uCom", "qCom", "vUnCom", "vProd",
        "vFrete", "vSeg", "vDesc", "vOutro", "orig", "CST", "CSOSN", "vBC", "pICMS", "vICMS",
        "vBCST", "pICMSST", "vICMSST", "CST_IPI", "vIPI", "CST_PIS", "vPIS", "CST_COFINS", "vCOFINS"}

    ''' <summary>
    ''' Reads the note from the file Arquivo, or from the text ConteudoXML when Arquivo is "".
    ''' Throws when the document is not an NF-e.
    ''' </summary>
    Public Sub LeituraXML(ByVal Arquivo As String, ByVal ConteudoXML As String)
        If Arquivo IsNot Nothing AndAlso Arquivo.Trim <> "" Then
            ConteudoXML = IO.File.ReadAllText(Arquivo.Trim)
        End If
        Me.ConteudoXML = ConteudoXML
        nfeHeader = New NFEEstrutura
        ProtocoloXMLCancel = ""
        tabItens = New DataTable("TabItens")
        For Each Coluna As String In ColunasItens
            tabItens.Columns.Add(Coluna, GetType(String))
        Next

        Dim Documento As XDocument = XDocument.Parse(ConteudoXML.Trim)
        Dim infNFe As XElement = Documento.Descendants(ns + "infNFe").FirstOrDefault
        If infNFe Is Nothing Then Throw New Exception("O XML não é de uma NF-e (tag infNFe não encontrada).")

        Dim Id As String = CStr(infNFe.Attribute("Id"))
        If Id IsNot Nothing Then nfeHeader.ChaveAcessoNFEContraProva = Id.Replace("NFe", "").Trim

        Dim ide As XElement = infNFe.Element(ns + "ide")
        nfeHeader.ModeloDocumento = Texto(ide, "mod")
        nfeHeader.Serie = Texto(ide, "serie")
        nfeHeader.NumeroNFE = Texto(ide, "nNF")
        Dim Emissao As String = Texto(ide, "dhEmi")
        If Emissao = "" Then Emissao = Texto(ide, "dEmi")
        If Emissao.Length >= 10 Then nfeHeader.DataEmissao = Emissao.Substring(0, 10)
        nfeHeader.TipoSaida = (Texto(ide, "tpNF") = "1")
        nfeHeader.TipoEntrada = (Texto(ide, "tpNF") = "0")
        nfeHeader.AmbienteSubmetido = Texto(ide, "tpAmb")

        Dim emit As XElement = infNFe.Element(ns + "emit")
        nfeHeader.CNPJCPFEmitente = Documento_(emit)
        nfeHeader.RazaoSocialEmitente = Texto(emit, "xNome")

        Dim dest As XElement = infNFe.Element(ns + "dest")
        nfeHeader.CnpjCpf = Documento_(dest)

        ' protocolo de autorizacao
        Dim infProt As XElement = Documento.Descendants(ns + "protNFe").Elements(ns + "infProt").FirstOrDefault
        If infProt IsNot Nothing Then
            nfeHeader.ChaveAcessoNFE = Texto(infProt, "chNFe")
            nfeHeader.ProtocoloSefaz = Texto(infProt, "nProt")
            nfeHeader.CodigoResposta = Texto(infProt, "cStat")
            If Texto(infProt, "tpAmb") <> "" Then nfeHeader.AmbienteSubmetido = Texto(infProt, "tpAmb")
        End If

        ' evento de cancelamento junto ao documento
        Dim Cancelamento As XElement = Documento.Descendants(ns + "procEventoNFe").
            FirstOrDefault(Function(e) e.Descendants(ns + "tpEvento").Any(Function(t) t.Value.Trim = "110111"))
        If Cancelamento IsNot Nothing Then ProtocoloXMLCancel = Cancelamento.ToString(SaveOptions.DisableFormatting)

        For Each det As XElement In infNFe.Elements(ns + "det")
            tabItens.Rows.Add(LinhaItem(det))
        Next
    End Sub

    Private Function LinhaItem(ByVal det As XElement) As DataRow
        Dim Linha As DataRow = tabItens.NewRow
        Linha("nItem") = CStr(det.Attribute("nItem"))
        Dim prod As XElement = det.Element(ns + "prod")
        For Each Tag As String In {"cProd", "cEAN", "xProd", "NCM", "CEST", "CFOP", "uCom", "qCom", "vUnCom", "vProd", "vFrete", "vSeg", "vDesc", "vOutro"}
            Linha(Tag) = Texto(prod, Tag)
        Next

        Dim imposto As XElement = det.Element(ns + "imposto")
        If imposto Is Nothing Then Return Linha

        ' ICMS: o grupo (ICMS00, ICMS10, ..., ICMSSN102, ...) dentro de <ICMS>
        Dim ICMS As XElement = imposto.Elements(ns + "ICMS").Elements.FirstOrDefault
        For Each Tag As String In {"orig", "CST", "CSOSN", "vBC", "pICMS", "vICMS", "vBCST", "pICMSST", "vICMSST"}
            Linha(Tag) = Texto(ICMS, Tag)
        Next

        Dim IPI As XElement = imposto.Elements(ns + "IPI").Elements.FirstOrDefault(Function(e) e.Name.LocalName.StartsWith("IPI"))
        Linha("CST_IPI") = Texto(IPI, "CST")
        Linha("vIPI") = Texto(IPI, "vIPI")

        Dim PIS As XElement = imposto.Elements(ns + "PIS").Elements.FirstOrDefault
        Linha("CST_PIS") = Texto(PIS, "CST")
        Linha("vPIS") = Texto(PIS, "vPIS")

        Dim COFINS As XElement = imposto.Elements(ns + "COFINS").Elements.FirstOrDefault
        Linha("CST_COFINS") = Texto(COFINS, "CST")
        Linha("vCOFINS") = Texto(COFINS, "vCOFINS")
        Return Linha
    End Function

    Private Shared Function Texto(ByVal Pai As XElement, ByVal Tag As String) As String
        If Pai Is Nothing Then Return ""
        Dim e As XElement = Pai.Element(ns + Tag)
        If e Is Nothing Then Return ""
        Return e.Value.Trim
    End Function

    ''' <summary>CNPJ, CPF or idEstrangeiro of an emit/dest group.</summary>
    Private Shared Function Documento_(ByVal Pai As XElement) As String
        Dim Numero As String = Texto(Pai, "CNPJ")
        If Numero = "" Then Numero = Texto(Pai, "CPF")
        If Numero = "" Then Numero = Texto(Pai, "idEstrangeiro")
        Return Numero
    End Function


End Class
