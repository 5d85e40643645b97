' The SOAP clients of 006 are pointed at a listener on 127.0.0.1 started by the test: it keeps
' the request the client sends and answers with a fixed envelope, so no server is reached.
Public Class ClientesSoapTests

    Private Class ServidorLocal
        Implements IDisposable

        Private ReadOnly ouvinte As New System.Net.HttpListener
        Private ReadOnly tarefa As System.Threading.Tasks.Task
        Public ReadOnly Url As String
        Public Pedido As String = ""
        Public AcaoSoap As String = ""

        Public Sub New(ByVal resposta As String)
            Dim porta = New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
            porta.Start()
            Dim numero = CType(porta.LocalEndpoint, System.Net.IPEndPoint).Port
            porta.Stop()
            Url = "http://127.0.0.1:" & numero & "/ws/"
            ouvinte.Prefixes.Add(Url)
            ouvinte.Start()
            tarefa = System.Threading.Tasks.Task.Run(
                Sub()
                    Dim ctx = ouvinte.GetContext()
                    Using leitor As New System.IO.StreamReader(ctx.Request.InputStream, System.Text.Encoding.UTF8)
                        Pedido = leitor.ReadToEnd()
                    End Using
                    AcaoSoap = If(ctx.Request.Headers("SOAPAction"), ctx.Request.ContentType)
                    Dim soap12 = ctx.Request.ContentType.StartsWith("application/soap+xml")
                    Dim env = If(soap12, "http://www.w3.org/2003/05/soap-envelope", "http://schemas.xmlsoap.org/soap/envelope/")
                    Dim corpo = System.Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & env & """><soap:Body>" & resposta & "</soap:Body></soap:Envelope>")
                    ctx.Response.ContentType = If(soap12, "application/soap+xml; charset=utf-8", "text/xml; charset=utf-8")
                    ctx.Response.ContentLength64 = corpo.Length
                    ctx.Response.OutputStream.Write(corpo, 0, corpo.Length)
                    ctx.Response.Close()
                End Sub)
        End Sub

        Public Function PedidoXml() As System.Xml.XmlDocument
            tarefa.Wait(10000)
            Dim doc As New System.Xml.XmlDocument
            doc.LoadXml(Pedido)
            Return doc
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ouvinte.Close()
        End Sub
    End Class

    Private Shared Function Valor(ByVal doc As System.Xml.XmlDocument, ByVal nome As String) As String
        Return doc.GetElementsByTagName(nome)(0).InnerText
    End Function

    Private Shared Function ArquivoTemp(ByVal conteudo As String) As String
        Dim caminho = System.IO.Path.GetTempFileName()
        If conteudo IsNot Nothing Then System.IO.File.WriteAllText(caminho, conteudo)
        Return caminho
    End Function

    Public Sub New()
        System.Net.WebRequest.DefaultWebProxy = Nothing
    End Sub

    <Xunit.Fact>
    Public Sub ConsomeWebServicesCTE_EnviaAConsultaDoCTeEGravaARespostaDaSefaz()
        Dim dados = ArquivoTemp("<consSitCTe xmlns=""http://www.portalfiscal.inf.br/cte"" versao=""2.00""><tpAmb>2</tpAmb><xServ>CONSULTAR</xServ><chCTe>35150000000000000000570010000000011000000010</chCTe></consSitCTe>")
        Dim resposta = ArquivoTemp(Nothing)
        Using srv As New ServidorLocal("<cteConsultaCTResult xmlns=""http://www.portalfiscal.inf.br/cte/wsdl/CteConsulta""><retConsSitCTe xmlns=""http://www.portalfiscal.inf.br/cte"" versao=""2.00""><cStat>100</cStat><xMotivo>Autorizado o uso do CT-e</xMotivo></retConsSitCTe></cteConsultaCTResult>")
            Dim ws As New RalvaNia.RalvaNia
            ws.ConsomeWebServicesCTE(New System.Security.Cryptography.X509Certificates.X509Certificate2(), srv.Url, RalvaNia.RalvaNia.UrlWSDL.ConsultaNF_CTE, dados, resposta, "35", "2.00")

            Dim pedido = srv.PedidoXml()
            Xunit.Assert.Equal("35", Valor(pedido, "cUF"))
            Xunit.Assert.Equal("2.00", Valor(pedido, "versaoDados"))
            Xunit.Assert.Equal("35150000000000000000570010000000011000000010", Valor(pedido, "chCTe"))
            Xunit.Assert.Equal("cteDadosMsg", pedido.GetElementsByTagName("consSitCTe")(0).ParentNode.LocalName)
        End Using
        Dim ret As New System.Xml.XmlDocument
        ret.Load(resposta)
        Xunit.Assert.Equal("retConsSitCTe", ret.DocumentElement.LocalName)
        Xunit.Assert.Equal("100", Valor(ret, "cStat"))
    End Sub

    <Xunit.Fact>
    Public Sub ConsomeWebServicesCTE_SemOArquivoDeDadosGravaOErroNaResposta()
        Dim resposta = ArquivoTemp(Nothing)
        Dim ws As New RalvaNia.RalvaNia
        ws.ConsomeWebServicesCTE(New System.Security.Cryptography.X509Certificates.X509Certificate2(), "http://127.0.0.1:9/", RalvaNia.RalvaNia.UrlWSDL.ConsultaNF_CTE, System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml"), resposta, "35", "2.00")

        Dim ret As New System.Xml.XmlDocument
        ret.Load(resposta)
        Xunit.Assert.Equal("retRFDMonitor", ret.DocumentElement.LocalName)
        Xunit.Assert.Equal("-01", Valor(ret, "cStat"))
        Xunit.Assert.StartsWith("ERRO: ", Valor(ret, "xMotivo"))
    End Sub

    <Xunit.Fact>
    Public Sub ConsomeWebServicesCTE_ServicoSemClienteGravaOErroNaResposta()
        Dim dados = ArquivoTemp("<consStatServCte xmlns=""http://www.portalfiscal.inf.br/cte"" versao=""2.00""/>")
        Dim resposta = ArquivoTemp(Nothing)
        Dim ws As New RalvaNia.RalvaNia
        ws.ConsomeWebServicesCTE(New System.Security.Cryptography.X509Certificates.X509Certificate2(), "http://127.0.0.1:9/", RalvaNia.RalvaNia.UrlWSDL.StatusServico, dados, resposta, "35", "2.00")

        Dim ret As New System.Xml.XmlDocument
        ret.Load(resposta)
        Xunit.Assert.Equal("retRFDMonitor", ret.DocumentElement.LocalName)
        Xunit.Assert.Equal("-01", Valor(ret, "cStat"))
    End Sub

    <Xunit.Fact>
    Public Sub ConsomeWebServicesNFS_ErroComEComercialNaMensagemGravaOErroNaResposta()
        Dim resposta = ArquivoTemp(Nothing)
        Dim dados = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "P&D " & Guid.NewGuid().ToString(), "ConsultarNfse-ped.xml")
        Dim ws As New RalvaNia.RalvaNia
        ws.ConsomeWebServicesNFS(New System.Security.Cryptography.X509Certificates.X509Certificate2(), "GINFES", RalvaNia.RalvaNia.WSServicoNFS.ConsultaNFSeEmitidas, dados, resposta)

        Dim ret As New System.Xml.XmlDocument
        ret.Load(resposta)
        Xunit.Assert.Equal("-01", Valor(ret, "cStat"))
        Xunit.Assert.Contains("P&D", Valor(ret, "xMotivo"))
    End Sub

    <Xunit.Fact>
    Public Sub ConsomeWebServicesNFC_EnviaAConsultaDaNotaPeloNfeConsulta2()
        Dim dados = ArquivoTemp("<consSitNFe xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""2.01""><tpAmb>1</tpAmb><xServ>CONSULTAR</xServ><chNFe>35150000000000000000650010000000011000000010</chNFe></consSitNFe>")
        Dim resposta = ArquivoTemp(Nothing)
        Using srv As New ServidorLocal("<nfeConsultaNF2Result xmlns=""http://www.portalfiscal.inf.br/nfe/wsdl/NfeConsulta2""><retConsSitNFe xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""2.01""><cStat>100</cStat></retConsSitNFe></nfeConsultaNF2Result>")
            Dim ws As New RalvaNia.RalvaNia
            ws.ConsomeWebServicesNFC(New System.Security.Cryptography.X509Certificates.X509Certificate2(), srv.Url, RalvaNia.RalvaNia.UrlWSDL.ConsultaNF_CTE, dados, resposta, "35", "2.01")

            Dim pedido = srv.PedidoXml()
            Xunit.Assert.Equal("http://www.portalfiscal.inf.br/nfe/wsdl/NfeConsulta2", pedido.GetElementsByTagName("nfeCabecMsg")(0).NamespaceURI)
            Xunit.Assert.Equal("35", Valor(pedido, "cUF"))
            Xunit.Assert.Equal("nfeDadosMsg", pedido.GetElementsByTagName("consSitNFe")(0).ParentNode.LocalName)
        End Using
        Dim ret As New System.Xml.XmlDocument
        ret.Load(resposta)
        Xunit.Assert.Equal("retConsSitNFe", ret.DocumentElement.LocalName)
        Xunit.Assert.Equal("100", Valor(ret, "cStat"))
    End Sub

    <Xunit.Fact>
    Public Sub ConsomeWebServicesNFE_GravaORetornoDaDistribuicaoComOsCamposNaRaiz()
        Dim dados = ArquivoTemp("<distDFeInt xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""1.01""><tpAmb>1</tpAmb><cUFAutor>35</cUFAutor><CNPJ>11222333000181</CNPJ><distNSU><ultNSU>000000000000000</ultNSU></distNSU></distDFeInt>")
        Dim resposta = ArquivoTemp(Nothing)
        Using srv As New ServidorLocal("<nfeDistDFeInteresseResponse xmlns=""http://www.portalfiscal.inf.br/nfe/wsdl/NFeDistribuicaoDFe""><nfeDistDFeInteresseResult><retDistDFeInt xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""1.01""><tpAmb>1</tpAmb><cStat>138</cStat><xMotivo>Documento localizado</xMotivo><ultNSU>000000000000021</ultNSU><maxNSU>000000000000021</maxNSU></retDistDFeInt></nfeDistDFeInteresseResult></nfeDistDFeInteresseResponse>")
            Dim ws As New RalvaNia.RalvaNia
            ws.ConsomeWebServicesNFE(New System.Security.Cryptography.X509Certificates.X509Certificate2(), srv.Url, RalvaNia.RalvaNia.UrlWSDL.NFeDistribuicaoDFe, dados, resposta, "35", "1.01")

            Dim pedido = srv.PedidoXml()
            Dim distDFeInt = pedido.GetElementsByTagName("distDFeInt")(0)
            Xunit.Assert.Equal("nfeDadosMsg", distDFeInt.ParentNode.LocalName)
            Xunit.Assert.Equal("nfeDistDFeInteresse", distDFeInt.ParentNode.ParentNode.LocalName)
            Xunit.Assert.Equal("11222333000181", Valor(pedido, "CNPJ"))
        End Using
        Dim ret As New System.Xml.XmlDocument
        ret.Load(resposta)
        Xunit.Assert.Equal("retDistDFeInt", ret.DocumentElement.LocalName)
        Xunit.Assert.Equal("138", ret.DocumentElement("cStat").InnerText)
        Xunit.Assert.Equal("000000000000021", ret.DocumentElement("maxNSU").InnerText)
    End Sub

    <Xunit.Fact>
    Public Sub ConsomeWebServicesNFE_ServicoSemClienteGravaOErroNaResposta()
        Dim dados = ArquivoTemp("<consStatServ xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""2.00""/>")
        Dim resposta = ArquivoTemp(Nothing)
        Dim ws As New RalvaNia.RalvaNia
        ws.ConsomeWebServicesNFE(New System.Security.Cryptography.X509Certificates.X509Certificate2(), "http://127.0.0.1:9/", RalvaNia.RalvaNia.UrlWSDL.StatusServico, dados, resposta, "35", "2.00")

        Dim ret As New System.Xml.XmlDocument
        ret.Load(resposta)
        Xunit.Assert.Equal("retRFDMonitor", ret.DocumentElement.LocalName)
        Xunit.Assert.Equal("-01", Valor(ret, "cStat"))
    End Sub

    <Xunit.Fact>
    Public Sub ArquivoCF_Enviar_LevaAAutenticacaoNoCabecalhoEDevolveORecibo()
        Using srv As New ServidorLocal("<EnviarResponse xmlns=""https://www.nfp.sp.gov.br/ws""><EnviarResult>10/01/2015 10:00:00|123456|0|Arquivo recebido</EnviarResult></EnviarResponse>")
            Dim cliente As New RalvaNia.NFPECF.ArquivoCF
            cliente.Url = srv.Url
            cliente.AutenticacaoValue = New RalvaNia.NFPECF.Autenticacao With {.CNPJ = "11222333000181", .Usuario = "usuario", .Senha = "senha", .CategoriaUsuario = 1}

            Dim recibo = cliente.Enviar("CF.TXT", "conteudo do arquivo", True, "Enviado pelo RFDMonitor")

            Xunit.Assert.Equal("10/01/2015 10:00:00|123456|0|Arquivo recebido", recibo)
            Dim pedido = srv.PedidoXml()
            Dim autenticacao = CType(pedido.GetElementsByTagName("Autenticacao")(0), System.Xml.XmlElement)
            Xunit.Assert.Equal("Header", autenticacao.ParentNode.LocalName)
            Xunit.Assert.Equal("11222333000181", autenticacao.GetAttribute("CNPJ"))
            Xunit.Assert.Equal("1", autenticacao.GetAttribute("CategoriaUsuario"))
            Xunit.Assert.Equal("CF.TXT", Valor(pedido, "NomeArquivo"))
            Xunit.Assert.Equal("true", Valor(pedido, "EnvioNormal"))
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub AtendeClienteService_ConsultaCEP_LeOEnderecoDaResposta()
        Using srv As New ServidorLocal("<ns2:consultaCEPResponse xmlns:ns2=""http://cliente.bean.master.sigep.bsb.correios.com.br/""><return><bairro>Centro</bairro><cep>12020000</cep><cidade>Taubate</cidade><end>Rua Um</end><uf>SP</uf></return></ns2:consultaCEPResponse>")
            Dim servico As New RalvaNia.SIGEP.AtendeClienteService
            servico.Url = srv.Url

            Dim endereco = servico.consultaCEP("12020000")

            Xunit.Assert.Equal("SP", endereco.uf)
            Xunit.Assert.Equal("Taubate", endereco.cidade)
            Xunit.Assert.Equal("Rua Um", endereco.end)
            Dim pedido = srv.PedidoXml()
            Dim cep = pedido.GetElementsByTagName("cep")(0)
            Xunit.Assert.Equal("12020000", cep.InnerText)
            Xunit.Assert.Equal("consultaCEP", cep.ParentNode.LocalName)
            Xunit.Assert.Equal("http://cliente.bean.master.sigep.bsb.correios.com.br/", cep.ParentNode.NamespaceURI)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub RFDWS_Executar_EnviaOsDoisXMLEDevolveAsSaidas()
        Using srv As New ServidorLocal("<ExecutarResponse xmlns=""http://tempuri.org/""><ExecutarResult>true</ExecutarResult><MensagemSaidaXML>&lt;retorno&gt;&lt;mensagemErro/&gt;&lt;/retorno&gt;</MensagemSaidaXML><MensagemSaidaTXT>OK</MensagemSaidaTXT></ExecutarResponse>")
            Dim rfdws As New RalvaNia.RFDWS.RFDWS
            rfdws.Url = srv.Url
            Dim saidaXML As String = ""
            Dim saidaTXT As String = ""

            Dim ok = rfdws.Executar("<RFDWS><CodigoAcesso>CODIGO_DE_ACESSO</CodigoAcesso></RFDWS>", "<nfeProc/>", saidaXML, saidaTXT)

            Xunit.Assert.True(ok)
            Xunit.Assert.Equal("<retorno><mensagemErro/></retorno>", saidaXML)
            Xunit.Assert.Equal("OK", saidaTXT)
            Dim pedido = srv.PedidoXml()
            Xunit.Assert.Equal("<nfeProc/>", Valor(pedido, "XML"))
            Xunit.Assert.Contains("CODIGO_DE_ACESSO", Valor(pedido, "ParametroEntradaXML"))
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub SubirParaSefaz_RetificacaoDeNF1NaoESuportadaPeloWebService()
        Dim ws As New RalvaNia.RalvaNia
        Dim ret = ws.SubirParaSefaz("11222333000181", "u", "s", "1", "NF1.TXT", "x", "NF1", True, "SP")
        Xunit.Assert.Equal("-001|Retificação de Arquivo NF1 pelo WebService Não Suportada", ret)
    End Sub

End Class
