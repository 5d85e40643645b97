' The NF-e counterpart of ConsomeWebServicesCTE, which 003 calls for the distribution of the
' documents addressed to a CNPJ (UrlWSDL.NFeDistribuicaoDFe).
Partial Public Class RalvaNia

    Public Sub ConsomeWebServicesNFE(ByRef oCertificado As System.Security.Cryptography.X509Certificates.X509Certificate2,
                                     ByVal EnderecoURL As String,
                                     ByVal UrlWSDL As UrlWSDL,
                                     ByVal ArquivoDadosXML As String,
                                     ByVal ArquivoRespostaXML As String,
                                     ByVal cUF As String,
                                     ByVal cVersaoDados As String
                                     )
        Dim oDoc As System.Xml.XmlDocument
        Dim oRsp As System.Xml.XmlNode
        Dim Resultado As Object = ""

        Try
            'Carrega o arquivo XML com os dados do documento a ser enviado para a SEFAZ
            oDoc = New System.Xml.XmlDocument()
            oDoc.XmlResolver = Nothing
            oDoc.Load(ArquivoDadosXML)

            If UrlWSDL = UrlWSDL.NFeDistribuicaoDFe Then    'Distribuicao de DF-e de Interesse
                Dim oWS As New NFeDistribuicaoDFe.NFeDistribuicaoDFe
                oWS.Url = EnderecoURL
                oWS.ClientCertificates.Add(oCertificado)

                oRsp = oWS.nfeDistDFeInteresse(oDoc)
                Resultado = MontaXMLResposta(oRsp, "retDistDFeInt", cVersaoDados)
            Else
                Throw New Exception("Serviço da NF-e Não Disponível: " & UrlWSDL.ToString)
            End If

        Catch ex As Exception
            'Monta documento com a mensagem de erro para enviar como resposta.
            Resultado = "<?xml version=""1.0"" encoding=""UTF-8""?>"
            Resultado &= "<retRFDMonitor xmlns=""http://www.portalfiscal.inf.br/nfe"">"
            Resultado &= "<cStat>-01</cStat>"
            Resultado = Resultado & "<xMotivo>ERRO: " & System.Security.SecurityElement.Escape(Mid(ex.Message, 1, 255)) & "</xMotivo>"
            Resultado &= "</retRFDMonitor>"
        Finally
            'Salva no HD o arquivo a ser devolvido
            Dim RespostaXML As New System.Xml.XmlDocument
            RespostaXML.XmlResolver = Nothing
            RespostaXML.LoadXml(Resultado)
            RespostaXML.Save(ArquivoRespostaXML)
            oDoc = Nothing
            RespostaXML = Nothing
        End Try
    End Sub

End Class
