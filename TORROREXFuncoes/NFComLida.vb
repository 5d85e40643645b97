''' <summary>
''' Reads an NFCom (nota fiscal fatura de serviço de comunicação, modelo 62) XML of the SEFAZ
''' layout (namespace http://www.portalfiscal.inf.br/nfcom), and fetches a kept NFCom XML from
''' the archive.
''' </summary>
Public Class NFComLida

    Public Class DadosNFCom
        ''' <summary>62.</summary>
        Public ModeloDocumento As String = ""
        ''' <summary>tpAmb: 1 = produção, 2 = homologação.</summary>
        Public AmbienteSubmetido As String = ""
        Public CNPJCPFEmitente As String = ""
        Public CNPJCPFDestinatario As String = ""
        ''' <summary>The key of the protocol, or of the note (infNFCom/@Id) when there is no protocol.</summary>
        Public ChaveAcessoNFCom As String = ""
        Public NumeroNFCom As String = ""
        Public Serie As String = ""
    End Class

    Public DadosNFComLida As New DadosNFCom

    Private Shared ReadOnly ns As XNamespace = "http://www.portalfiscal.inf.br/nfcom"

    ''' <summary>Reads the note from the file Arquivo, or from the text ConteudoXML when Arquivo is "".</summary>
    Public Sub LeituraXML(ByVal Arquivo As String, ByVal ConteudoXML As String)
        If Arquivo IsNot Nothing AndAlso Arquivo.Trim <> "" Then ConteudoXML = IO.File.ReadAllText(Arquivo.Trim)
        DadosNFComLida = New DadosNFCom

        Dim Documento As XDocument = XDocument.Parse(ConteudoXML.Trim)
        Dim inf As XElement = Documento.Descendants(ns + "infNFCom").FirstOrDefault
        If inf Is Nothing Then Throw New Exception("O XML não é de uma NFCom (tag infNFCom não encontrada).")

        Dim ide As XElement = inf.Element(ns + "ide")
        DadosNFComLida.ModeloDocumento = LeitorDFe.Texto(ns, ide, "mod")
        DadosNFComLida.Serie = LeitorDFe.Texto(ns, ide, "serie")
        DadosNFComLida.NumeroNFCom = LeitorDFe.Texto(ns, ide, "nNF")
        DadosNFComLida.AmbienteSubmetido = LeitorDFe.Texto(ns, ide, "tpAmb")
        DadosNFComLida.CNPJCPFEmitente = LeitorDFe.Documento(ns, inf.Element(ns + "emit"))
        DadosNFComLida.CNPJCPFDestinatario = LeitorDFe.Documento(ns, inf.Element(ns + "dest"))

        Dim infProt As XElement = Documento.Descendants(ns + "protNFCom").Elements(ns + "infProt").FirstOrDefault
        DadosNFComLida.ChaveAcessoNFCom = LeitorDFe.Texto(ns, infProt, "chNFCom")
        If DadosNFComLida.ChaveAcessoNFCom = "" Then
            DadosNFComLida.ChaveAcessoNFCom = If(CStr(inf.Attribute("Id")), "").Replace("NFCom", "").Trim
        End If
    End Sub

    ''' <summary>The NFCom XML kept in the archive (table NFComXML) under the key, through the caller's command; "" when not kept.</summary>
    Public Sub ARCHIVE_XMLNFCom(ByVal cmd As OleDb.OleDbCommand, ByVal ChaveAcessoNFCom As String, ByRef ConteudoXML As String)
        ConteudoXML = LeitorDFe.BuscarXMLArquivado(cmd, "NFComXML", "ChaveAcessoNFCom", ChaveAcessoNFCom)
    End Sub

End Class
