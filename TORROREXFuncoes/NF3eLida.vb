''' <summary>
''' Reads an NF3e (nota fiscal de energia elétrica, modelo 66) XML of the SEFAZ layout
''' (namespace http://www.portalfiscal.inf.br/nf3e), and fetches a kept NF3e XML from the
''' archive.
''' </summary>
Public Class NF3eLida

    Public Class DadosNF3e
        ''' <summary>66.</summary>
        Public ModeloDocumento As String = ""
        ''' <summary>tpAmb: 1 = produção, 2 = homologação.</summary>
        Public AmbienteSubmetido As String = ""
        Public CNPJCPFEmitente As String = ""
        Public CNPJCPFDestinatario As String = ""
        ''' <summary>The key of the protocol, or of the note (infNF3e/@Id) when there is no protocol.</summary>
        Public ChaveAcessoNF3e As String = ""
        Public NumeroNF3e As String = ""
        Public Serie As String = ""
    End Class

    Public Dados As New DadosNF3e

    Private Shared ReadOnly ns As XNamespace = "http://www.portalfiscal.inf.br/nf3e"

    ''' <summary>Reads the note from the file Arquivo, or from the text ConteudoXML when Arquivo is "".</summary>
    Public Sub LeituraXML(ByVal Arquivo As String, ByVal ConteudoXML As String)
        If Arquivo IsNot Nothing AndAlso Arquivo.Trim <> "" Then ConteudoXML = IO.File.ReadAllText(Arquivo.Trim)
        Dados = New DadosNF3e

        Dim Documento As XDocument = XDocument.Parse(ConteudoXML.Trim)
        Dim inf As XElement = Documento.Descendants(ns + "infNF3e").FirstOrDefault
        If inf Is Nothing Then Throw New Exception("O XML não é de uma NF3e (tag infNF3e não encontrada).")

        Dim ide As XElement = inf.Element(ns + "ide")
        Dados.ModeloDocumento = LeitorDFe.Texto(ns, ide, "mod")
        Dados.Serie = LeitorDFe.Texto(ns, ide, "serie")
        Dados.NumeroNF3e = LeitorDFe.Texto(ns, ide, "nNF")
        Dados.AmbienteSubmetido = LeitorDFe.Texto(ns, ide, "tpAmb")
        Dados.CNPJCPFEmitente = LeitorDFe.Documento(ns, inf.Element(ns + "emit"))
        Dados.CNPJCPFDestinatario = LeitorDFe.Documento(ns, inf.Element(ns + "dest"))

        Dim infProt As XElement = Documento.Descendants(ns + "protNF3e").Elements(ns + "infProt").FirstOrDefault
        Dados.ChaveAcessoNF3e = LeitorDFe.Texto(ns, infProt, "chNF3e")
        If Dados.ChaveAcessoNF3e = "" Then
            Dados.ChaveAcessoNF3e = If(CStr(inf.Attribute("Id")), "").Replace("NF3e", "").Trim
        End If
    End Sub

    ''' <summary>The NF3e XML kept in the archive (table NF3eXML) under the key, through the caller's command; "" when not kept.</summary>
    Public Sub ARCHIVE_XMLNF3e(ByVal cmd As OleDb.OleDbCommand, ByVal ChaveAcessoNF3e As String, ByRef ConteudoXML As String)
        ConteudoXML = LeitorDFe.BuscarXMLArquivado(cmd, "NF3eXML", "ChaveAcessoNF3e", ChaveAcessoNF3e)
    End Sub

End Class
