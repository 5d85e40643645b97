''' <summary>
''' Reads a CT-e XML (cteProc with its protocol, or CTe alone) of the SEFAZ layout (namespace
''' http://www.portalfiscal.inf.br/cte): the header in cteHeader.
''' </summary>
Public Class CTELido

    ''' <summary>The header of the CT-e as the monitor uses it.</summary>
    Public Class CTEEstrutura
        ''' <summary>The key of the authorisation protocol (protCTe/infProt/chCTe).</summary>
        Public ChaveAcessoCTE As String = ""
        ''' <summary>57 (CT-e) or 67 (CT-e OS).</summary>
        Public ModeloCT As String = ""
        ''' <summary>tpAmb: 1 = produção, 2 = homologação.</summary>
        Public AmbienteSubmetido As String = ""
        Public CNPJCPFEmitente As String = ""
        Public CNPJCPFRemetente As String = ""
        Public CNPJCPFExpedidor As String = ""
        Public CNPJCPFRecebedor As String = ""
        Public CNPJCPFDestinatario As String = ""
        ''' <summary>The taker named in toma4 (the "4 = outros" taker).</summary>
        Public CNPJCPFTomadorOutros As String = ""
        ''' <summary>toma of toma3/toma4 (toma03/toma4 in older layouts): 0 remetente, 1 expedidor, 2 recebedor, 3 destinatário, 4 outros.</summary>
        Public PapelTomador As String = ""
        ''' <summary>cStat of the protocol.</summary>
        Public CodigoResposta As String = ""
    End Class

    Public cteHeader As New CTEEstrutura

    Private Shared ReadOnly ns As XNamespace = "http://www.portalfiscal.inf.br/cte"

    ''' <summary>
    ''' Reads the CT-e from the file Arquivo, or from the text ConteudoXML when Arquivo is "".
    ''' Throws when the document is not a CT-e.
    ''' </summary>
    Public Sub LeituraXML(ByVal Arquivo As String, ByVal ConteudoXML As String)
        If Arquivo IsNot Nothing AndAlso Arquivo.Trim <> "" Then
            ConteudoXML = IO.File.ReadAllText(Arquivo.Trim)
        End If
        cteHeader = New CTEEstrutura

        Dim Documento As XDocument = XDocument.Parse(ConteudoXML.Trim)
        Dim infCte As XElement = Documento.Descendants(ns + "infCte").FirstOrDefault
        If infCte Is Nothing Then Throw New Exception("O XML não é de um CT-e (tag infCte não encontrada).")

        Dim ide As XElement = infCte.Element(ns + "ide")
        cteHeader.ModeloCT = Texto(ide, "mod")
        cteHeader.AmbienteSubmetido = Texto(ide, "tpAmb")

        ' tomador: toma3 (toma03) traz só o papel; toma4 traz o papel 4 e o documento do tomador
        Dim toma3 As XElement = If(ide Is Nothing, Nothing, If(ide.Element(ns + "toma3"), ide.Element(ns + "toma03")))
        Dim toma4 As XElement = If(ide Is Nothing, Nothing, ide.Element(ns + "toma4"))
        If toma3 IsNot Nothing Then cteHeader.PapelTomador = Texto(toma3, "toma")
        If toma4 IsNot Nothing Then
            cteHeader.PapelTomador = Texto(toma4, "toma")
            cteHeader.CNPJCPFTomadorOutros = Documento_(toma4)
        End If

        Dim emit As XElement = infCte.Element(ns + "emit")
        cteHeader.CNPJCPFEmitente = Documento_(emit)
        cteHeader.CNPJCPFRemetente = Documento_(infCte.Element(ns + "rem"))
        cteHeader.CNPJCPFExpedidor = Documento_(infCte.Element(ns + "exped"))
        cteHeader.CNPJCPFRecebedor = Documento_(infCte.Element(ns + "receb"))
        cteHeader.CNPJCPFDestinatario = Documento_(infCte.Element(ns + "dest"))

        ' protocolo de autorizacao
        Dim infProt As XElement = Documento.Descendants(ns + "protCTe").Elements(ns + "infProt").FirstOrDefault
        If infProt IsNot Nothing Then
            cteHeader.ChaveAcessoCTE = Texto(infProt, "chCTe")
            cteHeader.CodigoResposta = Texto(infProt, "cStat")
            If Texto(infProt, "tpAmb") <> "" Then cteHeader.AmbienteSubmetido = Texto(infProt, "tpAmb")
        End If
    End Sub

    Private Shared Function Texto(ByVal Pai As XElement, ByVal Tag As String) As String
        If Pai Is Nothing Then Return ""
        Dim e As XElement = Pai.Element(ns + Tag)
        If e Is Nothing Then Return ""
        Return e.Value.Trim
    End Function

    ''' <summary>CNPJ or CPF of a party group.</summary>
    Private Shared Function Documento_(ByVal Pai As XElement) As String
        Dim Numero As String = Texto(Pai, "CNPJ")
        If Numero = "" Then Numero = Texto(Pai, "CPF")
        Return Numero
    End Function

End Class
