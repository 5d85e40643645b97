Public Class NFEAssinaturaDigitalXMLTests

    ' Self-signed test certificate (2048-bit RSA, password "teste", valid 100 years), made with openssl for
    ' these tests: Mono has no CertificateRequest to make one at run time.
    Private Const PfxTeste As String =
        "MIIJcQIBAzCCCTcGCSqGSIb3DQEHAaCCCSgEggkkMIIJIDCCA9cGCSqGSIb3DQEHBqCCA8gwggPEAgEAMIIDvQYJKoZIhvcNAQcB" &
        "MBwGCiqGSIb3DQEMAQMwDgQIETwAU4eCV4wCAggAgIIDkCZ1IHJ5Dj6kk8vw57vOYEZJ6yZfv1ClfJTCMRLK7+GkJ+bdg+to4L2E" &
        "l3yHe0UC9fE3PkdlRbaS3j+QJXQEmKYixmXRxKACz0G692Giu6qIV3oSdCiHC1myLKOaHkD+hqRCBJTLpXE9hmtDtQljwOcG7Ccu" &
        "ttOCUEZda1FVhyyS91gCpWhny2E02B2gfpD5+kUCmcD0UBXzWCYsNTZB5ufXUR5cGXtxwJKOu2b9S03pW7Ao3/UvUqZkwe9KcQHc" &
        "OzHbdFMvcrUePdfIyS4wvPTwIEy2b8+t/vLzrQevXdH7W/Dtvd3JHda2KHzYWONVFmS6vGfTytCwSfVFGl8p0IGRqVWP5CdxU0DM" &
        "e+PmcurqS7onG3pWn8Tp6rceZXFS0qpzZJd9ObpAV1CUUyy71adAMhFy6ZVr5FymIJs7oYFGeEuFd8pyyMNH9KQhMT8Qvg6COz32" &
        "BIHAJ8YIKlhtVd/TPL+atIy7KtCZ4D8PGU+9lZo2UvgVBfMqpM9DcGk8LC7p+HtnNRbBmIXSEeN2PGmcgCRPxN/xucrnrYj6x3hx" &
        "gcmuuMN7LTGJfVv0QYaf/y8V/5NKbadv0EbqHCHrLi2xNlXai0kZKB1glWulJeJZ7CFA4dv7J7Ze2c7s1GOTdwxyfHEhkNGmrjkq" &
        "4juA8EKxGOA6GSshFSmYUG17JboD80PJvfdxJhMw6KGllAu7BICs6J1Px2X7+xuOugOPuZ3n3qnJbzBZh8JYLu5F68F7QSxcn24A" &
        "iwqd9MiRsbOqgWww7D3/FPk39cW95J+ss0MFG6x+D3QRs0MZyBESROsPnhO3XglLSq0SeqVdrWsDH6I5ApAAmYjZrzByIJLoBSCD" &
        "1Ry1vFAvxQIih9KiK04hpvLIyiNPT6biQyjy84UEsgdhCgX3WX/sVb55M0/Pe1Q/6W45FZbcRmcBaQuQiy/u8YdgQJt8DlrOdB1p" &
        "khr9ejhC4JXLN9YxocVt9/rEMOenbOfrGWxEgriE8zymJ6Qg0Cabpvc2gDlQYbYJcL51j5U192D1AL+hsyyjuFT/8UTNnKKDmgEf" &
        "HCz17hKCdBgfQsYNZrJSbTHJ3Vwura0WnhRaACGswFrdA+mLINuSvVnE4N2xOy/FL+//Bg2NtbNa3PdzuSmWJkl3glrhiJ2V/j6n" &
        "IoyLt8ENmYP9alX4ky1AglgiiI7ayiTkxnSTATkWSEkwpMkdcb50Fg/qpDE9ETCCBUEGCSqGSIb3DQEHAaCCBTIEggUuMIIFKjCC" &
        "BSYGCyqGSIb3DQEMCgECoIIE7jCCBOowHAYKKoZIhvcNAQwBAzAOBAixbbDRBUVTxgICCAAEggTItutpj68xCdi71k2o22P/kU71" &
        "FPOWCJ5ppwNKUQlIESa0MQ6agkQbROJjqQpknIIkpUaGXECqzqSUQiF3yT6lbUpFX1lgvQ3RAAVmtv0T8BKFx69z8k3OEr+g9dM4" &
        "y/bArRjLNXLkW5roLJ15v8OB/T2SNGKlmN4DLi4copo3qIy0Q/3rO8vDXiJqLAZiVmKc4VqKREQ15c6EluYUw3IE100HnOuOpKEP" &
        "F4ehQlTB7znLDisASLe7vFzQnPOZDCUEFs2dhXvSr3LvnJQ/En3LuoJ13VexeIEMRPd2xApuTNZuz280kn30OVvAj0RBJoxh8Zgw" &
        "ewdX8z9M4aFCwdt1CJoWSnNLYGUYEJySrFSLIgLAWVhcYj09OzkD79jjAVJiE+zBtx580qRF1wccat0Djqz0YhF2VTlk7/8qoU9j" &
        "QMXTX66C4bLr1rT1Jqxb31uAGImPg9ssiAPrpYM4o+xM0KnaRzbSgLahcqMPBpVyW6tdcJsj3GSGnLSrWGCikig+8kiN67S5IQo4" &
        "taAtOfVHARG+DqaV3XkJbPnPJxEONUQGf5mtGHZT2R7aL2CHAl+p6LmLObL+bdwwKsWFeCBkCGnxdXWaxAxxPP3JfcWR7ReBgPsv" &
        "KIJdms8U/xHGA+u7Qtny/jZa7Q6MwXEoS5EHtEGg+oMGSud+Xqo1aNkD2KZFhr5uAKjeYdpDQU/aGnl+5f2kjyn6xygnFx5N+ewm" &
        "cs1IOY9w5jsUDFW0mmpJgNaF7o9fEV5sXGVv+2fCj/UBWXwBUfpwM4DCiLicHmwJguJ0KkfSzYheRj3Q/iOHhqaMk5mhQPmITQvK" &
        "1zQfSCiDvPpG7SlQoOuUXO9LG56Y8m3kqsFE4bDhZBBxnZNg/3N2c/Rt5RIeYLL2whynFYcouQtG2AIYba+zhd4aJDpidl/BSKvG" &
        "YbIIqBKN2oCSSBMliH1m1ozubXq647OJAF1FCSxj228g82mWU+GkEZkqVKel5Ic1t3xOipfq1Z9xnrHDTJeLAzeD5aVlNRiE97g0" &
        "hJ2SjcLRKqm+HTyXSfBYezZhoDBfWuDdC7BYw1oEtPg6GTbC8/Jk8uduB2XJdyLvPlq2zVNHa24oFE6xeOdQ1vxiUvRoQl998qwf" &
        "NBRi4jlwfo20/Ompr5jHneGG76RS+rV7YX/RYlzrpzXrGuwtZj0hDQb1Ctzq+J4p6rgLLrGgJ2C/DdrE/2zc0Ex8jidi+w6Zgwjv" &
        "VtVmzGYTAI/16NeuADmRAf6eW67wgw3FVMad77zdFr5uxrB8fpZtJvX0xjN8tqN6hZ3qA8Kji8F4arn6ycGgcwMVyCM9E6SRFYqL" &
        "5/eZTzffWg4YAfxOLRZ2LuPJw8DLmZdHepk2D0mzLOyxeHOa7U3evcmwj5ciFul3FHRwVpoTHpVZql3LhQYNrCGT4xYhE/nRBjN5" &
        "WYbiiGOqeMPKq5VfD7T720km0meMHYvh6ZRsWrDbaZ3/Cjz9ovr9pZTdi8vCHtgoll9H1K/kVeNHjABgZtgz8HV2Agde7S2TybEZ" &
        "3JZjdYBDcZ3JBhfM+KFQsCYNvygv/QCpW55vqCQx74ckbCK8f97bGKw6ZZ3WQsTxLyWJELMdk+tb/z1F8PZeE/DOJvgekBDmctrn" &
        "nYAXkO1BMSUwIwYJKoZIhvcNAQkVMRYEFOvk0O5b9v1PkFrRDMnv5bzexC52MDEwITAJBgUrDgMCGgUABBQ5X3NNHDhlLTlLa2IY" &
        "2i1/qs1uJQQIrXTg6diY35gCAggA"

    Private Shared Function CertificadoDeTeste() As Security.Cryptography.X509Certificates.X509Certificate2
        Return New Security.Cryptography.X509Certificates.X509Certificate2(Convert.FromBase64String(PfxTeste), "teste")
    End Function

    Private Shared Function AssinaturaConfere(ByVal Xml As String) As Boolean
        Dim Documento As New Global.System.Xml.XmlDocument With {.PreserveWhitespace = True}
        Documento.LoadXml(Xml)
        Dim Assinatura As New Security.Cryptography.Xml.SignedXml(Documento)
        Assinatura.LoadXml(CType(Documento.GetElementsByTagName("Signature", Security.Cryptography.Xml.SignedXml.XmlDsigNamespaceUrl)(0), Global.System.Xml.XmlElement))
        Return Assinatura.CheckSignature()
    End Function

    <Fact>
    Public Sub AssinarXML_EventoREINF_AssinaturaSHA256ConfereEVemDepoisDoEvento()
        Dim Assinador As New TORROREXFuncoes.NFEAssinaturaDigitalXML("", TORROREXFuncoes.NFEAssinaturaDigitalXML.CertificadoCriterio.CriterioB, False, CertificadoDeTeste())
        Dim Xml As String = "<Reinf xmlns=""http://www.reinf.esocial.gov.br/schemas/evtExclusao/v2_01_02""><evtExclusao id=""ID1""><x>1</x></evtExclusao></Reinf>"

        Dim Assinado As String = Assinador.AssinarXML(Xml, "evtExclusao", True)

        Assert.True(AssinaturaConfere(Assinado))
        Dim Raiz As XElement = XElement.Parse(Assinado)
        Assert.Equal({"evtExclusao", "Signature"}, Raiz.Elements.Select(Function(e) e.Name.LocalName).ToArray)
        Assert.Contains("#ID1", Assinado)
        Assert.Contains("rsa-sha256", Assinado)
        ' a change after signing breaks the signature
        Assert.False(AssinaturaConfere(Assinado.Replace("<x>1</x>", "<x>2</x>")))
    End Sub

    <Fact>
    Public Sub AssinarXML_SemATagPedida_Falha()
        Dim Assinador As New TORROREXFuncoes.NFEAssinaturaDigitalXML("", TORROREXFuncoes.NFEAssinaturaDigitalXML.CertificadoCriterio.CriterioB, False, CertificadoDeTeste())
        Assert.ThrowsAny(Of Exception)(Function() Assinador.AssinarXML("<a Id=""1""/>", "infEvento"))
    End Sub

End Class
