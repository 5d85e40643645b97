''' <summary>
''' The certificate that signs the fiscal XML (NF-e events, REINF events) and the enveloped
''' XML-DSig signature itself (System.Security.Cryptography.Xml).
''' </summary>
Public Class NFEAssinaturaDigitalXML

    ''' <summary>How the certificate is looked for when none is given.</summary>
    Public Enum CertificadoCriterio
        ''' <summary>By the serial number given as the key.</summary>
        CriterioA
        ''' <summary>By the subject given as the key ("" = any valid certificate).</summary>
        CriterioB
    End Enum

    ''' <summary>The certificate in use.</summary>
    Public oCertificado As Security.Cryptography.X509Certificates.X509Certificate2

    ''' <summary>
    ''' Keeps Certificado when given; otherwise looks in the user's store by Criterio (serial
    ''' or subject in Chave), letting the user choose when Dialogo is True.
    ''' </summary>
    Public Sub New(ByVal Chave As String, ByVal Criterio As CertificadoCriterio, ByVal Dialogo As Boolean, ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2)
        If Certificado IsNot Nothing Then
            oCertificado = Certificado
            Exit Sub
        End If

        Dim Busca As New Certificado
        If Criterio = CertificadoCriterio.CriterioA AndAlso Chave IsNot Nothing AndAlso Chave.Trim <> "" Then
            oCertificado = Busca.BuscaCertificadoPorSerial(Chave)
            If oCertificado Is Nothing Then Throw New Exception("Certificado digital de série " & Chave.Trim & " não encontrado.")
        Else
            oCertificado = Busca.BuscaCertificadoPorSubject(Chave, Dialogo)
        End If
    End Sub

    ''' <summary>
    ''' Signs the first element named TagAssinar (found in any namespace) by its Id/id
    ''' attribute: enveloped signature with C14N, placed after the signed element, as the
    ''' SEFAZ (RSA-SHA1) and REINF (RSA-SHA256, when SHA256 is True) layouts ask.
    ''' Returns the signed XML.
    ''' </summary>
    Public Function AssinarXML(ByVal XML As String, ByVal TagAssinar As String, Optional ByVal SHA256 As Boolean = False) As String
        If oCertificado Is Nothing Then Throw New Exception("Certificado digital não informado.")

        Dim Documento As New Xml.XmlDocument
        Documento.PreserveWhitespace = True
        Documento.LoadXml(XML)

        Dim Elementos As Xml.XmlNodeList = Documento.GetElementsByTagName(TagAssinar, "*")
        If Elementos.Count = 0 Then Throw New Exception("A tag " & TagAssinar & " não existe no XML a assinar.")
        Dim Elemento As Xml.XmlElement = CType(Elementos(0), Xml.XmlElement)

        Dim Id As String = Elemento.GetAttribute("Id")
        If Id = "" Then Id = Elemento.GetAttribute("id")

        Dim Assinatura As New Security.Cryptography.Xml.SignedXml(Documento)
        Assinatura.SigningKey = Security.Cryptography.X509Certificates.RSACertificateExtensions.GetRSAPrivateKey(oCertificado)
        If Assinatura.SigningKey Is Nothing Then Throw New Exception("O certificado digital não possui chave privada.")
        Assinatura.SignedInfo.CanonicalizationMethod = Security.Cryptography.Xml.SignedXml.XmlDsigC14NTransformUrl
        Assinatura.SignedInfo.SignatureMethod = If(SHA256, "http://www.w3.org/2001/04/xmldsig-more#rsa-sha256", Security.Cryptography.Xml.SignedXml.XmlDsigRSASHA1Url)

        Dim Referencia As New Security.Cryptography.Xml.Reference(If(Id = "", "", "#" & Id))
        Referencia.AddTransform(New Security.Cryptography.Xml.XmlDsigEnvelopedSignatureTransform)
        Referencia.AddTransform(New Security.Cryptography.Xml.XmlDsigC14NTransform)
        Referencia.DigestMethod = If(SHA256, "http://www.w3.org/2001/04/xmlenc#sha256", Security.Cryptography.Xml.SignedXml.XmlDsigSHA1Url)
        Assinatura.AddReference(Referencia)

        Dim Chave As New Security.Cryptography.Xml.KeyInfo
        Chave.AddClause(New Security.Cryptography.Xml.KeyInfoX509Data(oCertificado))
        Assinatura.KeyInfo = Chave

        Assinatura.ComputeSignature()

        Elemento.ParentNode.InsertAfter(Documento.ImportNode(Assinatura.GetXml(), True), Elemento)
        Return Documento.OuterXml
    End Function

End Class
